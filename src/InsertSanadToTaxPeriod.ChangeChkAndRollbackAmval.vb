' Copies cheque-change ledger links into a new period database and removes an asset payment with
' its ledger rows. InsertSanad_ChangeChk reads a cheque's Sanad_ChangeChk rows through
' PublicFunction.ConectionBank. Inside one SqlTransaction on PublicFunction.NewConectionBankToTax,
' it copies each referenced box, bank or people ledger row from OldDbname into DBNameNewPeriod and
' adds a new Sanad_ChangeChk row that points at the copy. RoolBackAmval deletes a Get_Pay_Amval
' record and its ledger rows in DBNameNewPeriod under a CommittableTransaction enlisted on
' ConectionBank, then calls DeleteFromTransferList. Both methods open the shared connections
' themselves and report the outcome through their return value rather than letting exceptions out
' of the work.
Imports System.Data.SqlClient
Imports System.Transactions


Partial Public Class InsertSanadToTaxPeriod
    ''' <summary>
    ''' Returns True when every change row of cheque IdChk has been copied under IdNewChk, and False
    ''' after rolling back all copies made by this call.
    ''' </summary>
    Private Function InsertSanad_ChangeChk(ByVal IdChk As Long, ByVal IdNewChk As Long, ByVal DBNameNewPeriod As String, ByVal OldDbname As String) As Boolean
        Dim DtChangesChk As New DataTable
        Dim transactionchk As SqlTransaction = Nothing
        Try
            If PublicFunction.ConectionBank.State = ConnectionState.Open Then
            Else
                PublicFunction.ConectionBank.Open()
            End If
            ' The table name has no database prefix, so the rows come from whichever database
            ' ConectionBank points at.
            Using cmdGetChangeChk As New SqlCommand("Select IdChk, BoxMoein, BankMoein, PeopleMoein from Sanad_ChangeChk  where IdChk=@IdChk", PublicFunction.ConectionBank)
                cmdGetChangeChk.Parameters.AddWithValue("@IdChk", SqlDbType.BigInt).Value = IdChk
                DtChangesChk.Load(cmdGetChangeChk.ExecuteReader)
            End Using
            ' ConectionBank is closed before the second connection opens, so this read is not part
            ' of the transaction below.
            If PublicFunction.ConectionBank.State = ConnectionState.Closed Then
            Else
                PublicFunction.ConectionBank.Close()
            End If
            If PublicFunction.NewConectionBankToTax.State = ConnectionState.Open Then
            Else
                PublicFunction.NewConectionBankToTax.Open()
            End If
            ' The transaction starts even when no rows were found, so empty input commits nothing
            ' and returns True.
            transactionchk = PublicFunction.NewConectionBankToTax.BeginTransaction()
            If DtChangesChk.Rows.Count > 0 Then
                ' Each row copies at most one ledger entry: BoxMoein if set, otherwise BankMoein,
                ' otherwise PeopleMoein, and a row with all three null is skipped. For example,
                ' BoxMoein null, BankMoein 57 and PeopleMoein 12 copies Moein_Bank row 57 only.
                For i = 0 To DtChangesChk.Rows.Count - 1
                    If DtChangesChk.Rows(i).Item("BoxMoein") Is DBNull.Value Then
                        GoTo Label_100
                    End If
                    ' INSERT…SELECT copies one Moein_Box row, and @@IDENTITY then picks up the
                    ' identity just generated in this session. The second INSERT stores that value
                    ' in BoxMoein of a new change row for IdNewChk. Because the database names are
                    ' concatenated into the SQL, OldDbname and DBNameNewPeriod must both be
                    ' reachable through NewConectionBankToTax.
                    Using cmdInsertboxMoein As New SqlCommand("insert into " & DBNameNewPeriod & ".dbo.Moein_Box ([d_date], [disc], [mon], [T], [IDBox], [IdUser], [D_date2], [ColorCode])  Select D_date,disc,mon,T,IDBox,IdUser,D_date2,ColorCode from " & OldDbname & ".dbo.Moein_Box where Id =@Id ;Declare @IdMoein bigint Set @IdMoein =(Select @@IDENTITY) ; INSERT INTO " & DBNameNewPeriod & ".dbo.Sanad_ChangeChk(IdChk,BoxMoein,BankMoein,PeopleMoein,DelayChk) VALUES(@IdChk,@IdMoein,@BankMoein,@PeopleMoein,@DelayChk)", PublicFunction.NewConectionBankToTax)
                        ' The column value is turned into text and then into a Long, so a
                        ' non-numeric value throws and sends control to the rollback.
                        cmdInsertboxMoein.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = CLng(DtChangesChk.Rows(i)("BoxMoein").ToString)
                        cmdInsertboxMoein.Parameters.AddWithValue("@IdChk", SqlDbType.BigInt).Value = IdNewChk
                        cmdInsertboxMoein.Parameters.AddWithValue("@BankMoein", SqlDbType.BigInt).Value = DBNull.Value
                        cmdInsertboxMoein.Parameters.AddWithValue("@PeopleMoein", SqlDbType.BigInt).Value = DBNull.Value
                        cmdInsertboxMoein.Parameters.AddWithValue("@DelayChk", SqlDbType.BigInt).Value = 0
                        ' SqlClient refuses to run a command on a connection with a pending local
                        ' transaction unless that transaction is attached to it.
                        cmdInsertboxMoein.Transaction = transactionchk
                        cmdInsertboxMoein.ExecuteNonQuery()
                    End Using
                    ' Jumps past the bank and people branches so only the box entry is copied for
                    ' this row.
                    GoTo Label_300
