' Copies one document of four kinds (Sanad_Translate_BoxBank, Sanad_BOXTBOX, the
' Sanad_BankTBank_Bed/Bes pair, Sanad_AddDecBox) with its linked moein_box or moein_bank rows from
' the database named OldDbname into the one named DBNameNewPeriod, and can delete those rows from
' DBNameNewPeriod again. Each kind has a Send function and a RoolBack function. All of them share
' the NewConectionBankToTax connection: they open it if needed, run their statements in one
' transaction, and close it. Copies keep their original Id values, so the links between document
' rows and moein rows still hold in the new database. After a commit, Send records the document
' with InsertIntoTransferListToTaxPeriod and RoolBack removes it with DeleteFromTransferList; both
' return 1 then, and 0 when an exception is caught.
Imports System.Transactions
Imports System.Data.SqlClient

Partial Public Class TransferSanadToTaxPeriod

#Region "Functions InnerClass"

#Region "BOXTBANk"
    ''' <summary>
    ''' Undoes SendBankToBoxOrBoxToBank for one Sanad_Translate_BoxBank row, working only in
    ''' DBNameNewPeriod. It reads the linked moein_box and moein_bank ids from that row, deletes the
    ''' row, then deletes the two moein rows. A CommittableTransaction enlisted on the connection
    ''' makes all five statements succeed or fail together, so the commands need no Transaction
    ''' property of their own.
    ''' </summary>
    Public Function RoolBackBankToBoxOrBoxToBank(ByVal PrimIdSanad As Long, ByVal DBNameNewPeriod As String, ByVal OldDbname As String, ByVal TypeSanad As String)
        ' Created before Try so that the Catch block can still reach it to roll back.
        Dim comit As New CommittableTransaction
        Try
            Dim IdBoxMoein As Long = 0
            Dim IdBankMoein As Long = 0
            ' The shared connection is left closed by every function here on its normal return
            ' paths, so it is opened on demand; enlisting in the transaction below needs an open
            ' connection, which is why this check comes first.
            If NewConectionBankToTax.State <> ConnectionState.Open Then
                NewConectionBankToTax.Open()
            End If
            'permission commitable transaction to Enlist that connection
            NewConectionBankToTax.EnlistTransaction(comit)

            ' The moein ids are stored only on this document row, so they must be read before the
            ' row is deleted further down. isnull turns a null link into 0. If no row has this Id,
            ' ExecuteScalar returns Nothing, which VB turns into 0 when assigned to a Long, so the
            ' later deletes then target id 0.
            Using CmdSelectIdBoxMoein As New SqlClient.SqlCommand("Select isnull(IdBoxMoein,0) from " & DBNameNewPeriod & ".dbo.Sanad_Translate_BoxBank where Id=@PrimIdSanad", NewConectionBankToTax)
                ' AddWithValue first stores the enum value SqlDbType.NVarChar as the value, and
                ' the .Value assignment then replaces it, so the parameter ends up holding
                ' PrimIdSanad.
                CmdSelectIdBoxMoein.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                IdBoxMoein = CmdSelectIdBoxMoein.ExecuteScalar

            End Using
            Using CmdSelectIdBankMoein As New SqlClient.SqlCommand("Select isnull(IdBankMoein,0) from " & DBNameNewPeriod & ".dbo.Sanad_Translate_BoxBank where Id=@PrimIdSanad", NewConectionBankToTax)
                CmdSelectIdBankMoein.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                IdBankMoein = CmdSelectIdBankMoein.ExecuteScalar

            End Using
            ' Deleting the document row first is safe because both moein ids are already held in
            ' local variables; all deletes commit together.
            Using CmdDeleteTranslateBoxBank As New SqlClient.SqlCommand("DELETE " & DBNameNewPeriod & ".dbo.Sanad_Translate_BoxBank where Id=@PrimIdSanad", NewConectionBankToTax)
                CmdDeleteTranslateBoxBank.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                CmdDeleteTranslateBoxBank.ExecuteNonQuery()
            End Using
            ' Each moein row is removed by the id read above; e.g. IdBoxMoein 310 deletes
            ' moein_box row 310 only.
            Using CmdDeleteFromMoeinBox As New SqlClient.SqlCommand("DELETE " & DBNameNewPeriod & ".dbo.moein_box Where id =@IdBoxMoein", NewConectionBankToTax)
                CmdDeleteFromMoeinBox.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                CmdDeleteFromMoeinBox.Parameters.AddWithValue("@IdBoxMoein", SqlDbType.NVarChar).Value = IdBoxMoein
                CmdDeleteFromMoeinBox.ExecuteNonQuery()
            End Using
            Using CmdDeleteFromMoeinBank As New SqlClient.SqlCommand("DELETE " & DBNameNewPeriod & ".dbo.moein_bank Where id =@IdBankMoein", NewConectionBankToTax)
                CmdDeleteFromMoeinBank.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                CmdDeleteFromMoeinBank.Parameters.AddWithValue("@IdBankMoein", SqlDbType.NVarChar).Value = IdBankMoein
                CmdDeleteFromMoeinBank.ExecuteNonQuery()
            End Using


            ' Committing makes the deletes permanent before the connection is closed.
            comit.Commit()
            comit.Dispose()
            'transaction ended
            If NewConectionBankToTax.State <> ConnectionState.Closed Then
                NewConectionBankToTax.Close()
            End If
            ' The transfer-list entry is removed only after the commit and outside that
            ' transaction; TypeSanad and DBNameNewPeriod are only passed through here.
            DeleteFromTransferList(TypeSanad, PrimIdSanad, DBNameNewPeriod)
            Return 1

        Catch ex As Exception
            ' Rolls back every delete done so far; the function then returns 0 and leaves the
            ' transfer list unchanged.
            comit.Rollback()
            comit.Dispose()
            'transaction ended
            If NewConectionBankToTax.State <> ConnectionState.Closed Then
                NewConectionBankToTax.Close()
            End If
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Copies one Sanad_Translate_BoxBank document from OldDbname into DBNameNewPeriod in a local
    ''' SqlTransaction: first its moein_box row, then its moein_bank row, then the document row
    ''' itself. Opening the connection and beginning the transaction happen before Try, so a failure
    ''' there reaches the caller as an exception rather than a 0 result.
    ''' </summary>
    Public Function SendBankToBoxOrBoxToBank(ByVal PrimIdSanad As Long, ByVal DBNameNewPeriod As String, ByVal OldDbname As String, ByVal TypeSanad As String)
        If NewConectionBankToTax.State <> ConnectionState.Open Then
            NewConectionBankToTax.Open()
        End If
        Dim MyTrans As SqlTransaction
        ' BeginTransaction starts a local transaction on the connection; each command below must
        ' be given it through its Transaction property, or SqlClient refuses to run the command
        ' while the transaction is pending.
        MyTrans = NewConectionBankToTax.BeginTransaction()
        Try
#Region "insert  BoxMoein"
            ' IDENTITY_INSERT ON lets the copy keep its Id from OldDbname, which matters because
            ' the copied document row stores that id in IdBoxMoein. SQL Server allows
            ' IDENTITY_INSERT on only one table per session at a time, so each batch switches it
            ' OFF before the next table is switched on. The id is looked up on the document row in
            ' OldDbname, so this insert does not need the document row to exist in the new
            ' database yet. Example: document 42 with IdBoxMoein 310 copies moein_box row 310 with
            ' Id 310.
            Using CmdInsertToMoeinBox As New SqlClient.SqlCommand("SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.moein_box ON;" _
                & "insert into " & DBNameNewPeriod & ".dbo.moein_box([Id],[D_date] ,[disc] ,[mon] ,[T] ,[IDBox] ,[IdUser] ,[D_date2]) Select [Id],[D_date] ,[disc] ,[mon] ,[T] ,[IDBox] ,[IdUser] ,[D_date2] From " & OldDbname & ".dbo.moein_box Where id = (select IdBoxMoein  from " & OldDbname & ".dbo.Sanad_Translate_BoxBank where Id=@PrimIdSanad);SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.moein_box OFF;", NewConectionBankToTax)
                CmdInsertToMoeinBox.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                CmdInsertToMoeinBox.Transaction = MyTrans
                CmdInsertToMoeinBox.ExecuteNonQuery()
            End Using
#End Region
#Region "insert MoeinBank"
            ' Same pattern for moein_bank through IdBankMoein. If that link is null, the
            ' comparison id = null matches nothing, so no row is copied and no error is raised.
            Using CmdInsertToMoeinBank As New SqlClient.SqlCommand("SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.moein_bank ON;" _
                & "insert into " & DBNameNewPeriod & ".dbo.moein_bank([Id],[D_date] ,[disc] ,[mon] ,[T] ,[IDBank] ,[IdUser] ,[D_date2]) Select [Id],[D_date] ,[disc] ,[mon] ,[T] ,[IDBank] ,[IdUser] ,[D_date2] From " & OldDbname & ".dbo.moein_bank Where id = (select IdBankMoein from " & OldDbname & ".dbo.Sanad_Translate_BoxBank where Id=@PrimIdSanad);SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.moein_bank OFF;", NewConectionBankToTax)
                CmdInsertToMoeinBank.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                CmdInsertToMoeinBank.Transaction = MyTrans
                CmdInsertToMoeinBank.ExecuteNonQuery()
            End Using
#End Region

#Region "insert  SanadTranslateBox"
            ' The document row is copied last with all its columns, so its IdBoxMoein and
            ' IdBankMoein point at the rows just inserted.
            Using CmdInsertToTransLateBoxBank As New SqlClient.SqlCommand("SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.Sanad_Translate_BoxBank ON;" _
                & "insert into " & DBNameNewPeriod & ".dbo.Sanad_Translate_BoxBank([Id],[D_Date] ,[IdBox] ,[IdBank] ,[Mon] ,[Stat] ,[Disc] ,[IdBoxMoein] ,[IdBankMoein] ,[NumChk] ,[IdUser] ,[D_date2]) Select [Id],[D_Date] ,[IdBox] ,[IdBank] ,[Mon] ,[Stat] ,[Disc] ,[IdBoxMoein] ,[IdBankMoein] ,[NumChk] ,[IdUser] ,[D_date2] From " & OldDbname & ".dbo.Sanad_Translate_BoxBank where Id=@PrimIdSanad;SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.Sanad_Translate_BoxBank OFF;", NewConectionBankToTax)
                CmdInsertToTransLateBoxBank.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                CmdInsertToTransLateBoxBank.Transaction = MyTrans
                CmdInsertToTransLateBoxBank.ExecuteNonQuery()
            End Using
#End Region
            ' Only after the commit is the document added to the transfer list, outside the
            ' transaction.
            MyTrans.Commit()
            MyTrans.Dispose()
            'transaction ended
            If NewConectionBankToTax.State <> ConnectionState.Closed Then
                NewConectionBankToTax.Close()
            End If
            InsertIntoTransferListToTaxPeriod(TypeSanad, PrimIdSanad, DBNameNewPeriod)
            Return 1
        Catch ex As Exception
            ' Rollback discards every insert done so far; for instance, if an Id already exists in
            ' the new database and the second insert fails, the first insert is undone as well.
            ' Then 0 is returned.
            MyTrans.Rollback()
            MyTrans.Dispose()
            'transaction ended
            If NewConectionBankToTax.State <> ConnectionState.Closed Then
                NewConectionBankToTax.Close()
            End If
            Return 0
        End Try
    End Function
#End Region

#Region "BOXTBOX"
    ''' <summary>
    ''' Undoes SendBoxToBox. It reads idsanadbed and idsanadbes from the Sanad_BOXTBOX row in
    ''' DBNameNewPeriod, deletes that row, and then deletes both Moein_Box rows in one statement,
    ''' all inside an enlisted CommittableTransaction.
    ''' </summary>
    Public Function RoolBackBoxToBox(ByVal PrimIdSanad As Long, ByVal DBNameNewPeriod As String, ByVal OldDbname As String, ByVal TypeSanad As String)
        Dim comit As New CommittableTransaction
        Try
            Dim IdSanadBedMoein As Long = 0
            Dim IdSanadBesMoein As Long = 0
            ' The open check comes before EnlistTransaction, which needs an open connection.
            If NewConectionBankToTax.State <> ConnectionState.Open Then
                NewConectionBankToTax.Open()
            End If
            'permission commitable transaction to Enlist that connection
            NewConectionBankToTax.EnlistTransaction(comit)

            ' Both ids sit on the same document row and must be read before it is deleted. A null
            ' becomes 0, and a missing row gives Nothing, which becomes 0 in the Long.
            Using CmdSelectIdSanadBestMoein As New SqlClient.SqlCommand("Select isnull(idsanadbed,0) from " & DBNameNewPeriod & ".dbo.Sanad_BOXTBOX where Id=@PrimIdSanad", NewConectionBankToTax)
                CmdSelectIdSanadBestMoein.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                IdSanadBedMoein = CmdSelectIdSanadBestMoein.ExecuteScalar

            End Using
            Using CmdSelectIdSanadBesMoein As New SqlClient.SqlCommand("Select isnull(idsanadbes,0) from " & DBNameNewPeriod & ".dbo.Sanad_BOXTBOX where Id=@PrimIdSanad", NewConectionBankToTax)
                CmdSelectIdSanadBesMoein.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                IdSanadBesMoein = CmdSelectIdSanadBesMoein.ExecuteScalar

            End Using
            Using CmdDeleteTranslateBoxBank As New SqlClient.SqlCommand("DELETE " & DBNameNewPeriod & ".dbo.Sanad_BOXTBOX where Id=@PrimIdSanad", NewConectionBankToTax)
                CmdDeleteTranslateBoxBank.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                CmdDeleteTranslateBoxBank.ExecuteNonQuery()
            End Using
            ' The two Long ids are written straight into the IN list, so the text contains digits
            ' only. For example, bed 501 and bes 502 give "id in (501,502)"; if neither link was
            ' found, the list is (0,0).
            Using CmdDeleteFromMoeinBox As New SqlClient.SqlCommand("DELETE " & DBNameNewPeriod & ".dbo.Moein_Box Where id in (" & IdSanadBedMoein & "," & IdSanadBesMoein & ")", NewConectionBankToTax)
                CmdDeleteFromMoeinBox.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                CmdDeleteFromMoeinBox.ExecuteNonQuery()
            End Using

            ' Commit makes the two deletes permanent together.
            comit.Commit()
            comit.Dispose()
            'transaction ended
            If NewConectionBankToTax.State <> ConnectionState.Closed Then
                NewConectionBankToTax.Close()
            End If
            ' Runs only once the deletes are committed, outside the transaction.
            DeleteFromTransferList(TypeSanad, PrimIdSanad, DBNameNewPeriod)
            Return 1

        Catch ex As Exception
            ' Undoes whichever deletes already ran, then returns 0 without touching the transfer
            ' list.
            comit.Rollback()
            comit.Dispose()
            'transaction ended
            If NewConectionBankToTax.State <> ConnectionState.Closed Then
                NewConectionBankToTax.Close()
            End If
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Copies one Sanad_BOXTBOX document, with both of its Moein_Box rows in a single insert and
    ''' then the document row, in a local SqlTransaction that is begun before Try.
    ''' </summary>
    Public Function SendBoxToBox(ByVal PrimIdSanad As Long, ByVal DBNameNewPeriod As String, ByVal OldDbname As String, ByVal TypeSanad As String)
        If NewConectionBankToTax.State <> ConnectionState.Open Then
            NewConectionBankToTax.Open()
        End If
        Dim MyTrans As SqlTransaction
        ' Every command below is bound to this transaction through its Transaction property.
        MyTrans = NewConectionBankToTax.BeginTransaction()
        Try
