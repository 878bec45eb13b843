Imports System.Data.SqlClient
''' <summary>
''' Adds (EDIT.Text empty) or edits (EDIT.Text = "EDIT") the discount tiers of one goods subgroup in GroupKalaPromotion
''' for Frm_GroupKalaPromotion: from, to and discount per row, active flag and an optional date range. In edit mode
''' the caller fills DGV with the tiers and hands over the subgroup pair (_Idone, _IdTwo) and its date set.
''' </summary>
Public Class Frm_AddGKPromotion
    ''' <summary>The subgroup pair, date flag and dates of the set being edited.</summary>
    Public _Idone As Long
    ''' <summary>
    ''' The caller sets these before showing the form. Only edit mode reads them: Load uses them to
    ''' preselect the group and dates, and BtnSave uses them to find the rows it deletes.
    ''' </summary>
    Public _IdTwo As Long
    Public _ActivDate As Boolean
    Public _Date1 As String = ""
    Public _Date2 As String = ""

    Private Sub Frm_AddGKPromotion_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Each item carries Id (the subgroup) and IdOne (its parent group). BtnSave reads
            ' IdOne from the selected DataRowView, so the query must keep that column.
            FillCombo(CmbGroup, "SELECT Define_TwoGroup.Id ,Define_TwoGroup.IdOne ,Define_OneGroup.NamOne + ' - ' + Define_TwoGroup.NamTwo AS Nam FROM Define_TwoGroup INNER JOIN Define_OneGroup ON Define_OneGroup.Id = Define_TwoGroup.IdOne ORDER BY Define_OneGroup.NamOne ,Define_TwoGroup.NamTwo")
            TxtDate1.Text = GetDate(0)
            TxtDate2.Text = GetDate(0)
            ' In edit mode the group combo is locked, so the saved rows keep the subgroup of the
            ' set being replaced. The stored dates override today's date only when the set has
            ' dates.
            If EDIT.Text = "EDIT" Then
                SelectValue(CmbGroup, _IdTwo)
                CmbGroup.Enabled = False
                ChkActiveDate.Checked = _ActivDate
                If ChkActiveDate.Checked Then
                    TxtDate1.Text = _Date1
                    TxtDate2.Text = _Date2
                End If
            End If
            ' The handler is called directly because assigning Checked its current value raises no
            ' event, and the date boxes must still match the check box.
            ChkActiveDate_CheckedChanged(Nothing, Nothing)
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "Frm_AddGKPromotion", "Frm_AddGKPromotion_Load")
        End Try
    End Sub

    ''' <summary>
    ''' FillCombo uses its own connection built from DataSource. SelectedIndex -1 leaves nothing
    ''' chosen, so the save check at 451 catches a missing group.
    ''' </summary>
    Private Sub FillCombo(Cmb As ComboBox, Sql As String)
        Dim Dt As New DataTable
        Using Da As New SqlDataAdapter(Sql, DataSource)
            Da.Fill(Dt)
        End Using
        Cmb.DisplayMember = "Nam"
        Cmb.ValueMember = "Id"
        Cmb.DataSource = Dt
        Cmb.SelectedIndex = -1
    End Sub

    ''' <summary>Selects the item whose Id equals Value, whatever the numeric type of either.</summary>
    Private Sub SelectValue(Cmb As ComboBox, Value As Object)
        ' Clearing first means a value with no match leaves the combo empty, rather than keeping
        ' an earlier selection.
        Cmb.SelectedIndex = -1
        If IsDBNull(Value) OrElse Value Is Nothing Then Exit Sub
        For I As Integer = 0 To Cmb.Items.Count - 1
            ' Both sides are compared as text, so a Long such as 5 matches an Int32 Id of 5 ("5" =
            ' "5").
            If CType(Cmb.Items(I), DataRowView)("Id").ToString = Value.ToString Then Cmb.SelectedIndex = I : Exit For
        Next
    End Sub

    ''' <summary>A grid number; the lists show the decimal point as '/', so both are read.</summary>
    Private Function Num(Value As Object) As Decimal
        If Value Is Nothing OrElse IsDBNull(Value) Then Return 0
        ' For example, "12/5" becomes 12.5 and "1,000" becomes 1000. Anything that still fails to
        ' parse returns 0, so a bad cell is saved as zero.
        Dim S As String = Value.ToString.Trim.Replace("/", ".").Replace(",", "")
        Dim D As Decimal
        If Decimal.TryParse(S, Globalization.NumberStyles.Any, Globalization.CultureInfo.InvariantCulture, D) Then Return D
        Return 0
    End Function

    Private Sub ChkActiveDate_CheckedChanged(sender As Object, e As EventArgs) Handles ChkActiveDate.CheckedChanged
        TxtDate1.Enabled = ChkActiveDate.Checked
        TxtDate2.Enabled = ChkActiveDate.Checked
    End Sub

    ''' <summary>
    ''' Writes the tiers of the grid in one transaction. Editing first deletes the set the caller handed in
    ''' (subgroup pair, ActiveDate and dates); adding refuses a set that already exists.
    ''' </summary>
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        ' The transaction is declared outside Try so that the Catch block can roll it back.
        Dim Tran As SqlTransaction = Nothing
        Try
            ' EndEdit commits the cell still being typed, so its value is included in the save.
            DGV.EndEdit()
            If CmbGroup.SelectedIndex < 0 Then
                MessageBox.Show("گروه کالا را انتخاب کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            ' The grid's empty new-row placeholder is left out of the save.
            Dim Rows As New List(Of DataGridViewRow)
            For Each R As DataGridViewRow In DGV.Rows
                If Not R.IsNewRow Then Rows.Add(R)
            Next
            If Rows.Count = 0 Then
                MessageBox.Show("هیچ ردیفی وارد نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            ' Date1 after Date2 is judged by comparing the two strings as text.
            If ChkActiveDate.Checked And (TxtDate1.Text.Trim = "" Or TxtDate2.Text.Trim = "" Or TxtDate1.Text > TxtDate2.Text) Then
                MessageBox.Show("بازه تاریخ درست نیست", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            If Not (EDIT.Text = "EDIT") Then
                ' Only add mode checks for an existing set. The date condition is added only for
                ' dated sets, and the two date parameters are bound in both cases.
                Using Cmd As New SqlCommand("SELECT COUNT(*) FROM GroupKalaPromotion WHERE Id_GroupOne = @K0 AND Id_GroupTwo = @K1 AND ActiveDate = @AD" & If(ChkActiveDate.Checked, " AND Date1 = @D1 AND Date2 = @D2", ""), ConectionBank)
                    Cmd.Parameters.AddWithValue("@K0", CType(CmbGroup.SelectedItem, DataRowView)("IdOne"))
                    Cmd.Parameters.AddWithValue("@K1", CmbGroup.SelectedValue)
                    Cmd.Parameters.AddWithValue("@AD", ChkActiveDate.Checked)
                    Cmd.Parameters.AddWithValue("@D1", TxtDate1.Text.Trim)
                    Cmd.Parameters.AddWithValue("@D2", TxtDate2.Text.Trim)
                    If CInt(Cmd.ExecuteScalar()) > 0 Then
                        MessageBox.Show("این مورد قبلا تعریف شده است، از ویرایش استفاده کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Exit Sub
                    End If
                End Using
            End If
            ' The transaction starts only after every check has passed, so the early exits above
            ' have nothing to roll back.
            Tran = ConectionBank.BeginTransaction()
            If EDIT.Text = "EDIT" Then
                ' The delete matches the values the caller handed in, not the current form values.
                ' A set whose dates were changed in the form is therefore removed under its old
                ' dates and reinserted under the new ones.
                Using Cmd As New SqlCommand("DELETE FROM GroupKalaPromotion WHERE Id_GroupOne = @K0 AND Id_GroupTwo = @K1 AND ActiveDate = @AD" & If(_ActivDate, " AND Date1 = @D1 AND Date2 = @D2", ""), ConectionBank, Tran)
                    Cmd.Parameters.AddWithValue("@K0", _Idone)
                    Cmd.Parameters.AddWithValue("@K1", _IdTwo)
                    Cmd.Parameters.AddWithValue("@AD", _ActivDate)
                    Cmd.Parameters.AddWithValue("@D1", CStr(_Date1))
                    Cmd.Parameters.AddWithValue("@D2", CStr(_Date2))
                    Cmd.ExecuteNonQuery()
                End Using
            End If
            ' Each grid row becomes one insert. When the set has no dates, Date1 and Date2 are
            ' written as NULL.
            For Each R As DataGridViewRow In Rows
                Using Cmd As New SqlCommand("INSERT INTO GroupKalaPromotion (Id_GroupOne ,Id_GroupTwo ,S_range ,E_range ,Discount ,ActiveDate ,Date1 ,Date2 ,Active) VALUES (@K0 ,@K1 ,@T0 ,@T1 ,@T2 ,@AD ,@D1 ,@D2 ,@Active)", ConectionBank, Tran)
                    Cmd.Parameters.AddWithValue("@K0", CType(CmbGroup.SelectedItem, DataRowView)("IdOne"))
                    Cmd.Parameters.AddWithValue("@K1", CmbGroup.SelectedValue)
                    Cmd.Parameters.AddWithValue("@T0", Num(R.Cells("Cln_S_range").Value))
                    Cmd.Parameters.AddWithValue("@T1", Num(R.Cells("Cln_E_range").Value))
                    Cmd.Parameters.AddWithValue("@T2", Num(R.Cells("Cln_Discount").Value))
                    Cmd.Parameters.AddWithValue("@AD", ChkActiveDate.Checked)
                    Cmd.Parameters.AddWithValue("@D1", If(ChkActiveDate.Checked, CObj(TxtDate1.Text.Trim), DBNull.Value))
                    Cmd.Parameters.AddWithValue("@D2", If(ChkActiveDate.Checked, CObj(TxtDate2.Text.Trim), DBNull.Value))
                    Cmd.Parameters.AddWithValue("@Active", Chk_Active.Checked)
                    Cmd.ExecuteNonQuery()
                End Using
            Next
            ' Any failure before the commit rolls back the delete as well, so the old set survives
            ' a failed edit.
            Tran.Commit()
            Me.Close()
        Catch ex As Exception
            If Tran IsNot Nothing Then Tran.Rollback()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "Frm_AddGKPromotion", "BtnSave_Click")
        End Try
    End Sub

    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click
        Me.Close()
    End Sub

    Private Sub Frm_AddGKPromotion_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F5 Then
            ' F5 runs the same save as the button, and Escape discards any entries.
            BtnSave_Click(Nothing, Nothing)
        End If
    End Sub
End Class
