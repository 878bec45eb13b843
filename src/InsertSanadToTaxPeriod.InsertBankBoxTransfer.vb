' Copies one bank-box transfer document from the source database into the new period's database
' named by DBNameNewPeriod, and creates the matching bank and box ledger rows there. The source
' row is read on ConectionBank outside any transaction. Every write in the target goes through one
' SqlTransaction on NewConectionBankToTax, so the document insert, both ledger inserts and the
' back-link update commit or roll back together. The ledger ids exist only after their inserts, so
' the document is written first with null links and updated last. The transfer-list entry and the
' user trace are written only after the commit.
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.OleDb
Imports System.Data.SqlClient

Imports System.Console
Imports System.Math
Imports System.Array

Partial Public Class InsertSanadToTaxPeriod
    ''' <summary>
    ''' Success is True only when every step completes, including the work after the commit;
    ''' otherwise ErrorMessage holds the text built by listErorr. InsertType 1 keeps PrimIdSanad as
    ''' the target id, and any other value lets the target table assign one. TypeSanad is compared
    ''' with 18 throughout to pick the transfer direction.
    ''' </summary>
    Public Function InsertToTaxBankToBoxOrBoxToBank(ByVal PrimIdSanad As Long, ByVal DBNameNewPeriod As String, ByVal OldDbname As String, ByVal TypeSanad As String, ByVal InsertType As Integer) As TransferResult
        Dim TransferResult As New TransferResult
        Dim NewIdsanad As Long = 0
        ' Closing and then reopening gives the transaction a freshly opened connection, whatever
        ' state an earlier call left it in.
        If NewConectionBankToTax.State <> ConnectionState.Closed Then
            NewConectionBankToTax.Close()
        End If
        If NewConectionBankToTax.State <> ConnectionState.Open Then
            NewConectionBankToTax.Open()
        End If
        Dim Tran As SqlClient.SqlTransaction = NewConectionBankToTax.BeginTransaction
        Try
            Dim NewIdMoeinBank As Long = 0
            Dim NewIdMoeinBox As Long = 0
            If ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Open()
            End If
            Dim dtSanadBank As New DataTable
            If ConectionBank.State <> ConnectionState.Open Then
                ConectionBank.Open()
            End If
            ' PrimIdSanad is a Long, so the concatenated filter is always numeric. The two
            ' subqueries add BoxName and BankName, which only the trace message uses. A
            ' CommandTimeout of 0 waits without limit. If no row matches, the first Rows(0) access
            ' throws, and the catch path rolls back with nothing written.
            Using cmdSelectSanadBank As New SqlCommand("Select *,(select nam from Define_Box where id=IdBox) as BoxName,(select n_bank from Define_Bank where id=IdBank ) As BankName from Sanad_Translate_BoxBank Where id =" & PrimIdSanad, ConectionBank)
                cmdSelectSanadBank.CommandTimeout = 0
                dtSanadBank.Load(cmdSelectSanadBank.ExecuteReader)
            End Using
            ' The source connection is closed before any write, so the read is never part of Tran.
            If ConectionBank.State <> ConnectionState.Closed Then
                ConectionBank.Close()
            End If
            ' IDENTITY_INSERT is switched on and off inside the same batch, so the explicit id is
            ' accepted. A source document 125 stays 125 in the new period.
            If InsertType = 1 Then
                Using command As New SqlClient.SqlCommand("SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.Sanad_Translate_BoxBank ON;INSERT INTO  " & DBNameNewPeriod & ".dbo.Sanad_Translate_BoxBank(id,D_Date,IdBox,IdBank,Mon,Stat,Disc,IdBoxMoein,IdBankMoein,NumChk,IdUser,IdSourcePeriod) VALUES(@id,@D_Date,@IdBox,@IdBank,@Mon,@Stat,@Disc,@IdBoxMoein,@IdBankMoein,@NumChk,@IdUser,@IdSourcePeriod);SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.Sanad_Translate_BoxBank OFF;", NewConectionBankToTax)
                    command.Parameters.AddWithValue("@id", SqlDbType.NVarChar).Value = PrimIdSanad
                    command.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = dtSanadBank.Rows(0)("D_date")
                    command.Parameters.AddWithValue("@IDBox", SqlDbType.BigInt).Value = CLng(dtSanadBank.Rows(0)("IDBox"))
                    command.Parameters.AddWithValue("@IDBank", SqlDbType.BigInt).Value = CLng(dtSanadBank.Rows(0)("IDBank"))
                    ' Stat is 0 for TypeSanad 18 and 1 otherwise. TypeSanad is a String, so the
                    ' comparison relies on VB's implicit numeric conversion, and a non-numeric
                    ' value throws.
                    command.Parameters.AddWithValue("@Stat", SqlDbType.Int).Value = If(TypeSanad = 18, 0, 1)
                    command.Parameters.AddWithValue("@Mon", SqlDbType.BigInt).Value = CDbl(dtSanadBank.Rows(0)("Mon"))
                    command.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = dtSanadBank.Rows(0)("Disc")
                    ' Both ledger links start as null because those rows do not exist yet; the
                    ' update at the end fills them in.
                    command.Parameters.AddWithValue("@IdBoxMoein", SqlDbType.BigInt).Value = DBNull.Value
                    command.Parameters.AddWithValue("@IdBankMoein", SqlDbType.BigInt).Value = DBNull.Value
                    If dtSanadBank.Rows(0)("NumChk") IsNot DBNull.Value Then
                        command.Parameters.AddWithValue("@NumChk", SqlDbType.BigInt).Value = CLng(dtSanadBank.Rows(0)("NumChk"))
                    Else
                        command.Parameters.AddWithValue("@NumChk", SqlDbType.BigInt).Value = DBNull.Value
                    End If
                    ' A source IdUser that is null or 0 is stored as null.
                    command.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IIf(IsDBNull(dtSanadBank.Rows(0)("IdUser")) OrElse dtSanadBank.Rows(0)("IdUser") = 0, DBNull.Value, dtSanadBank.Rows(0)("IdUser"))
                    ' IdSourcePeriod keeps the source id in both branches. It is the only link
                    ' back to the source when the target assigns a new id.
                    command.Parameters.AddWithValue("@IdSourcePeriod", SqlDbType.BigInt).Value = PrimIdSanad
                    command.Transaction = Tran
                    command.ExecuteNonQuery()
                End Using
                NewIdsanad = PrimIdSanad
            Else
                ' Here the table assigns the id. SELECT @@IDENTITY returns it as the ExecuteScalar
                ' result, and it becomes NewIdsanad.
                Using command As New SqlClient.SqlCommand("INSERT INTO  " & DBNameNewPeriod & ".dbo.Sanad_Translate_BoxBank(D_Date,IdBox,IdBank,Mon,Stat,Disc,IdBoxMoein,IdBankMoein,NumChk,IdUser,IdSourcePeriod) VALUES(@D_Date,@IdBox,@IdBank,@Mon,@Stat,@Disc,@IdBoxMoein,@IdBankMoein,@NumChk,@IdUser,@IdSourcePeriod);SELECT @@IDENTITY;", NewConectionBankToTax)
                    command.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = dtSanadBank.Rows(0)("D_date")
                    command.Parameters.AddWithValue("@IDBox", SqlDbType.BigInt).Value = CLng(dtSanadBank.Rows(0)("IDBox"))
                    command.Parameters.AddWithValue("@IDBank", SqlDbType.BigInt).Value = CLng(dtSanadBank.Rows(0)("IDBank"))
                    command.Parameters.AddWithValue("@Stat", SqlDbType.Int).Value = If(TypeSanad = 18, 0, 1)
                    command.Parameters.AddWithValue("@Mon", SqlDbType.BigInt).Value = CDbl(dtSanadBank.Rows(0)("Mon"))
                    command.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = dtSanadBank.Rows(0)("Disc")
                    command.Parameters.AddWithValue("@IdBoxMoein", SqlDbType.BigInt).Value = DBNull.Value
                    command.Parameters.AddWithValue("@IdBankMoein", SqlDbType.BigInt).Value = DBNull.Value
                    If dtSanadBank.Rows(0)("NumChk") IsNot DBNull.Value Then
                        command.Parameters.AddWithValue("@NumChk", SqlDbType.BigInt).Value = CLng(dtSanadBank.Rows(0)("NumChk"))
                    Else
                        command.Parameters.AddWithValue("@NumChk", SqlDbType.BigInt).Value = DBNull.Value
                    End If
                    command.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IIf(IsDBNull(dtSanadBank.Rows(0)("IdUser")) OrElse dtSanadBank.Rows(0)("IdUser") = 0, DBNull.Value, dtSanadBank.Rows(0)("IdUser"))
                    command.Parameters.AddWithValue("@IdSourcePeriod", SqlDbType.BigInt).Value = PrimIdSanad
                    command.Transaction = Tran
                    NewIdsanad = CLng(command.ExecuteScalar())
                End Using
            End If
            ' The description is a fixed text chosen by TypeSanad, then NewIdsanad, a dash and the
            ' trimmed source Disc. For example, id 125 with Disc " rent " gives the prefix
            ' followed by "125-rent".
            Using cmdBank As New SqlClient.SqlCommand("INSERT " & DBNameNewPeriod & ".dbo.Moein_Bank (D_date,disc,mon,T,IDBank,IdUser) VALUES(@D_date,@disc,@mon,@T,@IDBank,@IdUser);SELECT @@IDENTITY;", NewConectionBankToTax)
                cmdBank.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = dtSanadBank.Rows(0)("D_date")
                cmdBank.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = IIf(TypeSanad = 18, "انتقال از صندوق به بانک بابت سند" & NewIdsanad & "-" & dtSanadBank.Rows(0)("Disc").ToString.Trim, "انتقال از بانک به صندوق بابت سند" & NewIdsanad & "-" & dtSanadBank.Rows(0)("Disc").ToString.Trim)
                cmdBank.Parameters.AddWithValue("@mon", SqlDbType.BigInt).Value = CDbl(dtSanadBank.Rows(0)("Mon"))
                ' Bank and box get opposite T values. TypeSanad 18 gives bank 0 and box 1; any
                ' other value gives bank 1 and box 0.
                cmdBank.Parameters.AddWithValue("@T", SqlDbType.BigInt).Value = If(TypeSanad = 18, 0, 1)
                cmdBank.Parameters.AddWithValue("@IDBank", SqlDbType.BigInt).Value = CLng(dtSanadBank.Rows(0)("IDBank"))
                ' The ledger rows take IdUser from the current Id_User member, not from the source
                ' row, and 0 becomes null.
                cmdBank.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IIf(Id_User = 0, DBNull.Value, Id_User)
                cmdBank.Transaction = Tran
                NewIdMoeinBank = CLng(cmdBank.ExecuteScalar())
            End Using
            Using cmdBox As New SqlClient.SqlCommand("INSERT " & DBNameNewPeriod & ".dbo.Moein_Box (D_date,disc,mon,T,IdBox,IdUser) VALUES(@D_date,@disc,@mon,@T,@IdBox,@IdUser);SELECT @@IDENTITY;", NewConectionBankToTax)
                cmdBox.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = dtSanadBank.Rows(0)("D_date")
                cmdBox.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = IIf(TypeSanad = 18, "انتقال از صندوق به بانک بابت سند" & NewIdsanad & "-" & dtSanadBank.Rows(0)("Disc").ToString.Trim, "انتقال از بانک به صندوق بابت سند" & NewIdsanad & "-" & dtSanadBank.Rows(0)("Disc").ToString.Trim)
                cmdBox.Parameters.AddWithValue("@mon", SqlDbType.BigInt).Value = CDbl(dtSanadBank.Rows(0)("Mon"))
                cmdBox.Parameters.AddWithValue("@T", SqlDbType.BigInt).Value = If(TypeSanad = 18, 1, 0)
                cmdBox.Parameters.AddWithValue("@IDBox", SqlDbType.BigInt).Value = CLng(dtSanadBank.Rows(0)("IDBox"))
                cmdBox.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IIf(Id_User = 0, DBNull.Value, Id_User)
                cmdBox.Transaction = Tran
                NewIdMoeinBox = CLng(cmdBox.ExecuteScalar())
            End Using
            ' This links both new ledger rows to document NewIdsanad inside the same transaction,
            ' so a document is never left committed without its links.
            Using cmdInsertIdMoeinSanadTranslateBoxBank As New SqlClient.SqlCommand("UPDATE " & DBNameNewPeriod & ".dbo.Sanad_Translate_BoxBank SET IdBoxMoein=@IdBoxMoein,IdBankMoein=@IdBankMoein WHERE Id=@Id", NewConectionBankToTax)
                cmdInsertIdMoeinSanadTranslateBoxBank.Parameters.AddWithValue("@IdBoxMoein", SqlDbType.BigInt).Value = NewIdMoeinBox
                cmdInsertIdMoeinSanadTranslateBoxBank.Parameters.AddWithValue("@IdBankMoein", SqlDbType.BigInt).Value = NewIdMoeinBank
                cmdInsertIdMoeinSanadTranslateBoxBank.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = NewIdsanad
                cmdInsertIdMoeinSanadTranslateBoxBank.Transaction = Tran
                cmdInsertIdMoeinSanadTranslateBoxBank.ExecuteNonQuery()
            End Using
            ' Only after this commit are the document and both ledger rows visible in the target
            ' database.
            Tran.Commit()
            Tran.Dispose()
            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If
            If NewConectionBankToTax.State = ConnectionState.Open Then
                NewConectionBankToTax.Close()
            End If
            ' These calls run after the commit and outside Tran. If they throw, the catch reports
            ' failure even though the target rows stay committed.
            InsertIntoTransferListToTaxPeriod(TypeSanad, PrimIdSanad, NewIdsanad, DBNameNewPeriod)
            TraceUser(Id_User, GetDate(0), Date.Now.ToLongTimeString, "انتقالات بانک و صندوق", "جدید", "ثبت سند :" & NewIdsanad & " نام بانک:" & dtSanadBank.Rows(0)("BankName") & " نام صندوق:" & dtSanadBank.Rows(0)("BoxName") & " نوع انتقال:" & IIf(TypeSanad = 18, "انتقال از صندوق به بانک بابت سند", "انتقال از بانک به صندوق بابت سند") & " مبلغ:" & dtSanadBank.Rows(0)("Mon"), "")
            TransferResult.Success = True
            TransferResult.ErrorMessage = ""
            Return (TransferResult)
        Catch ex As Exception
            TransferResult.Success = False
            TransferResult.ErrorMessage = listErorr(ex.ToString, "TaxBankToBoxOrBoxToBank")
            ' After a commit or a server-side rollback, Connection is Nothing, so Rollback is
            ' called only while the transaction is still live.
            If Tran.Connection IsNot Nothing Then
                Tran.Rollback()
            End If
            Tran.Dispose()
            ' SQL Server does not roll back identity values used by a failed insert. Only
            ' InsertType 2 calls RESEED_ListSanad with 18 and the table name, and the message
            ' appears only when that call returns True. Other non-1 values also took the identity
            ' branch but skip this step.
            If InsertType = 2 Then
                If RESEED_ListSanad(18, "Sanad_Translate_BoxBank") Then
                    MessageBox.Show("شماره سند بانک و صندوق به روز رسانی شد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
            ' ConectionBank was already closed after the read, so only the target connection is
            ' closed here.
            If NewConectionBankToTax.State = ConnectionState.Open Then
                NewConectionBankToTax.Close()
            End If
            Return (TransferResult)
        End Try
    End Function
End Class