#Region "insert  BoxMoein"
            ' The union all of idsanadbed and idsanadbes produces the two Moein_Box ids to copy,
            ' read from OldDbname, and the rows keep their original Id under IDENTITY_INSERT.
            ' isnull maps a null link to 0. IN matches each Moein_Box row at most once, so when
            ' both links hold the same id that row is copied once.
            Using CmdInsertToMoeinBox As New SqlClient.SqlCommand("SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.Moein_Box ON;" _
                & "insert into " & DBNameNewPeriod & ".dbo.Moein_Box([Id] ,[D_date] ,[disc] ,[mon] ,[T] ,[IDBox] ,[IdUser] ,[D_date2]) Select [Id] ,[D_date] ,[disc] ,[mon] ,[T] ,[IDBox] ,[IdUser] ,[D_date2] From " & OldDbname & ".dbo.Moein_Box Where id in (select isnull(idsanadbed,0) from " & OldDbname & ".dbo.Sanad_BOXTBOX where Id=@PrimIdSanad union all select isnull(idsanadbes,0) from " & OldDbname & ".dbo.Sanad_BOXTBOX where Id=@PrimIdSanad);SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.Moein_Box OFF;", NewConectionBankToTax)
                CmdInsertToMoeinBox.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                CmdInsertToMoeinBox.Transaction = MyTrans
                CmdInsertToMoeinBox.ExecuteNonQuery()
            End Using
