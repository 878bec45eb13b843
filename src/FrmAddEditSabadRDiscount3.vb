Imports System.Data.SqlClient
''' <summary>
''' Adds (Edit False) or edits (Edit True) the count tiers of one goods basket in SabadRDiscount for FrmSabadRDiscount3:
''' from and to counts (kol and joz) and discount per row, active flag and an optional date range. In edit mode the
''' caller hands the basket (Idkala), ActivDate, Date1, Date2 and its tiers in AllSelectKala (CostL_4, Costl_5,
''' CostSkala, Cost_Bazar the counts, Batch the discount, str1 the active flag).
''' </summary>
Public Class FrmAddEditSabadRDiscount3
    ''' <summary>False adds a set, True edits the basket Idkala's set.</summary>
    Public Edit As Boolean
    ''' <summary>
    ''' The id of the edited set's basket; it selects CmbSabad and keys the delete of the old tiers.
    ''' </summary>
    Public Idkala As Long
    ''' <summary>
    ''' Tells whether the edited set has a date range; it decides the box shown ticked and whether
    ''' Date1 and Date2 join the delete's filter.
    ''' </summary>
    Public ActivDate As Boolean
    ''' <summary>
    ''' The edited set's range, read only when ActivDate is True.
    ''' </summary>
    Public Date1 As String = ""
    Public Date2 As String = ""

    Private Sub FrmAddEditSabadRDiscount3_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' The combo is filled before SelectValue runs below, since it searches its items.
            FillCombo(CmbSabad, "SELECT IdSabad AS Id ,SabadName AS Nam FROM Define_Sabad ORDER BY SabadName")
            TxtDate1.Text = GetDate(0)
            TxtDate2.Text = GetDate(0)
            If Edit Then
                SelectValue(CmbSabad, Idkala)
                CmbSabad.Enabled = False
                ChkActiveDate.Checked = ActivDate
                ' The dates handed in are shown only for a set with a range; otherwise both boxes
                ' keep GetDate(0).
                If ChkActiveDate.Checked Then
                    TxtDate1.Text = Date1
                    TxtDate2.Text = Date2
                End If
                ' The first tier's flag stands for the whole set, because save writes one Active
                ' value to every row; with no tiers, or a Nothing or DBNull flag, ChkActive keeps
                ' its state.
                If AllSelectKala.Length > 0 AndAlso AllSelectKala(0).str1 IsNot Nothing AndAlso Not IsDBNull(AllSelectKala(0).str1) Then ChkActive.Checked = CBool(AllSelectKala(0).str1)
                For Each K As KalaSelect In AllSelectKala
                    ' Rows.Add takes values by position, so they must follow the grid's column
                    ' order: from kol, from joz, to kol, to joz, discount.
                    DGV.Rows.Add(K.CostL_4, K.Costl_5, K.CostSkala, K.Cost_Bazar, K.Batch)
                Next
            End If
            ' Called by hand because setting Checked to the value it already has raises no event;
            ' with ActivDate False the boxes would otherwise keep their designer state.
            ChkActiveDate_CheckedChanged(Nothing, Nothing)
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmAddEditSabadRDiscount3", "FrmAddEditSabadRDiscount3_Load")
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
            ' Ids are compared as text, so the Long Idkala matches an Int32 Id with the same
            ' digits; with no match the combo stays empty.
            If CType(Cmb.Items(I), DataRowView)("Id").ToString = Value.ToString Then Cmb.SelectedIndex = I : Exit For
        Next
    End Sub

    ''' <summary>A grid number; the lists show the decimal point as '/', so both are read.</summary>
    Private Function Num(Value As Object) As Decimal
        If Value Is Nothing OrElse IsDBNull(Value) Then Return 0
        ' Worked: "2/5" becomes "2.5" and reads 2.5; "1,000" loses its comma and reads 1000; a
        ' blank or non-numeric cell reads 0 and is saved as 0.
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
    ''' (basket, ActiveDate and dates); adding refuses a set that already exists.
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
                ' The match uses basket and date flag, plus the dates only when a range is ticked,
                ' so a second undated set for one basket is refused. @D1 and @D2 are passed even
                ' when the text doesn't use them.
                Using Cmd As New SqlCommand("SELECT COUNT(*) FROM SabadRDiscount WHERE IdSabad = @K0 AND ActiveDate = @AD" & If(ChkActiveDate.Checked, " AND Date1 = @D1 AND Date2 = @D2", ""), ConectionBank)
                    Cmd.Parameters.AddWithValue("@K0", CmbSabad.SelectedValue)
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
                ' every undated tier of the basket is deleted.
                Using Cmd As New SqlCommand("DELETE FROM SabadRDiscount WHERE IdSabad = @K0 AND ActiveDate = @AD" & If(ActivDate, " AND Date1 = @D1 AND Date2 = @D2", ""), ConectionBank, Tran)
                    Cmd.Parameters.AddWithValue("@K0", Idkala)
                    Cmd.Parameters.AddWithValue("@AD", ActivDate)
                    Cmd.Parameters.AddWithValue("@D1", CStr(Date1))
                    Cmd.Parameters.AddWithValue("@D2", CStr(Date2))
                    Cmd.ExecuteNonQuery()
                End Using
            End If
            For Each R As DataGridViewRow In Rows
                ' Each grid row becomes one tier; basket, range and active flag repeat on every
                ' row.
                Using Cmd As New SqlCommand("INSERT INTO SabadRDiscount (IdSabad ,AzKol ,AzJoz ,TaKol ,TaJoz ,Discount ,ActiveDate ,Date1 ,Date2 ,Active) VALUES (@K0 ,@T0 ,@T1 ,@T2 ,@T3 ,@T4 ,@AD ,@D1 ,@D2 ,@Active)", ConectionBank, Tran)
                    Cmd.Parameters.AddWithValue("@K0", CmbSabad.SelectedValue)
                    Cmd.Parameters.AddWithValue("@T0", Num(R.Cells("ClnAzKol").Value))
                    Cmd.Parameters.AddWithValue("@T1", Num(R.Cells("ClnAzJoz").Value))
                    Cmd.Parameters.AddWithValue("@T2", Num(R.Cells("ClnTaKol").Value))
                    Cmd.Parameters.AddWithValue("@T3", Num(R.Cells("ClnTaJoz").Value))
                    Cmd.Parameters.AddWithValue("@T4", Num(R.Cells("ClnDiscount").Value))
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
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmAddEditSabadRDiscount3", "BtnSave_Click")
        End Try
    End Sub

    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click
        Me.Close()
    End Sub

    Private Sub FrmAddEditSabadRDiscount3_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F5 Then
            ' F5 goes through the same checks as BtnSave; the handler reads neither argument.
            BtnSave_Click(Nothing, Nothing)
        End If
    End Sub
End Class