Label_100:
                    If DtChangesChk.Rows(i).Item("BankMoein") Is DBNull.Value Then
                        GoTo Label_200
                    End If

                    ' This follows the same pattern as the box branch, with the new Moein_Bank
                    ' identity stored in BankMoein.
                    Using cmdInsertBankMoein As New SqlCommand("insert into " & DBNameNewPeriod & ".dbo.Moein_Bank ([d_date],[disc],[mon],[T],[IDBank],[IdUser],[D_date2],[ColorCode],[IdPos]) Select d_date,disc,mon,T,IDBank,IdUser,D_date2,ColorCode,IdPos from " & OldDbname & ".dbo.Moein_Bank where id =@Id  ;Declare @IdMoein bigint Set @IdMoein =(Select @@IDENTITY) ; INSERT INTO " & DBNameNewPeriod & ".dbo.Sanad_ChangeChk(IdChk,BoxMoein,BankMoein,PeopleMoein,DelayChk) VALUES(@IdChk,@BoxMoein,@IdMoein,@PeopleMoein,@DelayChk)", PublicFunction.NewConectionBankToTax)
                        cmdInsertBankMoein.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = CLng(DtChangesChk.Rows(i)("BankMoein").ToString)
                        cmdInsertBankMoein.Parameters.AddWithValue("@IdChk", SqlDbType.BigInt).Value = IdNewChk
                        cmdInsertBankMoein.Parameters.AddWithValue("@BoxMoein", SqlDbType.BigInt).Value = DBNull.Value
                        cmdInsertBankMoein.Parameters.AddWithValue("@PeopleMoein", SqlDbType.BigInt).Value = DBNull.Value
                        cmdInsertBankMoein.Parameters.AddWithValue("@DelayChk", SqlDbType.BigInt).Value = 0
                        cmdInsertBankMoein.Transaction = transactionchk
                        cmdInsertBankMoein.ExecuteNonQuery()
                    End Using
                    GoTo Label_300
Label_200:
                    If DtChangesChk.Rows(i).Item("PeopleMoein") Is DBNull.Value Then
                        GoTo Label_300
                    End If
                    ' This follows the same pattern again, with the new Moein_People identity
                    ' stored in PeopleMoein.
                    Using cmdInsertPeopleMoein As New SqlCommand("Insert Into  " & DBNameNewPeriod & ".dbo.Moein_People ([D_date],[disc],[mon],[T],[IdPeople],[IdUser],[Type],[Number_Type],[Type_Sanad],[D_date2],[ColorCode]) Select D_date,disc,mon,T,IdPeople,IdUser,Type,Number_Type,Type_Sanad,D_date2,ColorCode from  " & OldDbname & ".dbo.Moein_People  where Id =@Id ;Declare @IdMoein bigint Set @IdMoein =(Select @@IDENTITY) ; INSERT INTO " & DBNameNewPeriod & ".dbo.Sanad_ChangeChk(IdChk,BoxMoein,BankMoein,PeopleMoein,DelayChk) VALUES(@IdChk,@BoxMoein,@BankMoein,@IdMoein,@DelayChk)", PublicFunction.NewConectionBankToTax)
                        cmdInsertPeopleMoein.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = CLng(DtChangesChk.Rows(i)("PeopleMoein").ToString)
                        cmdInsertPeopleMoein.Parameters.AddWithValue("@IdChk", SqlDbType.BigInt).Value = IdNewChk
                        cmdInsertPeopleMoein.Parameters.AddWithValue("@BoxMoein", SqlDbType.BigInt).Value = DBNull.Value
                        cmdInsertPeopleMoein.Parameters.AddWithValue("@BankMoein", SqlDbType.BigInt).Value = DBNull.Value
                        cmdInsertPeopleMoein.Parameters.AddWithValue("@DelayChk", SqlDbType.BigInt).Value = 0
                        cmdInsertPeopleMoein.Transaction = transactionchk
                        cmdInsertPeopleMoein.ExecuteNonQuery()
                    End Using