#End Region

#Region "insert  SanadBoxTBox"
            ' The document row keeps its Id, IdSanadBed and IdSanadBes, so its links resolve to
            ' the Moein_Box rows copied just above.
            Using CmdInsertToSanadBoxTBox As New SqlClient.SqlCommand("SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.Sanad_BOXTBOX ON;" _
                & "insert into " & DBNameNewPeriod & ".dbo.Sanad_BOXTBOX([Id] ,[IdNameBed] ,[IdNameBes] ,[IdUser] ,[Disc] ,[D_date] ,[Mon] ,[IdSanadBed] ,[IdSanadBes] ,[D_date2]) Select [Id] ,[IdNameBed] ,[IdNameBes] ,[IdUser] ,[Disc] ,[D_date] ,[Mon] ,[IdSanadBed] ,[IdSanadBes] ,[D_date2] From " & OldDbname & ".dbo.Sanad_BOXTBOX where Id=@PrimIdSanad;SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.Sanad_BOXTBOX OFF;", NewConectionBankToTax)
                CmdInsertToSanadBoxTBox.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                CmdInsertToSanadBoxTBox.Transaction = MyTrans
                CmdInsertToSanadBoxTBox.ExecuteNonQuery()
            End Using
#End Region
            ' Both inserts become permanent together; a failure in either leaves the new database
            ' unchanged.
            MyTrans.Commit()
            MyTrans.Dispose()
            'transaction ended
            If NewConectionBankToTax.State <> ConnectionState.Closed Then
                NewConectionBankToTax.Close()
            End If
            InsertIntoTransferListToTaxPeriod(TypeSanad, PrimIdSanad, DBNameNewPeriod)
            Return 1
        Catch ex As Exception
            ' Undoes the Moein_Box insert if the document insert failed, then returns 0.
            MyTrans.Rollback()
            MyTrans.Dispose()
            'transaction ended
            If NewConectionBankToTax.State <> ConnectionState.Closed Then
                NewConectionBankToTax.Close()
            End If
            Return 0
        End Try
    End Function
