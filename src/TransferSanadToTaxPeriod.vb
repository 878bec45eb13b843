' Copies one Get_Pay_Sanad voucher, with its box, bank and people ledger rows, cheque rows and,
' for sale receipts, its PayLimitFrosh rows, from the database named by OldDbname into the one
' named by DBNameNewPeriod, and can delete that copy again. SendGetPay sends any linked invoice
' first, copies the rows with their original Id values inside one SqlTransaction on
' NewConectionBankToTax, and then records the transfer. RoolBackGetPay reads every dependent id
' before deleting anything, deletes inside a CommittableTransaction, and then rolls back the
' linked invoice, the transfer record and any charge voucher. StateGetPay picks which cheque
' column links cheques to the voucher. Both methods return 1 on success and 0 on failure, and
' close the shared connections they open.
Partial Public Class TransferSanadToTaxPeriod


    ''' <summary>
    ''' Concatenated into SendGetPay's invoice query as a filter on TransferToTaxSetting, so it
    ''' chooses which settings row supplies the IpAddress and DbName used to detect invoices already
    ''' transferred; it defaults to 0.
    ''' </summary>
    Public StateEndAccounting As Integer = 0

    ''' <summary>
    ''' Reads everything it needs from the new-period database before the first delete, because the
    ''' lookups go through the voucher and cheque rows that are later removed: havaleh rows,
    ''' IdSanadCharge, the cheque id list, Sanad_ChangeChk rows, the box and bank ledger ids, and
    ''' the linked invoice.
    ''' </summary>
    Public Function RoolBackGetPay(ByVal PrimIdSanad As Long, ByVal StateGetPay As Integer, ByVal DBNameNewPeriod As String, ByVal OldDbname As String, ByVal TypeSanad As String)
        ' The connection is enlisted in this transaction, so the commands below take part in it
        ' without setting their Transaction property. Committed lets the Catch block skip Rollback
        ' when the exception comes from the steps after the commit.
        Dim tr2 As New Transactions.CommittableTransaction()
        Dim Committed As Boolean = False
        Try

            Dim ChkName As String = ""
            ' Value 0 links cheques through Number_Type and any other value links them through
            ' Current_Number_Type. The extra filters in the cheque-list query apply only when the
            ' value is exactly 1, so a value of 2 uses Current_Number_Type without them.
            If StateGetPay = 0 Then
                ChkName = "Number_Type"
            Else
                ChkName = "Current_Number_Type"
            End If

            Dim IdBoxMoein As Long = 0
            Dim IdBankMoein As Long = 0

            Dim AllChk As String = ""


            ' This parses as (State = Open) = False, so the connection is opened only when it is
            ' not already open.
            If NewConectionBankToTax.State = ConnectionState.Open = False Then NewConectionBankToTax.Open()
            NewConectionBankToTax.EnlistTransaction(tr2)

            Dim dt2 As New DataTable
            ' Collects the havaleh_Id rows that point at this voucher, joined on Get_Pay_Sanad
            ' with Type_R = 12. The loop near the end uses them to delete their bank and people
            ' ledger rows by id.
            Using com As New SqlClient.SqlCommand("SELECT havaleh_Id.Id ,havaleh_Id.IdMoeinBank ,havaleh_Id.IdMoeinPeople FROM " & DBNameNewPeriod & ".dbo.havaleh_Id INNER JOIN " & DBNameNewPeriod & ".dbo.Get_Pay_Sanad ON Get_Pay_Sanad.id = havaleh_Id.IdsanadRelation WHERE Type_R = 12 AND havaleh_Id.IdsanadRelation =@PrimIdSanad", NewConectionBankToTax)
                com.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                dt2.Load(com.ExecuteReader)
            End Using

            Dim IdSanadCharge As Long = 0
            Using com As New SqlClient.SqlCommand("SELECT isnull(IdSanadCharge,0) as IdSanadCharge from " & DBNameNewPeriod & ".dbo.Get_Pay_Sanad WHERE Id = @PrimIdSanad ", NewConectionBankToTax)
                com.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                ' isnull turns a null column into 0. When no row matches, ExecuteScalar returns
                ' Nothing, which also converts to 0 for a Long, so no charge rollback happens
                ' later.
                IdSanadCharge = com.ExecuteScalar
            End Using


            Dim NewDt As New DataTable
            ' FOR XML PATH joins the matching Chk_Get_Pay ids as ",5,9", and STUFF removes the
            ' first character to give "5,9". ISNULL yields "" when there are no cheques. When
            ' StateGetPay is 1, the query leaves out one kind/type combination and adds, through
            ' UNION ALL, kind-0 cheques whose chk_state row has this Current_Number_Type and
            ' Current_State 2. A repeated id in the list does not change the IN filters that use
            ' it.
            Using SelComBox As New SqlClient.SqlCommand("SELECT ISNULL(STUFF(( SELECT ',' + cast(b.id as nvarchar) as Id FROM ( SELECT Id FROM " & DBNameNewPeriod & ".dbo.Chk_Get_Pay  Where (Type = 12 or Current_Type=12) and  " & ChkName & "=@PrimIdSanad " & If(StateGetPay = 1, " AND NOT(Kind=0 AND Current_Kind=1 and [Type]=12 and Number_Type<>0)", "") & If(StateGetPay = 1, " UNION ALL SELECT chk.Id FROM " & DBNameNewPeriod & ".dbo.Chk_Get_Pay chk INNER JOIN " & DBNameNewPeriod & ".dbo.Chk_State chk_s  ON chk.ID = chk_s.Id WHERE ( chk_s.Current_Number_Type = @PrimIdSanad AND chk_s.Current_State = 2 ) AND chk.kind = 0", " ") & "  ) as  b ORDER BY b.id FOR XML PATH('') ,TYPE ).value('.', 'NVARCHAR(MAX)'), 1, 1, ''), '') AS AllChk", NewConectionBankToTax)
                SelComBox.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                AllChk = SelComBox.ExecuteScalar()
            End Using


            ' The list is pasted straight into an IN clause, so an empty list is skipped; "IN ( )"
            ' would not be valid SQL.
            If AllChk <> "" Then
                ' These Sanad_ChangeChk rows are loaded into NewDt now, because the cheque deletes
                ' below remove them. The ledger ids they hold are still needed afterwards.
                Using dad2 As New SqlClient.SqlCommand("SELECT IdChk ,BoxMoein ,BankMoein ,PeopleMoein FROM " & DBNameNewPeriod & ".dbo.Sanad_ChangeChk WHERE idchk IN ( " & AllChk & " ) ", NewConectionBankToTax)
                    dad2.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                    NewDt.Load(dad2.ExecuteReader)
                End Using
            End If


            ' The box and bank ledger ids are read before the voucher row is deleted, because that
            ' row is their only source.
            Using SelCom As New SqlClient.SqlCommand("Select isnull(IdBoxMoein,0) from " & DBNameNewPeriod & ".dbo.Get_Pay_Sanad where Id=@PrimIdSanad", NewConectionBankToTax)
                SelCom.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                IdBoxMoein = SelCom.ExecuteScalar
            End Using
            Using SelCom As New SqlClient.SqlCommand("Select isnull(IdBankMoein,0) from " & DBNameNewPeriod & ".dbo.Get_Pay_Sanad where Id=@PrimIdSanad", NewConectionBankToTax)
                SelCom.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                IdBankMoein = SelCom.ExecuteScalar()
            End Using
            Using SelTrnd As New SqlClient.SqlCommand("Delete " & DBNameNewPeriod & ".dbo.Get_Pay_Sanad Where id = @PrimIdSanad", NewConectionBankToTax)
                SelTrnd.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                SelTrnd.ExecuteNonQuery()
            End Using
            ' Only sale receipts (StateGetPay = 0) have PayLimitFrosh rows tying the voucher to an
            ' invoice. The linked invoice is read before those rows are deleted.
            Dim idfactor As Long = 0
            If StateGetPay = 0 Then
                ' ExecuteScalar keeps only the first row, so at most one linked invoice is rolled
                ' back. When none is found, Nothing converts to 0 and the invoice step after the
                ' commit is skipped. The lookup must run before the PayLimitFrosh rows below are
                ' deleted.
                Using ComSelFactor As New SqlClient.SqlCommand("select isnull(Idfactor,0) from " & DBNameNewPeriod & ".dbo.listfactorsell where IdFactor in (select IdFactor from " & DBNameNewPeriod & ".dbo.PayLimitFrosh where IdSanad=@PrimIdSanad)", NewConectionBankToTax)
                    ComSelFactor.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                    idfactor = ComSelFactor.ExecuteScalar
                End Using
                Using SelPayLimit As New SqlClient.SqlCommand("Delete " & DBNameNewPeriod & ".dbo.PayLimitFrosh where IdSanad=@PrimIdSanad ", NewConectionBankToTax)
                    SelPayLimit.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                    SelPayLimit.ExecuteNonQuery()
                End Using
            End If

            ' A 0 from isnull means the voucher had no box ledger row, so no delete is issued.
            If IdBoxMoein > 0 Then
                Using SelComBoxMoein As New SqlClient.SqlCommand("Delete " & DBNameNewPeriod & ".dbo.moein_box Where id = @IdBoxMoein", NewConectionBankToTax)
                    SelComBoxMoein.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                    SelComBoxMoein.Parameters.AddWithValue("@IdBoxMoein", SqlDbType.NVarChar).Value = IdBoxMoein
                    SelComBoxMoein.ExecuteNonQuery()
                End Using
            End If
            If IdBankMoein > 0 Then
                Using SelComBankMoein As New SqlClient.SqlCommand("Delete " & DBNameNewPeriod & ".dbo.moein_bank Where id = @IdBankMoein", NewConectionBankToTax)
                    SelComBankMoein.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                    SelComBankMoein.Parameters.AddWithValue("@IdBankMoein", SqlDbType.NVarChar).Value = IdBankMoein
                    SelComBankMoein.ExecuteNonQuery()
                End Using
            End If

            ' People ledger rows carry no stored id on the voucher. They are found by Type 12 and
            ' Number_Type equal to the voucher id, the same match SendGetPay uses when copying
            ' them.
            Using SelComPeogleMoein As New SqlClient.SqlCommand("Delete " & DBNameNewPeriod & ".dbo.Moein_People Where [Type]=12 and Number_Type=@PrimIdSanad", NewConectionBankToTax)
                SelComPeogleMoein.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                SelComPeogleMoein.ExecuteNonQuery()
            End Using

            ' All four cheque tables are cleared with the same id list. The order is Chk_Id,
            ' chk_state, Sanad_ChangeChk and then Chk_Get_Pay.
            If AllChk <> "" Then
                Using ComIdCHk As New SqlClient.SqlCommand("Delete " & DBNameNewPeriod & ".dbo.Chk_Id where id in (" & AllChk & " ) ", NewConectionBankToTax)
                    ComIdCHk.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                    ComIdCHk.ExecuteNonQuery()
                End Using
                Using ComState As New SqlClient.SqlCommand("Delete " & DBNameNewPeriod & ".dbo.chk_state where id in (" & AllChk & " ) ", NewConectionBankToTax)
                    ComState.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                    ComState.ExecuteNonQuery()
                End Using
                Using ComChang As New SqlClient.SqlCommand("Delete " & DBNameNewPeriod & ".dbo.Sanad_ChangeChk where idchk in (" & AllChk & " ) ", NewConectionBankToTax)
                    ComChang.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                    ComChang.ExecuteNonQuery()
                End Using
                Using ComChkGetPay As New SqlClient.SqlCommand("Delete " & DBNameNewPeriod & ".dbo.Chk_Get_Pay Where id in (" & AllChk & " ) ", NewConectionBankToTax)
                    ComChkGetPay.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                    ComChkGetPay.ExecuteNonQuery()
                End Using
            End If

            ' For each Sanad_ChangeChk row, the ElseIf chain deletes only the first non-null
            ' ledger id in the order box, bank, people. For example, a row with BoxMoein 40 and
            ' PeopleMoein 41 deletes only Moein_Box 40.
            If NewDt.Rows.Count > 0 Then
                For i As Integer = 0 To NewDt.Rows.Count - 1
                    If NewDt.Rows(i)("BoxMoein") IsNot DBNull.Value Then
                        Using ComChangtoBank As New SqlClient.SqlCommand("Delete from " & DBNameNewPeriod & ".dbo.Moein_Box  where Id=@Id", NewConectionBankToTax)
                            ComChangtoBank.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = CLng(NewDt.Rows(i)("BoxMoein").ToString)
                            ComChangtoBank.ExecuteNonQuery()
                        End Using
                    ElseIf NewDt.Rows(i)("BankMoein") IsNot DBNull.Value Then
                        Using ComDeleteMoein As New SqlClient.SqlCommand("delete from " & DBNameNewPeriod & ".dbo.Moein_Bank where Id=@Id", NewConectionBankToTax)
                            ComDeleteMoein.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = CLng(NewDt.Rows(i)("BankMoein").ToString)
                            ComDeleteMoein.ExecuteNonQuery()
                        End Using
                    ElseIf NewDt.Rows(i)("PeopleMoein") IsNot DBNull.Value Then
                        Using CCP As New SqlClient.SqlCommand("Delete from " & DBNameNewPeriod & ".dbo.Moein_People  where Id=@Id", NewConectionBankToTax)
                            CCP.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = CLng(NewDt.Rows(i)("PeopleMoein").ToString)
                            CCP.ExecuteNonQuery()
                        End Using
                    End If
                Next
            End If

            ' Unlike the loop above, each havaleh row deletes its bank and people ledger rows
            ' independently, and then deletes the havaleh_Id row itself.
            If dt2.Rows.Count > 0 Then
                For j As Integer = 0 To dt2.Rows.Count - 1

                    If dt2.Rows(j)("IdMoeinBank") IsNot DBNull.Value Then
                        Using ComDeleteMoein As New SqlClient.SqlCommand("Delete from " & DBNameNewPeriod & ".dbo.Moein_Bank  where Id=@Id", NewConectionBankToTax)
                            ComDeleteMoein.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = CLng(dt2.Rows(j)("IdMoeinBank").ToString)
                            ComDeleteMoein.ExecuteNonQuery()
                        End Using
                    End If

                    If dt2.Rows(j)("IdMoeinPeople") IsNot DBNull.Value Then
                        Using ComDeleteMoein As New SqlClient.SqlCommand("Delete from " & DBNameNewPeriod & ".dbo.Moein_People  where Id=@Id", NewConectionBankToTax)
                            ComDeleteMoein.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = CLng(dt2.Rows(j)("IdMoeinPeople").ToString)
                            ComDeleteMoein.ExecuteNonQuery()
                        End Using
                    End If

                    Using ComDeleteHavaleMoein As New SqlClient.SqlCommand("Delete from " & DBNameNewPeriod & ".dbo.havaleh_Id  where Id=@Id", NewConectionBankToTax)
                        ComDeleteHavaleMoein.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = CLng(dt2.Rows(j)("Id").ToString)
                        ComDeleteHavaleMoein.ExecuteNonQuery()
                    End Using

                Next
            End If

            ' Committed is set right after the commit, so any exception from here on returns 0
            ' without attempting a rollback.
            tr2.Commit()
            Committed = True
            tr2.Dispose()

            If NewConectionBankToTax.State <> ConnectionState.Closed Then NewConectionBankToTax.Close()


            ' The linked invoice is rolled back after the commit, outside this transaction.
            Dim resultRoolBackFactor As Integer = 1
            ' If the invoice rollback returns 0, the method returns 0 even though the voucher
            ' deletion is already committed, and DeleteFromTransferList and RoolBackCharge are not
            ' reached. The connection is reopened around this step and closed again afterwards.
            If StateGetPay = 0 Then
                If NewConectionBankToTax.State = ConnectionState.Open = False Then NewConectionBankToTax.Open()
                If idfactor > 0 Then
                    resultRoolBackFactor = RoolBackFactor(idfactor, 3, DBNameNewPeriod, OldDbname, 3, -1)
                End If
                If NewConectionBankToTax.State <> ConnectionState.Closed Then NewConectionBankToTax.Close()
            End If

            If resultRoolBackFactor = 0 Then
                Return 0
            End If

            ' Runs only after the deletes are committed and the invoice step did not fail. It
            ' removes this voucher's entry from the transfer list kept for the new period.
            DeleteFromTransferList(TypeSanad, PrimIdSanad, DBNameNewPeriod)

            ' The charge voucher is rolled back last, and its result does not affect the value
            ' this method returns.
            If IdSanadCharge > 0 Then
                RoolBackCharge(IdSanadCharge, DBNameNewPeriod, OldDbname, 1, 10)
            End If

            Return 1

        Catch ex As Exception
            ' The transaction is disposed on every failure path. Only the connection is checked
            ' for Open, so a connection left in another state is not closed here.
            If Not Committed Then tr2.Rollback()
            tr2.Dispose()
            If NewConectionBankToTax.State = ConnectionState.Open Then NewConectionBankToTax.Close()
            Return 0
        End Try
    End Function

#Region "SendGetPay"
    ''' <summary>
    ''' Runs in three stages: it sends the linked invoice through ConectionBank, copies all rows in
    ''' one local transaction on NewConectionBankToTax, and then writes the transfer record. Any
    ''' caught exception returns 0.
    ''' </summary>
    Public Function SendGetPay(ByVal PrimIdSanad As Long, ByVal StateGetPay As Integer, ByVal DBNameNewPeriod As String, ByVal OldDbname As String, ByVal TypeSanad As String)
        ' Left unassigned so that it is Nothing until BeginTransaction runs.
        Dim tr2 As SqlClient.SqlTransaction
        Try
            Dim ChkName As String = ""
            If StateGetPay = 0 Then
                ChkName = "Number_Type"
            Else
                ChkName = "Current_Number_Type"
            End If


            Dim resultSendFactor As Integer = 1
            If StateGetPay = 0 Then
                Dim idfactor As Long = 0
                If ConectionBank.State = ConnectionState.Open = False Then ConectionBank.Open()
                ' Unqualified table names read from the database ConectionBank points to. The NOT
                ' IN subquery, including its UNION ALL branch, excludes invoices already listed in
                ' TransferListToTaxPeriod for type 3 and the configured IpAddress and DbName, and
                ' invoices already present in the new period's ListFactorSell. So a non-zero id
                ' means the invoice still needs sending.
                Using ComSelFactor As New SqlClient.SqlCommand("SELECT isnull(Idfactor, 0) FROM listfactorsell WHERE IdFactor IN ( SELECT IdFactor FROM PayLimitFrosh WHERE IdSanad=@PrimIdSanad ) AND IdFactor NOT IN ( SELECT IdInCurrentPeriod FROM TransferListToTaxPeriod WHERE typesanad = 3 AND IpAddress = ( SELECT TOP 1 IpAddress FROM TransferToTaxSetting  where StateEndAccounting=" & StateEndAccounting & " ) AND DbNameNewPeriod = ( SELECT TOP 1 DbName FROM TransferToTaxSetting where StateEndAccounting=" & StateEndAccounting & " ) union all Select IdFactor From " & DBNameNewPeriod & ".dbo.ListFactorSell where IdFactor IN ( SELECT IdFactor FROM PayLimitFrosh WHERE IdSanad = @PrimIdSanad) )", ConectionBank)
                    ComSelFactor.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                    idfactor = ComSelFactor.ExecuteScalar
                End Using
                If idfactor > 0 Then
                    resultSendFactor = SendFactor(idfactor, 3, DBNameNewPeriod, OldDbname, 3)
                End If
                If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            End If
            ' A failed invoice transfer stops here, before anything is written for the voucher.
            If resultSendFactor = 0 Then Return 0


            ' With a local transaction pending, each command below must set Transaction = tr2
            ' before it executes.
            If NewConectionBankToTax.State = ConnectionState.Open = False Then NewConectionBankToTax.Open()
            tr2 = NewConectionBankToTax.BeginTransaction

            ' IDENTITY_INSERT is switched on around each copy so the rows keep their original Id,
            ' which keeps references such as IdBoxMoein valid in the new database. SQL Server
            ' allows only one table at a time to have it on in a session, so each batch switches
            ' it off again. No row is copied when the voucher's IdBoxMoein is null.
            Using comAddMoeinBox As New SqlClient.SqlCommand("SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.moein_box ON;insert into " & DBNameNewPeriod & ".dbo.moein_box([Id],[D_date] ,[disc] ,[mon] ,[T] ,[IDBox] ,[IdUser] ,[D_date2]) Select [Id],[D_date] ,[disc] ,[mon] ,[T] ,[IDBox] ,[IdUser] ,[D_date2] From " & OldDbname & ".dbo.moein_box Where id = (select IdBoxMoein  from " & OldDbname & ".dbo.Get_Pay_Sanad where Id=@PrimIdSanad);SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.moein_box OFF;", NewConectionBankToTax)
                comAddMoeinBox.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                comAddMoeinBox.Transaction = tr2
                comAddMoeinBox.ExecuteNonQuery()
            End Using
            Using ComAddMoeinBank As New SqlClient.SqlCommand("SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.moein_bank ON;insert into " & DBNameNewPeriod & ".dbo.moein_bank([Id],[D_date] ,[disc] ,[mon] ,[T] ,[IDBank] ,[IdUser] ,[D_date2]) Select [Id],[D_date] ,[disc] ,[mon] ,[T] ,[IDBank] ,[IdUser] ,[D_date2] From " & OldDbname & ".dbo.moein_bank Where id = (select IdBankMoein from " & OldDbname & ".dbo.Get_Pay_Sanad where Id=@PrimIdSanad);SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.moein_bank OFF;", NewConectionBankToTax)
                ComAddMoeinBank.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                ComAddMoeinBank.Transaction = tr2
                ComAddMoeinBank.ExecuteNonQuery()
            End Using

            ' Uses the same Type 12 / Number_Type match that RoolBackGetPay uses to delete these
            ' rows.
            Using ComAddMoeinPeople As New SqlClient.SqlCommand("SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.Moein_People ON;insert into " & DBNameNewPeriod & ".dbo.Moein_People([Id],[D_date] ,[disc] ,[mon] ,[T] ,[IDPeople] ,[IdUser] ,[Type] ,[Number_Type] ,[Type_Sanad] ,[D_date2]) Select [Id],[D_date] ,[disc] ,[mon] ,[T] ,[IDPeople] ,[IdUser] ,[Type] ,[Number_Type] ,[Type_Sanad] ,[D_date2] From " & OldDbname & ".dbo.Moein_People Where [Type]=12 and Number_Type=@PrimIdSanad;SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.Moein_People OFF;", NewConectionBankToTax)
                ComAddMoeinPeople.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                ComAddMoeinPeople.Transaction = tr2
                ComAddMoeinPeople.ExecuteNonQuery()
            End Using

            ' The "Id not in" filter skips cheques already present in the new database, so a
            ' cheque reached through another voucher is not inserted twice. The filter column
            ' comes from ChkName.
            Using ComSelChkStatePayLimit As New SqlClient.SqlCommand("SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.Chk_Get_Pay ON;insert into " & DBNameNewPeriod & ".dbo.Chk_Get_Pay([Id],[GetDate] ,[PayDate] ,[MoneyChk] ,[NumChk] ,[Kind] ,[Current_Kind] ,[Shobeh] ,[N_Bank] ,[Number_N] ,[Disc] ,[State] ,[Current_State] ,[Activ] ,[Type] ,[Number_Type] ,[Current_Type] ,[Current_Number_Type] ,[Number_Note] ,[Type_Chk] ,[Current_Type_Chk] ,[IdUser] ,[refrence],StEndAccounting,KindEndAccounting,CurrentKindEndAccounting) Select [Id],[GetDate] ,[PayDate] ,[MoneyChk] ,[NumChk] ,[Kind] ,[Current_Kind] ,[Shobeh] ,[N_Bank] ,[Number_N] ,[Disc] ,[State] ,[Current_State] ,[Activ] ,[Type] ,[Number_Type] ,[Current_Type] ,[Current_Number_Type] ,[Number_Note] ,[Type_Chk] ,[Current_Type_Chk] ,[IdUser] ,[refrence],StEndAccounting,KindEndAccounting,CurrentKindEndAccounting From " & OldDbname & ".dbo.Chk_Get_Pay Where  " & ChkName & "=@PrimIdSanad and Id not in (select Id From " & DBNameNewPeriod & ".dbo.Chk_Get_Pay);SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.Chk_Get_Pay OFF;", NewConectionBankToTax)
                ComSelChkStatePayLimit.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                ComSelChkStatePayLimit.Transaction = tr2
                ComSelChkStatePayLimit.ExecuteNonQuery()
            End Using

            ' The same cheque selection drives the Chk_Id copy. This insert does not switch
            ' IDENTITY_INSERT on, unlike the inserts around it.
            Using CommandAddIdChk As New SqlClient.SqlCommand("insert into " & DBNameNewPeriod & ".dbo.Chk_Id([Id],[IdPeople] ,[Current_IdPeople] ,[IdBank] ,[D_date] ,[IdAmval] ,[IdDaramad] ,[Idsarmayeh] ,[D_date2]) Select [Id],[IdPeople] ,[Current_IdPeople] ,[IdBank] ,[D_date] ,[IdAmval] ,[IdDaramad] ,[Idsarmayeh] ,[D_date2] From " & OldDbname & ".dbo.Chk_Id where id in (select Id from " & OldDbname & ".dbo.Chk_Get_Pay where " & ChkName & "=@PrimIdSanad ) and Id not in (select Id From " & DBNameNewPeriod & ".dbo.Chk_Id)", NewConectionBankToTax)
                CommandAddIdChk.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                CommandAddIdChk.Transaction = tr2
                CommandAddIdChk.ExecuteNonQuery()
            End Using


            ' Copies the state history, including AutoId, only for cheques that have no chk_state
            ' row yet in the new database. A cheque with even one state row there gets none of its
            ' other rows copied.
            Using comState As New SqlClient.SqlCommand("SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.chk_state ON;insert into " & DBNameNewPeriod & ".dbo.chk_state([AutoId],[Id],[D_Date] ,[Current_State] ,[Disc] ,[TmpId] ,[IdUser] ,[D_date2] ,[Current_Number_Type],[C_Kind],[C_Type],[C_Type_Chk],[C_IdPeople]) Select [AutoId],[Id],[D_Date] ,[Current_State] ,[Disc] ,[TmpId] ,[IdUser] ,[D_date2] ,[Current_Number_Type],[C_Kind],[C_Type],[C_Type_Chk],[C_IdPeople] From " & OldDbname & ".dbo.chk_state where id in (select Id from " & OldDbname & ".dbo.Chk_Get_Pay where " & ChkName & "=@PrimIdSanad ) and Id not in (select Id From " & DBNameNewPeriod & ".dbo.Chk_state);SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.chk_state OFF;", NewConectionBankToTax)
                comState.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                comState.Transaction = tr2
                comState.ExecuteNonQuery()
            End Using

            ' The voucher row keeps its original Id, which is the PrimIdSanad that RoolBackGetPay
            ' later uses to find it and its dependents.
            Using ComAddGetmoneysanad As New SqlClient.SqlCommand("SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.Get_Pay_Sanad ON;insert into " & DBNameNewPeriod & ".dbo.Get_Pay_Sanad([Id] ,[D_date] ,[Idname] ,[IdUser] ,[Active] ,[State] ,[EditFlag] ,[Discount] ,[IdSanadDiscount] ,[Cash] ,[IdSanadCash] ,[MonHavaleh] ,[IdBankHavaleh] ,[DiscHavaleh] ,[MonPayChk] ,[MonSellChk] ,[IdSanadChk] ,[IdSanadHavaleh] ,[DiscDiscount] ,[DiscChk] ,[DiscSellChk] ,[IdBoxMoein] ,[IdBox] ,[IdBankMoein] ,[AllDisc] ,[Sanad] ,[DiscCash] ,[D_date2] ,[FactorId] ,[FollowUpIdHavale] ,[IdExitFactor] ,[IdListSanad]) Select [Id] ,[D_date] ,[Idname] ,[IdUser] ,[Active] ,[State] ,[EditFlag] ,[Discount] ,[IdSanadDiscount] ,[Cash] ,[IdSanadCash] ,[MonHavaleh] ,[IdBankHavaleh] ,[DiscHavaleh] ,[MonPayChk] ,[MonSellChk] ,[IdSanadChk] ,[IdSanadHavaleh] ,[DiscDiscount] ,[DiscChk] ,[DiscSellChk] ,[IdBoxMoein] ,[IdBox] ,[IdBankMoein] ,[AllDisc] ,[Sanad] ,[DiscCash] ,[D_date2] ,[FactorId] ,[FollowUpIdHavale] ,[IdExitFactor] ,[IdListSanad] From " & OldDbname & ".dbo.Get_Pay_Sanad Where id = @PrimIdSanad;SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.Get_Pay_Sanad OFF;", NewConectionBankToTax)
                ComAddGetmoneysanad.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                ComAddGetmoneysanad.Transaction = tr2
                ComAddGetmoneysanad.ExecuteNonQuery()
            End Using
            If StateGetPay = 0 Then 'اگر سند دریافت بابت فروش باشد
                ' These copied rows are what RoolBackGetPay later reads to find the linked
                ' invoice. Rows already present by Id are skipped.
                Using ComSelChkPayLimit As New SqlClient.SqlCommand("SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.PayLimitFrosh ON;insert into " & DBNameNewPeriod & ".dbo.PayLimitFrosh([Id],[IdSanad] ,[IdFactor] ,[Pay] ,[Discount]) Select [Id],[IdSanad] ,[IdFactor] ,[Pay] ,[Discount] From " & OldDbname & ".dbo.PayLimitFrosh where IdSanad=@PrimIdSanad  and Id not in (select Id From " & DBNameNewPeriod & ".dbo.PayLimitFrosh);SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.PayLimitFrosh OFF;", NewConectionBankToTax)
                    ComSelChkPayLimit.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                    ComSelChkPayLimit.Transaction = tr2
                    ComSelChkPayLimit.ExecuteNonQuery()
                End Using
            End If
            tr2.Commit()
            tr2.Dispose()
            tr2 = Nothing
            If NewConectionBankToTax.State <> ConnectionState.Closed Then NewConectionBankToTax.Close()


            ' Runs after the commit, outside the transaction. If it throws, the method returns 0
            ' although the copied rows stay committed.
            InsertIntoTransferListToTaxPeriod(TypeSanad, PrimIdSanad, DBNameNewPeriod)
            Return 1
        Catch ex As Exception
            ' tr2 is Nothing when the failure comes before BeginTransaction or after the commit.
            If tr2 IsNot Nothing Then
                tr2.Rollback()
                tr2.Dispose()
            End If
            If NewConectionBankToTax.State = ConnectionState.Open Then NewConectionBankToTax.Close()
            ' ConectionBank is closed here as well, because the failure may have occurred during
            ' the invoice lookup while that connection was open.
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            Return 0
        End Try

    End Function
#End Region


End Class
