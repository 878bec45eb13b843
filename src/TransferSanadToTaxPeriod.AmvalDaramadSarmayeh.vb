' Moves one receipt or payment document, with its ledger rows, from the old period database to the
' new one, and removes such a copy again; three document kinds follow the same pattern. Each Send
' method copies the matching Moein_People, moein_box and moein_bank rows from OldDbname into
' DBNameNewPeriod, then the header row, all with their original Id values and inside one
' SqlTransaction. Each RoolBack method reads the box and bank ledger ids from the header in the
' new period, then deletes the header and those ledger rows under a CommittableTransaction. Both
' kinds of method work on the shared PublicFunction.NewConectionBankToTax connection, open it if
' needed, close it on success and on failure, and return 1 or 0. The transfer-list helpers run
' only after a commit.
Imports System.Transactions
Imports System.Data.SqlClient
Partial Public Class TransferSanadToTaxPeriod


    ''' <summary>
    ''' Undoes SendAmval for document PrimIdSanad by deleting from DBNameNewPeriod the header and
    ''' the ledger rows that SendAmval copied.
    ''' </summary>
    Function RoolBackAmval(ByVal PrimIdSanad As Long, ByVal DBNameNewPeriod As String, ByVal OldDbname As String, ByVal TypeSanad As String)

        ' The commands below never set a Transaction property; enlisting the connection in Tran
        ' makes every later command on it part of Tran, so Commit applies all the deletes together
        ' and Rollback applies none of them.
        Dim Tran As New System.Transactions.CommittableTransaction
        Try
            Dim IdBox As Long = 0
            Dim IdBank As Long = 0
            If Not (PublicFunction.NewConectionBankToTax.State = ConnectionState.Open) Then PublicFunction.NewConectionBankToTax.Open()
            PublicFunction.NewConectionBankToTax.EnlistTransaction(Tran)

            ' Both ledger ids are read before the header is deleted, because the header is the
            ' only place this method finds them. isnull turns a NULL column into 0, and if the
            ' header row is missing ExecuteScalar returns Nothing, which CType also turns into 0.
            Using CmdIdboxMoein = New SqlCommand("Select isnull(IdBoxMoein,0) from " & DBNameNewPeriod & ".dbo.Get_Pay_Amval where Id=@PrimIdSanad", PublicFunction.NewConectionBankToTax)
                CmdIdboxMoein.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                IdBox = CType(CmdIdboxMoein.ExecuteScalar, Long)
            End Using

            Using CmdIdBankMoein = New SqlCommand("Select isnull(IdBankMoein,0) from " & DBNameNewPeriod & ".dbo.Get_Pay_Amval where Id=@PrimIdSanad", PublicFunction.NewConectionBankToTax)
                CmdIdBankMoein.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                IdBank = CType(CmdIdBankMoein.ExecuteScalar, Long)
            End Using

            ' The header goes first because FK_Get_Pay_Amval_Moein_Box, which SendAmval
            ' re-creates, makes Get_Pay_Amval.IdBoxMoein reference Moein_Box; the box row can be
            ' removed only when no header points to it.
            Using CmdGet_Pay_Amval = New SqlCommand("DELETE " & DBNameNewPeriod & ".dbo.Get_Pay_Amval where Id=@PrimIdSanad", PublicFunction.NewConectionBankToTax)
                CmdGet_Pay_Amval.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                CmdGet_Pay_Amval.ExecuteNonQuery()
            End Using

            ' Type 14 is the same value SendAmval copies with, so this removes exactly the people
            ' ledger rows that the transfer added; the two methods have to keep the same value.
            Using CmdMoein_People = New SqlCommand("DELETE " & DBNameNewPeriod & ".dbo.Moein_People where [Type]=14 and Number_Type=@PrimIdSanad", PublicFunction.NewConectionBankToTax)
                CmdMoein_People.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                CmdMoein_People.ExecuteNonQuery()
            End Using

            ' Example: with IdBoxMoein 7 and IdBankMoein NULL, this deletes moein_box row 7, and
            ' the bank delete below looks for Id 0, which removes nothing unless a row with Id 0
            ' exists.
            Using CmdMoein_Box = New SqlCommand("DELETE " & DBNameNewPeriod & ".dbo.moein_box Where Id=@IdBoxMoein", PublicFunction.NewConectionBankToTax)
                CmdMoein_Box.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                CmdMoein_Box.Parameters.AddWithValue("@IdBoxMoein", SqlDbType.NVarChar).Value = IdBox
                CmdMoein_Box.ExecuteNonQuery()
            End Using

            Using CmdMoein_Bank = New SqlCommand("DELETE " & DBNameNewPeriod & ".dbo.moein_bank Where Id=@IdBankMoein", PublicFunction.NewConectionBankToTax)
                CmdMoein_Bank.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                CmdMoein_Bank.Parameters.AddWithValue("@IdBankMoein", SqlDbType.NVarChar).Value = IdBank
                CmdMoein_Bank.ExecuteNonQuery()
            End Using

            ' Commit comes before the connection closes and before DeleteFromTransferList. The
            ' list update therefore runs outside the transaction and only after every delete has
            ' succeeded.
            Tran.Commit()
            Tran.Dispose()
            If PublicFunction.NewConectionBankToTax.State <> ConnectionState.Closed Then PublicFunction.NewConectionBankToTax.Close()
            DeleteFromTransferList(TypeSanad, PrimIdSanad, DBNameNewPeriod)
            Return 1
        Catch ex As Exception
            ' Any exception, including one from the reads, undoes the deletes already made. The
            ' exception is discarded, so the caller sees only the 0 return value.
            Tran.Rollback()
            Tran.Dispose()
            If PublicFunction.NewConectionBankToTax.State <> ConnectionState.Closed Then PublicFunction.NewConectionBankToTax.Close()
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Copies document PrimIdSanad from OldDbname into DBNameNewPeriod. Original ids are kept so
    ''' that the header's IdBoxMoein and IdBankMoein still point to the copied ledger rows.
    ''' </summary>
    Function SendAmval(ByVal PrimIdSanad As Long, ByVal DBNameNewPeriod As String, ByVal OldDbname As String, ByVal TypeSanad As String)
        If Not (PublicFunction.NewConectionBankToTax.State = ConnectionState.Open) Then PublicFunction.NewConectionBankToTax.Open()
        Dim SqlTrans As SqlTransaction
        ' BeginTransaction needs an open connection, so the open check comes first. With a local
        ' transaction pending, SqlClient runs a command on this connection only when its
        ' Transaction is set to SqlTrans, so each command below sets it.
        SqlTrans = PublicFunction.NewConectionBankToTax.BeginTransaction
        Try
            ' IDENTITY_INSERT ON lets the insert supply Id values. SQL Server allows it on only
            ' one table per session at a time, so each batch turns it OFF again before the next
            ' batch turns it ON for another table.
            Using CmdMoein_People = New SqlCommand("SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.Moein_People ON;insert into " & DBNameNewPeriod & ".dbo.Moein_People([Id],[D_date] ,[disc] ,[mon] ,[T] ,[IDPeople] ,[IdUser] ,[Type] ,[Number_Type] ,[Type_Sanad] ,[D_date2]) Select [Id],[D_date] ,[disc] ,[mon] ,[T] ,[IDPeople] ,[IdUser] ,[Type] ,[Number_Type] ,[Type_Sanad] ,[D_date2] From " & OldDbname & ".dbo.Moein_People where [Type]=14 and Number_Type=@PrimIdSanad;SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.Moein_People OFF;", PublicFunction.NewConectionBankToTax)
                CmdMoein_People.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                CmdMoein_People.Transaction = SqlTrans
                CmdMoein_People.ExecuteNonQuery()
            End Using

            ' The subquery takes the box ledger id from the old header. If that column is NULL or
            ' the header is missing, id = NULL matches no row and no box row is copied; the same
            ' holds for the bank copy below.
            Using CmdMoein_Box = New SqlCommand("SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.moein_box ON;insert into " & DBNameNewPeriod & ".dbo.moein_box([Id],[D_date] ,[disc] ,[mon] ,[T] ,[IDBox] ,[IdUser] ,[D_date2]) Select [Id],[D_date] ,[disc] ,[mon] ,[T] ,[IDBox] ,[IdUser] ,[D_date2] From " & OldDbname & ".dbo.moein_box Where id = (select IdBoxMoein  from " & OldDbname & ".dbo.Get_Pay_Amval where Id=@PrimIdSanad);SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.moein_box OFF;", PublicFunction.NewConectionBankToTax)
                CmdMoein_Box.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                CmdMoein_Box.Transaction = SqlTrans
                CmdMoein_Box.ExecuteNonQuery()
            End Using

            Using CmdMoein_Bank = New SqlCommand("SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.moein_bank ON;insert into " & DBNameNewPeriod & ".dbo.moein_bank([Id],[D_date] ,[disc] ,[mon] ,[T] ,[IDBank] ,[IdUser] ,[D_date2]) Select [Id],[D_date] ,[disc] ,[mon] ,[T] ,[IDBank] ,[IdUser] ,[D_date2] From " & OldDbname & ".dbo.moein_bank Where id = (select IdBankMoein from " & OldDbname & ".dbo.Get_Pay_Amval where Id=@PrimIdSanad);SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.moein_bank OFF;", PublicFunction.NewConectionBankToTax)
                CmdMoein_Bank.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                CmdMoein_Bank.Transaction = SqlTrans
                CmdMoein_Bank.ExecuteNonQuery()
            End Using

            ' The constraint is dropped around the header insert and re-created below. The ALTER
            ' statements run inside SqlTrans, so a rollback restores the constraint. A constraint
            ' with this name must exist in the new database, or the DROP fails and the whole
            ' transfer returns 0.
            Using Cmdcreate = New SqlCommand("ALTER TABLE " & DBNameNewPeriod & ".[dbo].[Get_Pay_Amval]  DROP  CONSTRAINT [FK_Get_Pay_Amval_Moein_Box] ", PublicFunction.NewConectionBankToTax)
                Cmdcreate.Transaction = SqlTrans
                Cmdcreate.ExecuteNonQuery()
            End Using

            ' The header is inserted after the ledger rows so that the ids it carries already
            ' exist in the new period when the constraint is checked again.
            Using CmdGet_Pay_Amval = New SqlCommand("SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.Get_Pay_Amval ON;insert into " & DBNameNewPeriod & ".dbo.Get_Pay_Amval([Id],[D_date] ,[IdAmval] ,[IdUser] ,[Active] ,[State] ,[EditFlag] ,[Cash] ,[MonHavaleh] ,[IdBankHavaleh] ,[DiscHavaleh] ,[MonPayChk] ,[MonSellChk] ,[LendP] ,[IdSanadLendP] ,[LendCharge] ,[DiscChk] ,[DiscSellChk] ,[IdBoxMoein] ,[IdBox] ,[IdBankMoein] ,[AllDisc] ,[DiscCash] ,[DiscLend] ,[Lend] ,[D_date2]) Select [Id],[D_date] ,[IdAmval] ,[IdUser] ,[Active] ,[State] ,[EditFlag] ,[Cash] ,[MonHavaleh] ,[IdBankHavaleh] ,[DiscHavaleh] ,[MonPayChk] ,[MonSellChk] ,[LendP] ,[IdSanadLendP] ,[LendCharge] ,[DiscChk] ,[DiscSellChk] ,[IdBoxMoein] ,[IdBox] ,[IdBankMoein] ,[AllDisc] ,[DiscCash] ,[DiscLend] ,[Lend] ,[D_date2] From " & OldDbname & ".dbo.Get_Pay_Amval where Id=@PrimIdSanad;SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.Get_Pay_Amval OFF;", PublicFunction.NewConectionBankToTax)
                CmdGet_Pay_Amval.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                CmdGet_Pay_Amval.Transaction = SqlTrans
                CmdGet_Pay_Amval.ExecuteNonQuery()
            End Using

            ' WITH CHECK checks every row already in Get_Pay_Amval, not just the new one. Any
            ' header whose non-NULL IdBoxMoein has no Moein_Box row makes this statement fail and
            ' rolls back the whole transfer. Example: header 42 with IdBoxMoein 7 passes only
            ' because row 7 was copied first.
            Using Cmdcreate = New SqlCommand("ALTER TABLE " & DBNameNewPeriod & ".[dbo].[Get_Pay_Amval]  WITH CHECK ADD  CONSTRAINT [FK_Get_Pay_Amval_Moein_Box] FOREIGN KEY([IdBoxMoein]) REFERENCES " & DBNameNewPeriod & ".[dbo].[Moein_Box] ([Id])", PublicFunction.NewConectionBankToTax)
                Cmdcreate.Transaction = SqlTrans
                Cmdcreate.ExecuteNonQuery()
            End Using
            ' Commit first, then close the connection. InsertIntoTransferListToTaxPeriod is called
            ' only after a successful commit, so a failed transfer never reaches the list.
            SqlTrans.Commit()
            SqlTrans.Dispose()
            If PublicFunction.NewConectionBankToTax.State <> ConnectionState.Closed Then PublicFunction.NewConectionBankToTax.Close()
            InsertIntoTransferListToTaxPeriod(TypeSanad, PrimIdSanad, DBNameNewPeriod)
            Return 1
        Catch ex As Exception
            ' The rollback removes every row inserted so far and restores the dropped constraint;
            ' the caller gets 0 and no exception.
            SqlTrans.Rollback()
            SqlTrans.Dispose()
            If PublicFunction.NewConectionBankToTax.State <> ConnectionState.Closed Then PublicFunction.NewConectionBankToTax.Close()
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Same steps as RoolBackAmval, but against Get_daramad and the people rows of Type 15.
    ''' </summary>
    Function RoolBackDaramad(ByVal PrimIdSanad As Long, ByVal DBNameNewPeriod As String, ByVal OldDbname As String, ByVal TypeSanad As String)

        ' حذف سند از لیست پردازش شده ها
        Dim Tran As New System.Transactions.CommittableTransaction
        Try
            Dim IdBox As Long = 0
            Dim IdBank As Long = 0
            If Not (PublicFunction.NewConectionBankToTax.State = ConnectionState.Open) Then PublicFunction.NewConectionBankToTax.Open()
            PublicFunction.NewConectionBankToTax.EnlistTransaction(Tran)
            ' As in RoolBackAmval, both ledger ids must be read before the header row is deleted;
            ' a missing header or a NULL column yields 0.
            Using CmdIdboxMoein = New SqlCommand("Select isnull(IdBoxMoein,0) from " & DBNameNewPeriod & ".dbo.Get_daramad where Id=@PrimIdSanad", PublicFunction.NewConectionBankToTax)
                CmdIdboxMoein.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                IdBox = CType(CmdIdboxMoein.ExecuteScalar, Long)
            End Using
            Using CmdIdBankMoein = New SqlCommand("Select isnull(IdBankMoein,0) from " & DBNameNewPeriod & ".dbo.Get_daramad where Id=@PrimIdSanad", PublicFunction.NewConectionBankToTax)
                CmdIdBankMoein.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                IdBank = CType(CmdIdBankMoein.ExecuteScalar, Long)
            End Using

            ' The header is removed before the box and bank rows that its IdBoxMoein and
            ' IdBankMoein point to.
            Using CmdGet_Pay_Amval = New SqlCommand("DELETE " & DBNameNewPeriod & ".dbo.Get_daramad where Id=@PrimIdSanad", PublicFunction.NewConectionBankToTax)
                CmdGet_Pay_Amval.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                CmdGet_Pay_Amval.ExecuteNonQuery()
            End Using

            ' Type 15 matches the filter SendDaramad uses when it copies these rows.
            Using CmdMoein_People = New SqlCommand("DELETE " & DBNameNewPeriod & ".dbo.Moein_People where [Type]=15 and Number_Type=@PrimIdSanad", PublicFunction.NewConectionBankToTax)
                CmdMoein_People.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                CmdMoein_People.ExecuteNonQuery()
            End Using

            ' When IdBox is 0 because the column was NULL or the header was missing, this looks
            ' for Id 0 and normally deletes nothing.
            Using CmdMoein_Box = New SqlCommand("DELETE " & DBNameNewPeriod & ".dbo.moein_box Where id =@IdBoxMoein", PublicFunction.NewConectionBankToTax)
                CmdMoein_Box.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                CmdMoein_Box.Parameters.AddWithValue("@IdBoxMoein", SqlDbType.NVarChar).Value = IdBox
                CmdMoein_Box.ExecuteNonQuery()
            End Using

            Using CmdMoein_Bank = New SqlCommand("DELETE " & DBNameNewPeriod & ".dbo.moein_bank Where id =@IdBankMoein", PublicFunction.NewConectionBankToTax)
                CmdMoein_Bank.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                CmdMoein_Bank.Parameters.AddWithValue("@IdBankMoein", SqlDbType.NVarChar).Value = IdBank
                CmdMoein_Bank.ExecuteNonQuery()
            End Using

            ' DeleteFromTransferList runs only after the commit succeeds; on failure the catch
            ' block returns 0 and skips it.
            Tran.Commit()
            Tran.Dispose()
            If PublicFunction.NewConectionBankToTax.State <> ConnectionState.Closed Then PublicFunction.NewConectionBankToTax.Close()
            DeleteFromTransferList(TypeSanad, PrimIdSanad, DBNameNewPeriod)
            Return 1
        Catch ex As Exception
            ' Any failure undoes all deletes in Tran and closes the shared connection; the
            ' exception is not passed on.
            Tran.Rollback()
            Tran.Dispose()
            If PublicFunction.NewConectionBankToTax.State <> ConnectionState.Closed Then PublicFunction.NewConectionBankToTax.Close()
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Same copy order and transaction handling as SendAmval, for Get_daramad and Type 15, but
    ''' without dropping and re-creating a foreign key around the header insert.
    ''' </summary>
    Function SendDaramad(ByVal PrimIdSanad As Long, ByVal DBNameNewPeriod As String, ByVal OldDbname As String, ByVal TypeSanad As String)
        If Not (PublicFunction.NewConectionBankToTax.State = ConnectionState.Open) Then PublicFunction.NewConectionBankToTax.Open()
        Dim SqlTrans As SqlTransaction
        SqlTrans = PublicFunction.NewConectionBankToTax.BeginTransaction
        Try

            ' IDENTITY_INSERT is switched OFF in the same batch so that the next batch can switch
            ' it ON for moein_box.
            Using CmdMoein_People = New SqlCommand("SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.Moein_People ON;insert into " & DBNameNewPeriod & ".dbo.Moein_People([Id],[D_date] ,[disc] ,[mon] ,[T] ,[IDPeople] ,[IdUser] ,[Type] ,[Number_Type] ,[Type_Sanad] ,[D_date2]) Select [Id],[D_date] ,[disc] ,[mon] ,[T] ,[IDPeople] ,[IdUser] ,[Type] ,[Number_Type] ,[Type_Sanad] ,[D_date2] From " & OldDbname & ".dbo.Moein_People where [Type]=15 and Number_Type=@PrimIdSanad;SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.Moein_People OFF;", PublicFunction.NewConectionBankToTax)
                CmdMoein_People.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                CmdMoein_People.Transaction = SqlTrans
                CmdMoein_People.ExecuteNonQuery()
            End Using

            ' The box ledger id comes from the old database's Get_daramad header; a NULL id or a
            ' missing header copies no row.
            Using CmdMoein_Box = New SqlCommand("SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.moein_box ON;insert into " & DBNameNewPeriod & ".dbo.moein_box([Id],[D_date] ,[disc] ,[mon] ,[T] ,[IDBox] ,[IdUser] ,[D_date2]) Select [Id],[D_date] ,[disc] ,[mon] ,[T] ,[IDBox] ,[IdUser] ,[D_date2] From " & OldDbname & ".dbo.moein_box Where id = (select IdBoxMoein  from " & OldDbname & ".dbo.Get_daramad where Id=@PrimIdSanad);SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.moein_box OFF;", PublicFunction.NewConectionBankToTax)
                CmdMoein_Box.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                CmdMoein_Box.Transaction = SqlTrans
                CmdMoein_Box.ExecuteNonQuery()
            End Using

            ' The bank ledger row is copied the same way, through IdBankMoein of the old header.
            Using CmdMoein_Bank = New SqlCommand("SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.moein_bank ON;insert into " & DBNameNewPeriod & ".dbo.moein_bank([Id],[D_date] ,[disc] ,[mon] ,[T] ,[IDBank] ,[IdUser] ,[D_date2]) Select [Id],[D_date] ,[disc] ,[mon] ,[T] ,[IDBank] ,[IdUser] ,[D_date2] From " & OldDbname & ".dbo.moein_bank Where id = (select IdBankMoein from " & OldDbname & ".dbo.Get_daramad where Id=@PrimIdSanad);SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.moein_bank OFF;", PublicFunction.NewConectionBankToTax)
                CmdMoein_Bank.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                CmdMoein_Bank.Transaction = SqlTrans
                CmdMoein_Bank.ExecuteNonQuery()
            End Using
            ' The header is inserted last, after the ledger rows it references, keeping its
            ' original Id so that later rollbacks can find it by PrimIdSanad.
            Using CmdGet_Pay_Amval = New SqlCommand("SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.Get_daramad ON;insert into " & DBNameNewPeriod & ".dbo.Get_daramad([Id],[D_date] ,[Idname] ,[IdUser] ,[Active] ,[EditFlag] ,[Cash] ,[MonHavaleh] ,[IdBankHavaleh] ,[DiscHavaleh] ,[MonPayChk] ,[DiscChk] ,[Lend] ,[IdSanadLend] ,[DiscLend] ,[IdBoxMoein] ,[IdBox] ,[IdBankMoein] ,[AllDisc] ,[DiscCash] ,[IdDaramad] ,[D_date2]) Select [Id],[D_date] ,[Idname] ,[IdUser] ,[Active] ,[EditFlag] ,[Cash] ,[MonHavaleh] ,[IdBankHavaleh] ,[DiscHavaleh] ,[MonPayChk] ,[DiscChk] ,[Lend] ,[IdSanadLend] ,[DiscLend] ,[IdBoxMoein] ,[IdBox] ,[IdBankMoein] ,[AllDisc] ,[DiscCash] ,[IdDaramad] ,[D_date2] From " & OldDbname & ".dbo.Get_daramad where Id=@PrimIdSanad;SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.Get_daramad OFF;", PublicFunction.NewConectionBankToTax)
                CmdGet_Pay_Amval.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                CmdGet_Pay_Amval.Transaction = SqlTrans
                CmdGet_Pay_Amval.ExecuteNonQuery()
            End Using
            ' InsertIntoTransferListToTaxPeriod runs only after a successful commit, outside the
            ' transaction.
            SqlTrans.Commit()
            SqlTrans.Dispose()
            If PublicFunction.NewConectionBankToTax.State <> ConnectionState.Closed Then PublicFunction.NewConectionBankToTax.Close()
            InsertIntoTransferListToTaxPeriod(TypeSanad, PrimIdSanad, DBNameNewPeriod)
            Return 1
        Catch ex As Exception
            ' Rolls back every insert made in SqlTrans, so a partial copy never stays in the new
            ' period; the caller gets 0.
            SqlTrans.Rollback()
            SqlTrans.Dispose()
            If PublicFunction.NewConectionBankToTax.State <> ConnectionState.Closed Then PublicFunction.NewConectionBankToTax.Close()
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Same steps as the other RoolBack methods, against Get_Pay_Sarmayeh and the people rows of
    ''' Type 21.
    ''' </summary>
    Function RoolBackSarmayeh(ByVal PrimIdSanad As Long, ByVal DBNameNewPeriod As String, ByVal OldDbname As String, ByVal TypeSanad As String)

        ' حذف سند از لیست پردازش شده ها
        Dim Tran As New System.Transactions.CommittableTransaction
        Try
            Dim IdBox As Long = 0
            Dim IdBank As Long = 0
            If Not (PublicFunction.NewConectionBankToTax.State = ConnectionState.Open) Then PublicFunction.NewConectionBankToTax.Open()
            PublicFunction.NewConectionBankToTax.EnlistTransaction(Tran)
            ' The ledger ids are read before the header is deleted; isnull and the CType of a
            ' missing result both give 0.
            Using CmdIdboxMoein = New SqlCommand("Select isnull(IdBoxMoein,0) from " & DBNameNewPeriod & ".dbo.Get_Pay_Sarmayeh where Id=@PrimIdSanad", PublicFunction.NewConectionBankToTax)
                CmdIdboxMoein.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                IdBox = CType(CmdIdboxMoein.ExecuteScalar, Long)
            End Using
            Using CmdIdBankMoein = New SqlCommand("Select isnull(IdBankMoein,0) from " & DBNameNewPeriod & ".dbo.Get_Pay_Sarmayeh where Id=@PrimIdSanad", PublicFunction.NewConectionBankToTax)
                CmdIdBankMoein.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                IdBank = CType(CmdIdBankMoein.ExecuteScalar, Long)
            End Using

            ' The header is deleted first, before the ledger rows it references.
            Using CmdGet_Pay_Amval = New SqlCommand("Delete " & DBNameNewPeriod & ".dbo.Get_Pay_Sarmayeh where Id=@PrimIdSanad", PublicFunction.NewConectionBankToTax)
                CmdGet_Pay_Amval.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                CmdGet_Pay_Amval.ExecuteNonQuery()
            End Using

            ' Only people ledger rows with Type 21 whose Number_Type equals this document id are
            ' removed.
            Using CmdMoein_People = New SqlCommand("Delete " & DBNameNewPeriod & ".dbo.Moein_People where [Type]=21 and Number_Type=@PrimIdSanad", PublicFunction.NewConectionBankToTax)
                CmdMoein_People.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                CmdMoein_People.ExecuteNonQuery()
            End Using

            ' If IdBox is 0, this looks for Id 0 and usually removes nothing.
            Using CmdMoein_Box = New SqlCommand("Delete " & DBNameNewPeriod & ".dbo.moein_box Where id=@IdBoxMoein", PublicFunction.NewConectionBankToTax)
                CmdMoein_Box.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                CmdMoein_Box.Parameters.AddWithValue("@IdBoxMoein", SqlDbType.NVarChar).Value = IdBox
                CmdMoein_Box.ExecuteNonQuery()
            End Using

            Using CmdMoein_Bank = New SqlCommand("Delete " & DBNameNewPeriod & ".dbo.moein_bank Where id=@IdBankMoein", PublicFunction.NewConectionBankToTax)
                CmdMoein_Bank.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                CmdMoein_Bank.Parameters.AddWithValue("@IdBankMoein", SqlDbType.NVarChar).Value = IdBank
                CmdMoein_Bank.ExecuteNonQuery()
            End Using

            ' Commit comes before the connection closes and before DeleteFromTransferList, so the
            ' list changes only after all deletes are committed.
            Tran.Commit()
            Tran.Dispose()
            If PublicFunction.NewConectionBankToTax.State <> ConnectionState.Closed Then PublicFunction.NewConectionBankToTax.Close()
            DeleteFromTransferList(TypeSanad, PrimIdSanad, DBNameNewPeriod)
            Return 1
        Catch ex As Exception
            ' On any exception the deletes are undone, the shared connection is closed, and the
            ' method returns 0 without calling DeleteFromTransferList.
            Tran.Rollback()
            Tran.Dispose()
            If PublicFunction.NewConectionBankToTax.State <> ConnectionState.Closed Then PublicFunction.NewConectionBankToTax.Close()
            Return 0
        End Try
    End Function


End Class