#End Region

#Region "BankTBank"
    ''' <summary>
    ''' Undoes SendBankToBank. The bed and bes sides live in two tables, Sanad_BankTBank_Bed and
    ''' Sanad_BankTBank_Bes, both matched by the same Id. So the moein_bank id is read from each,
    ''' both document rows are deleted, and then both moein_bank rows are deleted, in one enlisted
    ''' CommittableTransaction.
    ''' </summary>
    Public Function RoolBackBankToBank(ByVal PrimIdSanad As Long, ByVal DBNameNewPeriod As String, ByVal OldDbname As String, ByVal TypeSanad As String)
        Dim comit As New CommittableTransaction
        Try
            Dim IdSanadBedMoein As Long = 0
            Dim IdSanadBesMoein As Long = 0
            If NewConectionBankToTax.State <> ConnectionState.Open Then
                NewConectionBankToTax.Open()
            End If
            'permission commitable transaction to Enlist that connection
            NewConectionBankToTax.EnlistTransaction(comit)

            ' ExecuteScalar returns the first column of the first matching row, or Nothing (stored
            ' as 0) when no row has this Id.
            Using CmdSelectIdSanadBestMoein As New SqlClient.SqlCommand("Select isnull(idsanadbed,0) from " & DBNameNewPeriod & ".dbo.Sanad_BankTBank_Bed where Id=@PrimIdSanad", NewConectionBankToTax)
                CmdSelectIdSanadBestMoein.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                IdSanadBedMoein = CmdSelectIdSanadBestMoein.ExecuteScalar

            End Using
            Using CmdSelectIdSanadBesMoein As New SqlClient.SqlCommand("Select isnull(idsanadbes,0) from " & DBNameNewPeriod & ".dbo.Sanad_BankTBank_Bes where Id=@PrimIdSanad", NewConectionBankToTax)
                CmdSelectIdSanadBesMoein.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                IdSanadBesMoein = CmdSelectIdSanadBesMoein.ExecuteScalar

            End Using
            ' A delete by Id removes every Sanad_BankTBank_Bed row carrying this Id.
            Using CmdDeleteSanadBTankBno As New SqlClient.SqlCommand("DELETE " & DBNameNewPeriod & ".dbo.Sanad_BankTBank_Bed where Id=@PrimIdSanad", NewConectionBankToTax)
                CmdDeleteSanadBTankBno.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                CmdDeleteSanadBTankBno.ExecuteNonQuery()
            End Using
            Using CmdDeleteSanadBTankBes As New SqlClient.SqlCommand("DELETE " & DBNameNewPeriod & ".dbo.Sanad_BankTBank_Bes where Id=@PrimIdSanad", NewConectionBankToTax)
                CmdDeleteSanadBTankBes.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                CmdDeleteSanadBTankBes.ExecuteNonQuery()
            End Using
            ' The ids are joined into the IN list as digits, e.g. bed 700 and bes 701 give "id in
            ' (700,701)".
            Using CmdDeleteFromMoeinBox As New SqlClient.SqlCommand("DELETE " & DBNameNewPeriod & ".dbo.moein_bank Where id in (" & IdSanadBedMoein & "," & IdSanadBesMoein & ")", NewConectionBankToTax)
                CmdDeleteFromMoeinBox.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                CmdDeleteFromMoeinBox.ExecuteNonQuery()
            End Using

            comit.Commit()
            comit.Dispose()
            'transaction ended
            If NewConectionBankToTax.State <> ConnectionState.Closed Then
                NewConectionBankToTax.Close()
            End If
            ' Clears the transfer-list entry only after the deletes have committed.
            DeleteFromTransferList(TypeSanad, PrimIdSanad, DBNameNewPeriod)
            Return 1

        Catch ex As Exception
            ' Rolls back every delete done so far and returns 0.
            comit.Rollback()
            comit.Dispose()
            'transaction ended
            If NewConectionBankToTax.State <> ConnectionState.Closed Then
                NewConectionBankToTax.Close()
            End If
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Copies one bank-to-bank document. It first copies the moein_bank rows named by the Bed and
    ''' Bes tables, then the Bes row, then the Bed rows, all in one local SqlTransaction.
    ''' </summary>
    Public Function SendBankToBank(ByVal PrimIdSanad As Long, ByVal DBNameNewPeriod As String, ByVal OldDbname As String, ByVal TypeSanad As String)
        If NewConectionBankToTax.State <> ConnectionState.Open Then
            NewConectionBankToTax.Open()
        End If
        Dim MyTrans As SqlTransaction
        MyTrans = NewConectionBankToTax.BeginTransaction()
        Try
