' Copies one row of Sanad_AddDecBank from the bank database into a new period database and posts a
' matching Moein_Bank row, all under one transaction on NewConectionBankToTax. InsertAddDecBank
' reads the source row over ConectionBank, then inserts the copy either under its original ID or
' under a new identity. It inserts the Moein_Bank row and writes that row's identity back into the
' copied record. The transfer list and user trace are written only after commit, and any exception
' rolls back uncommitted work and returns a failed TransferResult.
Imports System.Data.SqlClient
Partial Public Class InsertSanadToTaxPeriod
#Region "insert To Tax"
#Region "INSERT_AddDecBank"
    ''' <summary>
    ''' InsertType 1 keeps the source ID, and any other value lets the target table assign one. The
    ''' result's Success and ErrorMessage report the outcome instead of an exception.
    ''' </summary>
    Public Function InsertAddDecBank(ByVal PrimIdSanad As Long, ByVal DBNameNewPeriod As String, ByVal OldDbname As String, ByVal TypeSanad As String, ByVal InsertType As Integer) As TransferResult
        Dim ClsResult As New TransferResult
        Dim IdSanadCustom As Long = 0
        ' Closing and then reopening gives the target connection a fresh open state before
        ' BeginTransaction. Every write below must enlist tran.
        If NewConectionBankToTax.State <> ConnectionState.Closed Then NewConectionBankToTax.Close()
        If NewConectionBankToTax.State <> ConnectionState.Open Then NewConectionBankToTax.Open()
        Dim tran As SqlTransaction = NewConectionBankToTax.BeginTransaction
        ' Keeps the catch block from calling Rollback on a transaction that has already committed.
        Dim Committed As Boolean = False
        Try
            Dim IdSanadBank, IdSanadMoinBank As Long
            IdSanadBank = 0
            IdSanadMoinBank = 0
            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()
            Dim DtSdBank As New DataTable
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            ' The subquery adds BankName, which only the trace message uses. If no row matches
            ' PrimIdSanad, Rows(0) throws below, the catch runs, and nothing is written.
            Using CmdBank As New SqlCommand("select *,(select n_bank  from Define_Bank where id=Sanad_AddDecBank.IdBank ) As BankName from Sanad_AddDecBank where id=" & PrimIdSanad, ConectionBank)
                CmdBank.CommandTimeout = 0
                DtSdBank.Load(CmdBank.ExecuteReader)
            End Using
            ' From here on only the target connection is used.
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            ''''****insert Sanad_AddDecBank***************'''''''''''''''''''''
            If InsertType = 1 Then
                ' SET IDENTITY_INSERT names DBNameNewPeriod explicitly but the INSERT does not, so
                ' the connection must already be on that database. The explicit ID lets
                ' IdSanadBank equal PrimIdSanad.
                Using cmd As New SqlCommand("SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.Sanad_AddDecBank ON;INSERT INTO  Sanad_AddDecBank(ID,D_Date,IdBank,Mon,Disc,IDsanadBank,IdUser,Flag,IdSourcePeriod) VALUES(@ID,@D_Date,@IdBank,@Mon,@Disc,@IDsanadBank,@IdUser,@Flag,@IdSourcePeriod);SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.Sanad_AddDecBank OFF;", NewConectionBankToTax)
                    cmd.Parameters.AddWithValue("@ID", SqlDbType.NVarChar).Value = DtSdBank.Rows(0)("ID")
                    cmd.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = DtSdBank.Rows(0)("D_date")
                    cmd.Parameters.AddWithValue("@IDBank", SqlDbType.BigInt).Value = DtSdBank.Rows(0)("IDBank")
                    cmd.Parameters.AddWithValue("@Mon", SqlDbType.BigInt).Value = DtSdBank.Rows(0)("Mon")
                    cmd.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = DtSdBank.Rows(0)("Disc")
                    ' Left NULL because the Moein_Bank row does not exist yet. The UPDATE further
                    ' down fills it in.
                    cmd.Parameters.AddWithValue("@IDsanadBank", SqlDbType.BigInt).Value = DBNull.Value
                    ' A user id of NULL or 0 is stored as NULL, so 0 becomes NULL and 5 stays 5.
                    cmd.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IIf(IsDBNull(DtSdBank.Rows(0)("IdUser")) OrElse DtSdBank.Rows(0)("IdUser") = 0, DBNull.Value, DtSdBank.Rows(0)("IdUser"))
                    cmd.Parameters.AddWithValue("@Flag", SqlDbType.Int).Value = DtSdBank.Rows(0)("Flag")
                    cmd.Parameters.AddWithValue("@IdSourcePeriod", SqlDbType.BigInt).Value = DtSdBank.Rows(0)("ID")
                    cmd.Transaction = tran
                    cmd.ExecuteNonQuery()
                End Using
                IdSanadBank = PrimIdSanad
            Else
                ' SELECT @@IDENTITY returns the generated key. For example, a source ID of 40 may
                ' become 121 here, with IdSourcePeriod still holding 40.
                Using cmd As New SqlCommand("INSERT INTO  Sanad_AddDecBank(D_Date,IdBank,Mon,Disc,IDsanadBank,IdUser,Flag,IdSourcePeriod) VALUES(@D_Date,@IdBank,@Mon,@Disc,@IDsanadBank,@IdUser,@Flag,@IdSourcePeriod);SELECT @@IDENTITY", NewConectionBankToTax)
                    cmd.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = DtSdBank.Rows(0)("D_date")
                    cmd.Parameters.AddWithValue("@IDBank", SqlDbType.BigInt).Value = DtSdBank.Rows(0)("IDBank")
                    cmd.Parameters.AddWithValue("@Mon", SqlDbType.BigInt).Value = DtSdBank.Rows(0)("Mon")
                    cmd.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = DtSdBank.Rows(0)("Disc")
                    cmd.Parameters.AddWithValue("@IDsanadBank", SqlDbType.BigInt).Value = DBNull.Value
                    cmd.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IIf(IsDBNull(DtSdBank.Rows(0)("IdUser")) OrElse DtSdBank.Rows(0)("IdUser") = 0, DBNull.Value, DtSdBank.Rows(0)("IdUser"))
                    cmd.Parameters.AddWithValue("@Flag", SqlDbType.Int).Value = DtSdBank.Rows(0)("Flag")
                    cmd.Parameters.AddWithValue("@IdSourcePeriod", SqlDbType.BigInt).Value = DtSdBank.Rows(0)("ID")
                    cmd.Transaction = tran
                    IdSanadBank = CLng(cmd.ExecuteScalar)
                End Using
            End If
            '''''''''*****************Sanad Moin Bank ****************'''''''''
            Using CmdMoinBank As New SqlCommand("INSERT Moein_Bank (D_date,disc,mon,T,IdBank,IdUser) VALUES(@D_date,@disc,@mon,@T,@IdBank,@IdUser);SELECT @@IDENTITY", NewConectionBankToTax)
                ' Moein_Bank takes the date, amount and bank from the source row, so both records
                ' describe the same movement.
                CmdMoinBank.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = DtSdBank.Rows(0)("D_date")
                ' The prefix is one of two fixed texts chosen by whether Flag is 0, followed by
                ' the new voucher id and the source Disc. For example, id 121 and Disc "x" give
                ' prefix & "121-x".
                CmdMoinBank.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = IIf(DtSdBank.Rows(0)("Flag") = 0, "اضافات بانک بابت سند" & IdSanadBank & "-" & DtSdBank.Rows(0)("Disc"), "کسورات بانک بابت سند" & IdSanadBank & "-" & DtSdBank.Rows(0)("Disc"))
                CmdMoinBank.Parameters.AddWithValue("@mon", SqlDbType.BigInt).Value = DtSdBank.Rows(0)("Mon")
                ' T stores the same Flag value as the voucher.
                CmdMoinBank.Parameters.AddWithValue("@T", SqlDbType.BigInt).Value = DtSdBank.Rows(0)("Flag")
                CmdMoinBank.Parameters.AddWithValue("@IDBank", SqlDbType.BigInt).Value = DtSdBank.Rows(0)("IDBank")
                CmdMoinBank.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IIf(IsDBNull(DtSdBank.Rows(0)("IdUser")) OrElse DtSdBank.Rows(0)("IdUser") = 0, DBNull.Value, DtSdBank.Rows(0)("IdUser"))
                CmdMoinBank.Transaction = tran
                IdSanadMoinBank = CLng(CmdMoinBank.ExecuteScalar)
            End Using
            '''''''Update Id sanad bank In Table Sanadbank'''''
            Using CmdSdBank As New SqlCommand("UPDATE Sanad_AddDecBank SET IDsanadBank=@IDsanadBank WHERE Id=@Id", NewConectionBankToTax)
                ' Links the copied voucher to its Moein_Bank row. IdSanadBank comes from whichever
                ' insert branch ran.
                CmdSdBank.Parameters.AddWithValue("@IDsanadBank", SqlDbType.BigInt).Value = IdSanadMoinBank
                CmdSdBank.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = IdSanadBank
                CmdSdBank.Transaction = tran
                CmdSdBank.ExecuteNonQuery()
            End Using
            ' All three writes become permanent together, or none does.
            tran.Commit()
            Committed = True
            tran.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            If NewConectionBankToTax.State <> ConnectionState.Closed Then NewConectionBankToTax.Close()
            ' This runs after commit and outside tran. If it or TraceUser throws, the rows stay
            ' committed and the method still returns Success = False.
            InsertIntoTransferListToTaxPeriod(TypeSanad, PrimIdSanad, IdSanadBank, DBNameNewPeriod)
            ' Flag 0 selects the first label and any other value the second, matching the prefix
            ' rule used for Moein_Bank.
            TraceUser(Id_User, GetDate(0), Date.Now.ToLongTimeString, "اضافات و کسورات بانک", "جدید", "ثبت سند :" & IdSanadBank & " نام بانک:" & DtSdBank.Rows(0)("BankName") & " نوع سند:" & If(DtSdBank.Rows(0)("Flag") = 0, "اضافات", "کسورات") & " مبلغ:" & DtSdBank.Rows(0)("Mon"), "")
            ClsResult.Success = True
            ClsResult.ErrorMessage = ""
            InsertAddDecBank = ClsResult
        Catch ex As Exception
            ClsResult.Success = False
            ClsResult.ErrorMessage = listErorr(ex.ToString, "AddDecBank")
            ' Undoes any of the three writes that ran before the failure.
            If Not Committed Then tran.Rollback()
            tran.Dispose()
            ' Only when InsertType is exactly 2 does it call RESEED_ListSanad with 22 and the
            ' table name. The information message appears only if that call returns True.
            If InsertType = 2 Then If RESEED_ListSanad(22, "Sanad_AddDecBank") Then MessageBox.Show("شماره سند اضافات و کسورات بانک  به روز رسانی شد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information)
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            ' Both connections end closed on failure as well as on success.
            If NewConectionBankToTax.State <> ConnectionState.Closed Then NewConectionBankToTax.Close()
            InsertAddDecBank = ClsResult
        End Try
    End Function
#End Region
#End Region
End Class
