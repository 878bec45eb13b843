' Undoes documents that were copied into a new period's database, with one public rollback
' function for each document kind. Each function opens the class's shared connection and enlists
' it in a CommittableTransaction. It reads any linked ledger ids from the document's header row,
' then deletes the header and its linked ledger rows in the database named by DBNameNewPeriod,
' commits, and closes the connection. Only after a commit does it call DeleteFromTransferList,
' which reopens the connection and removes the matching TransferListToTaxPeriod entry outside the
' transaction. Database names are bracket-quoted by QuoteDbName before being spliced into the SQL,
' and row values are passed as parameters, except the id lists in the box-to-box and bank-to-bank
' deletes.
Imports System.Data.SqlClient
Imports System.Transactions
Imports BCSApi.Classes
Partial Public Class InsertSanadToTaxPeriod
#Region "Sanad Sarmayeh"
  
    ''' <summary>
    ''' Removes a Get_Pay_Sarmayeh document together with its people, box and bank ledger rows. It
    ''' returns 1 when the transaction commits and 0 when any step throws; in that case every delete
    ''' already run in this call is rolled back.
    ''' </summary>
    Public Function RoolBackSarmayeh(ByVal PrimIdSanad As Long, ByVal DBNameNewPeriod As String, ByVal OldDbname As String, ByVal TypeSanad As String)
        Dim Result10 As Object
        ' The transaction is created before the Try so that the Catch block can still roll it
        ' back. Once the connection is enlisted, each command that follows runs inside this one
        ' unit of work.
        Dim MyTransaction As New CommittableTransaction
        Try
            Dim IdBoxMoein As Long = 0
            Dim IdbankMoein As Long = 0
            ' EnlistTransaction needs an open connection, so the connection is opened first
            ' whenever it is in any other state.
            If (ConectionBank.State = ConnectionState.Open) = False Then ConectionBank.Open()
            ConectionBank.EnlistTransaction(MyTransaction)
            ' Both linked ids must be read before the header row is deleted, because that row is
            ' where they come from. ISNULL turns a null column into 0. If no row matches,
            ' ExecuteScalar returns Nothing, which VB converts to 0 when it is assigned to a Long,
            ' so the later deletes then target id 0.
            Using CmdGet_IdBoxMoein As New SqlCommand("Select isnull(IdBoxMoein,0) from " & QuoteDbName(DBNameNewPeriod) & ".dbo.Get_Pay_Sarmayeh where Id=@PrimIdSanad", ConectionBank)
                CmdGet_IdBoxMoein.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                IdBoxMoein = CmdGet_IdBoxMoein.ExecuteScalar
            End Using
            Using CmdGet_IdbankMoein As New SqlCommand("Select isnull(IdBankMoein,0) from " & QuoteDbName(DBNameNewPeriod) & ".dbo.Get_Pay_Sarmayeh where Id=@PrimIdSanad", ConectionBank)
                CmdGet_IdbankMoein.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                IdbankMoein = CmdGet_IdbankMoein.ExecuteScalar
            End Using
            ' The header is deleted only after both ids have been captured in local variables; the
            ' ledger deletes below use those copies.
            Using DeleteGet_Pay_Sarmayeh As New SqlCommand("Delete " & QuoteDbName(DBNameNewPeriod) & ".dbo.Get_Pay_Sarmayeh where Id=@PrimIdSanad", ConectionBank)
                DeleteGet_Pay_Sarmayeh.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                DeleteGet_Pay_Sarmayeh.ExecuteNonQuery()
            End Using
            ' Only people-ledger rows with Type 21 whose Number_Type equals the document id are
            ' removed, so rows of other types that carry the same number stay.
            Using DeleteMoein_People As New SqlCommand("Delete " & QuoteDbName(DBNameNewPeriod) & ".dbo.Moein_People where [Type]=21 and Number_Type=@PrimIdSanad", ConectionBank)
                DeleteMoein_People.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                DeleteMoein_People.ExecuteNonQuery()
            End Using
            ' The box ledger row is matched by the id read from the header, not by the document
            ' id. For example, header 500 with IdBoxMoein 812 deletes moein_box row 812.
            Using DeleteMoein_Box As New SqlCommand("Delete " & QuoteDbName(DBNameNewPeriod) & ".dbo.moein_box Where id=@IdBoxMoein", ConectionBank)
                DeleteMoein_Box.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                DeleteMoein_Box.Parameters.AddWithValue("@IdBoxMoein", SqlDbType.NVarChar).Value = IdBoxMoein
                DeleteMoein_Box.ExecuteNonQuery()
            End Using
            ' The bank ledger row is matched the same way, through IdbankMoein. A header whose
            ' bank link was null deletes with id 0.
            Using DeleteMoein_bank As New SqlCommand("Delete " & QuoteDbName(DBNameNewPeriod) & ".dbo.moein_bank Where id=@IdBankMoein", ConectionBank)
                DeleteMoein_bank.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                DeleteMoein_bank.Parameters.AddWithValue("@IdBankMoein", SqlDbType.NVarChar).Value = IdbankMoein

                DeleteMoein_bank.ExecuteNonQuery()
            End Using
            ' The transfer-list entry is removed only after the document's rows are committed, and
            ' outside the transaction. DeleteFromTransferList catches its own errors, so Result10
            ' is set to 1 even if that cleanup fails.
            MyTransaction.Commit()
            MyTransaction.Dispose()
            ' The connection is closed here, and DeleteFromTransferList opens it again for its own
            ' delete.
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            DeleteFromTransferList(TypeSanad, PrimIdSanad, DBNameNewPeriod)
            Result10 = 1
        Catch ex As Exception
            ' Rollback undoes any delete already run in this call. The transfer-list entry stays,
            ' because DeleteFromTransferList is reached only on the success path.
            MyTransaction.Rollback()
            MyTransaction.Dispose()
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            Result10 = 0
        End Try
        Return Result10
    End Function
#End Region

#Region "Sanad Listsanad"
    ''' <summary>
    ''' Removes a double-entry document: header rows in ListsanadDouble keyed by IdManualSanad and
    ''' item rows in ItemSanadDouble keyed by IdListSanad, both matched against the same
    ''' PrimIdSanad. It returns 1 on commit and 0 on any failure.
    ''' </summary>
    Public Function RoolBackListsanad(ByVal PrimIdSanad As Long, ByVal DBNameNewPeriod As String, ByVal OldDbname As String, ByVal TypeSanad As String)
        Dim Result12 As Object
        Dim MyTransaction As New CommittableTransaction
        Try
            If (ConectionBank.State = ConnectionState.Open) = False Then ConectionBank.Open()
            ConectionBank.EnlistTransaction(MyTransaction)

            ' The header is deleted before its items. Both deletes run in one transaction, so a
            ' failure in the item delete also restores the header.
            Using Deletelistsanad As New SqlCommand("Delete " & QuoteDbName(DBNameNewPeriod) & ".dbo.ListsanadDouble Where IdManualSanad = @IdManualSanad", ConectionBank)
                Deletelistsanad.Parameters.AddWithValue("@IdManualSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                Deletelistsanad.ExecuteNonQuery()
            End Using
            Using DeleteItemsanad As New SqlCommand("Delete " & QuoteDbName(DBNameNewPeriod) & ".dbo.ItemSanadDouble Where IdListSanad = @IdListSanad ", ConectionBank)
                DeleteItemsanad.Parameters.AddWithValue("@IdListSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                DeleteItemsanad.ExecuteNonQuery()
            End Using

            MyTransaction.Commit()
            MyTransaction.Dispose()
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            DeleteFromTransferList(TypeSanad, PrimIdSanad, DBNameNewPeriod)
            Result12 = 1
        Catch ex As Exception
            MyTransaction.Rollback()
            MyTransaction.Dispose()
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            Result12 = 0
        End Try
        Return Result12
    End Function
#End Region

#Region "Sanad EditMoeinPeople"
    ''' <summary>
    ''' Undoes a ListEditMoein document. Through IdSDaramad it can link to a get_daramad row, and
    ''' through IdSCharge to a listothercharge header with its kalaothercharge items. Each linked
    ''' part is deleted by its own id, and a missing link reads as 0.
    ''' </summary>
    Public Function RoolBackEditMoeinPeople(ByVal PrimIdSanad As Long, ByVal DBNameNewPeriod As String, ByVal OldDbname As String, ByVal TypeSanad As String)
        Dim Result15 As Object
        Dim MyTransaction As New CommittableTransaction
        Try
            Dim IdSDaramad As Long = 0
            Dim IdSCharge As Long = 0

            If (ConectionBank.State = ConnectionState.Open) = False Then ConectionBank.Open()
            ConectionBank.EnlistTransaction(MyTransaction)

            ' Both link ids are read before the ListEditMoein row is deleted, because that row is
            ' where this code finds them.
            Using CmdGet_IdSDaramad As New SqlCommand("Select isnull(IdSDaramad,0) from " & QuoteDbName(DBNameNewPeriod) & ".dbo.ListEditMoein where Id=@PrimIdSanad", ConectionBank)
                CmdGet_IdSDaramad.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                IdSDaramad = CmdGet_IdSDaramad.ExecuteScalar
            End Using
            Using CmdGet_IdSCharge As New SqlCommand("Select isnull(IdSCharge,0) from " & QuoteDbName(DBNameNewPeriod) & ".dbo.ListEditMoein where Id=@PrimIdSanad", ConectionBank)
                CmdGet_IdSCharge.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                IdSCharge = CmdGet_IdSCharge.ExecuteScalar
            End Using

            Using deletelistEditMoeinPeople As New SqlCommand("Delete " & QuoteDbName(DBNameNewPeriod) & ".dbo.ListEditMoein where Id=@PrimIdSanad", ConectionBank)
                deletelistEditMoeinPeople.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                deletelistEditMoeinPeople.ExecuteNonQuery()
            End Using
            Using deleteget_daramad As New SqlCommand("Delete " & QuoteDbName(DBNameNewPeriod) & ".dbo.get_daramad Where id = @IdSDaramad", ConectionBank)
                deleteget_daramad.Parameters.AddWithValue("@IdSDaramad", SqlDbType.NVarChar).Value = IdSDaramad
                deleteget_daramad.ExecuteNonQuery()
            End Using
            ' Only people-ledger rows with Type 16 and Number_Type equal to the document id are
            ' removed.
            Using deleteMoein_People As New SqlCommand("Delete " & QuoteDbName(DBNameNewPeriod) & ".dbo.Moein_People where [Type]=16 and Number_Type=@PrimIdSanad", ConectionBank)
                deleteMoein_People.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                deleteMoein_People.ExecuteNonQuery()
            End Using
            ' Items in kalaothercharge are removed by IdSanad before their header in
            ' listothercharge, and both deletes are keyed by the IdSCharge read above. When
            ' IdSCharge is 0, both deletes target id 0.
            Using deletekalaothercharge As New SqlCommand("Delete " & QuoteDbName(DBNameNewPeriod) & ".dbo.kalaothercharge Where IdSanad = @IdSCharge", ConectionBank)
                deletekalaothercharge.Parameters.AddWithValue("@IdSCharge", SqlDbType.NVarChar).Value = IdSCharge
                deletekalaothercharge.ExecuteNonQuery()

            End Using
            Using deletelistothercharge As New SqlCommand("Delete " & QuoteDbName(DBNameNewPeriod) & ".dbo.listothercharge Where id = @IdSCharge ", ConectionBank)
                deletelistothercharge.Parameters.AddWithValue("@IdSCharge", SqlDbType.NVarChar).Value = IdSCharge
                deletelistothercharge.ExecuteNonQuery()
            End Using
            ' The commit happens only after all five deletes succeed. After that, the
            ' transfer-list entry is removed outside the transaction.
            MyTransaction.Commit()
            MyTransaction.Dispose()
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            DeleteFromTransferList(TypeSanad, PrimIdSanad, DBNameNewPeriod)

            Result15 = 1
        Catch ex As Exception
            MyTransaction.Rollback()
            MyTransaction.Dispose()
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            Result15 = 0
        End Try
        Return Result15
    End Function
#End Region

#Region "Sanad BankToBox Or BoxToBank"
    ''' <summary>
    ''' Follows the same sequence as RoolBackSarmayeh, but the header lives in
    ''' Sanad_Translate_BoxBank and no people-ledger rows are touched. Only one box ledger row and
    ''' one bank ledger row are removed, found through IdBoxMoein and IdBankMoein.
    ''' </summary>
    Public Function RoolBackBankToBoxOrBoxToBank(ByVal PrimIdSanad As Long, ByVal DBNameNewPeriod As String, ByVal OldDbname As String, ByVal TypeSanad As String)
        Dim Result16 As Object
        Dim MyTransaction As New CommittableTransaction
        Try
            Dim IdBoxMoein As Long = 0
            Dim IdbankMoein As Long = 0

            If (ConectionBank.State = ConnectionState.Open) = False Then ConectionBank.Open()
            ConectionBank.EnlistTransaction(MyTransaction)

            ' The ids must be fetched before the header is deleted. A missing header or a null
            ' column yields 0.
            Using CmdGet_IdBoxMoein As New SqlCommand("Select isnull(IdBoxMoein,0) from " & QuoteDbName(DBNameNewPeriod) & ".dbo.Sanad_Translate_BoxBank where Id=@PrimIdSanad", ConectionBank)
                CmdGet_IdBoxMoein.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                IdBoxMoein = CmdGet_IdBoxMoein.ExecuteScalar
            End Using
            Using CmdGet_IdbankMoein As New SqlCommand("Select isnull(IdBankMoein,0) from " & QuoteDbName(DBNameNewPeriod) & ".dbo.Sanad_Translate_BoxBank where Id=@PrimIdSanad", ConectionBank)
                CmdGet_IdbankMoein.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                IdbankMoein = CmdGet_IdbankMoein.ExecuteScalar
            End Using

            Using Delete_Sanad_Translate_BoxBank As New SqlCommand("DELETE " & QuoteDbName(DBNameNewPeriod) & ".dbo.Sanad_Translate_BoxBank where Id=@PrimIdSanad", ConectionBank)
                Delete_Sanad_Translate_BoxBank.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                Delete_Sanad_Translate_BoxBank.ExecuteNonQuery()
            End Using
            ' The box row is matched by the captured IdBoxMoein, not by PrimIdSanad.
            Using Deletemoein_box As New SqlCommand("DELETE " & QuoteDbName(DBNameNewPeriod) & ".dbo.moein_box Where id =@IdBoxMoein", ConectionBank)
                Deletemoein_box.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                Deletemoein_box.Parameters.AddWithValue("@IdBoxMoein", SqlDbType.NVarChar).Value = IdBoxMoein
                Deletemoein_box.ExecuteNonQuery()
            End Using
            ' The bank row id comes from IdbankMoein read above. For example, a header with id 900
            ' and IdBankMoein 1203 removes moein_bank row 1203.
            Using Deletemoein_bank As New SqlCommand("DELETE " & QuoteDbName(DBNameNewPeriod) & ".dbo.moein_bank Where id =@IdBankMoein", ConectionBank)
                Deletemoein_bank.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                Deletemoein_bank.Parameters.AddWithValue("@IdBankMoein", SqlDbType.NVarChar).Value = IdbankMoein
                Deletemoein_bank.ExecuteNonQuery()
            End Using

            MyTransaction.Commit()
            MyTransaction.Dispose()
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            DeleteFromTransferList(TypeSanad, PrimIdSanad, DBNameNewPeriod)

            Result16 = 1
        Catch ex As Exception
            MyTransaction.Rollback()
            MyTransaction.Dispose()
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            Result16 = 0
        End Try
        Return Result16
    End Function
#End Region

#Region "Sanad 7-8"
    ''' <summary>
    ''' Undoes a box-to-box document whose Sanad_BOXTBOX header points to two Moein_Box rows,
    ''' through idsanadbed and idsanadbes.
    ''' </summary>
    Public Function RoolBackBoxToBox(ByVal PrimIdSanad As Long, ByVal DBNameNewPeriod As String, ByVal OldDbname As String, ByVal TypeSanad As String)
        Dim Result18 As Object
        Dim MyTransaction As New CommittableTransaction
        Try
            Dim Get_IdSanadBoxBed As Long = 0
            Dim Get_IdSanadBoxBes As Long = 0
            If (ConectionBank.State = ConnectionState.Open) = False Then ConectionBank.Open()
            ConectionBank.EnlistTransaction(MyTransaction)
            ' Both ids are read from the same header row before it is deleted. A missing row or a
            ' null column gives 0.
            Using Get_SanadId_BoxBED As New SqlCommand("Select isnull(idsanadbed,0) from " & QuoteDbName(DBNameNewPeriod) & ".dbo.Sanad_BOXTBOX where Id=@PrimIdSanad", ConectionBank)
                Get_SanadId_BoxBED.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                Get_IdSanadBoxBed = Get_SanadId_BoxBED.ExecuteScalar
            End Using
            Using Get_SanadId_BoxBES As New SqlCommand("Select isnull(idsanadbes,0) from " & QuoteDbName(DBNameNewPeriod) & ".dbo.Sanad_BOXTBOX where Id=@PrimIdSanad", ConectionBank)
                Get_SanadId_BoxBES.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                Get_IdSanadBoxBes = Get_SanadId_BoxBES.ExecuteScalar
            End Using
            Using Deletesanad_boxtobox As New SqlCommand("DELETE " & QuoteDbName(DBNameNewPeriod) & ".dbo.Sanad_BOXTBOX where Id=@PrimIdSanad", ConectionBank)
                Deletesanad_boxtobox.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                Deletesanad_boxtobox.ExecuteNonQuery()
            End Using
            ' The two ids are concatenated into an IN list instead of being passed as parameters.
            ' Because they are Long values, the text holds only digits and possibly a minus sign.
            ' For example, Bed 41 and Bes 42 give "Where id in (41,42)"; with no header row, both
            ' are 0 and the list is "(0,0)".
            Using Deletemoein_box As New SqlCommand("DELETE " & QuoteDbName(DBNameNewPeriod) & ".dbo.Moein_Box Where id in (" & Get_IdSanadBoxBed & "," & Get_IdSanadBoxBes & ")", ConectionBank)
                Deletemoein_box.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                Deletemoein_box.ExecuteNonQuery()
            End Using
            MyTransaction.Commit()
            MyTransaction.Dispose()
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            DeleteFromTransferList(TypeSanad, PrimIdSanad, DBNameNewPeriod)

            Result18 = 1
        Catch ex As Exception
            MyTransaction.Rollback()
            MyTransaction.Dispose()
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            Result18 = 0

        End Try
        Return Result18
    End Function
#End Region

#Region "Sanad BankToBank"
    ''' <summary>
    ''' The two halves of a bank-to-bank document are kept in separate header tables,
    ''' Sanad_BankTBank_Bed and Sanad_BankTBank_Bes. Both are keyed by the same PrimIdSanad, and
    ''' each supplies one moein_bank id.
    ''' </summary>
    Public Function RoolBackBankToBank(ByVal PrimIdSanad As Long, ByVal DBNameNewPeriod As String, ByVal OldDbname As String, ByVal TypeSanad As String)
        Dim Result19 As Object
        Dim MyTransaction As New CommittableTransaction
        Try
            Dim Get_IdSanadBankBed As Long = 0
            Dim Get_IdSanadBankBes As Long = 0
            If (ConectionBank.State = ConnectionState.Open) = False Then ConectionBank.Open()
            ConectionBank.EnlistTransaction(MyTransaction)
            ' Each id comes from its own table. If only one half exists, the other id becomes 0,
            ' and the IN list below still holds two entries.
            Using Get_SanadId_BankBED As New SqlCommand("Select isnull(idsanadbed,0) from " & QuoteDbName(DBNameNewPeriod) & ".dbo.Sanad_BankTBank_Bed where Id=@PrimIdSanad", ConectionBank)
                Get_SanadId_BankBED.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                Get_IdSanadBankBed = Get_SanadId_BankBED.ExecuteScalar
            End Using
            Using Get_SanadId_BankBES As New SqlCommand("Select isnull(idsanadbes,0) from " & QuoteDbName(DBNameNewPeriod) & ".dbo.Sanad_BankTBank_Bes where Id=@PrimIdSanad", ConectionBank)
                Get_SanadId_BankBES.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                Get_IdSanadBankBes = Get_SanadId_BankBES.ExecuteScalar
            End Using

            ' Both header tables are cleared by the same id before the ledger delete. The ledger
            ' ids were already captured above, so deleting the headers first loses nothing.
            Using Deletesanad_BankTBank_Bed As New SqlCommand("DELETE " & QuoteDbName(DBNameNewPeriod) & ".dbo.Sanad_BankTBank_Bed where Id=@PrimIdSanad", ConectionBank)
                Deletesanad_BankTBank_Bed.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                Deletesanad_BankTBank_Bed.ExecuteNonQuery()
            End Using
            Using Deletesanad_BankTBank_Bes As New SqlCommand("DELETE " & QuoteDbName(DBNameNewPeriod) & ".dbo.Sanad_BankTBank_Bes where Id=@PrimIdSanad", ConectionBank)
                Deletesanad_BankTBank_Bes.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                Deletesanad_BankTBank_Bes.ExecuteNonQuery()
            End Using
            ' Builds the same digits-only IN list as the box-to-box case; for example, ids 70 and
            ' 71 produce "Where id in (70,71)".
            Using Deletemoein_Bank As New SqlCommand("DELETE " & QuoteDbName(DBNameNewPeriod) & ".dbo.moein_bank Where id in (" & Get_IdSanadBankBed & "," & Get_IdSanadBankBes & ")", ConectionBank)
                Deletemoein_Bank.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                Deletemoein_Bank.ExecuteNonQuery()
            End Using

            MyTransaction.Commit()
            MyTransaction.Dispose()
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            DeleteFromTransferList(TypeSanad, PrimIdSanad, DBNameNewPeriod)

            Result19 = 1
        Catch ex As Exception
            MyTransaction.Rollback()
            MyTransaction.Dispose()
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            Result19 = 0

        End Try
        Return Result19
    End Function
#End Region

#Region "Sanad AddDecBox"
    ''' <summary>
    ''' PrimIdSanad serves both as the idsanadbox of the Sanad_AddDecBox row and as the Id of the
    ''' Moein_Box row, so no lookup step runs before the deletes.
    ''' </summary>
    Public Function RoolBackAddDecBox(ByVal PrimIdSanad As Long, ByVal DBNameNewPeriod As String, ByVal OldDbname As String, ByVal TypeSanad As String)
        Dim Result22 As Object
        Dim MyTransaction As New CommittableTransaction
        Try
            If (ConectionBank.State = ConnectionState.Open) = False Then ConectionBank.Open()
            ConectionBank.EnlistTransaction(MyTransaction)

            Using deleteAddDecBox As New SqlCommand("DELETE " & QuoteDbName(DBNameNewPeriod) & ".dbo.Sanad_AddDecBox where idsanadbox=@PrimIdSanad", ConectionBank)
                deleteAddDecBox.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                deleteAddDecBox.ExecuteNonQuery()
            End Using
            Using deleteMoein_Box As New SqlCommand("DELETE " & QuoteDbName(DBNameNewPeriod) & ".dbo.Moein_Box where Id=@PrimIdSanad", ConectionBank)
                deleteMoein_Box.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                deleteMoein_Box.ExecuteNonQuery()
            End Using

            MyTransaction.Commit()
            MyTransaction.Dispose()
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            DeleteFromTransferList(TypeSanad, PrimIdSanad, DBNameNewPeriod)

            Result22 = 1
        Catch ex As Exception
            MyTransaction.Rollback()
            MyTransaction.Dispose()
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            Result22 = 0

        End Try
        Return Result22
    End Function
#End Region

#Region "Sanad AddDecBank"
    ''' <summary>
    ''' Mirrors RoolBackAddDecBox for banks: PrimIdSanad matches idsanadbank in Sanad_AddDecBank and
    ''' Id in Moein_Bank, so no ids are read first.
    ''' </summary>
    Public Function RoolBackAddDecBank(ByVal PrimIdSanad As Long, ByVal DBNameNewPeriod As String, ByVal OldDbname As String, ByVal TypeSanad As String)
        Dim Result23 As Object
        Dim MyTransaction As New CommittableTransaction
        Try
            If (ConectionBank.State = ConnectionState.Open) = False Then ConectionBank.Open()
            ConectionBank.EnlistTransaction(MyTransaction)

            Using deleteAddDecBank As New SqlCommand("DELETE " & QuoteDbName(DBNameNewPeriod) & ".dbo.Sanad_AddDecBank where idsanadbank=@PrimIdSanad", ConectionBank)
                deleteAddDecBank.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                deleteAddDecBank.ExecuteNonQuery()
            End Using
            Using deleteMoein_Bank As New SqlCommand("DELETE " & QuoteDbName(DBNameNewPeriod) & ".dbo.Moein_Bank where Id=@PrimIdSanad", ConectionBank)
                deleteMoein_Bank.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                deleteMoein_Bank.ExecuteNonQuery()
            End Using

            MyTransaction.Commit()
            MyTransaction.Dispose()
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            DeleteFromTransferList(TypeSanad, PrimIdSanad, DBNameNewPeriod)

            Result23 = 1
        Catch ex As Exception
            MyTransaction.Rollback()
            MyTransaction.Dispose()
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            Result23 = 0

        End Try
        Return Result23
    End Function
#End Region

#Region "Sanad peopleTopeople"
    ''' <summary>
    ''' Removes a Sanad_PTP document and the people-ledger rows with Type 13 whose Number_Type
    ''' equals its id. No ids are looked up first, because both deletes key on PrimIdSanad directly.
    ''' </summary>
    Public Function RoolBackPeopleToPeople(ByVal PrimIdSanad As Long, ByVal DBNameNewPeriod As String, ByVal OldDbname As String, ByVal TypeSanad As String)
        Dim result As Object
        Dim MyTransaction As New CommittableTransaction
        Try
          

            If (ConectionBank.State = ConnectionState.Open) = False Then ConectionBank.Open()
            ConectionBank.EnlistTransaction(MyTransaction)

            Using DeleteGet_Pay_Arzi_People As New SqlCommand("DELETE " & QuoteDbName(DBNameNewPeriod) & ".dbo.Sanad_PTP where Id=@PrimIdSanad", ConectionBank)
                DeleteGet_Pay_Arzi_People.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                DeleteGet_Pay_Arzi_People.ExecuteNonQuery()
            End Using
            Using DeleteMoein_People As New SqlCommand("DELETE " & QuoteDbName(DBNameNewPeriod) & ".dbo.Moein_People where [Type]=13 and Number_Type=@PrimIdSanad", ConectionBank)
                DeleteMoein_People.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                DeleteMoein_People.ExecuteNonQuery()
            End Using


            ' As in the other rollbacks, the transfer-list cleanup runs only after the commit, and
            ' its errors do not change the returned 1.
            MyTransaction.Commit()
            MyTransaction.Dispose()
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            DeleteFromTransferList(TypeSanad, PrimIdSanad, DBNameNewPeriod)

            result = 1
        Catch ex As Exception
            MyTransaction.Rollback()
            MyTransaction.Dispose()
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            result = 0

        End Try
        Return result
    End Function

#End Region

    ''' <summary>
    ''' Wraps a database name in square brackets and doubles any closing bracket inside it, so the
    ''' name cannot end the identifier early. For example, My]Db becomes [My]]Db] and Period2
    ''' becomes [Period2].
    ''' </summary>
    Private Shared Function QuoteDbName(ByVal DbName As String) As String
        Return "[" & DbName.Replace("]", "]]") & "]"
    End Function

    ''' <summary>
    ''' Removes the TransferListToTaxPeriod entries whose IdInCurrentPeriod, TypeSanad and
    ''' DbNameNewPeriod all match the arguments. The table name is not qualified, so it resolves in
    ''' the connection's current database rather than in DbName.
    ''' </summary>
    Private Sub DeleteFromTransferList(ByVal SanadType As String, ByVal IdSanad As String, ByVal DbName As String)
        Try
            ' The callers have already committed and closed the connection, so this method opens
            ' it again itself and its delete is not part of the rollback transaction.
            If (ConectionBank.State = ConnectionState.Open) = False Then ConectionBank.Open()
            Using DeleteTransferList As New SqlCommand("Delete  TransferListToTaxPeriod where IdInCurrentPeriod=@IdInCurrentPeriod and TypeSanad=@TypeSanad and DbNameNewPeriod=@DbNameNewPeriod ", ConectionBank)
                ' The parameter values come from the String arguments. The rollback functions pass
                ' PrimIdSanad as a Long, which VB converts to its decimal text at the call.
                DeleteTransferList.Parameters.AddWithValue("@IdInCurrentPeriod", SqlDbType.BigInt).Value = IdSanad
                DeleteTransferList.Parameters.AddWithValue("@TypeSanad", SqlDbType.BigInt).Value = SanadType
                DeleteTransferList.Parameters.AddWithValue("@DbNameNewPeriod", SqlDbType.BigInt).Value = DbName
                DeleteTransferList.ExecuteNonQuery()
            End Using
            ' The connection is closed again so that it is left in the same closed state the
            ' caller set.
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
        Catch ex As Exception
            ' Any error is caught and only closes the connection. Nothing is returned or raised,
            ' so the caller cannot tell whether the entry was removed.
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
        End Try
    End Sub

End Class
