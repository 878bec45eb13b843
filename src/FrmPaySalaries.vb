Imports System.Data.SqlClient

''' <summary>
''' Records a month's payroll (ثبت حقوق و دستمزد), shown inside FrmSalaryFlow's panel. The personnel's
''' salary items and amounts come from DefineSalaryPersonnel (set in PersonnelRGroup) and can be
''' changed here; saving writes one SalaryList for the month and one SalaryItem per personnel and
''' item, which SalaryChart and FrmSalaryManagement read. SubSystemType 1 is a payment and 0 a deduction.
''' </summary>
Public Class FrmPaySalaries
    ''' <summary>
    ''' Holds the rows from the last Show. BtnShow replaces it, grid edits change it in place, Items
    ''' and ShowSum total it, and BtnSave writes it to the database and then clears it.
    ''' </summary>
    Dim Dt As New DataTable

    Private Sub FrmPaySalaries_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Only the designer's columns appear, and they bind to the query's result columns by name,
        ' so renaming an alias in the SELECT leaves the matching grid column without data.
        DGV.AutoGenerateColumns = False
        TxtDate.Text = GetDate(0)
        Try
            ' The month index is the two characters at offset 5 of the date text, minus one: if
            ' those characters are 07, index 6 is selected. Text that is too short or not numeric
            ' throws, and the Catch selects the first month.
            CmbMonth.SelectedIndex = CInt(GetDate(0).Substring(5, 2)) - 1
        Catch ex As Exception
            CmbMonth.SelectedIndex = 0
        End Try
    End Sub

    Private Sub BtnShow_Click(sender As Object, e As EventArgs) Handles BtnShow.Click
        Try
            ' A new table on each Show, so rows edited earlier but not saved are dropped.
            Dt = New DataTable
            ' Returns one row per personnel and item. A missing SubSystemType counts as a payment
            ' (1) and a missing amount as 0. Amounts are cast to DECIMAL(38,0), which rounds away
            ' any fraction. Rows sort by name, then type descending, then item name; a null type
            ' sorts after both 1 and 0, even though it is treated as a payment.
            Using Da As New SqlDataAdapter("SELECT DefineSalaryPersonnel.PersonnelId ,Define_People.Nam ,SalaryParameter.ParameterId ,SalaryParameter.ParameterName ,SubSystemType=ISNULL(SalaryParameter.SubSystemType,1) " &
                                           ",TypeName=CASE WHEN ISNULL(SalaryParameter.SubSystemType,1)=1 THEN N'پرداختی' ELSE N'کسورات' END ,Mon=CAST(ISNULL(DefineSalaryPersonnel.ExclusiveMoney,0) AS DECIMAL(38,0)) " &
                                           "FROM DefineSalaryPersonnel INNER JOIN SalaryParameter ON SalaryParameter.ParameterId = DefineSalaryPersonnel.ParameterId INNER JOIN Define_People ON Define_People.ID = DefineSalaryPersonnel.PersonnelId " &
                                           "ORDER BY Define_People.Nam ,SalaryParameter.SubSystemType DESC ,SalaryParameter.ParameterName", DataSource)
                Da.Fill(Dt)
            End Using
            DGV.DataSource = Dt
            ' Recomputes the totals so the label matches the new rows.
            ShowSum()
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmPaySalaries", "BtnShow_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Net pay: payments (SubSystemType 1) minus deductions (0).
    ''' </summary>
    Public Shared Function NetPay(ByVal Items As IEnumerable(Of KeyValuePair(Of Integer, Decimal))) As Decimal
        ' Every key other than 1 is subtracted. Example: (1, 5000), (0, 1200) and (1, 300) give
        ' 5000 - 1200 + 300 = 4100; an empty list gives 0.
        Return Items.Sum(Function(i) If(i.Key = 1, i.Value, -i.Value))
    End Function

    Private Function Items() As List(Of KeyValuePair(Of Integer, Decimal))
        ' Deleted rows are skipped because reading their fields throws. A null Mon counts as 0.
        ' SubSystemType is never null here because the query replaces it with 1.
        Return (From r As DataRow In Dt.Rows Where r.RowState <> DataRowState.Deleted
                Select New KeyValuePair(Of Integer, Decimal)(CInt(r("SubSystemType")), If(r("Mon") Is DBNull.Value, 0D, CDec(r("Mon"))))).ToList
    End Function

    Private Sub ShowSum()
        Dim L = Items()
        ' Deductions are every key other than 1, the same rule NetPay uses. The pattern prints
        ' whole numbers with group separators, so 1234567.6 shows as 1,234,568.
        LSum.Text = "جمع پرداختی : " & Format(L.Where(Function(i) i.Key = 1).Sum(Function(i) i.Value), "###,##0") &
                    "    جمع کسورات : " & Format(L.Where(Function(i) i.Key <> 1).Sum(Function(i) i.Value), "###,##0") &
                    "    خالص پرداختی : " & Format(NetPay(L), "###,##0")
    End Sub

    Private Sub DGV_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DGV.CellEndEdit
        ' Recomputes the totals after each edited cell so they follow the grid.
        ShowSum()
    End Sub

    Private Sub DGV_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DGV.DataError
        MessageBox.Show("مبلغ معتبر نیست", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
        ' Cancel keeps the rejected value from being committed to the row.
        e.Cancel = True
    End Sub

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        ' Commits any cell still being edited, so the last typed amount reaches Dt before it is
        ' read.
        DGV.EndEdit()
        ' After a successful save Dt is cleared, so a second save needs another Show first.
        If Dt.Rows.Count = 0 Then
            MessageBox.Show("ابتدا پرسنل را نمایش دهید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If Not CheckDate(TxtDate.Text) Then
            MessageBox.Show("تاریخ معتبر نیست", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            TxtDate.Focus()
            Exit Sub
        End If
        Try
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            Using Cmd As New SqlCommand("SELECT COUNT(*) FROM SalaryList WHERE IdMonth=@IdMonth AND ActiveList=1", ConectionBank)
                Cmd.Parameters.AddWithValue("@IdMonth", CmbMonth.SelectedIndex + 1)
                ' AndAlso shows the question only when an active list already exists for this
                ' month (SelectedIndex + 1, so 1 to 12). Answering No closes the connection and
                ' stops.
                If CInt(Cmd.ExecuteScalar) > 0 AndAlso MessageBox.Show("برای ماه " & CmbMonth.Text & " قبلا لیست حقوق ثبت شده است، لیست جدید ثبت شود؟", "سئوال", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then
                    ConectionBank.Close()
                    Exit Sub
                End If
            End Using
            Dim IdSalary As Long
            ' The list row and all its items share one transaction. If any insert throws, Using
            ' disposes the transaction without a commit and SQL Server rolls every insert back.
            Using Tr As SqlTransaction = ConectionBank.BeginTransaction
                ' SCOPE_IDENTITY in the same batch returns the new list's key, cast to BIGINT so
                ' CLng can read it.
                Using Cmd As New SqlCommand("INSERT INTO SalaryList (IdMonth ,D_Date ,ActiveList) VALUES (@IdMonth ,@D_Date ,1) SELECT CAST(SCOPE_IDENTITY() AS BIGINT)", ConectionBank, Tr)
                    Cmd.Parameters.AddWithValue("@IdMonth", CmbMonth.SelectedIndex + 1)
                    Cmd.Parameters.AddWithValue("@D_Date", TxtDate.Text)
                    IdSalary = CLng(Cmd.ExecuteScalar)
                End Using
                For Each R As DataRow In Dt.Rows
                    ' Rows with no amount or a zero amount are not stored; negative amounts are
                    ' stored.
                    If R("Mon") Is DBNull.Value OrElse CDec(R("Mon")) = 0 Then Continue For
                    Using Cmd As New SqlCommand("INSERT INTO SalaryItem (IdSalary ,IdPersonnel ,ParametrId ,Mon ,ActiveItem) VALUES (@IdSalary ,@IdPersonnel ,@ParametrId ,@Mon ,1)", ConectionBank, Tr)
                        Cmd.Parameters.AddWithValue("@IdSalary", IdSalary)
                        Cmd.Parameters.AddWithValue("@IdPersonnel", R("PersonnelId"))
                        Cmd.Parameters.AddWithValue("@ParametrId", R("ParameterId"))
                        Cmd.Parameters.AddWithValue("@Mon", CDec(R("Mon")))
                        Cmd.ExecuteNonQuery()
                    End Using
                Next
                Tr.Commit()
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            ' Logged only after the commit has succeeded.
            TraceUser(Id_User, GetDate(0), Date.Now.ToLongTimeString, "ثبت حقوق و دستمزد", "جدید", "لیست " & IdSalary & " ماه " & CmbMonth.Text, "")
            MessageBox.Show("لیست حقوق ماه " & CmbMonth.Text & " با شماره " & IdSalary & " ثبت شد", "توجه", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' Empties the grid and leaves the totals at zero.
            Dt.Clear()
            ShowSum()
        Catch ex As Exception
            ' Also reached when an insert fails. By then Using has already disposed and rolled
            ' back the transaction, so only the connection needs closing here.
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmPaySalaries", "BtnSave_Click")
        End Try
    End Sub
End Class