#Region "insert  BankMoein"
            ' Unlike the box version there is no isnull here, so a null link simply drops out of
            ' the IN list instead of becoming 0. The ids are read from OldDbname, so this insert
            ' can run before the document rows exist in the new database.
            Using CmdInsertToMoeinBank As New SqlClient.SqlCommand("SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.moein_bank ON;" _
                & "insert into " & DBNameNewPeriod & ".dbo.moein_bank([Id],[D_date] ,[disc] ,[mon] ,[T] ,[IDBank] ,[IdUser] ,[D_date2]) Select [Id],[D_date] ,[disc] ,[mon] ,[T] ,[IDBank] ,[IdUser] ,[D_date2] From " & OldDbname & ".dbo.moein_bank Where id in (select idsanadbed from " & OldDbname & ".dbo.Sanad_BankTBank_Bed where Id=@PrimIdSanad union all select idsanadbes from " & OldDbname & ".dbo.Sanad_BankTBank_Bes where Id=@PrimIdSanad);SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.moein_bank OFF;", NewConectionBankToTax)
                CmdInsertToMoeinBank.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                CmdInsertToMoeinBank.Transaction = MyTrans
                CmdInsertToMoeinBank.ExecuteNonQuery()
            End Using
#End Region

#Region "insert  SanadBTankBes"
            ' The Bes row is copied with its Id and IdSanadBes unchanged, so it still points at
            ' the moein_bank row copied above.
            Using CmdInsertToSanadBTankBes As New SqlClient.SqlCommand("SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.Sanad_BankTBank_Bes ON;" _
                & "insert into " & DBNameNewPeriod & ".dbo.Sanad_BankTBank_Bes([Id],[IdBankBes] ,[IdUser] ,[Disc] ,[D_date] ,[Mon] ,[IdSanadBes] ,[NumChk] ,[D_date2]) Select [Id],[IdBankBes] ,[IdUser] ,[Disc] ,[D_date] ,[Mon] ,[IdSanadBes] ,[NumChk] ,[D_date2] From " & OldDbname & ".dbo.Sanad_BankTBank_Bes where Id=@PrimIdSanad;SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.Sanad_BankTBank_Bes OFF;", NewConectionBankToTax)
                CmdInsertToSanadBTankBes.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                CmdInsertToSanadBTankBes.Transaction = MyTrans
                CmdInsertToSanadBTankBes.ExecuteNonQuery()
            End Using
