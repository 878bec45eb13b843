' Copies a charge document, with its header, item rows and linked ledger rows, from the old
' period's database into the new period's database, and undoes such a copy. StateCharge picks the
' table pair: 0 means ListFactorCharge/KalaFactorCharge with moein_people type 17, any other value
' means ListOtherCharge/KalaOtherCharge with type 16. SendCharge and RoolBackCharge touch the same
' tables with the same Ids, so one reverses the other. For StateCharge 0 each also sends or rolls
' back the linked factor and refuses to go on when that step returns 0. Each returns 1 on success
' and 0 on failure, and keeps the transfer list in step through InsertIntoTransferListToTaxPeriod
' and DeleteFromTransferList.
Partial Public Class TransferSanadToTaxPeriod

    ''' <summary>
    ''' Removes from DBNameNewPeriod every row that SendCharge copied for PrimIdSanad. Then, for a
    ''' factor charge, it rolls back the linked factor and finally drops the transfer-list entry. It
    ''' returns 1, or 0 if any step throws or the factor rollback reports 0.
    ''' </summary>
    Public Function RoolBackCharge(ByVal PrimIdSanad As Long, ByVal DBNameNewPeriod As String, ByVal OldDbname As String, ByVal StateCharge As Integer, ByVal TypeSanad As String)
        ' An ambient CommittableTransaction enlisted on the shared NewConectionBankToTax
        ' connection, so every delete below commits or rolls back as one unit.
        Dim trnH As New Transactions.CommittableTransaction()
        Try
            Dim ListFactorCharge As String = ""
            Dim KalaFactorCharge As String = ""
            Dim FildListFactorCharge As String = ""
            Dim FildKalaFactorCharge As String = ""
            ' Example: StateCharge 0 works on ListFactorCharge, KalaFactorCharge and moein_people
            ' type 17. StateCharge 1 or 2 works on ListOtherCharge, KalaOtherCharge and type 16.
            If StateCharge = 0 Then
                ListFactorCharge = "ListFactorCharge"
                KalaFactorCharge = "KalaFactorCharge"
                FildListFactorCharge = " [Id],[IdFactor] ,[D_date] ,[IdName] ,[IdUser] ,[Disc] ,[Activ] ,[Discount] ,[Cash] ,[MonHavaleh] ,[IdBankHavaleh] ,[DiscHavaleh] ,[MonSellChk] ,[MonPayChk] ,[Lend] ,[IdSanadLend] ,[EditFlag] ,[DiscDisC] ,[DiscCash] ,[DiscSellChk] ,[DiscChk] ,[IdBox] ,[IdBoxMoein] ,[IdBanKMoein] ,[DiscLend] ,[Sanad] ,[D_date2]  ,[FollowUpIdHavale] "
                FildKalaFactorCharge = " [Id],[IdSanad] ,[IdCharge] ,[Mon] ,[CDisc] "
            Else
                ListFactorCharge = "ListOtherCharge"
                KalaFactorCharge = "KalaOtherCharge"
                FildListFactorCharge = " [Id],[D_date] ,[IdName] ,[IdUser] ,[Disc] ,[Activ] ,[Discount] ,[Cash] ,[MonHavaleh] ,[IdBankHavaleh] ,[DiscHavaleh] ,[MonSellChk] ,[MonPayChk] ,[Lend] ,[IdSanadLend] ,[EditFlag] ,[DiscDisC] ,[DiscCash] ,[DiscSellChk] ,[DiscChk] ,[IdBox] ,[IdBoxMoein] ,[IdBanKMoein] ,[DiscLend] ,[Sanad] ,[D_date2]  ,[FollowUpIdHavale] "
                FildKalaFactorCharge = " [Id],[IdSanad] ,[IdCharge] ,[Mon] ,[CDisc]"
            End If
            Dim IdBoxMoein As Long = 0
            Dim IdBanKMoein As Long = 0
            Dim FcIdFactor As Integer = 0
            If NewConectionBankToTax.State <> ConnectionState.Open Then
                NewConectionBankToTax.Open()
            End If
            ' Enlisting only after the connection is open ties every command on this connection to
            ' trnH until it commits.
            NewConectionBankToTax.EnlistTransaction(trnH)
            ''''''''''''''''''''''''''''''''''
            If StateCharge = 0 Then
                ' The table name carries no database prefix, so it resolves in the connection's
                ' current database. The factor Id must be read here, before the header row is
                ' deleted, because RoolBackFactor needs it after commit.
                Using cmdGetIdBankandBox = New SqlClient.SqlCommand("select IdFactor from ListFactorCharge where Id=@Id", NewConectionBankToTax)
                    cmdGetIdBankandBox.Parameters.AddWithValue("@Id", Data.SqlDbType.NVarChar).Value = PrimIdSanad
                    FcIdFactor = cmdGetIdBankandBox.ExecuteScalar
                End Using
            End If
            ' Both ledger Ids come from the header row and must be read before the header is
            ' deleted below. isnull turns a NULL column into 0, and a missing header row makes
            ' ExecuteScalar return Nothing, which also converts to 0.
            Using cmdGetIdBankandBox = New SqlClient.SqlCommand("select isnull(idboxmoein,0) from " & DBNameNewPeriod & ".dbo." & ListFactorCharge & " where id=@PrimIdSanad", NewConectionBankToTax)
                cmdGetIdBankandBox.Parameters.AddWithValue("@PrimIdSanad", Data.SqlDbType.NVarChar).Value = PrimIdSanad
                IdBoxMoein = cmdGetIdBankandBox.ExecuteScalar
            End Using

            Using cmdGetIdBankandBox = New SqlClient.SqlCommand("select isnull(IdBanKMoein,0) from " & DBNameNewPeriod & ".dbo." & ListFactorCharge & " where id=@PrimIdSanad", NewConectionBankToTax)
                cmdGetIdBankandBox.Parameters.AddWithValue("@PrimIdSanad", Data.SqlDbType.NVarChar).Value = PrimIdSanad
                IdBanKMoein = cmdGetIdBankandBox.ExecuteScalar
            End Using

            ' Item rows keyed by IdSanad go first, then the header keyed by Id, the reverse of the
            ' order SendCharge inserts them.
            Using cmdDeleteListHavaleh = New SqlClient.SqlCommand("DELETE " & DBNameNewPeriod & ".dbo." & KalaFactorCharge & " where IdSanad=@PrimIdSanad", NewConectionBankToTax)
                cmdDeleteListHavaleh.Parameters.AddWithValue("@PrimIdSanad", Data.SqlDbType.NVarChar).Value = PrimIdSanad
                cmdDeleteListHavaleh.ExecuteNonQuery()
            End Using
            Using cmdDeleteListHavaleh = New SqlClient.SqlCommand("DELETE " & DBNameNewPeriod & ".dbo." & ListFactorCharge & " where Id=@PrimIdSanad", NewConectionBankToTax)
                cmdDeleteListHavaleh.Parameters.AddWithValue("@PrimIdSanad", Data.SqlDbType.NVarChar).Value = PrimIdSanad
                cmdDeleteListHavaleh.ExecuteNonQuery()
            End Using
            ' These deletes use the box and bank ledger Ids saved above, since the header that
            ' held them is already gone.
            Using cmdDeleteListHavaleh = New SqlClient.SqlCommand("DELETE " & DBNameNewPeriod & ".dbo.moein_box where id=@IdBoxMoein", NewConectionBankToTax)
                cmdDeleteListHavaleh.Parameters.AddWithValue("@PrimIdSanad", Data.SqlDbType.NVarChar).Value = PrimIdSanad
                cmdDeleteListHavaleh.Parameters.AddWithValue("@IdBoxMoein", Data.SqlDbType.NVarChar).Value = IdBoxMoein
                cmdDeleteListHavaleh.ExecuteNonQuery()
            End Using
            Using cmdDeleteListHavaleh = New SqlClient.SqlCommand("DELETE " & DBNameNewPeriod & ".dbo.moein_bank where id=@IdBanKMoein", NewConectionBankToTax)
                cmdDeleteListHavaleh.Parameters.AddWithValue("@PrimIdSanad", Data.SqlDbType.NVarChar).Value = PrimIdSanad
                cmdDeleteListHavaleh.Parameters.AddWithValue("@IdBanKMoein", Data.SqlDbType.NVarChar).Value = IdBanKMoein
                cmdDeleteListHavaleh.ExecuteNonQuery()
            End Using
            ' The type literal (17 for a factor charge, 16 otherwise) must match the one
            ' SendCharge used when it copied these moein_people rows.
            Using cmdDeleteListHavaleh = New SqlClient.SqlCommand("DELETE " & DBNameNewPeriod & ".dbo.moein_people where number_type=@PrimIdSanad and type=" & If(StateCharge = 0, "17", "16"), NewConectionBankToTax)
                cmdDeleteListHavaleh.Parameters.AddWithValue("@PrimIdSanad", Data.SqlDbType.NVarChar).Value = PrimIdSanad
                cmdDeleteListHavaleh.ExecuteNonQuery()
            End Using
            ''''''''''''''''''''''''''''''''''
            trnH.Commit()
            ' The charge deletes are committed and the connection closed before RoolBackFactor
            ' runs, so the factor rollback works outside trnH.
            trnH.Dispose()
            If NewConectionBankToTax.State <> ConnectionState.Closed Then
                NewConectionBankToTax.Close()
            End If
            ' Starts at 1 so that a non-factor charge, or one with no linked factor (FcIdFactor
            ' 0), goes straight on to the transfer-list cleanup.
            Dim ReturnRollBack As Integer = 1
            If StateCharge = 0 And FcIdFactor > 0 Then
                ReturnRollBack = RoolBackFactor(FcIdFactor, 0, DBNameNewPeriod, OldDbname, "0", -1)
            End If
            ' A 0 from the factor rollback returns 0 here, before the transfer-list entry is
            ' removed.
            If ReturnRollBack = 0 Then Return 0
            ' The transfer-list entry is removed only once both the charge and the factor rollback
            ' have succeeded.
            DeleteFromTransferList(TypeSanad, PrimIdSanad, DBNameNewPeriod)
            Return 1
        Catch ex As Exception
            ' Undoes the enlisted deletes when a statement inside the transaction throws; the
            ' connection is closed either way.
            trnH.Rollback()
            trnH.Dispose()
            If NewConectionBankToTax.State <> ConnectionState.Closed Then
                NewConectionBankToTax.Close()
            End If
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Copies one charge document from OldDbname to DBNameNewPeriod. For StateCharge 0 it first
    ''' sends the linked factor through SendFactor. Then, in one SqlTransaction, it copies the
    ''' ledger rows, the header and the item rows with their Ids kept, and records the transfer. It
    ''' returns 1 on success and 0 on any failure.
    ''' </summary>
    Public Function SendCharge(ByVal PrimIdSanad As Long, ByVal DBNameNewPeriod As String, ByVal OldDbname As String, ByVal StateCharge As Integer, ByVal TypeSanad As String)
        Dim Trn As SqlClient.SqlTransaction = Nothing
        Try
            Dim ListFactorCharge As String = ""
            Dim KalaFactorCharge As String = ""
            Dim FildListFactorCharge As String = ""
            Dim FildKalaFactorCharge As String = ""
            If StateCharge = 0 Then
                ListFactorCharge = "ListFactorCharge"
                KalaFactorCharge = "KalaFactorCharge"
                FildListFactorCharge = " [Id],[IdFactor] ,[D_date] ,[IdName] ,[IdUser] ,[Disc] ,[Activ] ,[Discount] ,[Cash] ,[MonHavaleh] ,[IdBankHavaleh] ,[DiscHavaleh] ,[MonSellChk] ,[MonPayChk] ,[Lend] ,[IdSanadLend] ,[EditFlag] ,[DiscDisC] ,[DiscCash] ,[DiscSellChk] ,[DiscChk] ,[IdBox] ,[IdBoxMoein] ,[IdBanKMoein] ,[DiscLend] ,[Sanad] ,[D_date2]  ,[FollowUpIdHavale] "
                FildKalaFactorCharge = " [Id],[IdSanad] ,[IdCharge] ,[Mon] ,[CDisc] "
            Else
                ListFactorCharge = "ListOtherCharge"
                KalaFactorCharge = "KalaOtherCharge"
                FildListFactorCharge = " [Id],[D_date] ,[IdName] ,[IdUser] ,[Disc] ,[Activ] ,[Discount] ,[Cash] ,[MonHavaleh] ,[IdBankHavaleh] ,[DiscHavaleh] ,[MonSellChk] ,[MonPayChk] ,[Lend] ,[IdSanadLend] ,[EditFlag] ,[DiscDisC] ,[DiscCash] ,[DiscSellChk] ,[DiscChk] ,[IdBox] ,[IdBoxMoein] ,[IdBanKMoein] ,[DiscLend] ,[Sanad] ,[D_date2]  ,[FollowUpIdHavale] "
                FildKalaFactorCharge = " [Id],[IdSanad] ,[IdCharge] ,[Mon] ,[CDisc]"
            End If
            Dim Result As Integer = 1
            ' A factor charge depends on its factor, so the factor is sent first, over
            ' ConectionBank and outside the charge transaction.
            If StateCharge = 0 Then
                '''''''''''send Factor''''''''''''''''''
                If ConectionBank.State <> ConnectionState.Open Then
                    ConectionBank.Open()
                End If
                Dim IIdFactor As Long = 0
                ' This query returns the header's IdFactor only if that factor is not already
                ' listed as transferred (TypeSanad 0) for the IP address and new-period database
                ' from the TransferToTaxSetting row that matches StateEndAccounting. If no row
                ' comes back, ExecuteScalar gives Nothing and IIdFactor stays 0.
                Using cmdGetIdFactor = New SqlClient.SqlCommand("select IdFactor from ListFactorCharge where Id=@Id and IdFactor not in (select isnull(IdInCurrentPeriod,0) from TransferListToTaxPeriod where TypeSanad=0 and IpAddress=(select Top 1 IpAddress from TransferToTaxSetting where StateEndAccounting=" & StateEndAccounting & ")  AND DbNameNewPeriod=(select top 1 DbName from TransferToTaxSetting where StateEndAccounting=" & StateEndAccounting & "))", ConectionBank)
                    cmdGetIdFactor.Parameters.AddWithValue("@Id", Data.SqlDbType.NVarChar).Value = PrimIdSanad
                    IIdFactor = cmdGetIdFactor.ExecuteScalar
                End Using
                Result = SendFactor(IIdFactor, 0, DBNameNewPeriod, OldDbname, "0")
                If ConectionBank.State <> ConnectionState.Closed Then
                    ConectionBank.Close()
                End If
            End If
            ' When SendFactor returns 0, nothing of the charge has been written yet, so returning
            ' here leaves the new period unchanged.
            If Result = 0 Then
                Return 0
            End If
            If NewConectionBankToTax.State <> ConnectionState.Open Then
                NewConectionBankToTax.Open()
            End If
            ' Every insert below, and the transfer-list record, runs before this transaction
            ' commits; any exception rolls them all back together in the catch.
            Trn = NewConectionBankToTax.BeginTransaction

            '''''insert idbox moin
            Using cmdinsertListchargeOtherCharge = New SqlClient.SqlCommand("SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.moein_box ON;insert into " & DBNameNewPeriod & ".dbo.moein_box([Id],[D_date] ,[disc] ,[mon] ,[T] ,[IDBox] ,[IdUser] ,[D_date2]) Select [Id],[D_date] ,[disc] ,[mon] ,[T] ,[IDBox] ,[IdUser] ,[D_date2] From " & OldDbname & ".dbo.moein_box where id=(select idboxmoein from " & OldDbname & ".dbo. " & ListFactorCharge & " where id=@PrimIdSanad);SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.moein_box OFF;", NewConectionBankToTax)
                cmdinsertListchargeOtherCharge.Parameters.AddWithValue("@PrimIdSanad", Data.SqlDbType.NVarChar).Value = PrimIdSanad
                cmdinsertListchargeOtherCharge.Transaction = Trn
                cmdinsertListchargeOtherCharge.ExecuteNonQuery()
                '''''insert idbox moin
            End Using
            '''''insert idbank moin
            Using cmdinsertListchargeOtherCharge = New SqlClient.SqlCommand("SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.moein_bank ON;insert into " & DBNameNewPeriod & ".dbo.moein_bank([Id],[D_date] ,[disc] ,[mon] ,[T] ,[IDBank] ,[IdUser] ,[D_date2]) Select [Id],[D_date] ,[disc] ,[mon] ,[T] ,[IDBank] ,[IdUser] ,[D_date2] From " & OldDbname & ".dbo.moein_bank where id=(select IdBanKMoein from " & OldDbname & ".dbo. " & ListFactorCharge & " where id=@PrimIdSanad);SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.moein_bank OFF;", NewConectionBankToTax)
                cmdinsertListchargeOtherCharge.Parameters.AddWithValue("@PrimIdSanad", Data.SqlDbType.NVarChar).Value = PrimIdSanad
                cmdinsertListchargeOtherCharge.Transaction = Trn
                cmdinsertListchargeOtherCharge.ExecuteNonQuery()
                '''''insert idbank moin
            End Using
            ''''insert idanppeople
            Using cmdinsertListchargeOtherCharge = New SqlClient.SqlCommand("SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.moein_people ON;insert into " & DBNameNewPeriod & ".dbo.moein_people([Id],[D_date] ,[disc] ,[mon] ,[T] ,[IDPeople] ,[IdUser] ,[Type] ,[Number_Type] ,[Type_Sanad] ,[D_date2]) Select [Id],[D_date] ,[disc] ,[mon] ,[T] ,[IDPeople] ,[IdUser] ,[Type] ,[Number_Type] ,[Type_Sanad] ,[D_date2] From " & OldDbname & ".dbo.moein_people where number_type=@PrimIdSanad and type=" & If(StateCharge = 0, "17", "16") & ";SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.moein_people OFF;", NewConectionBankToTax)
                cmdinsertListchargeOtherCharge.Parameters.AddWithValue("@PrimIdSanad", Data.SqlDbType.NVarChar).Value = PrimIdSanad
                cmdinsertListchargeOtherCharge.Transaction = Trn
                cmdinsertListchargeOtherCharge.ExecuteNonQuery()
            End Using
            ''''insert ListOtherCharge
            Using cmdinsertListchargeOtherCharge = New SqlClient.SqlCommand("SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo." & ListFactorCharge & " ON;insert into " & DBNameNewPeriod & ".dbo." & ListFactorCharge & "(" & FildListFactorCharge & ") Select " & FildListFactorCharge & " From " & OldDbname & ".dbo." & ListFactorCharge & " where Id=@PrimIdSanad;SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo." & ListFactorCharge & " OFF;", NewConectionBankToTax)
                cmdinsertListchargeOtherCharge.Parameters.AddWithValue("@PrimIdSanad", Data.SqlDbType.NVarChar).Value = PrimIdSanad
                cmdinsertListchargeOtherCharge.Transaction = Trn
                cmdinsertListchargeOtherCharge.ExecuteNonQuery()
            End Using
            ''''insert KalaOtherCharge
            Using cmdinsertListchargeKalaOtherCharge = New SqlClient.SqlCommand("SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo." & KalaFactorCharge & " ON;insert into " & DBNameNewPeriod & ".dbo." & KalaFactorCharge & "(" & FildKalaFactorCharge & ") Select " & FildKalaFactorCharge & " From " & OldDbname & ".dbo." & KalaFactorCharge & " where IdSanad=@PrimIdSanad;SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo." & KalaFactorCharge & " OFF;", NewConectionBankToTax)
                cmdinsertListchargeKalaOtherCharge.Parameters.AddWithValue("@PrimIdSanad", Data.SqlDbType.NVarChar).Value = PrimIdSanad
                cmdinsertListchargeKalaOtherCharge.Transaction = Trn
                cmdinsertListchargeKalaOtherCharge.ExecuteNonQuery()
            End Using
            ' The transfer is recorded before Commit; if this call throws, the catch rolls back
            ' all the inserts above.
            InsertIntoTransferListToTaxPeriod(TypeSanad, PrimIdSanad, DBNameNewPeriod)
            Trn.Commit()
            Trn.Dispose()
            If NewConectionBankToTax.State <> ConnectionState.Closed Then
                NewConectionBankToTax.Close()
            End If

            Return 1
        Catch ex As Exception
            ' Trn is still Nothing when the failure happened before BeginTransaction, such as in
            ' the factor step, so it is only rolled back when it exists.
            If Trn IsNot Nothing Then
                Trn.Rollback()
                Trn.Dispose()
            End If
            If NewConectionBankToTax.State <> ConnectionState.Closed Then
                NewConectionBankToTax.Close()
            End If
            ' ConectionBank is closed here too, because an exception in the factor step can leave
            ' it open.
            If ConectionBank.State <> ConnectionState.Closed Then
                ConectionBank.Close()
            End If
            Return 0
        End Try
    End Function

End Class
