' Copies the cheques of one receipt or payment voucher from an old database (OldDbname) into the
' new-period database (DBNameNewPeriod) and repairs the records that depend on them. It first
' reads the voucher's transfer row, which holds the cheque amounts, date, person, user,
' descriptions and the voucher's id in the new period. Only when a cheque amount is positive does
' it ask GetNewIdChk which path to take. Result 2 pairs old cheques with new-period ones and fixes
' their state and change records through helper methods. Any other result may first delete earlier
' copies (result 1), then create the Moein_People entry if missing and copy each cheque inside one
' transaction on NewConectionBankToTax, with the helper updates run after the commit.
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Rendering

Partial Public Class InsertSanadToTaxPeriod

    ''' <summary>
    ''' PrimIdSanad is the voucher's id in the old database and AutoIdTax selects its transfer row.
    ''' StateGetPay 0 matches cheques on Number_Type and any other value on Current_Number_Type; the
    ''' value 1 also adds Kind filters and a second cheque query. Returns 1 when there is nothing to
    ''' do or every step succeeds, and 0 after the error has been logged.
    ''' </summary>
    Public Function Update_Chk_IN_Getpay(AutoIdTax As Long, PrimIdSanad As Long, StateGetPay As Integer, DBNameNewPeriod As String, OldDbname As String, TypeSanad As String, InsertType As Integer)
        Dim NewIdSanad As Long = 0
        ' Closing and then reopening gives this method a freshly opened shared connection,
        ' whatever state earlier code left it in.
        If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
        If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
        Dim trans As SqlClient.SqlTransaction
        Dim IdSanadMoein_People As Long = 0
        Dim NewIdSanadPay_Get As Long = 0
        Dim NewIdSanadChangeChk As Long = 0
        Dim dtnewperiod As New DataTable
        Dim dtChk_Get_Pay As New DataTable
        Dim dtMoein As New DataTable

        Try

            Dim ColNumberType As String = ""
            ' The chosen column name is spliced into several SQL texts below, so it must stay one
            ' of these two literal column names.
            If StateGetPay = 0 Then
                ColNumberType = "Number_Type"
            Else
                ColNumberType = "Current_Number_Type"

            End If
            Dim MonPayChk As Long = 0
            Dim MonSellChk As Long = 0
            Dim D_date As String = ""
            Dim idname As Long = 0
            Dim IdUser As Long = 0
            Dim state As Long = 0
            Dim DiscChk As String = ""
            Dim DiscSellChk As String = ""
            Dim sanad As String = ""
            Dim Disc As String = If(StateGetPay = 0, "دریافت بابت سند ", "پرداخت بابت سند ")
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            Dim Rdr As SqlClient.SqlDataReader = Nothing
            ' Looks up the transfer record, whose IdInNewperiod is the voucher's id in the new
            ' period. The ids are concatenated into the SQL as numbers. The reader stays usable
            ' after the command is disposed, until the connection is closed below.
            Using cmd As New SqlClient.SqlCommand("SELECT AutoIdTax,IdInCurrentPeriod,IdInNewperiod,Get_Pay_Sanad.d_date,idname,Get_Pay_Sanad.Iduser,[state],MonPayChk ,MonSellChk,DiscChk,DiscSellChk,sanad FROM TransferListToTaxPeriod INNER JOIN Get_Pay_Sanad ON Get_Pay_Sanad.id = TransferListToTaxPeriod.IdInCurrentPeriod WHERE AutoIdTax=" & AutoIdTax & " and   IdInCurrentPeriod=" & PrimIdSanad, ConectionBank)
                cmd.CommandTimeout = 0
                Rdr = cmd.ExecuteReader
            End Using
            ' Only the first matching row is read. With no row, every value keeps its default, so
            ' the amount test below fails and the method returns 1 without copying anything.
            If Rdr.HasRows Then
                Rdr.Read()
                ' Each DBNull falls back to 0, and the description and ledger-number texts to "".
                MonPayChk = If(Rdr("MonPayChk") Is DBNull.Value, 0, Rdr("MonPayChk"))
                MonSellChk = If(Rdr("MonSellChk") Is DBNull.Value, 0, Rdr("MonSellChk"))
                D_date = If(Rdr("d_date") Is DBNull.Value, 0, Rdr("d_date"))
                idname = If(Rdr("idname") Is DBNull.Value, 0, Rdr("idname"))
                IdUser = If(Rdr("idUser") Is DBNull.Value, 0, Rdr("idUser"))
                state = If(Rdr("state") Is DBNull.Value, 0, Rdr("state"))
                DiscChk = If(Rdr("DiscChk") Is DBNull.Value, "", Rdr("DiscChk"))
                DiscSellChk = If(Rdr("DiscSellChk") Is DBNull.Value, "", Rdr("DiscSellChk"))
                sanad = If(Rdr("sanad") Is DBNull.Value, "", Rdr("sanad"))
                NewIdSanadPay_Get = If(Rdr("IdInNewperiod") Is DBNull.Value, 0, Rdr("IdInNewperiod"))
            End If
            ' Closing the connection also closes the reader opened above.
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()

            ' The cheque work runs when either amount is positive. For example, MonPayChk 0 with
            ' MonSellChk 500 still enters.
            If MonPayChk > 0 Or MonSellChk > 0 Then
                ' The last argument is 1 when the voucher kept its id in the new period and 2 when
                ' it was renumbered. The result picks the branch below: 2 repairs cheques already
                ' present, 1 deletes matching new-period cheques before recopying, and any other
                ' value only recopies.
                Dim NewIdChk As Long = GetNewIdChk(PrimIdSanad, NewIdSanadPay_Get, DBNameNewPeriod, OldDbname, StateGetPay, If(NewIdSanadPay_Get = PrimIdSanad, 1, 2))
                If NewIdChk = 2 Then
                    If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
                    ' Gathers the voucher's type-12 cheques from both databases into one table.
                    ' Old-database rows are matched on PrimIdSanad and tagged 'Old'; new-database
                    ' rows are matched on the voucher's new id and tagged 'New'.
                    Using cmd As New SqlClient.SqlCommand("SELECT st='Old' , Id ,PayDate,MoneyChk,NumChk  FROM " & OldDbname & ".dbo.Chk_Get_Pay Where " & ColNumberType & "=@PrimIdSanad and (Type = 12 or Current_Type=12) union all SELECT st='New' , Id ,PayDate,MoneyChk,NumChk FROM  " & DBNameNewPeriod & ".dbo.Chk_Get_Pay Where " & ColNumberType & "=@NewIdSanad and (Type = 12 or Current_Type=12) ", ConectionBank)
                        cmd.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.BigInt).Value = PrimIdSanad
                        cmd.Parameters.AddWithValue("@NewIdSanad", SqlDbType.BigInt).Value = NewIdSanadPay_Get
                        dtnewperiod.Load(cmd.ExecuteReader)
                    End Using
                    If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
                    If dtnewperiod.Rows.Count > 0 Then

                        ' The view shows only Old rows while Rows still holds both kinds, so the
                        ' outer loop walks old cheques through the view and the inner loop
                        ' searches new ones through Rows.
                        dtnewperiod.DefaultView.RowFilter = "st='Old'"

                        For i As Integer = 0 To dtnewperiod.DefaultView.Count - 1
                            Dim OldId As Long = 0
                            ' A new-period cheque counts as the same cheque when its Id equals the
                            ' old one, or when both PayDate and NumChk match; the first match
                            ' wins. OldId ends up holding the new-period cheque's Id, or 0 when
                            ' nothing matched.
                            For m As Integer = 0 To dtnewperiod.Rows.Count - 1
                                If dtnewperiod.Rows(m)("st") = "New" Then
                                    If (dtnewperiod.DefaultView(i)("Id") = dtnewperiod.Rows(m)("Id")) Or ((dtnewperiod.DefaultView(i)("PayDate") = dtnewperiod.Rows(m)("PayDate")) And (dtnewperiod.DefaultView(i)("NumChk") = dtnewperiod.Rows(m)("NumChk"))) Then
                                        OldId = dtnewperiod.Rows(m)("Id")
                                        Exit For
                                    End If
                                End If
                            Next
                            ' Old cheques with no counterpart in the new database get no repair.
                            If OldId > 0 Then
                                ' insert chk_state 
                                If (NewIdSanadPay_Get = PrimIdSanad) And (dtnewperiod.DefaultView(i)("Id") = OldId) Then
                                    InsertChk_state(dtnewperiod.DefaultView(i)("Id"), OldId, DBNameNewPeriod, OldDbname)
                                End If
                                ' A change voucher is posted only when GetNewSanad_ChangeChk
                                ' returns 0 for the new cheque, so running this again does not
                                ' post a second one.
                                If GetNewSanad_ChangeChk(OldId, DBNameNewPeriod) = 0 Then
                                    'insert sanad_changechk
                                    InsertSanad_ChangeChk(dtnewperiod.DefaultView(i)("Id"), OldId, DBNameNewPeriod, OldDbname)
                                End If
                                ' For each matched pair, Update_Chk_StateWithId is called with
                                ' flag False and type 12, then updateTable_Chk_id_Current_IdPeople
                                ' with the same old and new cheque ids.
                                Update_Chk_StateWithId(dtnewperiod.DefaultView(i)("Id"), OldId, PrimIdSanad, NewIdSanadPay_Get, DBNameNewPeriod, OldDbname, False, 12)
                                updateTable_Chk_id_Current_IdPeople(dtnewperiod.DefaultView(i)("Id"), OldId, DBNameNewPeriod, OldDbname)
                            End If
                        Next
                        ' After all pairs are handled, one call with zero cheque ids and flag True
                        ' covers the voucher as a whole. It runs only when the combined query
                        ' returned rows.
                        Update_Chk_StateWithId(0, 0, PrimIdSanad, NewIdSanadPay_Get, DBNameNewPeriod, OldDbname, True, 12)
                    End If
                Else
                    ' Every result other than 2 comes here. The deletion block runs only for 1,
                    ' while the Moein_People and copy steps that follow run for 1 and for any
                    ' other value.
                    If NewIdChk = 1 Then

                        Dim dtGetChkSanad As New DataTable
                        Dim AllId As String = ""
                        If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
                        ' Loads the voucher's old-database type-12 cheques. For StateGetPay 1 they
                        ' are matched on current_number_type and cheques with Kind 0 and
                        ' Current_Kind 1 are left out; for any other value number_type is used.
                        ' This query makes its own column choice rather than using ColNumberType.
                        Using cmd As New SqlClient.SqlCommand("select * from " & OldDbname & ".dbo.chk_get_pay where   (Type = 12 or Current_Type=12)  " & If(StateGetPay = 1, " AND NOT(Kind=0 AND Current_Kind=1)", " ") & " and  " & If(StateGetPay = 1, "current_number_type=@PrimIdSanad ", " number_type=@PrimIdSanad"), ConectionBank)
                            cmd.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.BigInt).Value = PrimIdSanad
                            dtGetChkSanad.Load(cmd.ExecuteReader)
                        End Using
                        If dtGetChkSanad.Rows.Count > 0 Then

                            For i As Integer = 0 To dtGetChkSanad.Rows.Count - 1
                                ' AllId is cleared for each old cheque, so one cheque's id list is
                                ' never reused for the next.
                                AllId = ""
                                ' Builds a comma-separated list of new-database type-12 cheque Ids
                                ' that share this cheque's NumChk, in ascending order. For example
                                ' it returns "7,12,31", or "" when there are none; STUFF removes
                                ' the leading comma.
                                Using cmd As New SqlClient.SqlCommand("SELECT ISNULL(STUFF(( SELECT ',' + cast(b.id AS NVARCHAR) AS Id FROM ( select Id from " & DBNameNewPeriod & ".dbo.chk_get_pay where (Type = 12 or Current_Type=12) and NumChk=@NumChk ) AS b ORDER BY b.id FOR XML PATH('') ,TYPE ).value('.', 'NVARCHAR(MAX)'), 1, 1, ''), '') AS AllChk ", ConectionBank)
                                    cmd.Parameters.AddWithValue("@NumChk", dtGetChkSanad.Rows(i)("NumChk").ToString)
                                    cmd.Parameters.AddWithValue("@NewIdSanad", SqlDbType.BigInt).Value = CLng(dtGetChkSanad.Rows(i)("Id").ToString)
                                    AllId = cmd.ExecuteScalar
                                End Using
                                ' dtDeletechk is created fresh per cheque, so it stays empty
                                ' whenever AllId is "", and the ledger loop below then does
                                ' nothing.
                                Dim dtDeletechk As New DataTable
                                If AllId <> "" Then
                                    ' The ledger links must be read before Sanad_ChangeChk is
                                    ' deleted, because they are the only way to find the ledger
                                    ' rows removed afterwards. The id list is spliced into the IN
                                    ' clause exactly as the database returned it.
                                    Using cmd As New SqlClient.SqlCommand("SELECT IdChk ,BoxMoein ,BankMoein ,PeopleMoein FROM " & DBNameNewPeriod & ".dbo.Sanad_ChangeChk WHERE idchk IN ( " & AllId & " ) ", ConectionBank)
                                        dtDeletechk.Load(cmd.ExecuteReader)
                                    End Using
                                    ' The dependent rows in Chk_Id, chk_state and Sanad_ChangeChk
                                    ' are removed before the cheque rows themselves. Each delete
                                    ' takes effect on its own, outside any transaction.
                                    Using cmd As New SqlClient.SqlCommand("Delete " & DBNameNewPeriod & ".dbo.Chk_Id where id in (" & AllId & " ) ", ConectionBank)
                                        cmd.ExecuteNonQuery()
                                    End Using
                                    Using cmd As New SqlClient.SqlCommand("Delete " & DBNameNewPeriod & ".dbo.chk_state where id in (" & AllId & " ) ", ConectionBank)
                                        cmd.ExecuteNonQuery()
                                    End Using
                                    Using cmd As New SqlClient.SqlCommand("Delete " & DBNameNewPeriod & ".dbo.Sanad_ChangeChk where idchk in (" & AllId & " ) ", ConectionBank)
                                        cmd.ExecuteNonQuery()
                                    End Using
                                    Using cmd As New SqlClient.SqlCommand("Delete " & DBNameNewPeriod & ".dbo.Chk_Get_Pay Where id in (" & AllId & " ) ", ConectionBank)
                                        cmd.ExecuteNonQuery()
                                    End Using
                                End If
                                ' Each change-voucher row removes at most one ledger row: the box
                                ' entry if set, otherwise the bank entry, otherwise the person
                                ' entry. A row with all three links null removes nothing.
                                If dtDeletechk.Rows.Count > 0 Then
                                    For u As Integer = 0 To dtDeletechk.Rows.Count - 1
                                        If Not dtDeletechk.Rows(u)("BoxMoein") Is DBNull.Value Then
                                            Using cmd As New SqlClient.SqlCommand("Delete from " & DBNameNewPeriod & ".dbo.Moein_Box  where Id=@Id", ConectionBank)
                                                cmd.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = CLng(dtDeletechk.Rows(u)("BoxMoein").ToString)
                                                cmd.ExecuteNonQuery()
                                            End Using
                                        ElseIf Not dtDeletechk.Rows(u)("BankMoein") Is DBNull.Value Then
                                            Using cmd As New SqlClient.SqlCommand("delete from " & DBNameNewPeriod & ".dbo.Moein_Bank where Id=@Id", ConectionBank)
                                                cmd.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = CLng(dtDeletechk.Rows(u)("BankMoein").ToString)
                                                cmd.ExecuteNonQuery()
                                            End Using
                                        ElseIf Not dtDeletechk.Rows(u)("PeopleMoein") Is DBNull.Value Then
                                            Using cmd As New SqlClient.SqlCommand("Delete from " & DBNameNewPeriod & ".dbo.Moein_People  where Id=@Id", ConectionBank)
                                                cmd.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = CLng(dtDeletechk.Rows(u)("PeopleMoein").ToString)
                                                cmd.ExecuteNonQuery()
                                            End Using
                                        End If
                                    Next

                                End If
                            Next
                        End If ''end if dtGetChkSanad.Rows.Count > 0 Then
                        If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
                    End If
                    ' Looks for an existing Moein_People entry for the voucher's cheques in the
                    ' new period. A result of 0 means none exists, and one is created below.
                    IdSanadMoein_People = GetSanadMoein_peopleChk(NewIdSanadPay_Get, DBNameNewPeriod, OldDbname, StateGetPay)

                    ' The target connection is also closed and reopened. The transaction begun on
                    ' it covers the Moein_People insert, the voucher update and every cheque copy,
                    ' up to the commit.
                    If NewConectionBankToTax.State <> ConnectionState.Closed Then NewConectionBankToTax.Close()
                    If NewConectionBankToTax.State <> ConnectionState.Open Then NewConectionBankToTax.Open()
                    trans = NewConectionBankToTax.BeginTransaction
                    Try
                        '------------------------------------------------------------------------------------------انتقال سند مربوط به دریافت و پرداخت

                        If IdSanadMoein_People = 0 Then
                            ' This insert names no database, so it goes to whatever database
                            ' NewConectionBankToTax is connected to; the other statements name
                            ' DBNameNewPeriod explicitly. SELECT @@IDENTITY returns the id just
                            ' generated.
                            Using cmd As New SqlClient.SqlCommand("INSERT Moein_People (D_date,disc,mon,T,IdPeople,IdUser,Type,Number_Type,Type_Sanad) VALUES(@D_date,@disc,@mon,@T,@IdPeople,@IdUser,@Type,@Number_Type,@Type_Sanad);SELECT @@IDENTITY", NewConectionBankToTax)
                                cmd.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = D_date
                                ' The description is a fixed label plus the new voucher id. The
                                ' ledger number is added when sanad is not blank, and the trimmed
                                ' cheque description when DiscChk is not empty.
                                cmd.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = " مبلغ چک بابت سند" & NewIdSanadPay_Get & If(String.IsNullOrEmpty(sanad.Trim), "", " سند دفتری " & sanad) & If(String.IsNullOrEmpty(DiscChk), "", " - " & DiscChk.Trim)
                                ' The amount is the sum of both cheque amounts, for example 300
                                ' paid plus 200 sold gives 500.
                                cmd.Parameters.AddWithValue("@mon", SqlDbType.BigInt).Value = CDbl(MonPayChk + MonSellChk)
                                ' T is 1 for StateGetPay 0 and 0 for any other value. Type 12
                                ' matches the cheque type filtered on in every query here.
                                cmd.Parameters.AddWithValue("@T", SqlDbType.Int).Value = If(StateGetPay = 0, 1, 0)
                                cmd.Parameters.AddWithValue("@IdPeople", SqlDbType.BigInt).Value = idname
                                ' A user id of 0 is stored as NULL.
                                cmd.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IIf(IdUser = 0, DBNull.Value, IdUser)
                                cmd.Parameters.AddWithValue("@Type", SqlDbType.BigInt).Value = 12
                                cmd.Parameters.AddWithValue("@Number_Type", SqlDbType.BigInt).Value = NewIdSanadPay_Get
                                cmd.Parameters.AddWithValue("@Type_Sanad", SqlDbType.BigInt).Value = 7
                                cmd.Transaction = trans
                                IdSanadMoein_People = cmd.ExecuteScalar()
                            End Using
                            ' Links the new-period voucher to the entry just created. An id of 0
                            ' would be stored as NULL.
                            Using cmd As New SqlClient.SqlCommand("UPDATE " & DBNameNewPeriod & ".dbo.Get_Pay_Sanad SET IdSanadChk=@IdSanadChk  WHERE Id=@Id", NewConectionBankToTax)
                                cmd.Transaction = trans
                                cmd.Parameters.AddWithValue("@IdSanadChk", SqlDbType.BigInt).Value = IIf(IdSanadMoein_People = 0, DBNull.Value, IdSanadMoein_People)
                                cmd.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = NewIdSanadPay_Get
                                cmd.Transaction = trans
                                cmd.ExecuteNonQuery()
                            End Using

                        End If
                        '------------------------------------------------------------------------------------------انتقال چک مربوط به سند دریافت و پرداخت نقدی
                        Try
                            ' Errors from here up to the commit are passed on to the handler
                            ' below, which undoes the transaction.
                            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
                            ' Selects the voucher's old-database type-12 cheques whose Id is not
                            ' yet recorded as IdSourcePeriod in the new database, so cheques
                            ' copied by an earlier run are skipped; these rows are tagged st 0.
                            ' For StateGetPay 1, Kind 0/Current_Kind 1 cheques are excluded and a
                            ' second set tagged st 1 is added. That set holds kind-0 cheques whose
                            ' own column is 0 but whose Chk_State row ties them to this voucher
                            ' with Current_State 2. This read uses ConectionBank, outside the
                            ' transaction.
                            Using cmd As New SqlClient.SqlCommand("SELECT st=0 , Id FROM " & OldDbname & ".dbo.Chk_Get_Pay Where  (Type = 12 or Current_Type=12)  and " & ColNumberType & "=@PrimIdSanad  and Chk_Get_Pay.id not in (select isnull(IdSourcePeriod,0) from  " & DBNameNewPeriod & ".dbo.Chk_Get_Pay where IdSourcePeriod  is not null) " & If(StateGetPay = 1, " AND NOT(Kind=0 AND Current_Kind=1)", "") & If(StateGetPay = 1, " union all SELECT st=1,chk.Id FROM " & OldDbname & ".dbo.Chk_Get_Pay chk INNER JOIN " & OldDbname & ".dbo.Chk_State Chk_S ON chk.ID = Chk_S.Id WHERE ( Chk_S." & ColNumberType & "=@PrimIdSanad AND Chk_S.Current_State = 2  and chk." & ColNumberType & "=0) AND chk.kind = 0 and (Type = 12 or Current_Type=12) and chk.id not in (select isnull(IdSourcePeriod,0) from  " & DBNameNewPeriod & ".dbo.Chk_Get_Pay where IdSourcePeriod  is not null) AND NOT(chk.Kind=0 AND chk.Current_Kind=1)", ""), ConectionBank)
                                cmd.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.BigInt).Value = PrimIdSanad
                                dtChk_Get_Pay.Load(cmd.ExecuteReader)
                                If dtChk_Get_Pay.Rows.Count > 0 Then
                                    ' NewId holds the new-database id of each copied cheque and is
                                    ' used after the commit to pair old and new ids.
                                    If dtChk_Get_Pay.Columns.Contains("NewId") = False Then
                                        dtChk_Get_Pay.Columns.Add("NewId", Type.GetType("System.Double"))
                                    End If
                                    For i As Integer = 0 To dtChk_Get_Pay.Rows.Count - 1
                                        Dim IdChk As Long = dtChk_Get_Pay.Rows(i)("Id")
                                        ' When the voucher kept its id, the cheque is copied under
                                        ' its old Id with IDENTITY_INSERT on for that statement.
                                        ' Otherwise the new database assigns an id, which is read
                                        ' back through SCOPE_IDENTITY.
                                        If NewIdSanadPay_Get = PrimIdSanad Then
                                            ' The source Id is stored in IdSourcePeriod. The copy
                                            ' is skipped when the new database already has a
                                            ' cheque with the same NumChk, GetDate and PayDate,
                                            ' and st 0 rows must still match the voucher column.
                                            ' IdChk keeps the old Id, which is also the new row's
                                            ' id.
                                            Using cmd2 As New SqlClient.SqlCommand("SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.Chk_Get_Pay ON;INSERT INTO " & DBNameNewPeriod & ".dbo.Chk_Get_Pay ( [id],[GetDate] ,[PayDate] ,[MoneyChk] ,[NumChk] ,[Kind] ,[Current_Kind] ,[Shobeh] ,[N_Bank] ,[Number_N] ,[Disc] ,[State] ,[Current_State] ,[Activ] ,[Type] ,[Number_Type] ,[Current_Type] ,[Current_Number_Type] ,[Number_Note] ,[Type_Chk] ,[Current_Type_Chk] ,[IdUser] ,[refrence],SayadiNumber,Owner_cheque,Box_Id ,[StEndAccounting],[KindEndAccounting],[CurrentKindEndAccounting],IdSourcePeriod) SELECT  [id],[GetDate] ,[PayDate] ,[MoneyChk] ,[NumChk] ,[Kind] ,[Current_Kind] ,[Shobeh] ,[N_Bank] ,[Number_N] ,[Disc] ,[State] ,[Current_State] ,[Activ] ,[Type] ,[Number_Type] ,[Current_Type] ,[Current_Number_Type] ,[Number_Note] ,[Type_Chk] ,[Current_Type_Chk] ,[IdUser] ,[refrence],SayadiNumber,Owner_cheque,Box_Id,[StEndAccounting],[KindEndAccounting],[CurrentKindEndAccounting]," & dtChk_Get_Pay.Rows(i)("Id") & " FROM " & OldDbname & ".dbo.Chk_Get_Pay Old WHERE  old.Id = " & dtChk_Get_Pay.Rows(i)("Id") & If(dtChk_Get_Pay.Rows(i)("st") = 0, " and " & ColNumberType & " = @PrimIdSanad ", " ") & " AND NumChk COLLATE SQL_Latin1_General_CP1_CI_AS NOT IN ( SELECT NumChk FROM " & DBNameNewPeriod & ".dbo.Chk_Get_Pay where [GetDate] COLLATE SQL_Latin1_General_CP1_CI_AS =Old.[GetDate] and [PayDate] COLLATE SQL_Latin1_General_CP1_CI_AS =Old.[PayDate]  ) ;SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.Chk_Get_Pay OFF;", NewConectionBankToTax)
                                                cmd2.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                                                cmd2.Transaction = trans
                                                cmd2.ExecuteNonQuery()
                                            End Using
                                        Else
                                            ' This path has no duplicate-NumChk check, and IdChk
                                            ' is replaced by the generated id.
                                            Using cmd2 As New SqlClient.SqlCommand("INSERT INTO " & DBNameNewPeriod & ".dbo.Chk_Get_Pay ([GetDate] ,[PayDate] ,[MoneyChk] ,[NumChk] ,[Kind] ,[Current_Kind] ,[Shobeh] ,[N_Bank] ,[Number_N] ,[Disc] ,[State] ,[Current_State] ,[Activ] ,[Type] ,[Number_Type] ,[Current_Type] ,[Current_Number_Type] ,[Number_Note] ,[Type_Chk] ,[Current_Type_Chk] ,[IdUser] ,[refrence],SayadiNumber,Owner_cheque,Box_Id,[StEndAccounting],[KindEndAccounting],[CurrentKindEndAccounting],IdSourcePeriod) SELECT  [GetDate] ,[PayDate] ,[MoneyChk] ,[NumChk] ,[Kind] ,[Current_Kind] ,[Shobeh] ,[N_Bank] ,[Number_N] ,[Disc] ,[State] ,[Current_State] ,[Activ] ,[Type] ,[Number_Type] ,[Current_Type] ,[Current_Number_Type] ,[Number_Note] ,[Type_Chk] ,[Current_Type_Chk] ,[IdUser] ,[refrence],SayadiNumber,Owner_cheque,Box_Id,[StEndAccounting],[KindEndAccounting],[CurrentKindEndAccounting]," & dtChk_Get_Pay.Rows(i)("Id") & " FROM " & OldDbname & ".dbo.Chk_Get_Pay Old  WHERE  old.Id = " & dtChk_Get_Pay.Rows(i)("Id") & If(dtChk_Get_Pay.Rows(i)("st") = 0, " and " & ColNumberType & " = @PrimIdSanad ", " ") & " ; SELECT CAST(SCOPE_IDENTITY() AS BIGINT);", NewConectionBankToTax)
                                                cmd2.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                                                cmd2.Transaction = trans
                                                IdChk = cmd2.ExecuteScalar()
                                            End Using
                                        End If
                                        ' NewId is set on both paths. When the identity-insert
                                        ' copy inserted nothing, NewId simply equals the old Id.
                                        dtChk_Get_Pay.Rows(i)("NewId") = IdChk
                                        ' When the sold amount is positive, the copied st 0
                                        ' cheques get Current_Number_Type set to PrimIdSanad,
                                        ' Current_Kind set to 1 and Current_Type_Chk set to 10.
                                        If MonSellChk > 0 And dtChk_Get_Pay.Rows(i)("st") = 0 Then
                                            Using cmd2 As New System.Data.SqlClient.SqlCommand("Update " & DBNameNewPeriod & ".dbo.Chk_Get_Pay set Current_Number_Type=@PrimIdSanad,Current_Kind=1,Current_Type_Chk=10 where id=" & IdChk, NewConectionBankToTax)
                                                cmd2.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                                                cmd2.Transaction = trans
                                                cmd2.ExecuteNonQuery()
                                            End Using
                                        End If
                                        ' The old cheque's Chk_Id row is copied under the new id
                                        ' IdChk, inside the same transaction as the cheque itself.
                                        Using cmd1 As New System.Data.SqlClient.SqlCommand("INSERT INTO " & DBNameNewPeriod & ".dbo.Chk_Id ( [Id] ,[IdPeople] ,[Current_IdPeople] ,[IdBank] ,[D_date] ,[IdAmval] ,[IdDaramad] ,[Idsarmayeh] ,[D_date2] ) SELECT " & IdChk & " As Id,[IdPeople] ,[Current_IdPeople] ,[IdBank] ,[D_date] ,[IdAmval] ,[IdDaramad] ,[Idsarmayeh] ,[D_date2] FROM " & OldDbname & ".dbo.Chk_Id WHERE  id= " & dtChk_Get_Pay.Rows(i)("Id"), NewConectionBankToTax)
                                            cmd1.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                                            cmd1.Transaction = trans

                                            cmd1.ExecuteNonQuery()
                                        End Using
                                        ' Every chk_state row of the old cheque is copied under
                                        ' IdChk, so its whole state history carries over to the
                                        ' new cheque.
                                        Using cmd1 As New System.Data.SqlClient.SqlCommand("INSERT INTO " & DBNameNewPeriod & ".dbo.chk_state ( [Id] ,[D_Date] ,[Current_State] ,[Disc] ,[TmpId] ,[IdUser] ,[D_date2] ,[Current_Number_Type],[C_Kind],[C_Type],[C_Type_Chk],[C_IdPeople] ) SELECT " & IdChk & " As Id,[D_Date] ,[Current_State] ,[Disc] ,[TmpId] ,[IdUser] ,[D_date2] ,[Current_Number_Type],[C_Kind],[C_Type],[C_Type_Chk],[C_IdPeople] FROM " & OldDbname & ".dbo.chk_state WHERE  id= " & dtChk_Get_Pay.Rows(i)("Id"), NewConectionBankToTax)
                                            cmd1.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                                            cmd1.Transaction = trans
                                            cmd1.ExecuteNonQuery()
                                        End Using
                                    Next
                                End If
                            End Using
                        Finally
                            ' The Finally closes the read connection whether or not the copy loop
                            ' threw, before the error reaches the handler below.
                            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
                        End Try
                        ' After the commit, trans is set to Nothing so that a later failure cannot
                        ' roll back work that is already committed.
                        trans.Commit()
                        trans.Dispose()
                        trans = Nothing
                        If NewConectionBankToTax.State <> ConnectionState.Closed Then NewConectionBankToTax.Close()
                        ' These helper calls run after the commit and outside the transaction,
                        ' pairing each old Id with its NewId. If one fails, the method still
                        ' returns 0, but the copied cheques remain.
                        If dtChk_Get_Pay.Rows.Count > 0 Then
                            For i As Integer = 0 To dtChk_Get_Pay.Rows.Count - 1
                                InsertSanad_ChangeChk(dtChk_Get_Pay.Rows(i)("Id"), dtChk_Get_Pay.Rows(i)("NewId"), DBNameNewPeriod, OldDbname)
                                Update_Chk_StateWithId(dtChk_Get_Pay.Rows(i)("Id"), dtChk_Get_Pay.Rows(i)("NewId"), PrimIdSanad, NewIdSanadPay_Get, DBNameNewPeriod, OldDbname, False, 12)
                            Next
                        End If
                        ' This voucher-wide call with flag True runs even when no cheque was
                        ' selected for copying.
                        Update_Chk_StateWithId(0, 0, PrimIdSanad, NewIdSanadPay_Get, DBNameNewPeriod, OldDbname, True, 12)
                        ' Every path that reaches the copy step ends here or in the handler below.
                        Return 1
                    Catch ex As Exception
                        ' The error is logged under "GetSanad", and everything done in this
                        ' transaction is undone if it was not yet committed.
                        listErorr(ex.ToString, "GetSanad")
                        If trans IsNot Nothing Then
                            trans.Rollback()
                            trans.Dispose()
                        End If
                        If NewConectionBankToTax.State = ConnectionState.Open Then NewConectionBankToTax.Close()
                        Return 0
                    End Try
                End If

            End If
            ' Reached when neither cheque amount is positive, or after the repair branch for
            ' result 2.
            Return 1
        Catch ex As Exception
            ' Errors from the reads, the deletion branch and the repair branch land here, are
            ' logged under the same tag and make the method return 0.
            listErorr(ex.ToString, "GetSanad")
            If NewConectionBankToTax.State = ConnectionState.Open Then NewConectionBankToTax.Close()
            Return 0
        End Try

    End Function

End Class