Label_300:
                Next
            End If
            ' The commit runs only after the loop finishes, so the copies are kept all together or
            ' not at all.
            transactionchk.Commit()
            transactionchk.Dispose()
            If PublicFunction.NewConectionBankToTax.State = ConnectionState.Closed Then
            Else
                PublicFunction.NewConectionBankToTax.Close()
            End If
            Return True
        Catch ex As Exception
            ' A null check is needed because the exception may come from the read, before any
            ' transaction exists.
            If transactionchk IsNot Nothing Then
                transactionchk.Rollback()
                transactionchk.Dispose()
            End If
            If PublicFunction.NewConectionBankToTax.State = ConnectionState.Open Then
                PublicFunction.NewConectionBankToTax.Close()
            End If
            If PublicFunction.ConectionBank.State = ConnectionState.Open Then
                PublicFunction.ConectionBank.Close()
            End If
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Returns 1 after a committed deletion followed by a successful DeleteFromTransferList, and 0
    ''' otherwise. OldDbname is not read.
    ''' </summary>
    Public Function RoolBackAmval(ByVal PrimIdSanad As Long, ByVal DBNameNewPeriod As String, ByVal OldDbname As String, ByVal TypeSanad As String)
        Dim transaction As New CommittableTransaction
        ' This flag tells the catch block whether a rollback is still possible.
        Dim committed As Boolean = False
        Try
            Dim IdBoxMoein As Long = 0
            Dim IdBankMoein As Long = 0
            If PublicFunction.ConectionBank.State = ConnectionState.Open Then
            Else
                PublicFunction.ConectionBank.Open()
            End If
            ' The connection must already be open to enlist, and every command below then runs
            ' inside this distributed transaction.
            PublicFunction.ConectionBank.EnlistTransaction(transaction)
            ' When the column is null, isnull yields 0. When no row matches, ExecuteScalar returns
            ' Nothing and CLng turns it into 0.
            Using CmdIdMoeinBox As New SqlCommand("Select isnull(IdBoxMoein,0) from " & DBNameNewPeriod & ".dbo.Get_Pay_Amval where Id=@PrimIdSanad", PublicFunction.ConectionBank)
                CmdIdMoeinBox.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                IdBoxMoein = CLng(CmdIdMoeinBox.ExecuteScalar)
            End Using
            Using CmdIdMoeinBank As New SqlCommand("Select isnull(IdBankMoein,0) from " & DBNameNewPeriod & ".dbo.Get_Pay_Amval where Id=@PrimIdSanad", PublicFunction.ConectionBank)
                CmdIdMoeinBank.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                IdBankMoein = CLng(CmdIdMoeinBank.ExecuteScalar)
            End Using


            ' The payment row is deleted only after both ledger ids have been read from it, since
            ' they live in that row.
            Using CMD As New SqlCommand("DELETE " & DBNameNewPeriod & ".dbo.Get_Pay_Amval where Id=@PrimIdSanad", PublicFunction.ConectionBank)
                CMD.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                CMD.ExecuteNonQuery()
            End Using

            ' People ledger rows of Type 14 are tied to the payment by Number_Type rather than by
            ' a stored id.
            Using CMD As New SqlCommand("DELETE " & DBNameNewPeriod & ".dbo.Moein_People where [Type]=14 And Number_Type=@PrimIdSanad", PublicFunction.ConectionBank)
                CMD.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                CMD.ExecuteNonQuery()
            End Using

            ' When the lookup gave 0, this deletes only a row whose Id is 0.
            Using CMD As New SqlCommand("DELETE " & DBNameNewPeriod & ".dbo.moein_box Where Id=@IdBoxMoein", PublicFunction.ConectionBank)
                CMD.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                CMD.Parameters.AddWithValue("@IdBoxMoein", SqlDbType.NVarChar).Value = IdBoxMoein
                CMD.ExecuteNonQuery()
            End Using
            Using CMD As New SqlCommand("DELETE " & DBNameNewPeriod & ".dbo.moein_bank Where Id=@IdBankMoein", PublicFunction.ConectionBank)
                CMD.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                CMD.Parameters.AddWithValue("@IdBankMoein", SqlDbType.NVarChar).Value = IdBankMoein
                CMD.ExecuteNonQuery()
            End Using

            ' Commit happens before the connection closes. After this point the catch block no
            ' longer rolls back.
            transaction.Commit()
            committed = True
            transaction.Dispose()
            If PublicFunction.ConectionBank.State = ConnectionState.Closed Then
            Else
                PublicFunction.ConectionBank.Close()
            End If
            ' DeleteFromTransferList runs outside the transaction. If it throws, the deletions
            ' stay committed and the method still returns 0.
            DeleteFromTransferList(TypeSanad, CStr(PrimIdSanad), DBNameNewPeriod)
            Return 1
        Catch ex As Exception
            ' A rollback is attempted only while the transaction is uncommitted, because rolling
            ' back a committed transaction is not allowed.
            If Not committed Then
                transaction.Rollback()
                transaction.Dispose()
            End If
            If PublicFunction.ConectionBank.State = ConnectionState.Closed Then
            Else
                PublicFunction.ConectionBank.Close()
            End If
            Return 0
        End Try
    End Function
End Class