#End Region
#Region "insert  SanadBTankBed"
            ' Sanad_BankTBank_Bed is copied with AutoId as well as Id, so every Bed row with this
            ' Id keeps the AutoId it had in OldDbname. IDENTITY_INSERT is what allows an explicit
            ' value in a table's identity column.
            Using CmdInsertToSanadBTankBed As New SqlClient.SqlCommand("SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.Sanad_BankTBank_Bed ON;" _
                & "insert into " & DBNameNewPeriod & ".dbo.Sanad_BankTBank_Bed([AutoId],[Id] ,[IdBankBed] ,[Mon] ,[IdSanadBed] ,[Disc]) Select [AutoId],[Id] ,[IdBankBed] ,[Mon] ,[IdSanadBed] ,[Disc] From " & OldDbname & ".dbo.Sanad_BankTBank_Bed where Id=@PrimIdSanad;SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.Sanad_BankTBank_Bed OFF;", NewConectionBankToTax)
                CmdInsertToSanadBTankBed.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                CmdInsertToSanadBTankBed.Transaction = MyTrans
                CmdInsertToSanadBTankBed.ExecuteNonQuery()
            End Using
#End Region
            ' All three inserts commit together.
            MyTrans.Commit()
            MyTrans.Dispose()
            'transaction ended
            If NewConectionBankToTax.State <> ConnectionState.Closed Then
                NewConectionBankToTax.Close()
            End If
            ' Records the transfer only after the commit.
            InsertIntoTransferListToTaxPeriod(TypeSanad, PrimIdSanad, DBNameNewPeriod)
            Return 1
        Catch ex As Exception
            ' Undoes any inserts already done and returns 0.
            MyTrans.Rollback()
            MyTrans.Dispose()
            'transaction ended
            If NewConectionBankToTax.State <> ConnectionState.Closed Then
                NewConectionBankToTax.Close()
            End If
            Return 0
        End Try
    End Function
