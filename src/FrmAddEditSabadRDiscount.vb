Imports System.Data.SqlClient
''' <summary>
''' Adds (Edit False) or edits (Edit True) the amount tiers of one goods basket and people group in DefinesabadRDiscount
''' for FrmSabadRDiscount: from amount, to amount and percent per row, active flag and an optional date range. In edit
''' mode the caller hands the set (Idsabad, IdGroup, ActivDate, Activ, Date1, Date2) and its tiers in AllSelectKala
''' (CostL_4 from, Costl_5 to, Darsad1 percent).
''' </summary>
Public Class FrmAddEditSabadRDiscount
    ''' <summary>False adds a set, True edits the set the other members describe.</summary>
    Public Edit As Boolean
    ''' <summary>
    ''' In edit mode this basket id selects CmbSabad and is also the key that the delete of the old
    ''' tiers uses.
    ''' </summary>
    Public Idsabad As Long
    ''' <summary>
    ''' Tells whether the edited set has a date range; it decides the box shown ticked and whether
    ''' Date1 and Date2 join the delete's filter.
    ''' </summary>
    Public ActivDate As Boolean
    ''' <summary>
    ''' Shown in ChkActive only in edit mode; adding leaves the box as it is.
    ''' </summary>
    Public Activ As Boolean = True
    ''' <summary>
    ''' An Object, so a DBNull group from the caller passes through; SelectValue then leaves
    ''' CmbGroup empty and saving asks for a group.
    ''' </summary>
    Public IdGroup As Object
    Public GroupName As String = ""
    ''' <summary>
    ''' The edited set's range, read only when ActivDate is True.
    ''' </summary>
    Public Date1 As String = ""
    Public Date2 As String = ""

    Private Sub FrmAddEditSabadRDiscount_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' The combos are filled before SelectValue runs below, since it searches their items.
            FillCombo(CmbSabad, "SELECT IdSabad AS Id ,SabadName AS Nam FROM Define_Sabad ORDER BY SabadName")
            FillCombo(CmbGroup, "SELECT Id ,nam AS Nam FROM Define_Group_P ORDER BY nam")
            TxtDate1.Text = GetDate(0)
            TxtDate2.Text = GetDate(0)
            If Edit Then
                SelectValue(CmbSabad, Idsabad)
                CmbSabad.Enabled = False
                SelectValue(CmbGroup, IdGroup)
                CmbGroup.Enabled = False
                ChkActiveDate.Checked = ActivDate
                ' The dates handed in are shown only for a set with a range; otherwise both boxes
                ' keep GetDate(0).
                If ChkActiveDate.Checked Then
                    TxtDate1.Text = Date1
                    TxtDate2.Text = Date2
                End If
                ChkActive.Checked = Activ
                ' Each tier becomes one grid row. Rows.Add takes values by position, so their
                ' order must follow the grid's columns: from, to, percent.
                For Each K As KalaSelect In AllSelectKala
                    DGV.Rows.Add(K.CostL_4, K.Costl_5, K.Darsad1)
                Next
            End If
            ' Called by hand because setting Checked to the value it already has raises no event;
            ' with ActivDate False the boxes would otherwise keep their designer state.
            ChkActiveDate_CheckedChanged(Nothing, Nothing)
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmAddEditSabadRDiscount", "FrmAddEditSabadRDiscount_Load")
        End Try
    End Sub

    ''' <summary>
    ''' The query must name its columns Id and Nam. SelectedIndex -1 leaves nothing chosen, so an
    ''' add starts with the combo empty.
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
        Cmb.SelectedIndex = -1
        If IsDBNull(Value) OrElse Value Is Nothing Then Exit Sub
        For I As Integer = 0 To Cmb.Items.Count - 1
            ' Ids are compared as text, so a Long 5 from the caller matches an Int32 5 in the
            ' table; with no match the combo stays empty.
            If CType(Cmb.Items(I), DataRowView)("Id").ToString = Value.ToString Then Cmb.SelectedIndex = I : Exit For
        Next
    End Sub

    ''' <summary>A grid number; the lists show the decimal point as '/', so both are read.</summary>
    Private Function Num(Value As Object) As Decimal
        If Value Is Nothing OrElse IsDBNull(Value) Then Return 0
        ' Worked: "1/5" becomes "1.5" and reads 1.5; "1,200" loses its comma and reads 1200; an
        ' empty or non-numeric cell reads 0 and is saved as 0.
        Dim S As String = Value.ToString.Trim.Replace("/", ".").Replace(",", "")
        Dim D As Decimal
        If Decimal.TryParse(S, Globalization.NumberStyles.Any, Globalization.CultureInfo.InvariantCulture, D) Then Return D
        Return 0
    End Function

    Private Sub ChkActiveDate_CheckedChanged(sender As Object, e As EventArgs) Handles ChkActiveDate.CheckedChanged
        ' Dates can be typed only while a range is ticked; otherwise save writes NULL for them.
        TxtDate1.Enabled = ChkActiveDate.Checked
        TxtDate2.Enabled = ChkActiveDate.Checked
    End Sub

    ''' <summary>
    ''' Writes the tiers of the grid in one transaction. Editing first deletes the set the caller handed in
    ''' (basket, group, ActiveDate and dates); adding refuses a set that already exists.
    ''' </summary>
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        Dim Tran As SqlTransaction = Nothing
        Try
            ' Commits the cell still being typed in, so that its value is read below.
            DGV.EndEdit()
            If CmbSabad.SelectedIndex < 0 Then
                MessageBox.Show("سبد کالا را انتخاب کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            If CmbGroup.SelectedIndex < 0 Then
                MessageBox.Show("گروه طرف حساب را انتخاب کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            Dim Rows As New List(Of DataGridViewRow)
            ' The grid's blank entry row is left out, so a grid holding only that row counts as
            ' empty.
            For Each R As DataGridViewRow In DGV.Rows
                If Not R.IsNewRow Then Rows.Add(R)
            Next
            If Rows.Count = 0 Then
                MessageBox.Show("هیچ ردیفی وارد نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            ' The dates are compared as text, so an end that sorts before the start is refused;
            ' with no range the boxes are not checked.
            If ChkActiveDate.Checked And (TxtDate1.Text.Trim = "" Or TxtDate2.Text.Trim = "" Or TxtDate1.Text > TxtDate2.Text) Then
                MessageBox.Show("بازه تاریخ درست نیست", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            If Not (Edit) Then
                ' The match uses basket, group and date flag, plus the dates only when a range is
                ' ticked, so a second undated set for one basket and group is refused. @D1 and @D2
                ' are passed even when the text doesn't use them.
                Using Cmd As New SqlCommand("SELECT COUNT(*) FROM DefinesabadRDiscount WHERE IdSabad = @K0 AND IdGroup = @K1 AND ActiveDate = @AD" & If(ChkActiveDate.Checked, " AND Date1 = @D1 AND Date2 = @D2", ""), ConectionBank)
                    Cmd.Parameters.AddWithValue("@K0", CmbSabad.SelectedValue)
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
            ' The transaction starts only after every check, so each refusal exits with Tran still
            ' Nothing.
            Tran = ConectionBank.BeginTransaction()
            If Edit Then
                ' The old set is found by the values handed in, not by the form's boxes, so
                ' changing the range while editing still removes the old tiers. With no range,
                ' every undated tier of the basket and group is deleted.
                Using Cmd As New SqlCommand("DELETE FROM DefinesabadRDiscount WHERE IdSabad = @K0 AND IdGroup = @K1 AND ActiveDate = @AD" & If(ActivDate, " AND Date1 = @D1 AND Date2 = @D2", ""), ConectionBank, Tran)
                    Cmd.Parameters.AddWithValue("@K0", Idsabad)
                    Cmd.Parameters.AddWithValue("@K1", IdGroup)
                    Cmd.Parameters.AddWithValue("@AD", ActivDate)
                    Cmd.Parameters.AddWithValue("@D1", CStr(Date1))
                    Cmd.Parameters.AddWithValue("@D2", CStr(Date2))
                    Cmd.ExecuteNonQuery()
                End Using
            End If
            For Each R As DataGridViewRow In Rows
                ' Basket, group, range and active flag are the same on every inserted row; only
                ' the three tier numbers differ.
                Using Cmd As New SqlCommand("INSERT INTO DefinesabadRDiscount (IdSabad ,IdGroup ,AzMon ,TaMon ,Darsad ,ActiveDate ,Date1 ,Date2 ,Active) VALUES (@K0 ,@K1 ,@T0 ,@T1 ,@T2 ,@AD ,@D1 ,@D2 ,@Active)", ConectionBank, Tran)
                    Cmd.Parameters.AddWithValue("@K0", CmbSabad.SelectedValue)
                    Cmd.Parameters.AddWithValue("@K1", CmbGroup.SelectedValue)
                    Cmd.Parameters.AddWithValue("@T0", Num(R.Cells("Cln_Az").Value))
                    Cmd.Parameters.AddWithValue("@T1", Num(R.Cells("Cln_Ta").Value))
                    Cmd.Parameters.AddWithValue("@T2", Num(R.Cells("Cln_Darsad").Value))
                    Cmd.Parameters.AddWithValue("@AD", ChkActiveDate.Checked)
                    ' With no range both dates are stored as NULL; the add check and the edit
                    ' delete then leave the dates out of their filters.
                    Cmd.Parameters.AddWithValue("@D1", If(ChkActiveDate.Checked, CObj(TxtDate1.Text.Trim), DBNull.Value))
                    Cmd.Parameters.AddWithValue("@D2", If(ChkActiveDate.Checked, CObj(TxtDate2.Text.Trim), DBNull.Value))
                    Cmd.Parameters.AddWithValue("@Active", ChkActive.Checked)
                    Cmd.ExecuteNonQuery()
                End Using
            Next
            ' If any insert or the commit fails, the catch rolls back and the old tiers stay; the
            ' form closes only after a commit.
            Tran.Commit()
            Me.Close()
        Catch ex As Exception
            If Tran IsNot Nothing Then Tran.Rollback()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmAddEditSabadRDiscount", "BtnSave_Click")
        End Try
    End Sub

    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click
        Me.Close()
    End Sub

    Private Sub FrmAddEditSabadRDiscount_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F5 Then
            ' F5 goes through the same checks as BtnSave; the handler reads neither argument.
            BtnSave_Click(Nothing, Nothing)
        End If
    End Sub
End Class
