Imports System.Data.SqlClient
Imports System.Transactions

''' <summary>
''' Received cheques of one document: LFac is the document id (Number_Type) and LState its type
''' (12 = Get_Pay_Sanad). The cheques are written to Chk_Get_Pay, Chk_Id and Chk_State as the
''' mobile receipts are (Kind 0, held in the box). The caller reads the total from TxtallmoneyPay
''' and the weighted due days from TxtRasChk, counted from Get_Date_Sodoor.
''' </summary>
Public Class Recive_Check

    ''' <summary>
    ''' Dt backs the grid. Calc and BtnOk_Click skip its rows marked Deleted. Fill accepts the
    ''' loaded rows, so RejectChanges in BtnCancel_Click returns Dt to exactly what was read here.
    ''' </summary>
    Private Dt As New DataTable

    ''' <summary>Weighted average of the days from IssueDate to each due date, by amount.</summary>
    Public Shared Function Ras(ByVal Amounts As IList(Of Decimal), ByVal Days As IList(Of Long)) As Double
        ' Sum and Weighted add up in the same pass, so Days must have at least as many entries as
        ' Amounts. For example, amounts 100 and 300 due in 10 and 30 days give Sum 400 and
        ' Weighted 100*10 + 300*30 = 10000.
        Dim Sum As Decimal = 0, Weighted As Double = 0
        For i As Integer = 0 To Amounts.Count - 1
            Sum += Amounts(i)
            Weighted += CDbl(Amounts(i)) * Days(i)
        Next
        ' A zero Sum (no cheques, or only zero amounts) returns 0 instead of dividing by zero.
        ' Otherwise the quotient keeps two decimals: 10000 / 400 gives 25, and amounts 10 and 20
        ' at 1 and 2 days give 50 / 30 = 1.67.
        Return If(Sum = 0, 0, Math.Round(Weighted / CDbl(Sum), 2))
    End Function

    Private Sub Recive_Check_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Only the cheques still held under this document (Current_State 0) are edited here.
            Using Da As New SqlDataAdapter("SELECT PayDate,NumChk,N_Bank,Shobeh,Number_N,SayadiNumber,MoneyChk,Disc FROM Chk_Get_Pay WHERE Type=@Type AND Number_Type=@Number_Type AND Current_State=0 AND Activ=1", DataSource)
                ' Val reads the leading number of the label text, and a label with no number gives
                ' 0. The same pair of values is used again when saving, so the rows replaced there
                ' are the rows shown here.
                Da.SelectCommand.Parameters.AddWithValue("@Type", CInt(Val(LState.Text)))
                Da.SelectCommand.Parameters.AddWithValue("@Number_Type", CLng(Val(LFac.Text)))
                Da.Fill(Dt)
            End Using
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "Recive_Check", "Recive_Check_Load")
            ' A failed load can leave Dt without columns. The eight text columns are added by name
            ' so the grid still binds and Calc can still read MoneyChk and PayDate on an empty
            ' table.
            If Dt.Columns.Count = 0 Then
                For Each c As String In {"PayDate", "NumChk", "N_Bank", "Shobeh", "Number_N", "SayadiNumber", "MoneyChk", "Disc"}
                    Dt.Columns.Add(c)
                Next
            End If
        End Try
        DGV.DataSource = Dt
        ' The headings are set by position, so their order must follow the column order of the
        ' SELECT. Math.Min avoids indexing past the grid's columns.
        Dim Heads() As String = {"تاریخ سررسید", "شماره چک", "بانک", "شعبه", "شماره حساب", "شماره صیادی", "مبلغ", "شرح"}
        For i As Integer = 0 To Math.Min(Heads.Length, DGV.Columns.Count) - 1
            DGV.Columns(i).HeaderText = Heads(i)
        Next
        ' The totals are filled at load, so the caller sees them even if no cell is ever edited.
        Calc()
    End Sub

    Private Sub Calc()
        Dim Amounts As New List(Of Decimal), Days As New List(Of Long)
        For Each R As DataRow In Dt.Rows
            ' Reading a field of a Deleted row throws, so removed rows are skipped here and in
            ' BtnOk_Click.
            If R.RowState = DataRowState.Deleted Then Continue For
            Dim m As Decimal = 0
            ' Thousand separators are stripped first, so "1,500,000" reads as 1500000. Text that
            ' does not parse leaves m at 0, but the row still counts toward the weighted days.
            Decimal.TryParse(R("MoneyChk").ToString.Replace(",", ""), m)
            Amounts.Add(m)
            Days.Add(SUBDAY(R("PayDate").ToString, Get_Date_Sodoor))
        Next
        TxtallmoneyPay.Text = FormatNumber(Amounts.Sum(), 0)
        ' The decimal point is replaced with "/", so 12.5 shows as "12/5".
        TxtRasChk.Text = Ras(Amounts, Days).ToString.Replace(".", "/")
    End Sub

    Private Sub DGV_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DGV.CellEndEdit
        ' Each committed cell edit recomputes the totals from Dt.
        Calc()
    End Sub

    Private Sub DGV_UserDeletedRow(sender As Object, e As DataGridViewRowEventArgs) Handles DGV.UserDeletedRow
        ' Deleting a row recomputes the totals without it.
        Calc()
    End Sub

    Private Sub DGV_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DGV.DataError
        ' The grid's own error dialog is replaced by this notice, for example when typed text does
        ' not fit a column's type.
        MessageBox.Show("مقدار وارد شده معتبر نیست", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub BtnOk_Click(sender As Object, e As EventArgs) Handles BtnOk.Click
        ' EndEdit pushes the cell still being edited into Dt, so the checks and inserts below see
        ' the last value typed.
        DGV.EndEdit()
        Dim Trans As New CommittableTransaction
        Try
            For Each R As DataRow In Dt.Rows
                If R.RowState = DataRowState.Deleted Then Continue For
                ' Every remaining row needs a valid PayDate, a positive amount and a cheque
                ' number. Val stops at the first comma, so "1,500" is read as 1 here, which still
                ' passes the check.
                If Not CheckDate(R("PayDate").ToString) Or Val(R("MoneyChk").ToString) <= 0 Or R("NumChk").ToString = "" Then
                    MessageBox.Show("تاریخ، شماره و مبلغ همه چک ها را وارد کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            Next
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            ' The connection must be open before it can be enlisted. Enlisting lets the delete and
            ' all inserts commit or roll back as one unit.
            ConectionBank.EnlistTransaction(Trans)
            ' The held cheques of the document are written again from the grid.
            Using Cmd As New SqlCommand("DECLARE @Ids TABLE (Id BIGINT); INSERT @Ids SELECT Id FROM Chk_Get_Pay WHERE Type=@Type AND Number_Type=@Number_Type AND Current_State=0 AND Activ=1; " &
                                        "DELETE Chk_State WHERE Id IN (SELECT Id FROM @Ids); DELETE Chk_Id WHERE Id IN (SELECT Id FROM @Ids); DELETE Chk_Get_Pay WHERE Id IN (SELECT Id FROM @Ids)", ConectionBank)
                ' The ids are collected once into @Ids, so all three deletes hit the same cheques,
                ' with Chk_State and Chk_Id emptied before Chk_Get_Pay.
                Cmd.Parameters.AddWithValue("@Type", CInt(Val(LState.Text)))
                Cmd.Parameters.AddWithValue("@Number_Type", CLng(Val(LFac.Text)))
                Cmd.ExecuteNonQuery()
            End Using
            For Each R As DataRow In Dt.Rows
                If R.RowState = DataRowState.Deleted Then Continue For
                ' Each row becomes a new cheque. SCOPE_IDENTITY returns the Chk_Get_Pay id just
                ' inserted in this batch, and that id is reused as the Id of the matching Chk_Id
                ' and Chk_State rows.
                Using Cmd As New SqlCommand("INSERT INTO Chk_Get_Pay (GetDate,PayDate,MoneyChk,NumChk,Kind,Current_Kind,Shobeh,N_Bank,Number_N,Disc,Current_State,STATE,Activ,Type,Number_Type,Current_Type,Current_Number_Type,Number_Note,Type_Chk,Current_Type_Chk,IdUser,StEndAccounting,KindEndAccounting,CurrentKindEndAccounting,SayadiNumber)" &
                                            " VALUES (@GetDate,@PayDate,@MoneyChk,@NumChk,0,0,@Shobeh,@N_Bank,@Number_N,@Disc,0,0,1,@Type,@Number_Type,@Type,@Number_Type,0,1,1,@IdUser,-1,-1,-1,@SayadiNumber);" &
                                            " DECLARE @IdChk BIGINT = (SELECT SCOPE_IDENTITY());" &
                                            " INSERT INTO Chk_Id (Id,IdPeople,Current_IdPeople,IdBank,IdAmval,IdDaramad,IdSarmayeh,D_date) VALUES (@IdChk,@IdPeople,@IdPeople,NULL,NULL,NULL,NULL,@GetDate);" &
                                            " INSERT INTO Chk_State (Id,D_Date,Current_State,Disc,TmpId,IdUser,Current_Number_Type,C_Kind,C_Type,C_Type_Chk,C_IdPeople) VALUES (@IdChk,@GetDate,0,@Disc,NULL,@IdUser,@Number_Type,0,@Type,1,@IdPeople)", ConectionBank)
                    ' The receipt date is Get_Date_Sodoor, or GetDate(0) when Get_Date_Sodoor is
                    ' empty.
                    Cmd.Parameters.AddWithValue("@GetDate", If(Get_Date_Sodoor = "", GetDate(0), Get_Date_Sodoor))
                    Cmd.Parameters.AddWithValue("@PayDate", R("PayDate").ToString)
                    ' Unlike Calc, CDec throws on unparsable text, which sends control to the
                    ' rollback.
                    Cmd.Parameters.AddWithValue("@MoneyChk", CDec(R("MoneyChk").ToString.Replace(",", "")))
                    Cmd.Parameters.AddWithValue("@NumChk", R("NumChk").ToString)
                    Cmd.Parameters.AddWithValue("@Shobeh", R("Shobeh").ToString)
                    Cmd.Parameters.AddWithValue("@N_Bank", R("N_Bank").ToString)
                    Cmd.Parameters.AddWithValue("@Number_N", R("Number_N").ToString)
                    Cmd.Parameters.AddWithValue("@Disc", R("Disc").ToString)
                    Cmd.Parameters.AddWithValue("@Type", CInt(Val(LState.Text)))
                    Cmd.Parameters.AddWithValue("@Number_Type", CLng(Val(LFac.Text)))
                    ' A user id of 0 is stored as NULL.
                    Cmd.Parameters.AddWithValue("@IdUser", If(Id_User = 0, DBNull.Value, CObj(Id_User)))
                    Cmd.Parameters.AddWithValue("@SayadiNumber", CDec(Val(R("SayadiNumber").ToString)))
                    ' A person id label that is 0 or not numeric stores NULL as the person in both
                    ' Chk_Id and Chk_State.
                    Cmd.Parameters.AddWithValue("@IdPeople", If(Val(LIdname.Text) = 0, DBNull.Value, CObj(CLng(Val(LIdname.Text)))))
                    Cmd.ExecuteNonQuery()
                End Using
            Next
            Trans.Commit()
            Trans.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            ' Calc runs again so the totals the caller reads match what was just saved.
            Calc()
            Me.Close()
        Catch ex As Exception
            ' Any failure undoes the delete as well, so the document keeps its previous cheques.
            Trans.Rollback()
            Trans.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "Recive_Check", "BtnOk_Click")
        End Try
    End Sub

    ''' <summary>Leaving without saving reports the cheques as they were when the form opened.</summary>
    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click
        ' RejectChanges restores edited and deleted rows and drops added ones before Calc reports
        ' the totals.
        Dt.RejectChanges()
        Calc()
        Me.Close()
    End Sub

    Private Sub Recive_Check_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' The key handlers call the button handlers directly, so Esc behaves like Cancel and
            ' F2 like OK.
            BtnCancel_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F2 Then
            BtnOk_Click(Nothing, Nothing)
        End If
    End Sub
End Class
