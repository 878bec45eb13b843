' Links a transferred get-pay document and its other-charge record in the new tax-period database.
' Ids from the current period are mapped to new-period ids through TransferListToTaxPeriod on
' ConectionBank. That connection is closed before both cross-references are written on
' NewConectionBankToTax inside one transaction. The function returns True after commit, and False
' after any exception once it has rolled back and closed both connections.
Imports System.Data.SqlClient
Partial Public Class InsertSanadToTaxPeriod


    ''' <summary>
    ''' Only one new id is looked up per call: a zero IdGetPay_New selects the get-pay lookup,
    ''' otherwise the other-charge id is resolved from IdOtherCharge_Old and the passed
    ''' IdOtherCharge_New is replaced.
    ''' </summary>
    Private Function Update_OtherChargeRelated(ByVal IdGetPay_Old As Long, ByVal IdGetPay_New As Long, ByVal IdOtherCharge_Old As Long, ByVal IdOtherCharge_New As Long, ByVal DBNameNewPeriod As String, ByVal OldDbname As String) As Boolean
        Dim DT_Sanads = New DataTable
        Dim SqlTransactionNewPeriod As SqlTransaction
        Try
            If ConectionBank.State = ConnectionState.Open = False Then ConectionBank.Open()
            If IdGetPay_New = 0 Then
                ' Get-pay documents are recorded under transfer types 11 and 12; when no row
                ' matches, the scalar converts to 0 and the Get_Pay_Sanad update below is skipped.
                Using cmd = New SqlCommand("select IdInNewperiod from TransferListToTaxPeriod  where TypeSanad in (11,12)  and  IdInCurrentPeriod=@IdInCurrentPeriod", ConectionBank)
                    cmd.Parameters.AddWithValue("@IdInCurrentPeriod", SqlDbType.BigInt).Value = IdGetPay_Old
                    IdGetPay_New = cmd.ExecuteScalar()
                End Using



            Else
                Using cmd = New SqlCommand("select IdInNewperiod from TransferListToTaxPeriod    where TypeSanad=10 and  IdInCurrentPeriod=@IdInCurrentPeriod", ConectionBank)
                    cmd.Parameters.AddWithValue("@IdInCurrentPeriod", SqlDbType.BigInt).Value = IdOtherCharge_Old
                    IdOtherCharge_New = cmd.ExecuteScalar()
                End Using
            End If
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            If NewConectionBankToTax.State = ConnectionState.Open = False Then NewConectionBankToTax.Open()
            SqlTransactionNewPeriod = NewConectionBankToTax.BeginTransaction
            If IdGetPay_New > 0 And IdOtherCharge_New > 0 Then
                ' The database name is bracket-quoted with any closing bracket doubled, so it
                ' stays one identifier.
                Using cmd = New SqlCommand("update [" & DBNameNewPeriod.Replace("]", "]]") & "].dbo.Get_Pay_Sanad  set IdSanadCharge=@IdSanadCharge   where id=@Id", NewConectionBankToTax)
                    cmd.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = IdGetPay_New
                    cmd.Parameters.AddWithValue("@IdSanadCharge", SqlDbType.BigInt).Value = IdOtherCharge_New
                    cmd.Transaction = SqlTransactionNewPeriod
                    cmd.ExecuteNonQuery()
                End Using
            End If
            ' With IdGetPay_New 0 and IdOtherCharge_New 57, only ListOtherCharge row 57 is
            ' updated, with GetpaySanad_Relate set to 0.
            If IdOtherCharge_New > 0 Then
                Using cmd = New SqlCommand("update  [" & DBNameNewPeriod.Replace("]", "]]") & "].dbo.ListOtherCharge   set GetpaySanad_Relate=@GetpaySanad_Relate   where id=@Id", NewConectionBankToTax)
                    cmd.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = IdOtherCharge_New
                    cmd.Parameters.AddWithValue("@GetpaySanad_Relate", SqlDbType.BigInt).Value = IdGetPay_New
                    cmd.Transaction = SqlTransactionNewPeriod
                    cmd.ExecuteNonQuery()
                End Using
            End If

            ' Committing both updates together means either both cross-references are written or
            ' neither.
            SqlTransactionNewPeriod.Commit()
            SqlTransactionNewPeriod.Dispose()
            If NewConectionBankToTax.State <> ConnectionState.Closed Then NewConectionBankToTax.Close()

            Return True
        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            ' The transaction is Nothing when the failure happened before BeginTransaction, such
            ' as during a lookup, so there is nothing to roll back.
            If SqlTransactionNewPeriod IsNot Nothing Then
                SqlTransactionNewPeriod.Rollback()
                SqlTransactionNewPeriod.Dispose()
            End If
            If NewConectionBankToTax.State = ConnectionState.Open Then NewConectionBankToTax.Close()
            Return False
        End Try
    End Function

End Class