#End Region

#Region "AddDecBox"
    ''' <summary>
    ''' Undoes SendAddDecBox. Here PrimIdSanad is matched against Sanad_AddDecBox.idsanadbox and
    ''' Moein_Box.Id, so it acts as the Moein_Box id and not as the Sanad_AddDecBox Id. Both deletes
    ''' use it directly, so no lookup step is needed.
    ''' </summary>
    Public Function RoolBackAddDecBox(ByVal PrimIdSanad As Long, ByVal DBNameNewPeriod As String, ByVal OldDbname As String, ByVal TypeSanad As String)
        Dim comit As New CommittableTransaction
        Try

            If NewConectionBankToTax.State <> ConnectionState.Open Then
                NewConectionBankToTax.Open()
            End If
            'permission commitable transaction to Enlist that connection
            NewConectionBankToTax.EnlistTransaction(comit)


            ' Removes every Sanad_AddDecBox row that points at this Moein_Box row, and then the
            ' Moein_Box row itself.
            Using CmdDeleteTranslateBoxBank As New SqlClient.SqlCommand("DELETE " & DBNameNewPeriod & ".dbo.Sanad_AddDecBox where idsanadbox=@PrimIdSanad", NewConectionBankToTax)
                CmdDeleteTranslateBoxBank.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                CmdDeleteTranslateBoxBank.ExecuteNonQuery()
            End Using
            Using CmdDeleteFromMoeinBox As New SqlClient.SqlCommand("DELETE " & DBNameNewPeriod & ".dbo.Moein_Box where Id=@PrimIdSanad", NewConectionBankToTax)
                CmdDeleteFromMoeinBox.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                CmdDeleteFromMoeinBox.ExecuteNonQuery()
            End Using

            ' Both deletes become permanent together.
            comit.Commit()
            comit.Dispose()
            'transaction ended
            If NewConectionBankToTax.State <> ConnectionState.Closed Then
                NewConectionBankToTax.Close()
            End If
            ' The transfer-list entry is removed with the same PrimIdSanad, which here is the
            ' Moein_Box id.
            DeleteFromTransferList(TypeSanad, PrimIdSanad, DBNameNewPeriod)
            Return 1

        Catch ex As Exception
            ' Rolls back whichever delete already ran and returns 0.
            comit.Rollback()
            comit.Dispose()
            'transaction ended
            If NewConectionBankToTax.State <> ConnectionState.Closed Then
                NewConectionBankToTax.Close()
            End If
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Copies one Sanad_AddDecBox entry keyed by its Moein_Box id: first the Moein_Box row whose Id
    ''' equals PrimIdSanad, then the Sanad_AddDecBox rows whose IDsanadBox equals it, in one local
    ''' SqlTransaction.
    ''' </summary>
    Public Function SendAddDecBox(ByVal PrimIdSanad As Long, ByVal DBNameNewPeriod As String, ByVal OldDbname As String, ByVal TypeSanad As String)
        If NewConectionBankToTax.State <> ConnectionState.Open Then
            NewConectionBankToTax.Open()
        End If
        Dim MyTrans As SqlTransaction
        MyTrans = NewConectionBankToTax.BeginTransaction()
        Try
