' Reverses a receipt or payment voucher posted into the period database named by DBNameNewPeriod.
' It reads the voucher's linked box and bank ledger ids, then deletes the voucher row. When
' StateGetPay is 0 it also records the linked sell invoice and deletes the PayLimitFrosh rows. It
' then deletes the box, bank, type-12 people ledger and cheque rows, all in one
' CommittableTransaction on the shared ConectionBank. After the commit, RoolBackFactor and
' DeleteFromTransferList run outside that transaction.
Imports FarsiLibrary.Win
Imports System.Data.SqlClient
Imports CYVOVO.PublicFunction
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Transactions
Partial Public Class InsertSanadToTaxPeriod
    ''' <summary>
    ''' Returns 1 on success, or 0 when any step throws or RoolBackFactor returns 0; with no As
    ''' clause the result is typed Object.
    ''' </summary>
    Public Function RoolBackGetPay(ByVal PrimIdSanad As Long, ByVal StateGetPay As Integer, ByVal DBNameNewPeriod As String, ByVal OldDbname As String, ByVal TypeSanad As String)
        Dim IdBankMoein As Long = 0
        ' Every delete below runs in this transaction, and it commits only after the last cheque
        ' delete, so a failure before that point undoes them all.
        Dim scope As New CommittableTransaction
        Dim Committed As Boolean = False
        Try

            Dim NumberType As String = ""
            ' StateGetPay chooses the Chk_Get_Pay column that is matched against the voucher id: 0
            ' uses Number_Type, any other value uses Current_Number_Type.
            If StateGetPay = 0 Then
                NumberType = "Number_Type"
            Else
                NumberType = "Current_Number_Type"
            End If
            Dim IdBoxMoein, IdBankMein As Long
            Dim Result As Integer
            IdBoxMoein = 0
            IdBankMein = 0
            If ConectionBank.State = ConnectionState.Open = False Then
                ConectionBank.Open()
            End If


            ' Enlisting requires an open connection, which is why the open check comes first.
            ConectionBank.EnlistTransaction(scope)



            Using sCmd3 As New SqlClient.SqlCommand("Select isnull(IdBoxMoein,0) from " & DBNameNewPeriod & ".dbo.Get_Pay_Sanad where Id=@PrimIdSanad", ConectionBank)
                sCmd3.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                IdBoxMoein = sCmd3.ExecuteScalar

            End Using
            Using sCmd4 As New SqlClient.SqlCommand("Select isnull(IdBankMoein,0) from " & DBNameNewPeriod & ".dbo.Get_Pay_Sanad where Id=@PrimIdSanad", ConectionBank)
                sCmd4.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                IdBankMein = sCmd4.ExecuteScalar

            End Using
            Using sCmd5 As New SqlClient.SqlCommand("Delete " & DBNameNewPeriod & ".dbo.Get_Pay_Sanad Where id = @PrimIdSanad", ConectionBank)
                sCmd5.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                sCmd5.ExecuteNonQuery()
            End Using
            Dim IdFactorSell As Long = 0
            If StateGetPay = 0 Then
                ' This has to run before the PayLimitFrosh delete, because the subquery finds the
                ' invoice through those rows. If several invoices match, only the first row's
                ' value is kept.
                Using sCmdApply As New SqlClient.SqlCommand("select isnull(Idfactor,0) from " & DBNameNewPeriod & ".dbo.listfactorsell where IdFactor in (select IdFactor from " & DBNameNewPeriod & ".dbo.PayLimitFrosh where IdSanad=@PrimIdSanad)", ConectionBank)
                    sCmdApply.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                    IdFactorSell = sCmdApply.ExecuteScalar
                End Using
                Using sCmdGet As New SqlClient.SqlCommand("Delete " & DBNameNewPeriod & ".dbo.PayLimitFrosh where IdSanad=@PrimIdSanad ", ConectionBank)
                    sCmdGet.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                    sCmdGet.ExecuteNonQuery()
                End Using
            End If
            ' Only @IdBoxMoein is used by this statement. When it is 0, only a row whose id is 0
            ' would be removed.
            Using sCmdApply As New SqlClient.SqlCommand("Delete " & DBNameNewPeriod & ".dbo.moein_box Where id = @IdBoxMoein", ConectionBank)
                sCmdApply.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad : sCmdApply.Parameters.AddWithValue("@IdBoxMoein", SqlDbType.NVarChar).Value = IdBoxMoein
                sCmdApply.ExecuteNonQuery()
            End Using
            Using sCmdApply As New SqlClient.SqlCommand("Delete " & DBNameNewPeriod & ".dbo.moein_bank Where id = @IdBankMoein", ConectionBank)
                sCmdApply.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad : sCmdApply.Parameters.AddWithValue("@IdBankMoein", SqlDbType.NVarChar).Value = IdBankMein
                sCmdApply.ExecuteNonQuery()
            End Using
            ' People-ledger entries of type 12 store the voucher id in Number_Type.
            Using sCmd As New SqlClient.SqlCommand("Delete " & DBNameNewPeriod & ".dbo.Moein_People Where [Type]=12 and Number_Type=@PrimIdSanad", ConectionBank)
                sCmd.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                sCmd.ExecuteNonQuery()
            End Using

            ' Chk_Id and chk_state are cleared before Chk_Get_Pay because their subqueries locate
            ' ids through the Chk_Get_Pay rows.
            Using sCmdApply As New SqlClient.SqlCommand("Delete " & DBNameNewPeriod & ".dbo.Chk_Id where id in (select Id from " & DBNameNewPeriod & ".dbo.Chk_Get_Pay where " & NumberType & "=@PrimIdSanad ) ", ConectionBank)
                sCmdApply.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                sCmdApply.ExecuteNonQuery()
            End Using
            Using sCmdApply As New SqlClient.SqlCommand("Delete " & DBNameNewPeriod & ".dbo.chk_state where id in (select Id from " & DBNameNewPeriod & ".dbo.Chk_Get_Pay where " & NumberType & "=@PrimIdSanad ) ", ConectionBank)
                sCmdApply.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                sCmdApply.ExecuteNonQuery()
            End Using
            Using sCmdApply As New SqlClient.SqlCommand("Delete " & DBNameNewPeriod & ".dbo.Chk_Get_Pay Where  " & NumberType & "=@PrimIdSanad ", ConectionBank)
                sCmdApply.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                sCmdApply.ExecuteNonQuery()
            End Using
            scope.Commit()
            ' The flag stops the catch block from rolling back work that is already committed if a
            ' later step throws.
            Committed = True
            scope.Dispose()
            ' Closing here means the invoice rollback runs on a freshly opened connection outside
            ' the transaction, so its failure cannot undo the deletes above.
            If ConectionBank.State = ConnectionState.Closed = False Then
                ConectionBank.Close()
            End If
            Result = 1
            If StateGetPay = 0 Then
                If ConectionBank.State = ConnectionState.Open = False Then
                    ConectionBank.Open()
                End If
                ' This runs only when an invoice was found; for example, IdFactorSell 0 leaves
                ' Result at 1.
                If IdFactorSell > 0 Then Result = RoolBackFactor(IdFactorSell, 3, DBNameNewPeriod, OldDbname, 3)
                If ConectionBank.State = ConnectionState.Closed = False Then
                    ConectionBank.Close()
                End If
            End If

            ' A 0 here skips the transfer-list removal even though the voucher deletes are already
            ' committed.
            If Result = 0 Then Return 0
            DeleteFromTransferList(TypeSanad, PrimIdSanad, DBNameNewPeriod)

            Return 1
        Catch ex As Exception
            ' Rollback applies only before the commit has happened.
            If Not Committed Then scope.Rollback()
            scope.Dispose()
            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If
            Return 0
        End Try
    End Function


End Class
