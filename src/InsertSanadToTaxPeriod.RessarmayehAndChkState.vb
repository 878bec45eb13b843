' Two helpers for InsertSanadToTaxPeriod. Ressarmayeh measures how far a new balance is from an
' old one. InsertChk_state makes one check's Chk_State rows in the new-period database match those
' in the old-period database. It first compares the row counts for that id over ConectionBank and
' closes that connection. It then opens a transaction on NewConectionBankToTax and, only when the
' counts differ, replaces the new rows with copies of the old ones and copies
' Chk_Get_Pay.Current_State.
Imports System.Data.SqlClient
Imports System.Data.SqlTypes

Partial Public Class InsertSanadToTaxPeriod


    Private Function Ressarmayeh(ByVal Newmandeh As Long, ByVal mandeh As Long) As Long

        ' Balances of one sign (zero counts as either) give the gap between magnitudes, e.g.
        ' -700 and -250 give 450; balances of opposite signs give the sum of magnitudes, e.g.
        ' -700 and 250 give 950. Math.Abs throws OverflowException for Long.MinValue.
        If (Newmandeh <= 0 And mandeh <= 0) Or (Newmandeh >= 0 And mandeh >= 0) Then
            Return Math.Abs(Math.Abs(Newmandeh) - Math.Abs(mandeh))

        ElseIf (Newmandeh < 0 And mandeh > 0) Or (Newmandeh > 0 And mandeh < 0) Then

            Return Math.Abs(Math.Abs(Newmandeh) + Math.Abs(mandeh))
        Else
            Return Math.Abs(Math.Abs(Newmandeh) - Math.Abs(mandeh))
        End If

    End Function


    ''' <summary>
    ''' Returns True after the commit, including when the counts match and nothing is written.
    ''' Returns False after rolling back on any exception. Both database names are joined into the
    ''' SQL text as they are, so they must be valid names.
    ''' </summary>
    Private Function InsertChk_state(ByVal IdChk As Long, ByVal IdNewChk As Long, DBNameNewPeriod As String, OldDbname As String) As Boolean
        Dim dateTable As New DataTable
        Dim tran As SqlClient.SqlTransaction = Nothing
        Try

            If PublicFunction.ConectionBank.State <> ConnectionState.Open Then PublicFunction.ConectionBank.Open()
            ' The FULL OUTER JOIN keeps the id even if only one database has it, and ISNULL counts
            ' the missing side as 0. The WHERE keeps the id only when the counts differ, so the
            ' table gets one row or none. For example, 3 old rows and 2 new rows give Diff 1 and a
            ' row, while 3 and 3 give no row.
            Using Command2 As New SqlClient.SqlCommand("SELECT ISNULL(a.Id, b.Id) AS Idchk, ISNULL(a.Cnt1, 0) AS Count_DB1, ISNULL(b.Cnt2, 0) AS Count_DB2, ISNULL(a.Cnt1, 0) - ISNULL(b.Cnt2, 0) AS Diff FROM ( SELECT Id, COUNT(*) AS Cnt1 FROM " & OldDbname & ".dbo.Chk_State WHERE Id =@IdChk GROUP BY Id ) a FULL OUTER JOIN ( SELECT Id, COUNT(*) AS Cnt2 FROM " & DBNameNewPeriod & ".dbo.Chk_State WHERE Id =@IdChk GROUP BY Id ) b ON a.Id = b.Id WHERE ISNULL(a.Cnt1, 0) <> ISNULL(b.Cnt2, 0) ORDER BY Idchk", PublicFunction.ConectionBank)
                ' The BigInt passed to AddWithValue is replaced by IdNewChk at once, and the
                ' parameter type comes from that Long.
                Command2.Parameters.AddWithValue("@IdChk", SqlDbType.BigInt).Value = IdNewChk
                dateTable.Load(Command2.ExecuteReader)
            End Using
            If PublicFunction.ConectionBank.State <> ConnectionState.Closed Then PublicFunction.ConectionBank.Close()

            If PublicFunction.NewConectionBankToTax.State <> ConnectionState.Open Then PublicFunction.NewConectionBankToTax.Open()
            ' The transaction starts before the count check, so the delete, insert and update
            ' commit or roll back together.
            tran = PublicFunction.NewConectionBankToTax.BeginTransaction
            If dateTable.Rows.Count > 0 Then

                ' Deleting first keeps the copy from adding duplicates, so the new database ends
                ' with exactly the old rows for this id.
                Using Command1 As New SqlClient.SqlCommand("delete from " & DBNameNewPeriod & ".dbo.Chk_State WHERE Id =@IdChk ", PublicFunction.NewConectionBankToTax)
                    Command1.Parameters.AddWithValue("@IdChk", SqlDbType.BigInt).Value = IdNewChk
                    Command1.Transaction = tran
                    Command1.ExecuteNonQuery()

                End Using

                Using Command2 As New SqlClient.SqlCommand("INSERT INTO " & DBNameNewPeriod & ".dbo.chk_state ( [Id] ,[D_Date] ,[Current_State] ,[Disc] ,[TmpId] ,[IdUser] ,[D_date2] ,[Current_Number_Type] ,[C_Kind],[C_Type],[C_Type_Chk],[C_IdPeople]) " _
                                                           & "SELECT Id,[D_Date] ,[Current_State] ,[Disc] ,[TmpId] ,[IdUser] ,[D_date2] ,[Current_Number_Type],[C_Kind],[C_Type],[C_Type_Chk],[C_IdPeople] FROM " & OldDbname & ".dbo.chk_state WHERE  Id=@IdChk", PublicFunction.NewConectionBankToTax)
                    Command2.Parameters.AddWithValue("@IdChk", SqlDbType.BigInt).Value = IdNewChk
                    Command2.Transaction = tran
                    Command2.ExecuteNonQuery()

                End Using
                'update Current_State of chk_get_pay
                Using Command2 As New SqlClient.SqlCommand("update " & DBNameNewPeriod & ".dbo.Chk_Get_Pay  SET	 Current_State=(select Current_State from " & OldDbname & ".dbo.Chk_Get_Pay where id=@IdChk)  where id=@IdChk", PublicFunction.NewConectionBankToTax)
                    ' The subquery yields NULL when the old database has no Chk_Get_Pay row for
                    ' the id. If it has several rows, SQL Server raises an error and the catch
                    ' rolls back.
                    Command2.Parameters.AddWithValue("@IdChk", SqlDbType.BigInt).Value = IdNewChk
                    Command2.Transaction = tran
                    Command2.ExecuteNonQuery()
                End Using
            End If

            tran.Commit()
            tran.Dispose()


            If PublicFunction.NewConectionBankToTax.State <> ConnectionState.Closed Then PublicFunction.NewConectionBankToTax.Close()
            Return True
        Catch ex As Exception
            ' tran is still Nothing if the failure came before BeginTransaction, such as in the
            ' count query.
            If tran IsNot Nothing Then
                tran.Rollback()
                tran.Dispose()
            End If
            If PublicFunction.NewConectionBankToTax.State = ConnectionState.Open Then PublicFunction.NewConectionBankToTax.Close()
            If PublicFunction.ConectionBank.State <> ConnectionState.Closed Then PublicFunction.ConectionBank.Close()
            Return False
        End Try


    End Function


End Class