#Region "insert  Moein_Box"
            ' The Moein_Box row keeps its Id under IDENTITY_INSERT, so IDsanadBox on the rows
            ' copied next still matches it.
            Using CmdInsertToMoeinBox As New SqlClient.SqlCommand("SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.Moein_Box ON;" _
                & "insert into " & DBNameNewPeriod & ".dbo.Moein_Box([Id],[D_date] ,[disc] ,[mon] ,[T] ,[IDBox] ,[IdUser] ,[D_date2]) Select [Id],[D_date] ,[disc] ,[mon] ,[T] ,[IDBox] ,[IdUser] ,[D_date2] From " & OldDbname & ".dbo.Moein_Box where Id=@PrimIdSanad;SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.Moein_Box OFF;", NewConectionBankToTax)
                CmdInsertToMoeinBox.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                CmdInsertToMoeinBox.Transaction = MyTrans
                CmdInsertToMoeinBox.ExecuteNonQuery()
            End Using
#End Region

#Region "insert  SanadAddDecBox"
            ' Matching on idsanadbox copies every row linked to that Moein_Box row, each keeping
            ' its own Id. For example, PrimIdSanad 88 copies Moein_Box 88 and all Sanad_AddDecBox
            ' rows with IDsanadBox 88.
            Using CmdInsertToSanadAddDecBox As New SqlClient.SqlCommand("SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.Sanad_AddDecBox ON;" _
                & "insert into " & DBNameNewPeriod & ".dbo.Sanad_AddDecBox([Id],[IdBox] ,[Mon] ,[D_Date] ,[Disc] ,[Flag] ,[IdUser] ,[IDsanadBox] ,[D_date2]) Select [Id],[IdBox] ,[Mon] ,[D_Date] ,[Disc] ,[Flag] ,[IdUser] ,[IDsanadBox] ,[D_date2] From " & OldDbname & ".dbo.Sanad_AddDecBox where idsanadbox=@PrimIdSanad;SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.Sanad_AddDecBox OFF;", NewConectionBankToTax)
                CmdInsertToSanadAddDecBox.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                CmdInsertToSanadAddDecBox.Transaction = MyTrans
                CmdInsertToSanadAddDecBox.ExecuteNonQuery()
            End Using
#End Region

            ' Both inserts commit together before the connection is closed.
            MyTrans.Commit()
            MyTrans.Dispose()
            'transaction ended
            If NewConectionBankToTax.State <> ConnectionState.Closed Then
                NewConectionBankToTax.Close()
            End If
            ' Records the transfer under the Moein_Box id after the commit.
            InsertIntoTransferListToTaxPeriod(TypeSanad, PrimIdSanad, DBNameNewPeriod)
            Return 1
        Catch ex As Exception
            ' Undoes the Moein_Box insert if the second insert failed, then returns 0.
            MyTrans.Rollback()
            MyTrans.Dispose()
            'transaction ended
            If NewConectionBankToTax.State <> ConnectionState.Closed Then
                NewConectionBankToTax.Close()
            End If
            Return 0
        End Try
    End Function
#End Region

#End Region

End Class
