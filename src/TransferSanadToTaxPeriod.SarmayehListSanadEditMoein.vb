' Copies a single source document and the rows that belong to it from one period database into
' another, and removes such copies again. Both database names are joined into the SQL as
' three-part names, so both must sit on the server that the shared NewConectionBankToTax
' connection reaches. Each Send method copies its rows inside one SqlTransaction, and each
' RoolBack method deletes its rows inside a System.Transactions CommittableTransaction. Each of
' them commits and closes the connection before calling the transfer-list helper, so that helper's
' work is outside the transaction. Results come back as 1 or 0, except SendListSanaddouble, which
' returns a TransferResult with the exception text.
Imports ClosedXML.Excel
Imports DevComponents.DotNetBar.Rendering
Imports System.Windows
Imports System.Data.SqlClient

Partial Public Class TransferSanadToTaxPeriod


    ''' <summary>
    ''' Copies one Get_Pay_Sarmayeh record, identified by PrimIdSanad, together with its
    ''' people-ledger rows (Type 21) and its linked box and bank ledger rows. Returns 1 on commit
    ''' and 0 after a rollback; the return type is Object, since none is declared.
    ''' </summary>
    Public Function SendSarmayeh(ByVal PrimIdSanad As Long, ByVal DBNameNewPeriod As String, ByVal OldDbname As String, ByVal TypeSanad As String)
        ' Open and BeginTransaction sit outside the Try, so a failure in either one reaches the
        ' caller as an exception instead of returning 0.
        If NewConectionBankToTax.State <> ConnectionState.Open Then
            NewConectionBankToTax.Open()
        End If

        Dim tran As SqlTransaction
        tran = NewConectionBankToTax.BeginTransaction()

        Try

            ' IDENTITY_INSERT lets the copy keep the source Id values, so ids stored in other rows
            ' (Number_Type, IdBoxMoein, IdBankMoein) still match in the new period. SQL Server
            ' allows only one table per session to have it ON, which is why each statement turns
            ' it OFF again at the end.
            Using SelectSendDaramadSanad As New SqlCommand("SET IDENTITY_INSERT " + DBNameNewPeriod + ".dbo.Moein_People ON;insert into " + DBNameNewPeriod + ".dbo.Moein_People([Id],[D_date] ,[disc] ,[mon] ,[T] ,[IDPeople] ,[IdUser] ,[Type] ,[Number_Type] ,[Type_Sanad] ,[D_date2]) Select [Id],[D_date] ,[disc] ,[mon] ,[T] ,[IDPeople] ,[IdUser] ,[Type] ,[Number_Type] ,[Type_Sanad] ,[D_date2] From " + OldDbname + ".dbo.Moein_People where [Type]=21 and Number_Type=@PrimIdSanad;SET IDENTITY_INSERT " + DBNameNewPeriod + ".dbo.Moein_People OFF;", NewConectionBankToTax)
                ' AddWithValue receives the SqlDbType enum as its value, and the .Value assignment
                ' then replaces it, so the Long id is what the query receives.
                SelectSendDaramadSanad.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                ' While a local SqlTransaction is pending on the connection, every command on it
                ' must carry that transaction, or ExecuteNonQuery throws.
                SelectSendDaramadSanad.Transaction = tran
                SelectSendDaramadSanad.ExecuteNonQuery()
            End Using

            ' The box ledger row is located through the IdBoxMoein of the source header. If the
            ' header has no matching row or the id is NULL, the equality matches nothing and no
            ' row is inserted, with no error.
            Using SelectSendSanadDouble As New SqlCommand("SET IDENTITY_INSERT " + DBNameNewPeriod + ".dbo.moein_box ON;insert into " + DBNameNewPeriod + ".dbo.moein_box([Id],[D_date] ,[disc] ,[mon] ,[T] ,[IDBox] ,[IdUser] ,[D_date2]) Select [Id],[D_date] ,[disc] ,[mon] ,[T] ,[IDBox] ,[IdUser] ,[D_date2] From " + OldDbname + ".dbo.moein_box Where id = (select IdBoxMoein  from " + OldDbname + ".dbo.Get_Pay_Sarmayeh where Id=@PrimIdSanad);SET IDENTITY_INSERT " + DBNameNewPeriod + ".dbo.moein_box OFF;", NewConectionBankToTax)
                SelectSendSanadDouble.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                SelectSendSanadDouble.Transaction = tran
                SelectSendSanadDouble.ExecuteNonQuery()
            End Using

            ' Same lookup as the box row, but through IdBankMoein into moein_bank.
            Using SelectSendSanadDouble As New SqlCommand("SET IDENTITY_INSERT " + DBNameNewPeriod + ".dbo.moein_bank ON;insert into " + DBNameNewPeriod + ".dbo.moein_bank([Id],[D_date] ,[disc] ,[mon] ,[T] ,[IDBank] ,[IdUser] ,[D_date2]) Select [Id],[D_date] ,[disc] ,[mon] ,[T] ,[IDBank] ,[IdUser] ,[D_date2] From " + OldDbname + ".dbo.moein_bank Where id = (select IdBankMoein from " + OldDbname + ".dbo.Get_Pay_Sarmayeh where Id=@PrimIdSanad);SET IDENTITY_INSERT " + DBNameNewPeriod + ".dbo.moein_bank OFF;", NewConectionBankToTax)
                SelectSendSanadDouble.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                SelectSendSanadDouble.Transaction = tran
                SelectSendSanadDouble.ExecuteNonQuery()
            End Using

            ' The header itself is copied last, after the ledger rows its IdBoxMoein and
            ' IdBankMoein point to.
            Using SelectSendSarmaye As New SqlCommand("SET IDENTITY_INSERT " + DBNameNewPeriod + ".dbo.Get_Pay_Sarmayeh ON;insert into " + DBNameNewPeriod + ".dbo.Get_Pay_Sarmayeh([Id],[D_date] ,[IdSarmayeh] ,[IdUser] ,[Active] ,[State] ,[EditFlag] ,[Cash] ,[MonHavaleh] ,[IdBankHavaleh] ,[DiscHavaleh] ,[MonPayChk] ,[MonSellChk] ,[LendP] ,[IdSanadLendP] ,[LendCharge] ,[DiscChk] ,[DiscSellChk] ,[IdBoxMoein] ,[IdBox] ,[IdBankMoein] ,[AllDisc] ,[DiscCash] ,[DiscLend] ,[Lend] ,[D_date2]) Select [Id],[D_date] ,[IdSarmayeh] ,[IdUser] ,[Active] ,[State] ,[EditFlag] ,[Cash] ,[MonHavaleh] ,[IdBankHavaleh] ,[DiscHavaleh] ,[MonPayChk] ,[MonSellChk] ,[LendP] ,[IdSanadLendP] ,[LendCharge] ,[DiscChk] ,[DiscSellChk] ,[IdBoxMoein] ,[IdBox] ,[IdBankMoein] ,[AllDisc] ,[DiscCash] ,[DiscLend] ,[Lend] ,[D_date2] From " + OldDbname + ".dbo.Get_Pay_Sarmayeh where Id=@PrimIdSanad;SET IDENTITY_INSERT " + DBNameNewPeriod + ".dbo.Get_Pay_Sarmayeh OFF;", NewConectionBankToTax)
                SelectSendSarmaye.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                SelectSendSarmaye.Transaction = tran
                SelectSendSarmaye.ExecuteNonQuery()
            End Using

            ' Committing before the connection is closed matters here; closing a connection with a
            ' pending transaction rolls it back.
            tran.Commit()
            tran.Dispose()
            If NewConectionBankToTax.State <> ConnectionState.Closed Then
                NewConectionBankToTax.Close()
            End If

            ' Called only after a successful commit, on the now closed connection, so what it
            ' records does not share the copy's transaction.
            InsertIntoTransferListToTaxPeriod(TypeSanad, PrimIdSanad, DBNameNewPeriod)
            Return 1

        Catch ex As Exception
            ' Undoes every insert made in this call, so the new period never holds a partial copy
            ' of the record.
            tran.Rollback()
            tran.Dispose()
            If NewConectionBankToTax.State <> ConnectionState.Closed Then
                NewConectionBankToTax.Close()
            End If
            Return 0

        End Try

    End Function


    ''' <summary>
    ''' Removes a copied double-entry document from the new period: its ListsanadDouble header rows
    ''' by IdManualSanad and its ItemSanadDouble items by IdListSanad, both matched against
    ''' PrimIdSanad. This mirrors what SendListSanaddouble inserts. Returns 1 or 0.
    ''' </summary>
    Public Function RoolBackListsanad(ByVal PrimIdSanad As Long, ByVal DBNameNewPeriod As String, ByVal OldDbname As String, ByVal TypeSanad As String)

        ' Created before the Try, so the Catch can always roll it back, even when Open or
        ' EnlistTransaction fails.
        Dim ct As New Transactions.CommittableTransaction

        Try
            If NewConectionBankToTax.State <> ConnectionState.Open Then
                NewConectionBankToTax.Open()
            End If
            ' After enlisting, commands on this connection run inside ct without setting their
            ' Transaction property.
            NewConectionBankToTax.EnlistTransaction(ct)

            Using SelectSendListSanadDouble As New SqlCommand("Delete " + DBNameNewPeriod + ".dbo.ListsanadDouble Where IdManualSanad = @IdManualSanad", NewConectionBankToTax)
                SelectSendListSanadDouble.Parameters.AddWithValue("@IdManualSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                SelectSendListSanadDouble.ExecuteNonQuery()
            End Using

            ' The same PrimIdSanad value is used as IdListSanad, because the send copies items
            ' whose IdListSanad equals the document's IdManualSanad.
            Using SelectSendItemSanadDouble As New SqlCommand("Delete " + DBNameNewPeriod + ".dbo.ItemSanadDouble Where IdListSanad = @IdListSanad ", NewConectionBankToTax)
                SelectSendItemSanadDouble.Parameters.AddWithValue("@IdListSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                SelectSendItemSanadDouble.ExecuteNonQuery()
            End Using

            ct.Commit()
            ct.Dispose()
            If NewConectionBankToTax.State <> ConnectionState.Closed Then
                NewConectionBankToTax.Close()
            End If
            ' Runs only after the deletes are committed and the connection is closed.
            DeleteFromTransferList(TypeSanad, PrimIdSanad, DBNameNewPeriod)

            Return 1


        Catch ex As Exception

            ' The Catch returns 0 rather than rethrowing, so callers see no exception detail from
            ' the rollback methods.
            ct.Rollback()
            ct.Dispose()
            If NewConectionBankToTax.State <> ConnectionState.Closed Then
                NewConectionBankToTax.Close()
            End If

            Return 0

        End Try

    End Function

    ''' <summary>
    ''' Deletes an exit invoice from the new period. Delivery-state rows go first, then
    ''' ListExitFactor lines, then the ExitFactor header, so dependent rows are always removed
    ''' before the row they refer to. Returns 1 or 0.
    ''' </summary>
    Public Function RoolBackExitFactor(ByVal PrimIdSanad As Long, ByVal DBNameNewPeriod As String, ByVal OldDbname As String, ByVal TypeSanad As String)
        Dim ct As New Transactions.CommittableTransaction

        Try


            If NewConectionBankToTax.State <> ConnectionState.Open Then
                NewConectionBankToTax.Open()
            End If
            NewConectionBankToTax.EnlistTransaction(ct)

            Using SelectSendListSanadDouble As New SqlCommand("Delete from  " + DBNameNewPeriod + ".dbo.tbl_Mobile_deliveryState Where ExitFactorId = @PrimIdSanad", NewConectionBankToTax)
                SelectSendListSanadDouble.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                SelectSendListSanadDouble.ExecuteNonQuery()
            End Using

            ' ListExitFactor lines are matched by IdList, which holds the ExitFactor Id.
            Using SelectSendItemSanadDouble As New SqlCommand("Delete  from " + DBNameNewPeriod + ".dbo.ListExitFactor Where IdList = @PrimIdSanad", NewConectionBankToTax)
                SelectSendItemSanadDouble.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                SelectSendItemSanadDouble.ExecuteNonQuery()
            End Using

            Using SelectSendItemSanadDouble As New SqlCommand("Delete from  " + DBNameNewPeriod + ".dbo.ExitFactor Where Id = @PrimIdSanad ", NewConectionBankToTax)
                SelectSendItemSanadDouble.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                SelectSendItemSanadDouble.ExecuteNonQuery()
            End Using

            ct.Commit()
            ct.Dispose()
            If NewConectionBankToTax.State <> ConnectionState.Closed Then
                NewConectionBankToTax.Close()
            End If
            ' Called only when all three deletes have been committed.
            DeleteFromTransferList(TypeSanad, PrimIdSanad, DBNameNewPeriod)

            Return 1

        Catch ex As Exception

            ct.Rollback()
            ct.Dispose()
            If NewConectionBankToTax.State <> ConnectionState.Closed Then
                NewConectionBankToTax.Close()
            End If

            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Reverses SendEditMoeinPeople in the new period. It reads the linked income and charge ids
    ''' from ListEditMoein first, then deletes that row, the income record, the Type 16
    ''' people-ledger rows and the charge items and header. All of this runs in one distributed
    ''' transaction.
    ''' </summary>
    Public Function RoolBackEditMoeinPeople(ByVal PrimIdSanad As Long, ByVal DBNameNewPeriod As String, ByVal OldDbname As String, ByVal TypeSanad As String)

        Dim ct As New Transactions.CommittableTransaction

        Try
            Dim IdSDaramad As Long = 0
            Dim IdSCharge As Long = 0


            If NewConectionBankToTax.State <> ConnectionState.Open Then
                NewConectionBankToTax.Open()
            End If
            NewConectionBankToTax.EnlistTransaction(ct)


            ' The two linked ids must be read before the ListEditMoein row is deleted further
            ' down; after that delete, nothing is left to look them up from.
            Using SelectSendDaramadSanadDouble As New SqlCommand("Select isnull(IdSDaramad,0) from " + DBNameNewPeriod + ".dbo.ListEditMoein where Id=@PrimIdSanad", NewConectionBankToTax)
                SelectSendDaramadSanadDouble.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                ' isnull turns a NULL column into 0, and if no row exists ExecuteScalar returns
                ' Nothing, which CLng also converts to 0. Example: row Id 7 with IdSDaramad 40 and
                ' IdSCharge NULL gives 40 and 0. The later deletes then remove get_daramad 40 and
                ' match only Id or IdSanad 0 for the charge tables.
                IdSDaramad = CLng(SelectSendDaramadSanadDouble.ExecuteScalar)
            End Using

            Using SelectSendDaramadSanadDouble As New SqlCommand("Select isnull(IdSCharge,0) from " + DBNameNewPeriod + ".dbo.ListEditMoein where Id=@PrimIdSanad", NewConectionBankToTax)
                SelectSendDaramadSanadDouble.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                IdSCharge = CLng(SelectSendDaramadSanadDouble.ExecuteScalar)
            End Using

            Using SelectSendDaramadSanadDouble As New SqlCommand("Delete " + DBNameNewPeriod + ".dbo.ListEditMoein where Id=@PrimIdSanad", NewConectionBankToTax)
                SelectSendDaramadSanadDouble.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                SelectSendDaramadSanadDouble.ExecuteNonQuery()
            End Using

            Using SelectSendDaramadSanadDouble As New SqlCommand("Delete " + DBNameNewPeriod + ".dbo.get_daramad Where id = @IdSDaramad", NewConectionBankToTax)
                SelectSendDaramadSanadDouble.Parameters.AddWithValue("@IdSDaramad", SqlDbType.NVarChar).Value = IdSDaramad
                SelectSendDaramadSanadDouble.ExecuteNonQuery()
            End Using


            ' The Type 16 people-ledger rows store the ListEditMoein id in Number_Type, the same
            ' key SendEditMoeinPeople copies them by.
            Using SelectSendItemSanadDouble As New SqlCommand("Delete " + DBNameNewPeriod + ".dbo.Moein_People where [Type]=16 and Number_Type=@PrimIdSanad", NewConectionBankToTax)
                SelectSendItemSanadDouble.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                SelectSendItemSanadDouble.ExecuteNonQuery()
            End Using


            ' Charge items are deleted by IdSanad before their listothercharge header, the reverse
            ' of the order in which the send inserts them.
            Using SelectSendDaramadDouble As New SqlCommand("Delete " + DBNameNewPeriod + ".dbo.kalaothercharge Where IdSanad = @IdSCharge", NewConectionBankToTax)
                SelectSendDaramadDouble.Parameters.AddWithValue("@IdSCharge", SqlDbType.NVarChar).Value = IdSCharge
                SelectSendDaramadDouble.ExecuteNonQuery()
            End Using

            Using SelectSendDaramadDouble As New SqlCommand("Delete " + DBNameNewPeriod + ".dbo.listothercharge Where id = @IdSCharge ", NewConectionBankToTax)
                SelectSendDaramadDouble.Parameters.AddWithValue("@IdSCharge", SqlDbType.NVarChar).Value = IdSCharge
                SelectSendDaramadDouble.ExecuteNonQuery()
            End Using

            ' Commit makes all five deletes permanent together; any exception before this point
            ' rolls back every one of them.
            ct.Commit()
            ct.Dispose()
            If NewConectionBankToTax.State <> ConnectionState.Closed Then
                NewConectionBankToTax.Close()
            End If
            DeleteFromTransferList(TypeSanad, PrimIdSanad, DBNameNewPeriod)

            Return 1


        Catch ex As Exception

            ct.Rollback()
            ct.Dispose()
            If NewConectionBankToTax.State <> ConnectionState.Closed Then
                NewConectionBankToTax.Close()
            End If

            Return 0

        End Try

    End Function

    ''' <summary>
    ''' Copies one double-entry document, its ListsanadDouble rows and their ItemSanadDouble items,
    ''' into the new period. On success it returns a TransferResult with Success True and an empty
    ''' ErrorMessage; on failure, Success False and the full exception text.
    ''' </summary>
    Public Function SendListSanaddouble(ByVal PrimIdSanad As Long, ByVal DBNameNewPeriod As String, ByVal OldDbname As String, ByVal TypeSanad As String, ByVal InsertType As Integer) As TransferResult
        Dim Tranfer As New TransferResult

        If NewConectionBankToTax.State <> ConnectionState.Open Then
            NewConectionBankToTax.Open()
        End If

        Dim tran As SqlTransaction
        tran = NewConectionBankToTax.BeginTransaction()

        Try


            ' Unlike the other copies, this one lists no Id column and does not turn
            ' IDENTITY_INSERT on, so the target assigns new identity values. Rows are linked only
            ' through IdManualSanad and IdListSanad, which are copied unchanged.
            Using SelectSendListSanadDouble As New SqlCommand("insert into " + DBNameNewPeriod + ".dbo.ListsanadDouble([FinalId] ,[StatusOnBalanceSheet] ,[IdManualSanad] ,[Turning] ,[IdUser] ,[SubHeading] ,[SanadDesc] ,[D_Date] ,[SanadState] ,[IdRelation] ,[Insert_type] ,[DayCounterSanad] ,[Active] ,[SanadType] ,[SanadTypeName] ,[D_dateConvert] ,[IdSourcePeriod]) Select [FinalId] ,[StatusOnBalanceSheet] ,[IdManualSanad] ,[Turning] ,[IdUser] ,[SubHeading] ,[SanadDesc] ,[D_Date] ,[SanadState] ,[IdRelation] ,[Insert_type] ,[DayCounterSanad] ,[Active] ,[SanadType] ,[SanadTypeName] ,[D_dateConvert],[IdSourcePeriod] From " + OldDbname + ".dbo.ListsanadDouble where IdManualSanad=@IdManualSanad", NewConectionBankToTax)
                SelectSendListSanadDouble.Parameters.AddWithValue("@IdManualSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                SelectSendListSanadDouble.Transaction = tran
                SelectSendListSanadDouble.ExecuteNonQuery()
            End Using

            ' Items are selected by IdListSanad equal to PrimIdSanad, the same value used as
            ' IdManualSanad for the header rows.
            Using SelectSendItemSanadDouble As New SqlCommand("insert into " + DBNameNewPeriod + ".dbo.ItemSanadDouble([Article] ,[Idmoein] ,[Turning] ,[moeinName] ,[IdTafsil] ,[TafsilName] ,[Refrence] ,[IdCenter1] ,[CenterName1] ,[IdCenter2] ,[CenterName2] ,[State] ,[Bed] ,[Bes] ,[ArticleDesc] ,[IdListSanad] ,[FollowUpId] ,[FollowUpDate]) Select [Article] ,[Idmoein] ,[Turning] ,[moeinName] ,[IdTafsil] ,[TafsilName] ,[Refrence] ,[IdCenter1] ,[CenterName1] ,[IdCenter2] ,[CenterName2] ,[State] ,[Bed] ,[Bes] ,[ArticleDesc] ,[IdListSanad] ,[FollowUpId] ,[FollowUpDate] From " + OldDbname + ".dbo.ItemSanadDouble where IdListSanad=@IdListSanad", NewConectionBankToTax)
                SelectSendItemSanadDouble.Parameters.AddWithValue("@IdListSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                SelectSendItemSanadDouble.Transaction = tran
                SelectSendItemSanadDouble.ExecuteNonQuery()
            End Using

            tran.Commit()
            tran.Dispose()
            If NewConectionBankToTax.State <> ConnectionState.Closed Then
                NewConectionBankToTax.Close()
            End If

            ' Recording into the transfer list happens after the commit, so an exception here
            ' reaches the Catch after the copy is already committed.
            InsertIntoTransferListToTaxPeriod(TypeSanad, PrimIdSanad, DBNameNewPeriod)
            Tranfer.Success = True
            Tranfer.ErrorMessage = ""
            Return Tranfer

        Catch ex As Exception
            tran.Rollback()
            tran.Dispose()
            If NewConectionBankToTax.State <> ConnectionState.Closed Then
                NewConectionBankToTax.Close()
            End If
            Tranfer.Success = False
            ' ex.ToString carries the exception type, message and stack trace back to the caller.
            Tranfer.ErrorMessage = ex.ToString
            Return Tranfer
        End Try

    End Function

    ''' <summary>
    ''' Copies one ListEditMoein record from the old period with its Type 16 people-ledger rows, its
    ''' other-charge header and items, and its income record, keeping the source Ids. The first four
    ''' inserts skip rows whose Id already exists in the target, so rows shared with an earlier
    ''' transfer are not copied twice. Returns 1 or 0.
    ''' </summary>
    Public Function SendEditMoeinPeople(ByVal PrimIdSanad As Long, ByVal DBNameNewPeriod As String, ByVal OldDbname As String, ByVal TypeSanad As String)
        If NewConectionBankToTax.State <> ConnectionState.Open Then
            NewConectionBankToTax.Open()
        End If

        Dim tran As SqlTransaction
        tran = NewConectionBankToTax.BeginTransaction()

        Try

            ' The Not in clause limits the insert to Ids absent from the target table. Example: if
            ' source Ids 5 and 6 match and 5 is already in the new period, only 6 is inserted.
            Using SelectSendDaramadSanad As New SqlCommand("SET IDENTITY_INSERT " + DBNameNewPeriod + ".dbo.Moein_People ON;insert into " + DBNameNewPeriod + ".dbo.Moein_People([Id],[D_date] ,[disc] ,[mon] ,[T] ,[IDPeople] ,[IdUser] ,[Type] ,[Number_Type] ,[Type_Sanad] ,[D_date2]) Select [Id],[D_date] ,[disc] ,[mon] ,[T] ,[IDPeople] ,[IdUser] ,[Type] ,[Number_Type] ,[Type_Sanad] ,[D_date2] From " + OldDbname + ".dbo.Moein_People where [Type]=16 and Number_Type=@PrimIdSanad And Id Not in (select Id from " + DBNameNewPeriod + ".dbo.Moein_People);SET IDENTITY_INSERT " + DBNameNewPeriod + ".dbo.Moein_People OFF;", NewConectionBankToTax)
                SelectSendDaramadSanad.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                SelectSendDaramadSanad.Transaction = tran
                SelectSendDaramadSanad.ExecuteNonQuery()
            End Using

            ' The charge header to copy is found through the IdSCharge of the source ListEditMoein
            ' row. A NULL IdSCharge matches nothing, and this step inserts no row.
            Using SelectSendDaramadSanad As New SqlCommand("SET IDENTITY_INSERT " + DBNameNewPeriod + ".dbo.listothercharge ON;insert into " + DBNameNewPeriod + ".dbo.listothercharge([Id],[D_date] ,[IdName] ,[IdUser] ,[Disc] ,[Activ] ,[Discount] ,[Cash] ,[MonHavaleh] ,[IdBankHavaleh] ,[DiscHavaleh] ,[MonSellChk] ,[MonPayChk] ,[Lend] ,[IdSanadLend] ,[EditFlag] ,[DiscDisC] ,[DiscCash] ,[DiscSellChk] ,[DiscChk] ,[IdBox] ,[IdBoxMoein] ,[IdBanKMoein] ,[DiscLend] ,[Sanad] ,[D_date2]  ,[FollowUpIdHavale]) Select [Id],[D_date] ,[IdName] ,[IdUser] ,[Disc] ,[Activ] ,[Discount] ,[Cash] ,[MonHavaleh] ,[IdBankHavaleh] ,[DiscHavaleh] ,[MonSellChk] ,[MonPayChk] ,[Lend] ,[IdSanadLend] ,[EditFlag] ,[DiscDisC] ,[DiscCash] ,[DiscSellChk] ,[DiscChk] ,[IdBox] ,[IdBoxMoein] ,[IdBanKMoein] ,[DiscLend] ,[Sanad] ,[D_date2]  ,[FollowUpIdHavale] From " + OldDbname + ".dbo.listothercharge Where id = (select IdSCharge from " + OldDbname + ".dbo.ListEditMoein where Id=@PrimIdSanad) And Id Not in (select Id from " + DBNameNewPeriod + ".dbo.listothercharge);SET IDENTITY_INSERT " + DBNameNewPeriod + ".dbo.listothercharge OFF;", NewConectionBankToTax)
                SelectSendDaramadSanad.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                SelectSendDaramadSanad.Transaction = tran
                SelectSendDaramadSanad.ExecuteNonQuery()
            End Using

            ' ListEditMoein here is read from OldDbname, like the charge header lookup above.
            Using SelectSendSanadDouble As New SqlCommand("SET IDENTITY_INSERT " + DBNameNewPeriod + ".dbo.kalaothercharge ON;insert into " + DBNameNewPeriod + ".dbo.kalaothercharge([Id],[IdSanad] ,[IdCharge] ,[Mon] ,[CDisc]) Select [Id],[IdSanad] ,[IdCharge] ,[Mon] ,[CDisc] From " + OldDbname + ".dbo.kalaothercharge Where IdSanad = (select IdSCharge from " + OldDbname + ".dbo.ListEditMoein where Id=@PrimIdSanad) And Id Not in (select Id from " + DBNameNewPeriod + ".dbo.kalaothercharge);SET IDENTITY_INSERT " + DBNameNewPeriod + ".dbo.kalaothercharge OFF;", NewConectionBankToTax)
                SelectSendSanadDouble.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                SelectSendSanadDouble.Transaction = tran
                SelectSendSanadDouble.ExecuteNonQuery()
            End Using

            ' Same as the charge items: the IdSDaramad lookup reads ListEditMoein from OldDbname.
            Using SelectSendSanadDouble As New SqlCommand("SET IDENTITY_INSERT " + DBNameNewPeriod + ".dbo.get_daramad ON;insert into " + DBNameNewPeriod + ".dbo.get_daramad([Id],[D_date] ,[Idname] ,[IdUser] ,[Active] ,[EditFlag] ,[Cash] ,[MonHavaleh] ,[IdBankHavaleh] ,[DiscHavaleh] ,[MonPayChk] ,[DiscChk] ,[Lend] ,[IdSanadLend] ,[DiscLend] ,[IdBoxMoein] ,[IdBox] ,[IdBankMoein] ,[AllDisc] ,[DiscCash] ,[IdDaramad] ,[D_date2]) Select [Id],[D_date] ,[Idname] ,[IdUser] ,[Active] ,[EditFlag] ,[Cash] ,[MonHavaleh] ,[IdBankHavaleh] ,[DiscHavaleh] ,[MonPayChk] ,[DiscChk] ,[Lend] ,[IdSanadLend] ,[DiscLend] ,[IdBoxMoein] ,[IdBox] ,[IdBankMoein] ,[AllDisc] ,[DiscCash] ,[IdDaramad] ,[D_date2] From " + OldDbname + ".dbo.get_daramad Where id = (select IdSDaramad from " + OldDbname + ".dbo.ListEditMoein where Id=@PrimIdSanad) And Id Not in (select Id from " + DBNameNewPeriod + ".dbo.get_daramad);SET IDENTITY_INSERT " + DBNameNewPeriod + ".dbo.get_daramad OFF;", NewConectionBankToTax)
                SelectSendSanadDouble.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                SelectSendSanadDouble.Transaction = tran
                SelectSendSanadDouble.ExecuteNonQuery()
            End Using

            ' Unlike the steps before it, this copy has no Not in filter, so every matching source
            ' row is inserted with its original Id.
            Using SelectSendSarmaye As New SqlCommand("SET IDENTITY_INSERT " + DBNameNewPeriod + ".dbo.ListEditMoein ON;insert into " + DBNameNewPeriod + ".dbo.ListEditMoein([Id],[D_Date] ,[IdCharge] ,[IdDaramad] ,[Disc] ,[Mon] ,[IdSCharge] ,[IdSDaramad] ,[IdUser] ,[EditFlag] ,[D_date2]) Select [Id],[D_Date] ,[IdCharge] ,[IdDaramad] ,[Disc] ,[Mon] ,[IdSCharge] ,[IdSDaramad] ,[IdUser] ,[EditFlag] ,[D_date2] From " + OldDbname + ".dbo.ListEditMoein where Id=@PrimIdSanad;SET IDENTITY_INSERT " + DBNameNewPeriod + ".dbo.ListEditMoein OFF;", NewConectionBankToTax)
                SelectSendSarmaye.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                SelectSendSarmaye.Transaction = tran
                SelectSendSarmaye.ExecuteNonQuery()
            End Using

            tran.Commit()
            tran.Dispose()
            If NewConectionBankToTax.State <> ConnectionState.Closed Then
                NewConectionBankToTax.Close()
            End If

            ' Reached only after the commit and the close; a failure inside the Try before this
            ' point returns 0 with nothing copied.
            InsertIntoTransferListToTaxPeriod(TypeSanad, PrimIdSanad, DBNameNewPeriod)

            Return 1

        Catch ex As Exception
            tran.Rollback()
            tran.Dispose()
            If NewConectionBankToTax.State <> ConnectionState.Closed Then
                NewConectionBankToTax.Close()
            End If
            Return 0

        End Try

    End Function

End Class
