Imports System.Data.SqlClient
Partial Class GetSanadInfo

    ''' <summary>
    ''' Builds the debit and credit lines of an accounting voucher for one invoice and saves them
    ''' unless previewing. StateSanad is a string but is compared with numbers throughout, so it
    ''' must hold a numeric value. The method picks table names and ledger references for the
    ''' invoice kind and reads the recording user. It then runs one large SQL query (a two-line
    ''' query for state 6), loads its rows into ItemAutoSanad, and calls ManualSanad.SaveManualsanad
    ''' only when debits equal credits. Any exception is reported through PublicFunction.GetError
    ''' and not rethrown.
    ''' </summary>
    Friend Sub Factor(ByVal idFactor As Integer, ByVal StateSanad As String)
        Try
            ' str becomes the kind label, which is embedded in the line description text and
            ' passed to SaveManualsanad. strMasterList and strChildList name the header and item
            ' tables that are concatenated into every query below, so the chosen state must set
            ' them.
            Dim str, strMasterList, strChildList As String
            str = ""
            strMasterList = ""
            strChildList = ""
            ' The damage debit and credit references are assigned only in the state 6 branch and
            ' read only by the state 6 query.
            Dim idMoeinDamageBes As Long = 0
            Dim idMoeinDamageBed As Long = 0
            ' idCustumer stays 0 in every branch, so the first ledger row of the main query looks
            ' up Define_Coding with refrence = 0.
            Dim idCustumer As Long = 0
            Dim idMoeinBedehkar As Long = 0
            Dim idMoeinBestankar As Long = 0
            ' These two keep their starting fallbacks for any state whose branch does not reassign
            ' them. States 0, 1, 3, 4 and 8 overwrite both from stored defaults, and their
            ' fallbacks are swapped in states 0 and 4 compared with 1, 3 and 8.
            Dim idMoeinSaveMon As Long = 6030050000001
            Dim idMoeinMonDec As Long = 8030310000001
            Dim idMoeinDiscount As Long = 0
            ' idMoeinCheck, set just below, is 302001 only for states 0 and 1; every other state,
            ' including 3 and 4, gets 103002 because the inner IIf falls back to it. It is the
            ' cheque reference in the main query. A cheque whose kind differs from its current
            ' kind uses 103002 instead. SUBSTRING at positions 1, 2–3 and 4–6 splits the reference
            ' into group, kol and moein codes, so '123456' gives '1', '23' and '456'. The other
            ' references declared here start at 0 until a branch fills them.
            Dim idMoeinCheck As Long
            Dim idMoeinEffectiveKala As Long
            Dim idMoeinFactorDiscount As Long
            Dim idMoeinDarsadMon As Long
            Dim idMoeinMonAddedValue As Long
            Dim IdTafsilMoeinName As Long
            Dim TafsilMoeinName As String = Nothing

            'StateSanad  
            '0  خرید
            '1  برگشت از خرید
            '2  خرید امانی
            '3  فروش
            '4  برگشت از فروش
            '5  فروش امانی
            '6  ضایعات کالا
            '7 پیش فاکتور
            '8  خدمات

            idMoeinCheck = IIf(StateSanad = 3 Or StateSanad = 4, 103002, IIf(StateSanad = 0 Or StateSanad = 1, 302001, 103002))
            idMoeinEffectiveKala = 602003
            ' Each reference follows one pattern. GetDefaultRefrence(state, slot) returns the
            ' configured reference, where 0 means none is set, and then the hard-coded fallback is
            ' used. A non-zero result is fetched a second time for the assignment. Slot 9 feeds
            ' both of these references, so when it is configured they get the same value and
            ' differ only in their fallbacks.
            idMoeinFactorDiscount = If(GetDefaultRefrence(StateSanad, 9) = 0, 107017, GetDefaultRefrence(StateSanad, 9))
            idMoeinDarsadMon = If(GetDefaultRefrence(StateSanad, 9) = 0, 107018, GetDefaultRefrence(StateSanad, 9))
            ' idMoeinMonAddedValue receives the cost-of-goods amount (Monkolbed2) in the extra
            ' state 3 and 4 rows. That row is the counterpart of the idMoeinDiscount row of the
            ' main query, which posts the same amount on the opposite side, so the two cancel out.
            idMoeinMonAddedValue = If(GetDefaultRefrence(StateSanad, 10) = 0, 107003, GetDefaultRefrence(StateSanad, 10))
            ' CashSellstr holds a ledger reference number. Only states 3 and 4 set it, and only
            ' their extra rows read it, posting the service-only total under it.
            Dim CashSellstr As Long
            CashSellstr = 0
            ' dtdisccash holds the one-row invoice summary for every state except 6. It is read
            ' again when line descriptions are built and when the voucher is saved, so every state
            ' 6 path must avoid reading it.
            Dim dtdisccash As New DataTable
            ' D_Date_factor is filled only for damage invoices, whose voucher date comes from
            ' ListFactorDamage instead of the summary query.
            Dim D_Date_factor As String = ""
            ' Purchase branch. States 2, 5 and 7 set only the label and leave strMasterList empty.
            ' The first query then names no table, and the resulting error is reported through the
            ' Catch without any voucher.
            If StateSanad = 0 Then
                'خرید
                strMasterList = "ListFactorBuy"
                strChildList = "KalaFactorBuy"
                idCustumer = 0
                ' The slots map to rows of the main query. Slot 3 gives the row carrying the
                ' percentage-discount total, slot 4 the added-value total, slots 5 and 6 the
                ' invoice additions (MonAdd) and deductions (MonDec), slot 7 the row carrying
                ' Monkolbed2, and slot 8 the row carrying the header discount.
                idMoeinBedehkar = If(GetDefaultRefrence(StateSanad, 3) = 0, 603003, GetDefaultRefrence(StateSanad, 3))
                idMoeinBestankar = If(GetDefaultRefrence(StateSanad, 4) = 0, 301004, GetDefaultRefrence(StateSanad, 4))
                idMoeinSaveMon = If(GetDefaultRefrence(StateSanad, 5) = 0, 8030310000001, GetDefaultRefrence(StateSanad, 5))
                idMoeinMonDec = If(GetDefaultRefrence(StateSanad, 6) = 0, 6030050000001, GetDefaultRefrence(StateSanad, 6))
                idMoeinDiscount = If(GetDefaultRefrence(0, 7) = 0, 107003, GetDefaultRefrence(StateSanad, 7))
                idMoeinEffectiveKala = If(GetDefaultRefrence(StateSanad, 8) = 0, 602003, GetDefaultRefrence(StateSanad, 8))
                str = "خرید"
                ' IdTafsilMoeinName becomes the Idmoein of every person-side row in the main
                ' query. Its name is looked up once here and reaches those rows as moein_name
                ' through the @MoeinName parameter.
                IdTafsilMoeinName = If(GetDefaultRefrence(0, 9) = 0, 301001, GetDefaultRefrence(StateSanad, 9))
                TafsilMoeinName = CStr(GetRefName(IdTafsilMoeinName))

            ElseIf StateSanad = 1 Then
                'برگشت از خرید 
                strMasterList = "ListFactorBackBuy"
                strChildList = "KalaFactorBackBuy"
                idCustumer = 0
                idMoeinBedehkar = If(GetDefaultRefrence(StateSanad, 3) = 0, 603003, GetDefaultRefrence(StateSanad, 3))
                idMoeinBestankar = If(GetDefaultRefrence(StateSanad, 4) = 0, 301004, GetDefaultRefrence(StateSanad, 4))
                idMoeinSaveMon = If(GetDefaultRefrence(StateSanad, 5) = 0, 6030050000001, GetDefaultRefrence(StateSanad, 5))
                idMoeinMonDec = If(GetDefaultRefrence(StateSanad, 6) = 0, 8030310000001, GetDefaultRefrence(StateSanad, 6))
                idMoeinDiscount = If(GetDefaultRefrence(StateSanad, 7) = 0, 107003, GetDefaultRefrence(StateSanad, 7))
                idMoeinEffectiveKala = If(GetDefaultRefrence(StateSanad, 8) = 0, 602003, GetDefaultRefrence(StateSanad, 8))
                str = "برگشت از خرید"
                IdTafsilMoeinName = If(GetDefaultRefrence(StateSanad, 9) = 0, 301001, GetDefaultRefrence(StateSanad, 9))
                TafsilMoeinName = CStr(GetRefName(IdTafsilMoeinName))

            ElseIf StateSanad = 2 Then
                'خرید امانی
                str = "خرید امانی"

            ElseIf StateSanad = 3 Then
                'فروش
                strMasterList = "ListFactorSell"
                ' The sale branch takes its customer-side reference from slot 11 instead of slot
                ' 9, with its own fallback.
                strChildList = "KalaFactorSell"
                idCustumer = 0

                idMoeinBedehkar = If(GetDefaultRefrence(StateSanad, 3) = 0, 602002, GetDefaultRefrence(StateSanad, 3))
                idMoeinBestankar = If(GetDefaultRefrence(StateSanad, 4) = 0, 301004, GetDefaultRefrence(StateSanad, 4))
                idMoeinSaveMon = If(GetDefaultRefrence(StateSanad, 5) = 0, 6030050000001, GetDefaultRefrence(StateSanad, 5))
                idMoeinMonDec = If(GetDefaultRefrence(StateSanad, 6) = 0, 8030310000001, GetDefaultRefrence(StateSanad, 6))
                idMoeinDiscount = If(GetDefaultRefrence(StateSanad, 7) = 0, 701001, GetDefaultRefrence(StateSanad, 7))
                idMoeinEffectiveKala = If(GetDefaultRefrence(StateSanad, 8) = 0, 602003, GetDefaultRefrence(StateSanad, 8))
                str = "فروش"
                IdTafsilMoeinName = If(GetDefaultRefrence(StateSanad, 11) = 0, 104001, GetDefaultRefrence(StateSanad, 11))
                TafsilMoeinName = CStr(GetRefName(IdTafsilMoeinName))
                ' CashSellstr is read from the state 8 settings row (slot 2), not from the sale's
                ' own row.
                CashSellstr = If(GetDefaultRefrence(8, 2) = 0, 601002, GetDefaultRefrence(8, 2))
            ElseIf StateSanad = 4 Then
                'برگشت از فروش
                strMasterList = "ListFactorBackSell"
                ' The sale-return branch reads the same slots as sales. Because state 4 is not in
                ' the 3/1/8 group, most rows of the main query post on the opposite side from a
                ' sale.
                strChildList = "KalaFactorBackSell"
                idCustumer = 0
                idMoeinBedehkar = If(GetDefaultRefrence(StateSanad, 3) = 0, 602001, GetDefaultRefrence(StateSanad, 3))
                idMoeinBestankar = If(GetDefaultRefrence(StateSanad, 4) = 0, 301004, GetDefaultRefrence(StateSanad, 4))
                idMoeinSaveMon = If(GetDefaultRefrence(StateSanad, 5) = 0, 8030310000001, GetDefaultRefrence(StateSanad, 5))
                idMoeinMonDec = If(GetDefaultRefrence(StateSanad, 6) = 0, 6030050000001, GetDefaultRefrence(StateSanad, 6))
                idMoeinDiscount = If(GetDefaultRefrence(StateSanad, 7) = 0, 701001, GetDefaultRefrence(StateSanad, 7))
                idMoeinEffectiveKala = If(GetDefaultRefrence(StateSanad, 8) = 0, 602003, GetDefaultRefrence(StateSanad, 8))
                str = "برگشت از فروش"
                IdTafsilMoeinName = If(GetDefaultRefrence(StateSanad, 11) = 0, 104001, GetDefaultRefrence(StateSanad, 11))
                TafsilMoeinName = CStr(GetRefName(IdTafsilMoeinName))
                CashSellstr = If(GetDefaultRefrence(8, 2) = 0, 601002, GetDefaultRefrence(8, 2))
            ElseIf StateSanad = 5 Then
                'فروش امانی
                str = "فروش امانی"
            ElseIf StateSanad = 6 Then
                'ضایعات کالا
                strMasterList = "ListFactorDamage"
                ' Damage invoices never reach the main query; their voucher comes from the
                ' dedicated two-line query further down.
                strChildList = "KalaFactorDamage"

                ' Slot 1 supplies the credit side and slot 0 the debit side of the damage voucher.
                idMoeinDamageBes = If(GetDefaultRefrence(StateSanad, 1) = 0, 701001, GetDefaultRefrence(StateSanad, 1))
                idMoeinDamageBed = If(GetDefaultRefrence(StateSanad, 0) = 0, 803032, GetDefaultRefrence(StateSanad, 0))
                str = "ضایعات"
            ElseIf StateSanad = 7 Then
                'پیش فاکتور 
                idMoeinBestankar = 0
                str = "پیش فاکتور"

            ElseIf StateSanad = 8 Then
                'خدمات
                strMasterList = "ListFactorService"
                ' Service invoices read from the service tables. strk switches to idservice below,
                ' so the description lists service ids.
                strChildList = "KalaFactorService"
                idCustumer = 0

                idMoeinBedehkar = If(GetDefaultRefrence(StateSanad, 3) = 0, 602002, GetDefaultRefrence(StateSanad, 3))
                ' With idMoeinBestankar at 0, the added-value row of the main query looks up
                ' Define_Coding with refrence 0.
                idMoeinBestankar = 0
                idMoeinSaveMon = If(GetDefaultRefrence(StateSanad, 5) = 0, 6030050000001, GetDefaultRefrence(StateSanad, 5))
                idMoeinMonDec = If(GetDefaultRefrence(StateSanad, 6) = 0, 8030310000001, GetDefaultRefrence(StateSanad, 6))
                idMoeinDiscount = If(GetDefaultRefrence(StateSanad, 7) = 0, 701003, GetDefaultRefrence(StateSanad, 7))
                idMoeinEffectiveKala = If(GetDefaultRefrence(StateSanad, 8) = 0, 602003, GetDefaultRefrence(StateSanad, 8))
                str = "خدمات"
                ' The customer-side reference is taken from the sale settings (state 3, slot 11),
                ' not from state 8's own row.
                IdTafsilMoeinName = If(GetDefaultRefrence(3, 11) = 0, 104001, GetDefaultRefrence(3, 11))
                TafsilMoeinName = CStr(GetRefName(IdTafsilMoeinName))
            End If


            ' The condition parses as (State = Open) = False, so the shared connection is opened
            ' whenever it is not open. The Finally below closes it even if it was already open on
            ' entry, so callers must not expect ConectionBank to stay open after this method.
            If ConectionBank.State = ConnectionState.Open = False Then
                ConectionBank.Open()
            End If
            Try
                ' Reads the user who recorded the invoice into the shared IdUserAuto, which is
                ' passed as the last argument to SaveManualsanad. ExecuteScalar yields Nothing
                ' when no header row matches.
                Using cmd As New SqlCommand("select iduser from " & strMasterList & " where IdFactor=" & idFactor, ConectionBank)
                    IdUserAuto = cmd.ExecuteScalar
                End Using
            Finally
                If ConectionBank.State <> ConnectionState.Closed Then
                    ConectionBank.Close()
                End If
            End Try

            ' strCO receives the final query text. The state 6 branch or the general branch
            ' assigns it, and it runs once with the @MoeinName parameter bound.
            Dim strCO As String = ""
            ' strk names the item column whose distinct values are listed in the line description;
            ' service items store theirs in idservice.
            Dim strk As String = "idkala"

            If StateSanad = 8 Then strk = "idservice"

            ' When MultiHavaleh is set, this adds one row per havaleh_Id record linked to this
            ' invoice and kind (Type_R = StateSanad). Each row is tied to its bank's floating code
            ' (stauto = 2) and takes Disc from the header's DiscHavaleh. The amount is debit for
            ' states 3, 1 and 8 and credit otherwise. The text is spliced into the OrderS = 1
            ' UNION ALL, where SQL pairs columns by position, not by name.
            Dim STHavaleh As String = If(MultiHavaleh, " UNION ALL SELECT " _
            & "MonBed = (" & IIf(StateSanad = 3 Or StateSanad = 1 Or StateSanad = 8, " mon ", " 0 ") & ") " _
            & ",MonBes = (" & IIf(StateSanad = 3 Or StateSanad = 1 Or StateSanad = 8, " 0 ", " mon ") & ") " _
            & ",STATE = 0 ,mon ,( " _
            & "SELECT DiscHavaleh FROM " & strMasterList & " WHERE IdFactor = " & idFactor & " ) AS Disc " _
            & ",'' as  moein_name ,Define_Bank.n_bank AS TafsilName ,0 as idmoein ,Define_FloatingCoding.FloatingCoding AS IdTafsil ,0 as refrence " _
            & "FROM " _
            & strMasterList & " INNER JOIN havaleh_Id ON havaleh_Id.IdsanadRelation = " & strMasterList & ".idfactor " _
            & "AND havaleh_Id.Type_R = " & StateSanad _
            & " INNER JOIN Moein_Bank ON havaleh_Id.IdMoeinBank = Moein_Bank.ID INNER JOIN Define_Bank ON " _
            & "Moein_Bank.IDBank = Define_Bank.ID INNER JOIN Define_FloatingCoding ON Define_Bank.id = Define_FloatingCoding.AutoId" _
            & " AND Define_FloatingCoding.stauto = 2 " _
            & "WHERE " & strMasterList & ".idfactor =" & idFactor, "")


            ' The damage voucher is two rows that both total all item amounts: a debit under
            ' idMoeinDamageBed and a credit under idMoeinDamageBes. It therefore balances by
            ' construction; items of 300 and 200 give a 500 debit row and a 500 credit row.
            If StateSanad = 6 Then

                ' The inner table d yields the two amount rows, and the join on refrence adds
                ' group, kol, moein and tafsil codes. The outer subqueries resolve idmoein and
                ' moeinName from the moein-level row (IdTafsil = 0) and tafsilname from the exact
                ' row. If a reference has no Define_Coding row, the inner join drops that side,
                ' the totals differ and nothing is saved.
                strCO = "SELECT * " _
                        & ",idmoein=(" _
                        & vbTab & "SELECT TOP 1 refrence" _
                        & " FROM Define_Coding" _
                        & " WHERE Idgroup = dd.Idgroup" _
                        & " AND idKol = dd.idKol" _
                        & " AND idmoein = dd.Newidmoein" _
                        & " AND IdTafsil = 0" _
                        & ") ,moeinName = ( SELECT TOP 1 nam FROM Define_Coding WHERE Idgroup = dd.Idgroup" _
                        & " AND idKol = dd.idKol AND idmoein = dd.Newidmoein AND IdTafsil = 0 ) " _
                        & ",tafsilname = ( SELECT nam FROM Define_Coding WHERE Idgroup = dd.Idgroup" _
                        & " AND idKol = dd.idKol AND idmoein = dd.Newidmoein AND IdTafsil = dd.IdTafsil " _
                        & ") " _
                        & "FROM ( SELECT d.* ,idgroup ,idKol ,idmoein as Newidmoein ,idtafsil FROM ( SELECT" _
                        & " sum(Mon) AS MonBed ,0 AS MonBes ,0 AS StateBes ,sum(Mon) AS Mon ,max(" &
                        strMasterList _
                        & ".Disc) AS Disc ,refrence = (" & idMoeinDamageBed & ") ,max(d_date) AS d_date FROM " _
                        & strMasterList _
                        & " INNER JOIN " & strChildList & " ON " & strChildList & ".idfactor = " & strMasterList _
                        & ".IdFactor WHERE " & strMasterList & ".IdFactor = " & idFactor _
                        & " UNION ALL SELECT 0 AS MonBed ,sum(Mon) AS MonBes ,1 AS StateBes ,sum(Mon) AS Mon ,max(" &
                        strMasterList _
                        & ".Disc) AS Disc " &
                        ",refrence = (" & idMoeinDamageBes & ") ,max(d_date) AS d_date " _
                        & "FROM " _
                        & strMasterList & " INNER JOIN " & strChildList & " ON " & strChildList & ".idfactor = " & strMasterList _
                        & ".IdFactor WHERE " & strMasterList & ".IdFactor = " & idFactor _
                        & " ) AS d INNER JOIN Define_Coding ON Define_Coding.refrence = d.refrence ) AS dd"

                Dim dt As New DataTable()
                ' Fill manages the connection itself. Rows(0) below throws when the damage invoice
                ' does not exist, and the outer Catch reports it.
                Using da As New SqlDataAdapter("Select D_date From ListFactorDamage where IdFactor=" & idFactor _
                                                   , DataSource)
                    da.Fill(dt)
                End Using
                D_Date_factor = dt.Rows(0)("D_date")
                dt.Dispose()
            Else
                dtdisccash.Clear()
                ' Builds the one-row invoice summary for every non-damage state. Table d has one
                ' row per item, joined to its header and to Define_Kala (Define_Service for state
                ' 8). Header fields repeat on each row, so max() just picks them up. Items without
                ' a match in that definition table drop out of Mon, which is why states 3 and 4
                ' sum service-only items separately. With no matching items, Mon comes back NULL
                ' and the conversion to Long below throws.
                Using da As New SqlDataAdapter("select sum(mon) as Mon," _
                                &
                                ' ServiceMon sums items that have no idkala but do have an
                                ' idservice, and is a constant 0 outside states 3 and 4.
                                ' discountCash, added next for those two states only, copies the
                                ' header discount.
                                IIf(StateSanad = 3 Or StateSanad = 4,
                                "(select ISNULL(sum(mon),0) from  " & strChildList _
                                 & "  where idfactor=" & idFactor _
                                 & " and idkala is null and idservice is not null) as ServiceMon," _
                                    ,
                                "(0) as ServiceMon,") _
                                & IIf(StateSanad = 3 Or StateSanad = 4, " ( " _
                                & "SELECT discount " _
                                & "FROM " & strMasterList _
                                 & " WHERE idfactor = " & idFactor _
                                 & " ) AS discountCash,", "") _
                                & "isnull(Sum(darsadmon),0) as darsadmon,isnull(sum(Monaddedvalue),0) as Monaddedvalue," _
                                & "max(Disc) as Disc,max(D_Date) as D_Date,isnull(max(Cash),0) as Cash,isnull(max(MonAdd),0) as MonAdd," _
                                & "isnull(max(MonDec),0) as MonDec,isnull(max(MonHavaleh), 0) AS MonHavaleh,(select N'  بابت  " _
                                & str & "  کالا با کد  '" _
                                & "+ ' (' + (SELECT " _
                                & "DISTINCT SUBSTRING(STUFF(( SELECT DISTINCT ' , ' + cast(" & strk & " AS NVARCHAR(max))" _
                                & " FROM " & strChildList _
                                & " a WHERE idfactor = " & idFactor _
                                & " FOR XML PATH('') ), 1, 1, '')" _
                                & " , 2" _
                                & ", len" _
                                & "(STUFF(( SELECT DISTINCT ' , ' + cast(" & strk & " AS NVARCHAR(max)) FROM " _
                                & strChildList _
                                & " a WHERE idfactor = " & idFactor _
                                & " FOR XML PATH('') ), 1, 1, ''))" _
                                & " ) ) + ') ' " _
                                & "As KalaList) As KalaListId " _
                                & "from" _
                                & "(select " _
                                & strMasterList &
                                ".d_date," & strMasterList & ".disc," & strMasterList & ".Cash," & strMasterList &
                                ".MonAdd," & strMasterList & ".MonDec," & strMasterList & ".MonHavaleh,Mon=(" &
                                If(StateSanad = 8, " Mon ", "Mon") &
                                "),DarsadMon,MonAddedValue=Round(((( " &
                                If(StateSanad = 8, "(Mon)", "(Mon)") &
                                "-(darsadmon))*(darsad_AddedValue))/100),0)" _
                                & " from " & strChildList & "  inner join " & strMasterList _
                                & " on " & strMasterList _
                                & ".IdFactor=" & strChildList & ".IdFactor inner join " &
                                If(StateSanad = 8, " Define_Service on Define_Service.Id=" & strChildList & ".IdService ", " Define_Kala on Define_Kala.Id=" & strChildList & ".IdKala ") &
                                "  where " & strMasterList & ".IdFactor=" & idFactor & " ) as d", DataSource)
                    ' MonAddedValue per item is Round(((Mon - darsadmon) * darsad_AddedValue) /
                    ' 100, 0), so Mon 200000, darsadmon 20000 and a rate of 9 give 16200.
                    ' KalaListId joins distinct ids with ' , ' through FOR XML PATH; STUFF drops
                    ' the first character and SUBSTRING from 2 drops the next. Ids 12 and 15 thus
                    ' give ' 12 , 15', wrapped in parentheses after the phrase containing str.
                    ' DISTINCT guarantees no order.
                    da.Fill(dtdisccash)
                End Using
                ' The summary amounts are copied into Long locals. They are concatenated into the
                ' later queries as literal numbers, so the SQL sees fixed values, not columns.
                Dim MonKol As Long = dtdisccash.Rows(0)("Mon")
                Dim monDarsadKol As Long
                monDarsadKol = dtdisccash.Rows(0)("DarsadMon")
                Dim MonAddedValueKol As Long
                MonAddedValueKol = dtdisccash.Rows(0)("MonAddedValue")
                Dim MonAddkol As Long
                MonAddkol = dtdisccash.Rows(0)("MonAdd")
                Dim MonDeckol As Long
                MonDeckol = dtdisccash.Rows(0)("MonDec")
                ' Monkolbed2 starts as the goods total, and outside states 3 and 4 that is what
                ' the idMoeinDiscount row posts. State 3 resets it to 0, and both states rebuild
                ' it as the cost of goods sold only when STSystemAccountingKala is False.
                Dim Monkolbed As Long = MonKol
                Dim Monkolbed2 As Double = MonKol
                Dim Monkolbes As Long = MonKol - monDarsadKol

                ' Moneychk is the header Cash value, 0 when NULL. It becomes the amount of one
                ' person-side row in the main query.
                Dim Moneychk As Long = dtdisccash.Rows(0)("Cash")

                ' MonHavaleh is the header transfer amount, 0 when NULL. Like Moneychk, it feeds
                ' one person-side row.
                Dim MonHavaleh As Long = dtdisccash.Rows(0)("MonHavaleh")

                Dim MonServicekol As Long = dtdisccash.Rows(0)("ServiceMon")
                Dim STCostKala As String = ""

                ' Sales and sale returns add cost-of-goods and service rows through STCostKala;
                ' every other state leaves it empty.
                If StateSanad = 3 Or StateSanad = 4 Then

                    If StateSanad = 3 Then
                        ' If STSystemAccountingKala is True the cost stays 0, and the cost rows
                        ' are then removed by the main query's MonBed > 0 OR MonBes > 0 filter.
                        Monkolbed2 = 0
                        If STSystemAccountingKala = False Then
                            Dim DtListFactor As New DataTable
                            ' The header query returns a row only when Stat = 3 and Activ = 1 and
                            ' both the customer and the customer's city exist through the inner
                            ' joins. With no row the loop below never runs and the cost stays 0.
                            ' Only IdFactor is used from the result.
                            Using da As New SqlDataAdapter("SELECT IdFactor ,D_date ,Nam ,MonFac ,Discount " _
                                                           & ",Back = ( SELECT Count(IdFactor) FROM ListFactorBackSell WHERE IdFacSell = EndList.IdFactor ) " _
                                                           & "FROM " _
                                                           & "( " _
                                                           & "SELECT IdFactor ,D_date ,Nam ,( SELECT ISNULL(SUM(Mon), 0) AS MonFac FROM KalaFactorSell WHERE IdFactor = ListFactor.IdFactor ) " _
                                                           & "AS MonFac ,( SELECT ISNULL(SUM(Discount), 0) AS Discount FROM " _
                                                           & "( " _
                                                           & "SELECT ((Discount + MonDec) - MonAdd) AS Discount FROM ListFactorSell WHERE IdFactor = ListFactor.IdFactor UNION ALL " _
                                                           & "SELECT ISNULL(SUM(Discount), 0) AS Discount FROM Get_Pay_Sanad WHERE Get_Pay_Sanad.[State] = 0 AND Get_Pay_Sanad.Active = 1 AND Id IN ( " _
                                                           & "SELECT IdSanad FROM ( " _
                                                           & "SELECT IdSanad ,COUNT(IdSanad) AS C_Count FROM PayLimitFrosh " _
                                                           & "WHERE IdSanad IN ( " _
                                                           & "SELECT IdSanad FROM PayLimitFrosh WHERE IdFactor = ListFactor.IdFactor " _
                                                           & ") GROUP BY IdSanad " _
                                                           & ") AS ListSanad " _
                                                           & "WHERE C_Count = 1 ) " _
                                                           & ") AS ListDiscount " _
                                                           & ") AS Discount " _
                                                           & "FROM " _
                                                           & "( " _
                                                           & "SELECT IdFactor ,D_date ,Nam ,Code ,D_date2 FROM ListFactorSell " _
                                                           & "INNER JOIN Define_People ON ListFactorSell.IdName = Define_People.ID " _
                                                           & "INNER JOIN Define_City ON Define_People.IdCity = Define_City.Code " _
                                                           & "WHERE ( ListFactorSell.Stat = 3 AND ListFactorSell.Activ = 1 ) " _
                                                           & " AND (IdFactor=" & idFactor & ") " _
                                                           & ") AS ListFactor " _
                                                           & ") AS EndList " _
                                                           & "ORDER BY IdFactor",
                                                           DataSource)
                                da.Fill(DtListFactor)
                            End Using
                            Dim MonEndFe As Double = 0

                            Monkolbed2 = 0

                            ' The loop makes one pass per header row returned above, each pass
                            ' loading that invoice's item lines.
                            For j = 0 To DtListFactor.Rows.Count - 1
                                Dim dtListKalaFactor As New DataTable
                                ' Co is JozCount when DK = 1 and KolCount otherwise, and Str1
                                ' tells the cost routine which unit that count uses. The fe column
                                ' removes the per-unit share of darsadmon before multiplying back.
                                ' For example, fe 1000, darsadmon 300, DK 0 and KolCount 3 give
                                ' (1000 - 100) * 3 = 2700.
                                Using da As New SqlDataAdapter("SELECT KalaFactorSell.Id As FactorSellId,IdKala ,KolCount ,JozCount " _
                                                               & ",( ( fe - ( CASE WHEN dk = 1 THEN (DarsadMon) / JozCount" _
                                                               & " ELSE (DarsadMon) / KolCount END ) ) * ( CASE WHEN DK = 1 THEN JozCount" _
                                                               & " ELSE KolCount END ) ) AS fe ,DK ,KalaFactorSell.IdFactor AS IdFactor" _
                                                               & " ,D_date ,( CASE WHEN DK = 1 THEN (JozCount) ELSE (KolCount) END ) AS Co" _
                                                               & " ,( CASE WHEN DK = 1 THEN 'JOZ' ELSE 'KOL' END ) AS Str1,idanbar,isnull(batch,'') as batch" _
                                                               & " FROM KalaFactorSell" _
                                                               & " INNER JOIN Define_Kala ON Define_Kala.Id = KalaFactorSell.IdKala" _
                                                               & " INNER JOIN ListFactorSell ON KalaFactorSell.idfactor = listfactorsell.idfactor" _
                                                               & " WHERE " _
                                                               & "listfactorsell.IdFactor = " & DtListFactor.Rows(j)("IdFactor"),
                                                               DataSource)
                                    da.Fill(dtListKalaFactor)
                                End Using
                                ' KalaEndFeList is shared state, rebuilt for each invoice. It maps
                                ' each item line id to its computed unit cost and is written back
                                ' by UpdateFeEffective. Add throws on a repeated key, so the key
                                ' must stay the line id.
                                KalaEndFeList.Clear()
                                For i = 0 To dtListKalaFactor.Rows.Count - 1

                                    MonEndFe = 0
                                    ' When ExpState or PartNumber is 1, the item's batch is passed
                                    ' so the cost is looked up per batch; otherwise an empty batch
                                    ' is passed.
                                    If ExpState = 1 Or PartNumber = 1 Then
                                        MonEndFe = GetCostKalaWithDiscountForSodkala(dtListKalaFactor.Rows(i)("IdKala"),
                                                                              dtListKalaFactor.Rows(i)("Co"),
                                                                              dtListKalaFactor.Rows(i)("Str1"), "",
                                                                              dtListKalaFactor.Rows(i)("D_date"),
                                                                              "True", "True",
                                                                              dtListKalaFactor.Rows(i)("Batch"),
                                                                              dtListKalaFactor.Rows(i)("IdFactor"), 1, 0, dtListKalaFactor.Rows(i)("IdAnbar"))
                                    Else
                                        MonEndFe = GetCostKalaWithDiscountForSodkala(dtListKalaFactor.Rows(i)("IdKala"),
                                                                              dtListKalaFactor.Rows(i)("Co"),
                                                                              dtListKalaFactor.Rows(i)("Str1"), "",
                                                                              dtListKalaFactor.Rows(i)("D_date"),
                                                                              "True", "True",
                                                                              "",
                                                                              dtListKalaFactor.Rows(i)("IdFactor"), 1, 0, dtListKalaFactor.Rows(i)("IdAnbar"))
                                    End If

                                    KalaEndFeList.Add(dtListKalaFactor.Rows(i)("FactorSellId"), MonEndFe)
                                    ' The cost of goods sold accumulates unit cost times quantity,
                                    ' so a unit cost of 1500 with Co 4 adds 6000.
                                    Monkolbed2 = Monkolbed2 + (MonEndFe * dtListKalaFactor.Rows(i)("Co"))
                                Next
                                ' If the unit costs cannot be stored on the item lines, the method
                                ' returns at once without building or saving a voucher and without
                                ' a message of its own.
                                If ManualSanad.UpdateFeEffective(KalaEndFeList, "KalaFactorSell") = False Then Return
                            Next
                        End If


                        ' These extra sale rows are all credit because StateSanad is 3 here: the
                        ' goods total under idMoeinFactorDiscount, the cost of goods under
                        ' idMoeinMonAddedValue, and the service total under CashSellstr. Their
                        ' column order matches the OrderS = 0 branches they are appended to.
                        ' idmoein concatenates the trimmed group, kol and moein codes, so '1',
                        ' '23' and '456' give '123456'.
                        STCostKala = " UNION ALL SELECT " _
                            & "nam AS MoeinName ,idgroup ,idkol" _
                            & " ,(rtrim(ltrim(idgroup))+rtrim(ltrim(idkol))+rtrim(ltrim(idmoein))) As idmoein" _
                            & " ,cast(IdTafsil AS NVARCHAR(max)) AS IdTafsil" _
                            & " ,refrence ,MonBed = " & If(StateSanad = 3, 0, Monkolbed) _
                            & " ,MonBes = " & If(StateSanad = 3, Monkolbed, 0) _
                            & " ,mon = " & Monkolbed _
                            & " ,TafsilName = '' " _
                            & "FROM Define_Coding " _
                            & "WHERE refrence = " & If(StateSanad = 3, idMoeinFactorDiscount, idMoeinDarsadMon) _
                            & " UNION ALL SELECT " _
                            & "nam AS MoeinName ,idgroup ,idkol" _
                            & " ,(rtrim(ltrim(idgroup))+rtrim(ltrim(idkol))+rtrim(ltrim(idmoein))) As idmoein" _
                            & " ,cast(IdTafsil AS NVARCHAR(max)) AS IdTafsil" _
                            & " ,refrence ,MonBed = " & If(StateSanad = 3, 0, Monkolbed2) _
                            & " ,MonBes = " & If(StateSanad = 3, Monkolbed2, 0) _
                            & " ,mon = " & Monkolbed2 _
                            & " ,TafsilName = '' " _
                            & "FROM Define_Coding " _
                            & "WHERE refrence = " & idMoeinMonAddedValue _
                            & " UNION ALL SELECT nam AS MoeinName ,idgroup ,idkol ,(rtrim(ltrim(idgroup))+rtrim(ltrim(idkol))+rtrim(ltrim(idmoein))) As idmoein ,cast(IdTafsil AS NVARCHAR(max)) AS IdTafsil ,refrence" _
                            & " ,MonBed = " & If(StateSanad = 3, 0, MonServicekol) _
                            & " ,MonBes = " & If(StateSanad = 3, MonServicekol, 0) _
                            & " ,mon = " & MonServicekol _
                            & " ,TafsilName = '' " _
                            & "FROM Define_Coding WHERE refrence =" & CashSellstr _
                            & " "
                    Else
                        ' The sale-return cost follows the sale approach but uses GetEndfe in
                        ' "SellBack" mode on return lines. When STSystemAccountingKala is True,
                        ' Monkolbed2 keeps the goods total set earlier.
                        If STSystemAccountingKala = False Then

                            Dim DtListFactorBack As New DataTable
                            ' The header query returns a row only for an active return (Activ = 1,
                            ' Stat = 4) whose customer and city exist. Otherwise no cost is
                            ' computed and Monkolbed2 stays 0.
                            Using da As New SqlDataAdapter("SELECT IdFactor ,D_date ,Nam ,MonFac ,Discount FROM " _
                                                           & "( SELECT IdFactor ,D_date ,Nam ,( SELECT ISNULL(SUM(Mon), 0) AS MonFac FROM KalaFactorBackSell" _
                                                           & " WHERE IdFactor = ListFactor.IdFactor ) AS MonFac ,( SELECT ISNULL(SUM(Discount), 0) AS Discount FROM " _
                                                           & "( SELECT ((Discount + MonDec) - MonAdd) AS Discount FROM ListFactorBackSell WHERE " _
                                                           & "IdFactor = ListFactorBackSell.IdFactor ) AS ListDiscount ) AS Discount FROM " _
                                                           & "( SELECT IdFactor ,D_date ,Nam ,Code ,D_date2 FROM ListFactorBackSell " _
                                                           & "INNER JOIN Define_People ON ListFactorBackSell.IdName = Define_People.ID " _
                                                           & "INNER JOIN Define_City ON Define_People.IdCity = Define_City.Code WHERE ( ListFactorBackSell.Stat = 4" _
                                                           & " AND ListFactorBackSell.Activ = 1 ) " _
                                                           & " AND (IdFactor = " & idFactor & ")" _
                                                           & "  ) AS ListFactor ) AS EndList ORDER BY IdFactor",
                                                           DataSource)
                                da.Fill(DtListFactorBack)
                            End Using
                            Dim MonEndFe As Double = 0

                            Monkolbed2 = 0
                            ' Unlike the sale path, which clears the list per invoice, this path
                            ' clears it once before the loop.
                            KalaEndFeList.Clear()
                            For j = 0 To DtListFactorBack.Rows.Count - 1
                                Dim dtListKalaFactorBackSell As New DataTable
                                ' Return lines are grouped by item, store, unit flag, price and
                                ' percentage discount, plus batch when Double_State is 1 or
                                ' ExpState is -1. Repeated lines therefore collapse into one with
                                ' summed quantities, and max(id) supplies the line id used as the
                                ' KalaEndFeList key.
                                Using da As SqlDataAdapter =
                                        New SqlDataAdapter(
                                            "SELECT max(KalaFactorBackSell.id) As FactorBackSellId,KalaFactorBackSell.IdKala ,sum(KalaFactorBackSell.KolCount)" _
                                            & " As KolCount ,sum(KalaFactorBackSell.JozCount) As JozCount" _
                                            & " ,max(KalaFactorBackSell.fe) AS fe ,DK ,max(KalaFactorBackSell.IdFactor) AS IdFactor" _
                                            & " ,max(D_date) As D_date" _
                                            & " ,sum( CASE WHEN DK = 1 THEN (KalaFactorBackSell.JozCount) ELSE (KalaFactorBackSell.KolCount) END ) AS Co" _
                                            & " ,( CASE WHEN DK = 1 THEN 'JOZ' ELSE 'KOL' END ) AS Str1 ,darsadmon,idanbar " _
                                            & If(Double_State = 1 Or ExpState = -1, ",isnull(Batch,'') As Batch", "") _
                                            & " FROM KalaFactorBackSell" _
                                            & " INNER JOIN Define_Kala ON Define_Kala.Id = KalaFactorBackSell.IdKala" _
                                            & " INNER JOIN ListFactorBackSell ON KalaFactorBackSell.idfactor = ListFactorBackSell.idfactor" _
                                            & " WHERE KalaFactorBackSell.IdFactor = " & DtListFactorBack.Rows(j)("IdFactor") _
                                            & " group by idkala,idanbar" _
                                            & If(Double_State = 1 Or ExpState = -1, ",isnull(Batch,'')", "") _
                                            & ",dk,fe,darsadmon ", DataSource)
                                    da.Fill(dtListKalaFactorBackSell)
                                End Using
                                For i = 0 To dtListKalaFactorBackSell.Rows.Count - 1
                                    MonEndFe = 0
                                    ' The value from GetEndfe is treated as a unit cost for the
                                    ' returned item in its store and unit, and is multiplied by Co
                                    ' below.
                                    MonEndFe = GetEndfe(dtListKalaFactorBackSell.Rows(i)("IdKala"), dtListKalaFactorBackSell.Rows(i)("IdFactor"), "SellBack", dtListKalaFactorBackSell.Rows(i)("Str1"), dtListKalaFactorBackSell.Rows(i)("Idanbar"), 1)


                                    KalaEndFeList.Add(dtListKalaFactorBackSell.Rows(i)("FactorBackSellId"), MonEndFe)
                                    Monkolbed2 = Monkolbed2 + (MonEndFe * dtListKalaFactorBackSell.Rows(i)("Co"))
                                Next
                                ' As on the sale path, a failed write-back of unit costs ends the
                                ' method before any voucher is built.
                                If ManualSanad.UpdateFeEffective(KalaEndFeList, "KalaFactorBackSell") = False Then Return
                            Next
                        End If

                        ' These extra sale-return rows are all debit because StateSanad is 4 here:
                        ' the goods total under idMoeinDarsadMon, the cost of goods under
                        ' idMoeinMonAddedValue, and the service total under CashSellstr.
                        STCostKala = " UNION ALL SELECT nam AS MoeinName ,idgroup ,idkol" _
                            & " ,(rtrim(ltrim(idgroup))+rtrim(ltrim(idkol))+rtrim(ltrim(idmoein))) As idmoein" _
                            & " ,cast(IdTafsil AS NVARCHAR(max)) AS IdTafsil" _
                            & " ,refrence ,MonBed = " & If(StateSanad = 3, 0, MonKol) _
                            & " ,MonBes = " & If(StateSanad = 3, Monkolbes, 0) _
                            & " ,mon = " & MonKol _
                            & " ,TafsilName = ''" _
                            & " FROM Define_Coding " _
                            & "WHERE refrence = " & If(StateSanad = 3, idMoeinFactorDiscount, idMoeinDarsadMon) _
                            & " UNION ALL SELECT nam AS MoeinName ,idgroup ,idkol ," _
                            & "(rtrim(ltrim(idgroup))+rtrim(ltrim(idkol))+rtrim(ltrim(idmoein))) As idmoein" _
                            & " ,cast(IdTafsil AS NVARCHAR(max)) AS IdTafsil" _
                            & " ,refrence ,MonBed = " & If(StateSanad = 3, 0, Monkolbed2) _
                            & " ,MonBes = " & If(StateSanad = 3, Monkolbed2, 0) _
                            & " ,mon = " & Monkolbed2 _
                            & " ,TafsilName = ''" _
                            & " FROM Define_Coding " _
                            & "WHERE refrence = " & idMoeinMonAddedValue _
                            & " UNION ALL SELECT nam AS MoeinName ,idgroup ,idkol ," _
                            & "(rtrim(ltrim(idgroup))+rtrim(ltrim(idkol))+rtrim(ltrim(idmoein))) As idmoein" _
                            & " ,cast(IdTafsil AS NVARCHAR(max)) AS IdTafsil" _
                            & " ,refrence ,MonBed = " & If(StateSanad = 3, 0, MonServicekol) _
                            & " ,MonBes = " & If(StateSanad = 3, MonServicekol, 0) _
                            & " ,mon = " & MonServicekol _
                            & " ,TafsilName = ''" _
                            & " FROM Define_Coding " _
                            & "WHERE refrence = " & CashSellstr _
                            & " "


                    End If
                End If

                ' The first block (OrderS = 0) holds one ledger row per configured reference, each
                ' joined to Define_Coding by refrence and kept only if a side is non-zero. States
                ' 3, 1 and 8 put the goods total on the credit side and the discount, deduction
                ' and cost amounts on the debit side, and the other states reverse this. The
                ' second block (OrderS = 1) collects payment and person-side rows and sums them
                ' per group. The result is sorted by OrderS, then MonBes.
                strCO = "SELECT * FROM ( " _
                        & "SELECT OrderS = 0 ,MonBed ,MonBes ," _
                        & "Statebes = CASE WHEN MonBes > MonBed THEN 1 ELSE 0 END ,mon ,Disc = ''" _
                        & " ,moeinname ,TafsilName ,Idmoein ,cast(IdTafsil AS NVARCHAR(max)) AS IdTafsil ,refrence " _
                        & "FROM ( " _
                        & "SELECT nam AS MoeinName ,idgroup ,idkol" _
                        & " ,(rtrim(ltrim(idgroup)) + rtrim(ltrim(idkol)) + rtrim(ltrim(idmoein))) AS idmoein" _
                        & " ,cast(IdTafsil AS NVARCHAR(max)) AS IdTafsil" _
                        & " ,refrence ,MonBed = " & If(StateSanad = 3 Or StateSanad = 1 Or StateSanad = 8, 0, MonKol) _
                        & " ,MonBes = " & If(StateSanad = 3 Or StateSanad = 1 Or StateSanad = 8, MonKol, 0) _
                        & " ,mon = " & MonKol _
                        & " ,TafsilName = '' FROM Define_Coding WHERE refrence = " & idCustumer _
                        & " UNION ALL SELECT nam AS MoeinName ,idgroup ,idkol" _
                        & " ,(rtrim(ltrim(idgroup)) + rtrim(ltrim(idkol)) + rtrim(ltrim(idmoein))) AS idmoein" _
                        & " ,cast(IdTafsil AS NVARCHAR(max)) AS IdTafsil" _
                        & " ,refrence ,MonBed = " & If(StateSanad = 3 Or StateSanad = 1 Or StateSanad = 8, monDarsadKol, 0) _
                        & " ,MonBes = " & If(StateSanad = 3 Or StateSanad = 1 Or StateSanad = 8, 0, monDarsadKol) _
                        & " ,mon = " & monDarsadKol _
                        & " ,TafsilName = '' FROM Define_Coding WHERE refrence = " & idMoeinBedehkar _
                        & " UNION ALL SELECT nam AS MoeinName ,idgroup ,idkol" _
                        & " ,(rtrim(ltrim(idgroup)) + rtrim(ltrim(idkol)) + rtrim(ltrim(idmoein))) AS idmoein" _
                        & " ,idtafsil ,refrence" _
                        & " ,MonBed = " & If(StateSanad = 3 Or StateSanad = 1 Or StateSanad = 8, 0, MonAddedValueKol) _
                        & " ,MonBes = " & If(StateSanad = 3 Or StateSanad = 1 Or StateSanad = 8, MonAddedValueKol, 0) _
                        & " ,mon = " & MonAddedValueKol _
                        & " ,TafsilName = '' FROM Define_Coding WHERE refrence = " & idMoeinBestankar _
                        & " UNION ALL SELECT ( SELECT nam FROM define_coding WHERE refrence = ( SELECT refrence" _
                        & " FROM Define_Coding WHERE refrence = " & idMoeinSaveMon & " ) ) AS MoeinName" _
                        & " ,idgroup ,idkol ,(rtrim(ltrim(idgroup)) + rtrim(ltrim(idkol)) + rtrim(ltrim(idmoein))) AS idmoein" _
                        & " ,cast(IdTafsil AS NVARCHAR(max)) AS IdTafsil" _
                        & " ,refrence ,MonBed = " & If(StateSanad = 3 Or StateSanad = 1 Or StateSanad = 8, 0, MonAddkol) _
                        & " ,MonBes = " & If(StateSanad = 3 Or StateSanad = 1 Or StateSanad = 8, MonAddkol, 0) _
                        & " ,mon = " & MonAddkol _
                        & " ,nam AS TafsilName FROM Define_Coding WHERE refrence = " & idMoeinSaveMon _
                        & " UNION ALL SELECT ( SELECT nam FROM define_coding WHERE refrence" _
                        & " = ( SELECT refrence FROM Define_Coding WHERE refrence = " & idMoeinMonDec _
                        & " ) ) AS MoeinName ,idgroup ,idkol ,(rtrim(ltrim(idgroup)) + rtrim(ltrim(idkol)) + rtrim(ltrim(idmoein))) AS idmoein" _
                        & " ,cast(IdTafsil AS NVARCHAR(max)) AS IdTafsil" _
                        & " ,refrence ,MonBed = " & If(StateSanad = 3 Or StateSanad = 1 Or StateSanad = 8, MonDeckol, 0) _
                        & " ,MonBes = " & If(StateSanad = 3 Or StateSanad = 1 Or StateSanad = 8, 0, MonDeckol) _
                        & " ,mon = " & MonDeckol _
                        & " ,nam AS TafsilName FROM Define_Coding WHERE refrence = " & idMoeinMonDec _
                        & " UNION ALL SELECT nam AS MoeinName ,idgroup ,idkol" _
                        & " ,(rtrim(ltrim(idgroup)) + rtrim(ltrim(idkol)) + rtrim(ltrim(idmoein))) AS idmoein" _
                        & " ,cast(IdTafsil AS NVARCHAR(max)) AS IdTafsil" _
                        & " ,refrence ,MonBed = " & If(StateSanad = 4 Or StateSanad = 1 Or StateSanad = 8, 0, Monkolbed2) _
                        & " ,MonBes = " & If(StateSanad = 4 Or StateSanad = 1 Or StateSanad = 8, Monkolbed2, 0) _
                        & " ,mon = " & Monkolbed2 _
                        & " ,TafsilName = '' FROM Define_Coding WHERE refrence = " & idMoeinDiscount _
                        & " " & STCostKala & " ) AS d WHERE ( MonBed > 0 OR MonBes > 0 ) UNION ALL SELECT OrderS = 1" _
                        & " ,MonBed = sum(MonBed) ,MonBes = sum(MonBes) ,(" _
                        & If(StateSanad = 3 Or StateSanad = 1 Or StateSanad = 8, " 0 ", " 1 ") _
                        & ") AS StateBes" _
                        & " ,mon ,Disc ,( CASE WHEN moein_Name <> '' AND ( IdTafsil = '0' OR IdTafsil = '0000000' OR ( idmoein <> '0' AND idmoein <> '' ) ) THEN moein_name ELSE '' END ) AS moeinName" _
                        & " ,TafsilName ,( CASE WHEN moein_Name <> '' AND ( IdTafsil = '0' OR IdTafsil = '0000000' OR ( idmoein <> '0' AND idmoein <> '' ) ) THEN Idmoein ELSE '' END ) AS Idmoein" _
                        & " ,cast(IdTafsil AS NVARCHAR(max)) AS IdTafsil ,refrence FROM ( SELECT " _
                        & "MonBed = (" & If(StateSanad = 3 Or StateSanad = 1 Or StateSanad = 8, " mon ", " 0 ") & ")" _
                        & " ,MonBes = (" & If(StateSanad = 3 Or StateSanad = 1 Or StateSanad = 8, " 0 ", " mon ") & ")" _
                        & " ,mon ,STATE = 0" _
                        & " ,( SELECT disccash FROM " & strMasterList & " WHERE IdFactor = " & idFactor & " ) AS Disc" _
                        & " ,moein_name ,TafsilName ,'' AS idmoein ,IdTafsil ,0 AS refrence FROM (" _
                        & " SELECT * " _
                        & ",MonBed = (" & If(StateSanad = 3 Or StateSanad = 1 Or StateSanad = 8, " mon ", " 0 ") & ")" _
                        & " ,MonBes = (" & If(StateSanad = 3 Or StateSanad = 1 Or StateSanad = 8, " 0 ", " mon ") & ")" _
                        & " ,STATE = 0" _
                        & " ,( SELECT disccash FROM " & strMasterList & " WHERE IdFactor = " & idFactor & " ) AS Disc" _
                        & " ,moein_name = ''" _
                        & " ,d.nam AS TafsilName FROM (" _
                        & " SELECT IDBox ,mon" _
                        & " ,Define_FloatingCoding.FloatingCoding AS IdTafsil" _
                        & " ,define_box.nam" _
                        & " FROM Moein_Box" _
                        & " INNER JOIN define_box ON Define_Box.ID = Moein_Box.IDBox" _
                        & " INNER JOIN Define_FloatingCoding ON Define_Box.id = Define_FloatingCoding.AutoId" _
                        & " AND Define_FloatingCoding.stauto = 1" _
                        & " WHERE Moein_BOX.ID = ( SELECT idbox FROM " & strMasterList _
                        & " WHERE IdFactor = " & idFactor & " )" _
                        & " ) AS d" _
                        & " ) AS dd" _
                        & "   " & STHavaleh & " UNION ALL SELECT " _
                        & "MonBed = (" & If(StateSanad = 3 Or StateSanad = 1 Or StateSanad = 8, " mon ", " 0 ") & ")" _
                        & " ,MonBes = (" & If(StateSanad = 3 Or StateSanad = 1 Or StateSanad = 8, " 0 ", " mon ") & ")" _
                        & " ,STATE = 0" _
                        & " ,mon" _
                        & " ,( SELECT disccash FROM " & strMasterList & " WHERE IdFactor = " & idFactor & " ) AS Disc" _
                        & " ,'' AS moein_name" _
                        & " ,TafsilName ,'' AS idmoein" _
                        & " ,cast(IdTafsil AS NVARCHAR(max)) AS IdTafsil" _
                        & " ,refrence" _
                        & " FROM ( SELECT * ,MonBed = (0) ,MonBes = (0) ,STATE = 0" _
                        & " ,( SELECT DiscHavaleh FROM " & strMasterList & " WHERE IdFactor = " & idFactor & " ) AS Disc" _
                        & " ,'' AS moein_name" _
                        & " ,nam AS TafsilName FROM (" _
                        & " SELECT IDBank ,mon" _
                        & " ,0 AS refrence" _
                        & " ,'' AS Idmoein ,Define_FloatingCoding.FloatingCoding AS IdTafsil" _
                        & " ,Define_Bank.n_bank AS nam" _
                        & " FROM moein_bank" _
                        & " INNER JOIN Define_Bank ON Define_Bank.ID = Moein_Bank.IDBank" _
                        & " INNER JOIN Define_FloatingCoding ON Define_Bank.id = Define_FloatingCoding.AutoId" _
                        & " AND Define_FloatingCoding.stauto = 2" _
                        & " WHERE Moein_Bank.ID = ( SELECT idbank FROM " & strMasterList _
                        & " WHERE IdFactor = " & idFactor & " )" _
                        & " ) AS d ) AS dd UNION ALL SELECT " _
                        & "MonBed = (" & If(StateSanad = 3 Or StateSanad = 1 Or StateSanad = 8, " moneychk ", " 0 ") & ")" _
                        & " ,MonBes = (" & If(StateSanad = 3 Or StateSanad = 1 Or StateSanad = 8, " 0 ", " moneychk ") & ")" _
                        & " ,STATE = 0 ,mon = moneychk" _
                        & " ,( SELECT disccash FROM " & strMasterList & " WHERE IdFactor = " & idFactor & " ) AS Disc" _
                        & " ,moein_name ,TafsilName ,idmoein ,cast(IdTafsil AS NVARCHAR(max)) AS IdTafsil ,refrence" _
                        & " FROM ( SELECT * ,refrence1 AS Refrence ,MonBed = (0) ,MonBes = (0)" _
                        & " ,STATE = 0" _
                        & " ,( CASE WHEN ( SELECT DiscChk FROM " & strMasterList _
                        & " WHERE IdFactor = " & idFactor _
                        & " ) = '' THEN discChk ELSE discChk + ' ' + ( SELECT DiscChk FROM " & strMasterList _
                        & " WHERE IdFactor = " & idFactor _
                        & " ) END ) AS Disc" _
                        & " ,moein_name = ( SELECT nam FROM define_coding WHERE idgroup = d.Idgroup AND idKol = d.idKol" _
                        & " AND d.Idmoein = Idmoein AND IdTafsil = 0 )" _
                        & " ,TafsilName = ( SELECT nam FROM define_coding WHERE idgroup = d.Idgroup AND idKol = d.idKol" _
                        & " AND d.Idmoein = Idmoein AND IdTafsil = d.idtafsil )" _
                        & " FROM" _
                        & " (" _
                        & " SELECT moneychk" _
                        & " ,refrence1 = CASE WHEN kind != current_kind THEN 103002 ELSE " & idMoeinCheck & " END" _
                        & " ,idgroup = CASE WHEN kind != current_kind THEN SUBSTRING('103002', 1, 1) ELSE SUBSTRING('" & idMoeinCheck & "', 1, 1) END" _
                        & " ,idkol = CASE WHEN kind != current_kind THEN SUBSTRING('103002', 2, 2) ELSE SUBSTRING('" & idMoeinCheck & "', 2, 2) END" _
                        & " ,idmoein = CASE WHEN kind != current_kind THEN SUBSTRING('103002', 4, 3) ELSE SUBSTRING('" & idMoeinCheck & "', 4, 3) END" _
                        & " ,idtafsil = '0000000'" _
                        & " ,disc AS discChk " _
                        & "FROM chk_get_pay WHERE ( current_type = " & StateSanad & " AND Current_Number_Type = " & idFactor _
                        & " ) OR ( [type] = " & StateSanad & " AND Number_Type = " & idFactor & " )" _
                        & " ) AS d ) AS dd UNION ALL " _
                        & "SELECT MonBed = (" & If(StateSanad = 3 Or StateSanad = 1 Or StateSanad = 8, " 0 ", " mon ") & ")" _
                        & " ,MonBes = (" & If(StateSanad = 3 Or StateSanad = 1 Or StateSanad = 8, " mon ", " 0 ") & ")" _
                        & " ,STATE = 0" _
                        & " ,mon ,N'اسناد' AS Disc ,moein_name ,TafsilName ,idmoein ,IdTafsil ,refrence FROM (" _
                        & " SELECT * ,MonBed = (0) ,MonBes = (0) ,STATE = 0 ,@MoeinName AS moein_name" _
                        & " ,nam AS TafsilName" _
                        & " ,Mon = ( SELECT sum(moneychk) FROM chk_get_pay WHERE current_type = " & StateSanad & " AND Current_Number_Type = " & idFactor _
                        & " AND Type_Chk = Current_Type_Chk" _
                        & " ) FROM (" _
                        & " SELECT IdName ," & IdTafsilMoeinName & " AS Idmoein ,Define_FloatingCoding.FloatingCoding AS IdTafsil ,0" _
                        & " AS refrence ,Define_People.Nam FROM " _
                        & strMasterList _
                        & " INNER JOIN Define_People ON Define_People.ID = " & strMasterList & ".IdName" _
                        & " INNER JOIN Define_FloatingCoding ON Define_People.id = Define_FloatingCoding.AutoId AND Define_FloatingCoding.stauto = 0" _
                        & " WHERE " _
                        & "IdFactor = " & idFactor _
                        & " ) AS d" _
                        & " ) AS dd UNION ALL SELECT " _
                        & "MonBed = (" & If(StateSanad = 0, " Mon ", " 0 ") & ")" _
                        & " ,MonBes = (" & If(StateSanad = 0, " 0 ", " 0 ") & ")" _
                        & " ,STATE = 1" _
                        & " ,mon ,N'اسناد' AS Disc ,moein_name ,TafsilName ,idmoein ,IdTafsil ,refrence" _
                        & " FROM (" _
                        & " SELECT *" _
                        & " ,MonBed = (0)" _
                        & " ,MonBes = (0)" _
                        & " ,STATE = 0" _
                        & " ,@MoeinName AS moein_name" _
                        & " ,nam AS TafsilName" _
                        & " ,Mon = ( SELECT sum(moneychk) FROM chk_get_pay WHERE current_type = " & StateSanad _
                        & " AND Current_Number_Type = " & idFactor & " AND Type_Chk <> Current_Type_Chk" _
                        & " ) FROM (" _
                        & " SELECT IdName" _
                        & " ," & IdTafsilMoeinName & " AS Idmoein" _
                        & " ,Define_FloatingCoding.FloatingCoding AS IdTafsil" _
                        & " ,0 AS refrence" _
                        & " ,Define_People.nam FROM " _
                        & strMasterList _
                        & " INNER JOIN Define_People ON Define_People.ID = " & strMasterList & ".IdName" _
                        & " INNER JOIN Define_FloatingCoding ON Define_People.id = Define_FloatingCoding.AutoId" _
                        & " AND Define_FloatingCoding.stauto = 0" _
                        & " WHERE IdFactor = " & idFactor _
                        & " ) AS d ) AS dd" _
                        & " UNION ALL SELECT " _
                        & "MonBed = (" & If(StateSanad = 3 Or StateSanad = 1 Or StateSanad = 8, " mon ", " 0 ") & ")" _
                        & " ,MonBes = (" & If(StateSanad = 3 Or StateSanad = 1 Or StateSanad = 8, " 0 ", " mon ") & ")" _
                        & " ,STATE = 0" _
                        & " ,mon ,( SELECT disccash FROM " & strMasterList & " WHERE IdFactor = " & idFactor & " ) AS Disc" _
                        & " ,moein_name ,TafsilName ,idmoein ,cast(IdTafsil AS NVARCHAR(max)) AS IdTafsil ,refrence = " & idMoeinEffectiveKala _
                        & " FROM (" _
                        & " SELECT * ,MonBed = (0) ,MonBes = (0) ,STATE = 0" _
                        & " ,moein_name = ( SELECT nam FROM define_coding WHERE  refrence  = d.Idmoein )" _
                        & " ,TafsilName = isnull(( SELECT nam FROM define_coding WHERE idgroup = d.Idgroup" _
                        & " AND idKol = d.idKol AND d.Idmoein = Idmoein AND IdTafsil = d.idtafsil ),'') FROM (" _
                        & " SELECT idgroup ,idKol" _
                        & " ,(rtrim(ltrim(idgroup)) + rtrim(ltrim(idkol)) + rtrim(ltrim(idmoein))) AS idmoein" _
                        & " ,cast(IdTafsil AS NVARCHAR(max)) AS IdTafsil" _
                        & " ,( SELECT discount FROM " & strMasterList _
                        & " WHERE idfactor = " & idFactor _
                        & " ) AS mon FROM define_coding WHERE refrence = " & idMoeinEffectiveKala _
                        & " ) AS d ) AS dd UNION ALL SELECT " _
                        & "MonBed = (" & If(StateSanad = 3 Or StateSanad = 1 Or StateSanad = 8, " mon ", " 0 ") & ")" _
                        & " ,MonBes = (" & If(StateSanad = 3 Or StateSanad = 1 Or StateSanad = 8, " 0 ", " mon ") & ")" _
                        & " ,STATE = 0 ,mon ,N'نسیه' AS Disc ,moein_name ,TafsilName ,idmoein ,IdTafsil ,refrence FROM (" _
                        & " SELECT * ,MonBed = (0) ,MonBes = (0) ,STATE = 0" _
                        & " ,@MoeinName AS moein_name" _
                        & " ,nam AS TafsilName" _
                        & " ,Mon = ( SELECT sum(mon) FROM " & strChildList & " WHERE IdFactor = " & idFactor _
                        & " )" _
                        & " FROM (" _
                        & " SELECT IdName ," & IdTafsilMoeinName & " AS Idmoein ,Define_FloatingCoding.FloatingCoding AS IdTafsil ,0" _
                        & " AS refrence ,define_people.nam FROM " _
                        & strMasterList _
                        & " INNER JOIN Define_People ON Define_People.ID = " & strMasterList & ".IdName" _
                        & " INNER JOIN Define_FloatingCoding ON Define_People.id = Define_FloatingCoding.AutoId AND Define_FloatingCoding.stauto = 0" _
                        & " WHERE IdFactor = " & idFactor _
                        & " ) AS d ) AS dd UNION ALL SELECT " _
                        & "MonBed = (" & If(StateSanad = 3 Or StateSanad = 1 Or StateSanad = 8, " 0 ", " mon ") & ")" _
                        & " ,MonBes = (" & If(StateSanad = 3 Or StateSanad = 1 Or StateSanad = 8, " mon ", " 0 ") & ")" _
                        & " ,STATE = 0 ,mon ,'' AS Disc ,moein_name ,TafsilName ,idmoein ,IdTafsil ,refrence " _
                        & "FROM ( SELECT * ,MonBed = (0) ,MonBes = (0) ,STATE = 0" _
                        & " ,@MoeinName AS moein_name ,nam AS TafsilName ,Mon = (" & Moneychk & ")" _
                        & " FROM (" _
                        & " SELECT IdName ," & IdTafsilMoeinName & " AS Idmoein ,Define_FloatingCoding.FloatingCoding AS IdTafsil ,0" _
                        & " AS refrence ,Define_People.nam FROM " _
                        & strMasterList _
                        & " INNER JOIN Define_People ON Define_People.ID = " & strMasterList & ".IdName" _
                        & " INNER JOIN Define_FloatingCoding ON Define_People.id = Define_FloatingCoding.AutoId AND Define_FloatingCoding.stauto = 0 " _
                        & "WHERE IdFactor = " & idFactor _
                        & " ) AS d ) AS dd UNION ALL SELECT " _
                        & "MonBed = (" & If(StateSanad = 3 Or StateSanad = 1 Or StateSanad = 8, " 0 ", " mon ") & ")" _
                        & " ,MonBes = (" & If(StateSanad = 3 Or StateSanad = 1 Or StateSanad = 8, " mon ", " 0 ") & ")" _
                        & " ,STATE = 0 ,mon ,'' AS Disc ,moein_name ,TafsilName ,idmoein ,IdTafsil ,refrence " _
                        & "FROM (" _
                        & " SELECT * ,MonBed = (0) ,MonBes = (0) ,STATE = 0" _
                        & " ,@MoeinName AS moein_name" _
                        & " ,nam AS TafsilName" _
                        & " ,Mon = (" & MonHavaleh & ")" _
                        & " FROM (" _
                        & " SELECT IdName ," & IdTafsilMoeinName & " AS Idmoein ,Define_FloatingCoding.FloatingCoding AS IdTafsil ,0" _
                        & " AS refrence ,Define_People.Nam FROM " _
                        & strMasterList _
                        & " INNER JOIN Define_People ON Define_People.ID = " & strMasterList & ".IdName" _
                        & " INNER JOIN Define_FloatingCoding ON Define_People.id = Define_FloatingCoding.AutoId AND Define_FloatingCoding.stauto = 0" _
                        & " WHERE IdFactor = " & idFactor _
                        & " ) AS d ) AS dd " _
                        & "UNION ALL SELECT " _
                        & "MonBed = (" & If(StateSanad = 3 Or StateSanad = 1 Or StateSanad = 8, 0, monDarsadKol) & ")" _
                        & " ,MonBes = (" & If(StateSanad = 3 Or StateSanad = 1 Or StateSanad = 8, monDarsadKol, 0) & ")" _
                        & " ,STATE = 0 ,mon ,N'تخفیفات حجمی' AS Disc ,moein_name ,TafsilName ,idmoein ,cast(IdTafsil AS NVARCHAR(max)) AS IdTafsil" _
                        & " ,refrence FROM " _
                        & "( SELECT * ,MonBed = (0) ,MonBes = (0) ,STATE = 0" _
                        & " ,@MoeinName AS moein_name" _
                        & " ,nam AS TafsilName" _
                        & " ,Mon = (" & monDarsadKol & ") " _
                        & "FROM ( " _
                        & "SELECT IdName ," & IdTafsilMoeinName & " AS Idmoein ,Define_FloatingCoding.FloatingCoding AS IdTafsil ,0 AS refrence ," _
                        & "Define_People.Nam FROM " & strMasterList _
                        & " INNER JOIN Define_People ON Define_People.ID = " & strMasterList & ".IdName " _
                        & "INNER JOIN Define_FloatingCoding ON Define_People.id = Define_FloatingCoding.AutoId AND Define_FloatingCoding.stauto = 0" _
                        & " WHERE IdFactor = " & idFactor _
                        & " ) AS d" _
                        & " ) AS dd UNION ALL SELECT " _
                        & "MonBed = (" & If(StateSanad = 3 Or StateSanad = 1 Or StateSanad = 8, " 0 ", " mon ") & ")" _
                        & " ,MonBes = (" & If(StateSanad = 3 Or StateSanad = 1 Or StateSanad = 8, " mon ", " 0 ") & ")" _
                        & " ,STATE = 0 ,mon ,N'تخفیفات نقدی' AS Disc ,moein_name ,TafsilName ,idmoein ,IdTafsil ,refrence FROM " _
                        & "( SELECT * ,MonBed = (0) ,MonBes = (0) ,STATE = 0" _
                        & " ,@MoeinName AS moein_name" _
                        & " ,nam AS TafsilName" _
                        & " ,Mon = ( SELECT discount FROM " & strMasterList _
                        & " WHERE idfactor = " & idFactor _
                        & " ) FROM (" _
                        & " SELECT IdName ," & IdTafsilMoeinName & " AS Idmoein ,Define_FloatingCoding.FloatingCoding AS IdTafsil ,0" _
                        & " AS refrence ,Define_People.nam FROM " _
                        & strMasterList _
                        & " INNER JOIN Define_People ON Define_People.ID = " & strMasterList & ".IdName" _
                        & " INNER JOIN Define_FloatingCoding ON Define_People.id = Define_FloatingCoding.AutoId AND Define_FloatingCoding.stauto = 0" _
                        & " WHERE IdFactor = " & idFactor _
                        & " ) AS d" _
                        & " ) AS dd UNION ALL SELECT" _
                        & " MonBed = (" & If(StateSanad = 3 Or StateSanad = 1 Or StateSanad = 8, MonAddedValueKol, 0) _
                        & ") ,MonBes = (" & If(StateSanad = 3 Or StateSanad = 1 Or StateSanad = 8, 0, MonAddedValueKol) _
                        & ") ,STATE = 0 ,mon ,N'ارزش افزوده' AS Disc ,moein_name ,TafsilName ,idmoein ,IdTafsil ,refrence " _
                        & "FROM (" _
                        & " SELECT *" _
                        & " ,MonBed = (0)" _
                        & " ,MonBes = (0)" _
                        & " ,STATE = 0" _
                        & " ,@MoeinName AS moein_name" _
                        & " ,nam AS TafsilName" _
                        & " ,Mon = (" & MonAddedValueKol & ")" _
                        & " FROM (" _
                        & " SELECT IdName" _
                        & " ," & IdTafsilMoeinName & " AS Idmoein" _
                        & " ,Define_FloatingCoding.FloatingCoding AS IdTafsil" _
                        & " ,0 AS refrence" _
                        & " ,Define_People.Nam" _
                        & " FROM " & strMasterList _
                        & " INNER JOIN Define_People ON Define_People.ID = " & strMasterList & ".IdName" _
                        & " INNER JOIN Define_FloatingCoding ON Define_People.id = Define_FloatingCoding.AutoId AND Define_FloatingCoding.stauto = 0" _
                        & " WHERE IdFactor = " & idFactor _
                        & " ) AS d" _
                        & " ) AS dd UNION ALL SELECT" _
                        & " MonBed = (" & If(StateSanad = 3 Or StateSanad = 1 Or StateSanad = 8, MonAddkol, 0) _
                        & ") ,MonBes = (" & If(StateSanad = 3 Or StateSanad = 1 Or StateSanad = 8, 0, MonAddkol) _
                        & ") ,STATE = 0 ,mon ,N'اضافات فاکتور' AS Disc ,moein_name ,TafsilName ,idmoein ,IdTafsil ,refrence" _
                        & " FROM (" _
                        & " SELECT *" _
                        & " ,MonBed = (0)" _
                        & " ,MonBes = (0)" _
                        & " ,STATE = 0" _
                        & " ,@MoeinName AS moein_name" _
                        & " ,nam AS TafsilName" _
                        & " ,Mon = (" & MonAddkol & ")" _
                        & " FROM (" _
                        & " SELECT IdName" _
                        & " ," & IdTafsilMoeinName & " AS Idmoein" _
                        & " ,Define_FloatingCoding.FloatingCoding AS IdTafsil" _
                        & " ,0 AS refrence" _
                        & " ,define_people.nam FROM " & strMasterList _
                        & " INNER JOIN Define_People ON Define_People.ID = " & strMasterList & ".IdName" _
                        & " INNER JOIN Define_FloatingCoding ON Define_People.id = Define_FloatingCoding.AutoId AND Define_FloatingCoding.stauto = 0" _
                        & " WHERE IdFactor = " & idFactor _
                        & " ) AS d ) AS dd UNION ALL SELECT " _
                        & "MonBed = (" & If(StateSanad = 3 Or StateSanad = 1 Or StateSanad = 8, 0, MonDeckol) _
                        & ") ,MonBes = (" & If(StateSanad = 3 Or StateSanad = 1 Or StateSanad = 8, MonDeckol, 0) _
                        & ") ,STATE = 0 ,mon ,N'کسورات فاکتور' AS Disc ,moein_name ,TafsilName ," & IdTafsilMoeinName _
                        & " AS idmoein ,IdTafsil ,refrence" _
                        & " FROM (" _
                        & " SELECT * ,MonBed = (0) ,MonBes = (0) ,STATE = 0" _
                        & " ,@MoeinName AS moein_name" _
                        & " ,nam AS TafsilName" _
                        & " ,Mon = (" & MonDeckol & ")" _
                        & " FROM (" _
                        & " SELECT IdName ,'' AS Idmoein ,Define_FloatingCoding.FloatingCoding AS IdTafsil ,0" _
                        & " AS refrence ,define_people.nam" _
                        & " FROM " & strMasterList _
                        & " INNER JOIN Define_People ON Define_People.ID = " & strMasterList & ".IdName" _
                        & " INNER JOIN Define_FloatingCoding ON Define_People.id = Define_FloatingCoding.AutoId" _
                        & " AND Define_FloatingCoding.stauto = 0" _
                        & " WHERE IdFactor = " & idFactor _
                        & " ) AS d ) AS dd" _
                        & " ) AS ListSanadFactor WHERE ( MonBes > 0 OR MonBed > 0 ) " _
                        & "GROUP BY refrence ,Mon ,Disc ,moein_name ,TafsilName ,Idmoein ,IdTafsil ) AS FinalList WHERE refrence >= 0 ORDER BY OrderS ,MonBes"

            End If

            ' Each result row becomes one voucher line. OrderS = 1 rows come from box and bank
            ' payments, cheques in chk_get_pay, and the header discount under
            ' idMoeinEffectiveKala. They also include the customer's floating code (stauto = 0),
            ' paired with the item, cash, transfer, discount, added-value, addition and deduction
            ' amounts. That block groups by refrence, Mon, Disc, names and codes while summing
            ' MonBed and MonBes, so two 1000 cheques with the same ledger and description become
            ' one 2000 line.
            Dim dr As New DataTable
            Using da As New SqlDataAdapter(strCO, DataSource)
                ' Every person-side branch selects @MoeinName as moein_name, so the name is bound
                ' once as a parameter. States without a customer reference, such as 6, bind an
                ' empty string.
                da.SelectCommand.Parameters.AddWithValue("@MoeinName", If(TafsilMoeinName, ""))
                da.Fill(dr)
            End Using

            ' Resizing to 0 and then to the row count drops every entry from the previous call, so
            ' each element starts at its default before the loop fills it.
            Array.Resize(ItemAutoSanad, 0)
            Array.Resize(ItemAutoSanad, dr.Rows.Count)
            ' si always advances with i, so ItemAutoSanad keeps the query's row order; the main
            ' query orders by OrderS then MonBes, and the state 6 query has no ORDER BY.
            Dim si As Integer = 0
            ' The totals are summed from the same rounded values stored on the lines, so the
            ' balance test below compares exactly what would be saved.
            Dim BedTotal As Long = 0
            Dim BesTotal As Long = 0

            For i = 0 To dr.Rows.Count - 1
                ItemAutoSanad(si).IdMoein = dr.Rows(i)("Idmoein")
                ItemAutoSanad(si).MoeinName = If(dr.Rows(i)("moeinname") Is DBNull.Value Or dr.Rows(i)("moeinname") Is Nothing, "", dr.Rows(i)("moeinname"))
                ItemAutoSanad(si).IdTafsil = dr.Rows(i)("IdTafsil")
                ItemAutoSanad(si).TafsilName = If(dr.Rows(i)("TafsilName") Is Nothing Or dr.Rows(i)("TafsilName") Is DBNull.Value, "", dr.Rows(i)("TafsilName"))
                ItemAutoSanad(si).Refrence = dr.Rows(i)("Refrence")
                ItemAutoSanad(si).FloatTafsilRef = dr.Rows(i)("IdTafsil")
                ItemAutoSanad(si).FloatMoeinRef = dr.Rows(i)("Idmoein")
                ItemAutoSanad(si).FloatTafsilName = dr.Rows(i)("TafsilName")
                ItemAutoSanad(si).FloatMoeinName = dr.Rows(i)("moeinname")
                ' Damage lines get no description: dtdisccash has no rows in state 6, and reading
                ' its KalaListId would throw.
                If StateSanad = 6 Then
                    ItemAutoSanad(si).ArticleDesc = ""
                Else
                    ' Other lines join the row's own Disc and the shared item-list phrase: a Disc
                    ' of 'X' gives 'X - ' followed by the phrase, and an empty Disc leaves the
                    ' phrase alone. IIf evaluates both arms, so KalaListId is read either way.
                    ItemAutoSanad(si).ArticleDesc =
                    IIf(dr.Rows(i)("Disc") <> "", dr.Rows(i)("Disc") & " - " & dtdisccash.Rows(0)("KalaListId"), dtdisccash.Rows(0)("KalaListId"))
                End If
                ' A line counts as debit (0) when MonBed is at least MonBes, so a zero/zero line
                ' would also get 0.
                ItemAutoSanad(si).State = If(dr.Rows(i)("MonBed") >= dr.Rows(i)("MonBes"), 0, 1)
                ' Amounts round to whole units with the default .NET banker's rounding, so 1000.5
                ' becomes 1000 and 1001.5 becomes 1002.
                ItemAutoSanad(si).Bed = Math.Round(dr.Rows(i)("MonBed"), 0)
                ItemAutoSanad(si).Bes = Math.Round(dr.Rows(i)("MonBes"), 0)
                ItemAutoSanad(si).idchk = CStr(0)
                BedTotal += Math.Round(dr.Rows(i)("MonBed"), 0)
                BesTotal += Math.Round(dr.Rows(i)("MonBes"), 0)
                si += 1
            Next

            ' In preview mode the caller receives the filled ItemAutoSanad and nothing is written.
            If isPreview Then
                Exit Sub
            End If
            ' The voucher is saved only when it balances. An unbalanced result is dropped with no
            ' message, while ItemAutoSanad stays filled.
            If BedTotal = BesTotal Then
                ' The description comes from the summary's Disc, or for damage invoices from the
                ' first result row's Disc. The date comes from the summary or from D_Date_factor.
                ' StateSanad, idFactor, the kind label and IdUserAuto link the saved voucher back
                ' to this invoice.
                ManualSanad.SaveManualsanad(CInt(0), Id_User, "",
                                            If(StateSanad <> 6,
                                               If(dtdisccash.Rows(0)("disc") Is DBNull.Value Or dtdisccash.Rows(0)("disc") Is Nothing, "", dtdisccash.Rows(0)("disc")),
                                               If(dr.Rows(0)("disc") Is DBNull.Value Or dr.Rows(0)("disc") Is Nothing, "", dr.Rows(0)("disc"))),
                                            If(StateSanad = 6, D_Date_factor, dtdisccash.Rows(0)("d_date")),
                                             "",
                                             CStr(1),
                                             "1",
                                             ItemAutoSanad,
                                             CStr(0), 1, StateSanad, idFactor, "0", 1, str, IdUserAuto)

            End If
        Catch ex As Exception
            ' Any failure above, including missing rows and failed type conversions, is logged
            ' with its stack trace under this class and method name. The caller then continues as
            ' if the call had returned normally.
            PublicFunction.GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "GetSanadInfo", "Factor")
            Return
        End Try
    End Sub

End Class
