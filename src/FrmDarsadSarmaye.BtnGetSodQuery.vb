Imports System.Data.SqlClient

Partial Public Class FrmDarsadSarmaye
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles BtnGet.Click. It validates the date options, builds one T-SQL batch as text, calls
    ''' PublicFunction.TraceUser, and then calls Sod with the batch, Calculate and GetSarmayeh, in
    ''' that order. Each batch shape ends in one SELECT with aggregates and no GROUP BY, so it
    ''' returns a single row. Its SodKala sums (Frosh - BackFrosh) - ((Kharid + OneKala -
    ''' BackKharid) - EndKala) over the product and warehouse rows. For example, sales 1000, sales
    ''' returns 100, buys 800, opening 200, purchase returns 50 and closing 300 give 900 - 650 =
    ''' 250. Damage is returned but is not part of SodKala.
    ''' </summary>
    Private Sub BtnGet_Click(sender As Object, e As EventArgs) Handles BtnGet.Click

        ' Each failed check shows a message and returns before the form is disabled or the
        ' connection is touched.
        If ChkTime.Checked = True Then
            ' With ChkTime on and neither bound checked, none of the three query branches below
            ' would match and str would stay empty.
            If ChkAzDate.Checked = False And ChkTaDate.Checked = False Then
                MessageBox.Show("محدوده تاریخ مشخص نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' A checked bound with an empty picker is rejected, so a checked bound always reaches
            ' the SQL as a non-empty literal. The same rule applies to the upper bound below.
            If ChkAzDate.Checked = True Then
                ' IsNullOrEmpty rejects only Nothing and a zero-length text. A text made of spaces
                ' passes here and reaches the batch unchanged.
                If String.IsNullOrEmpty(FarsiDate1.ThisText) Then
                    MessageBox.Show("تاریخ را انتخاب کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            End If

            ' This is tested separately from the lower bound. With both boxes on, each text is
            ' checked for emptiness before their order is compared.
            If ChkTaDate.Checked = True Then
                If String.IsNullOrEmpty(FarsiDate2.ThisText) Then
                    MessageBox.Show("تاریخ را انتخاب کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            End If

            ' Ordering is checked only when both bounds are in use, because a single bound has
            ' nothing to compare with. These are the same picker texts that later go into @D1 and
            ' @D2, so a pair that passes here is the pair the batch filters by.
            If ChkAzDate.Checked = True And ChkTaDate.Checked = True Then
                ' This compares the two picker texts character by character, not as dates. It
                ' orders them correctly only while both texts share one zero-padded, year-first
                ' layout.
                If FarsiDate1.ThisText > FarsiDate2.ThisText Then
                    ' Equal texts pass, so a single day is an accepted range. In that case opening
                    ' stock takes everything dated before that day.
                    MessageBox.Show("محدوده تاریخ اشتباه است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            End If
        End If

        ' Holds the whole batch text. ChkCharge and ChkDiscount shape all three variants the same
        ' way, so each amount is counted once. With ChkCharge on, the KalaFactorCharge branch
        ' leaves ListCharge. Instead, each KalaFactorBuy line's Kharid carries a share of its
        ' invoice's charges, Mon + Mon * charges / sum of the invoice's active line amounts, and
        ' the cost function gets 1 instead of 0. For example, lines of 600 and 400 with 50 of
        ' charges become 630 and 420. The CAST to FLOAT keeps that share from being cut by integer
        ' division. With ChkDiscount on, the DarsadMon rows leave the discount totals and the cost
        ' function gets 'True'. Kharid, Frosh, BackFrosh and BackKharid then become Mon -
        ' DarsadMon. Damage always uses plain Mon.
        Dim str As String = ""
        ' Disabled from here until the last line, so no control on the form can start another run
        ' while this one is in progress.
        Enabled = False
        ' Empties the pool for this connection string. Pooled connections in use when this runs
        ' are discarded on Close instead of being returned, so a later Open gets a new physical
        ' connection.
        SqlConnection.ClearPool(ConectionBank)
        Dim d1 As String = FarsiDate1.ThisText
        Dim d2 As String = FarsiDate2.ThisText
        ' 0 is ConnectionState.Closed. Any other state, including Broken, is closed here so the
        ' connection is closed when the query is run.
        If ConectionBank.State <> 0 Then ConectionBank.Close()


        ' where opens its own WHERE clause and is used only on sub-queries with no condition of
        ' their own. wherefrom starts with AND and is appended after an existing condition. Both
        ' stay empty when ChkTime is off, which leaves every period sub-query without a date
        ' bound.
        Dim where As String = ""
        ' Only the KalaFactorCharge invoice list, the KalaOtherCharge charges and the Get_Daramad
        ' part of Daramad take where. In the two dated shapes, the invoice test inside the Kharid
        ' charge share takes it too. All other totals and the per-row amounts take wherefrom.
        Dim wherefrom As String = ""
        Dim wherestr As String = ""

        ' The fragments name D_date unqualified. Every table or join they are appended to must
        ' therefore expose exactly one column of that name, or the batch fails to compile.
        If ChkTime.Checked = True Then
            ' Each fragment refers to @D1 or @D2. All three batch shapes declare both variables at
            ' their head, so any shape can receive these fragments.
            If ChkAzDate.Checked = True And ChkTaDate.Checked = True Then
                ' Both bounds are inclusive. @D1 and @D2 are declared nvarchar at the head of the
                ' batch, so against a character D_date column this is a text comparison with the
                ' same layout requirement as the check above.
                where = "  WHERE (D_date >=@D1  AND D_date <=@D2 ) "
                ' With both bounds, 'WHERE Flag =1 ' followed by wherefrom reads 'WHERE Flag =1
                ' AND (D_date >=@D1 AND D_date <=@D2 ) ', so the flag test and the range both
                ' apply.
                wherefrom = "  AND (D_date >=@D1 AND D_date <=@D2 ) "
                wherestr = "  AND (D_date =@D1)"
            ElseIf ChkAzDate.Checked = True And ChkTaDate.Checked = False Then
                ' Lower bound only, which selects the third batch shape. The period figures then
                ' run from @D1 onward with no end.
                where = "  WHERE (D_date >=@D1) "
                wherefrom = "  AND (D_date >=@D1) "
                wherestr = "  AND (D_date =@D1) "
            ElseIf ChkAzDate.Checked = False And ChkTaDate.Checked = True Then
                ' Upper bound only. This case runs through the first query branch, the same one
                ' used with no dates, because no opening stock has to be valued at a start date.
                where = "  WHERE (D_date <=@D2 ) "
                ' Upper bound only. In the first shape, the amounts and counts run from the
                ' earliest record up to @D2. OneKala takes the Define_PrimaryKala value up to @D2
                ' through its IIf(ChkTaDate...) term, and the closing valuation gets @D2.
                wherefrom = "  AND (D_date <=@D2 ) "
                wherestr = " "
            End If
        End If


        ' method is spliced verbatim into the SQL text as a function name, and its argument list
        ' is assembled from the same radio buttons. dbo.GetCostCharge gets 7 arguments: id,
        ' quantity, 'JOZ' or 'KOL', '', date, discount flag, charge flag. The FIFO functions get
        ' 10: the same first six, then 0, charge flag, 0, idanbar. dbo.GetCostChargeEXP gets 10:
        ' the first six, then 0, batch, charge flag, idanbar. Remapping a radio button to another
        ' function means changing those IIf chains in all three batch shapes too.
        Dim method As String = ""
        ' method is called once per grid row inside EndKala. The count is rounded to 2 decimals,
        ' multiplied by the function result, and the product is rounded to a whole number. With DK
        ' = 1, JozCount 12.345 and a unit cost of 40.1, the quantity becomes 12.35 and EndKala is
        ' ROUND(495.235, 0) = 495. A row whose counts are both 0, or with DK = 1 and JozCount
        ' rounding to 0, gets 0 from the CASE.
        If RdoMozon.Checked = True Then
            ' RdoMozon is tested first, then the FIFO pair, then RdoVizheh, so if more than one
            ' were checked the earlier test wins. dbo.GetCostCharge receives neither idanbar nor
            ' batch. Every warehouse row of a product is therefore valued with the same id, date
            ' and flags, and only the quantity differs between rows. The opening valuation in the
            ' dated shapes calls this same function with @D1 in place of @D2.
            method = "dbo.GetCostCharge"
        ElseIf RdoFifo.Checked = True Or RdoFifoWMA.Checked = True Then
            ' RdoFifo and RdoFifoWMA select the same function and get identical argument lists
            ' everywhere in this method. The query cannot tell them apart.
            method = "dbo.GetCostChargefifo2"
        ElseIf RdoVizheh.Checked = True Then
            ' In this mode the product lists carry Batch. DISTINCT then keeps one row per product
            ' and batch, and also per expiry when ExpState is 1, and every per-row amount and
            ' count adds Batch = AllKalaAnbar.Batch. The outer lists also gain a branch of
            ' back-sell products whose IdKala is in neither Define_PrimaryKala nor KalaFactorBuy.
            ' batch and idanbar are both passed to dbo.GetCostChargeEXP, so each batch in each
            ' warehouse is valued on its own.
            method = "dbo.GetCostChargeEXP"
        End If
        ' FiFo3 re-routes only the two FIFO options. Later checks compare method against both FIFO
        ' names, to append idanbar and to swap in dbo.GetMojodyMoneyAwalDore for opening stock.
        ' Any new FIFO function name has to be added to those comparisons as well.
        If FiFo3 = True And (RdoFifo.Checked = True Or RdoFifoWMA.Checked = True) Then
            ' With RdoMozon or RdoVizheh checked, FiFo3 has no effect. In the two dated shapes,
            ' the opening valuation already replaces both FIFO names with
            ' dbo.GetMojodyMoneyAwalDore, so there FiFo3 changes only the closing valuation.
            method = "FIFO.GetCostChargefifo3"
        End If

        ' This is appended at the end of each outer product list in all three shapes, right after
        ' the KalaFactorBackSell branch. With hasProductionLine off it stays empty and adds
        ' nothing.
        Dim extraTransAztoCyvovo = ""
        ' This is appended after the Define_PrimaryKala branch of the AllKalaAnbar2 lists. Those
        ' lists exist only in the two shapes that have a lower bound, so the first shape never
        ' uses it.
        Dim extraTransAztoCyvovoNoBatch = ""
        ' The Tranlate_Anbar count branches already add transfers for every product that has a
        ' row. This extra list branch gives a row to a product that appears only in
        ' tranlate_anbar, so its transfer counts are included and valued too.
        If hasProductionLine = True Then
            ' When hasProductionLine is set, one more union branch lists every product found in
            ' tranlate_anbar. It begins with " union all " and is appended as the last branch of
            ' each product list. It supplies the seven Define_Kala columns, plus Batch and the
            ' expiry columns in RdoVizheh mode to match the outer product lists;
            ' extraTransAztoCyvovoNoBatch keeps only the seven for the opening-stock lists. UNION ALL
            ' needs the same column count and order in every branch it joins. The INNER JOIN gives
            ' one row per transfer line; the SELECT DISTINCT around the list collapses them to one
            ' per product.
            Dim transKalaColumns = " union all " +
                                   "SELECT Define_Kala.Ex_date " +
                                   ",Define_Kala.Id " +
                                   ",Define_Kala.DK " +
                                   ",Define_Kala.Nam " +
                                   ",Define_Kala.IdCodeOne " +
                                   ",Define_Kala.IdCodeTwo " +
                                   ",Define_Kala.Activ "
            ' transKalaFrom filters neither by date nor by warehouse, like the other product
            ' lists. Each DISTINCT product list is comma-joined with Define_Anbar without a
            ' condition, so every product is paired with every warehouse. For example, 3 products
            ' and 2 warehouses give 6 rows, and pairs with no movement contribute zeros. For each
            ' pair, KolCount and JozCount add primary stock, Stat 0 buys, sales returns and
            ' transfers where IdTwoAnbar is the warehouse. They subtract Stat 3 sales, purchase
            ' returns, damage and transfers where IdOneAnbar is the warehouse.
            Dim transKalaFrom = "FROM Define_Kala " +
                                "INNER JOIN tranlate_anbar ON tranlate_anbar.IdKala = Define_Kala.Id  "
            ' Batch is added only in RdoVizheh mode, and the expiry columns only when ExpState is
            ' also 1. These are the same two conditions that add them to the outer lists, which
            ' keeps the UNION ALL column counts equal. The CASE turns NULL expiry into '',
            ' matching how the lists and the per-row filters compare expiry. Under the default
            ' ANSI_NULLS setting, an equality test with NULL on either side never succeeds, so
            ' NULL expiry rows would otherwise match nothing.
            extraTransAztoCyvovo = transKalaColumns + If(RdoVizheh.Checked = True, ", tranlate_anbar.Batch " + If(ExpState = 1, " ,(case when tranlate_anbar.ShamsiExp is null then '' else tranlate_anbar.ShamsiExp end) as ShamsiExp,(case when tranlate_anbar.MiladiExp is null then '' else tranlate_anbar.MiladiExp end) as MiladiExp ", ""), "") + transKalaFrom
            ' This is the seven-column form for the AllKalaAnbar2 lists, which never select Batch
            ' or expiry. Unlike extraTransAztoCyvovo, it ignores RdoVizheh and ExpState.
            extraTransAztoCyvovoNoBatch = transKalaColumns + transKalaFrom
        End If

        ' The first shape runs whenever ChkTime is off, whatever the two boxes show. With ChkTime
        ' on, it runs only for an upper bound alone, so the second and third shapes always run
        ' with validated picker texts. With ChkTime off no date filter applies, yet ChkTaDate
        ' still decides whether @D2 is filled from FarsiDate2 and passed to the closing valuation.
        ' In this shape @D1 is declared but referenced nowhere.
        If ChkTime.Checked = False Or (ChkAzDate.Checked = False And ChkTaDate.Checked = True) Then
            ' Every scalar column before OneKala is built from UNION ALL branches that each
            ' aggregate without GROUP BY. Each branch therefore yields exactly one row, which
            ' ISNULL turns into 0 when nothing matches. ListCharge is BedMon minus BesMon. For
            ' example, other charges of 500, a Get_Pay_Amval row with State 1 and Lend 200, and a
            ' Get_Pay_Sarmayeh row with State 0 and Lend 100 give 700 - 100 = 600. ListBB and
            ' ListAA read the same seven sources, with Flag 1 against Flag 0 and MonAdd and MonDec
            ' swapped. The Disc labels are never summed. Each optional DarsadMon branch carries
            ' its own UNION ALL, so leaving it out still gives valid SQL.
            str = " Declare @D1 as nvarchar(Max) set @d1='" & If(ChkAzDate.Checked = True, Replace(FarsiDate1.ThisText, "'", "''"), "") & "' " &
                  "Declare @D2 as nvarchar(Max) set @d2='" & If(ChkTaDate.Checked = True, Replace(FarsiDate2.ThisText, "'", "''"), "") & "' " &
                  "SELECT " &
                  "(SELECT (ISNULL(SUM(BedMon),0)-ISNULL(SUM(BesMon),0)) AS BesMon " &
                  "FROM ( " &
                  IIf(ChkCharge.Checked = True, "", "SELECT Mon AS BedMon,BesMon=0.0 " &
                  "FROM KalaFactorCharge " &
                  "INNER JOIN ListFactorCharge ON KalaFactorCharge.IdSanad=ListFactorCharge.Id " &
                  "INNER JOIN Define_Charge ON KalaFactorCharge.IdCharge=Define_Charge.ID " &
                  "INNER JOIN Define_OneCharge ON Define_Charge.IdOne=Define_OneCharge.Id " &
                  "where IdFactor in(select IdFactor from ListFactorBuy " & where & ") UNION ALL") & " SELECT Mon AS BedMon,BesMon=0.0 FROM KalaOtherCharge " &
                  "INNER JOIN ListOtherCharge ON KalaOtherCharge.IdSanad=ListOtherCharge.Id " &
                  "INNER JOIN Define_Charge ON KalaOtherCharge.IdCharge=Define_Charge.ID " &
                  "INNER JOIN Define_OneCharge ON Define_Charge.IdOne=Define_OneCharge.Id " & where &
                  " UNION ALL " &
                  "SELECT BedMon=(CASE WHEN Get_Pay_Amval.[State]=1 THEN lend ELSE 0 END),BesMon=(CASE WHEN Get_Pay_Amval.[State]=0 THEN lend ELSE 0 END) " &
                  "FROM Get_Pay_Amval " &
                  "INNER JOIN Define_Charge ON Get_Pay_Amval.LendCharge=Define_Charge.ID " &
                  "INNER JOIN Define_OneCharge ON Define_Charge.IdOne=Define_OneCharge.Id " &
                  "WHERE (Lend > 0 AND LendCharge IS NOT NULL) AND Active =1 " & wherefrom &
                  " UNION ALL " &
                  "SELECT BedMon=(CASE WHEN Get_Pay_Sarmayeh.[State]=1 THEN lend ELSE 0 END),BesMon=(CASE WHEN Get_Pay_Sarmayeh.[State]=0 THEN lend ELSE 0 END) " &
                  "FROM Get_Pay_Sarmayeh " &
                  "INNER JOIN Define_Charge ON Get_Pay_Sarmayeh.LendCharge=Define_Charge.ID " &
                  "INNER JOIN Define_OneCharge ON Define_Charge.IdOne=Define_OneCharge.Id " &
                  "WHERE (Lend > 0 AND LendCharge IS NOT NULL) AND Active =1 " & wherefrom &
                  ") AS AllCharge) " &
                  "AS ListCharge" &
                  ",(SELECT ISNULL(SUM(Mon),0) AS BB " &
                  "FROM (SELECT ISNULL(SUM(Mon),0) AS Mon FROM Sanad_AddDecBox WHERE Flag =1 " & wherefrom &
                  " UNION ALL SELECT ISNULL(SUM(Mon),0) AS Mon FROM Sanad_AddDecBank WHERE Flag =1 " & wherefrom &
                  " UNION ALL SELECT ISNULL(SUM(MonAdd),0) AS ListBB FROM ListFactorBuy WHERE Activ =1 AND (Stat =0 OR Stat =2) " & wherefrom &
                  " UNION ALL SELECT ISNULL(SUM(MonDec),0) AS ListBB FROM ListFactorSell WHERE Activ =1 AND (Stat =3 OR Stat =5) " & wherefrom &
                  " UNION ALL SELECT ISNULL(SUM(MonDec),0) AS ListBB FROM ListFactorService WHERE Activ =1 " & wherefrom &
                  " UNION ALL SELECT ISNULL(SUM(MonAdd),0) AS ListBB FROM ListFactorBackSell WHERE Activ =1 " & wherefrom &
                  " UNION ALL SELECT ISNULL(SUM(MonDec),0) AS ListBB FROM ListFactorBackBuy WHERE Activ =1 " & wherefrom &
                  ") AS ListA) " &
                  "AS ListBB" &
                  ",(SELECT ISNULL(SUM(Mon),0) AS AA " &
                  "FROM (SELECT ISNULL(SUM(Mon),0) AS Mon FROM Sanad_AddDecBox WHERE Flag =0 " & wherefrom &
                  " UNION ALL SELECT ISNULL(SUM(Mon),0) AS Mon FROM Sanad_AddDecBank WHERE Flag =0 " & wherefrom &
                  " UNION ALL SELECT ISNULL(SUM(MonAdd),0) AS ListAA FROM ListFactorSell WHERE Activ =1 AND (Stat =3 OR Stat =5) " & wherefrom &
                  " UNION ALL SELECT ISNULL(SUM(MonDec),0) AS AA FROM ListFactorBuy WHERE Activ =1 AND (Stat =0 OR Stat =2) " & wherefrom &
                  " UNION ALL SELECT ISNULL(SUM(MonAdd),0) AS AA FROM ListFactorService WHERE Activ =1 " & wherefrom &
                  " UNION ALL SELECT ISNULL(SUM(MonDec),0) AS ListBB FROM ListFactorBackSell WHERE Activ =1 " & wherefrom &
                  " UNION ALL SELECT ISNULL(SUM(MonAdd),0) AS ListBB FROM ListFactorBackBuy WHERE Activ =1 " & wherefrom &
                  ") AS ListA) " &
                  "AS ListAA" &
                  ",( SELECT SUM(BedMon) FROM (" &
                  IIf(ChkDiscount.Checked = True, "", "SELECT Disc=N'تخفیفات حجمی فاکتور برگشت از خرید',ISNULL(SUM(DarsadMon),0) AS BedMon FROM KalaFactorBackBuy INNER JOIN ListFactorBackBuy ON KalaFactorBackBuy.IdFactor=ListFactorBackBuy.IdFactor WHERE ListFactorBackBuy.Activ =1 " & wherefrom & " UNION ALL") &
                  " SELECT Disc=N'تخفیفات نقدی فاکتور برگشت از خرید',ISNULL(SUM(Discount),0) AS BedMon FROM ListFactorBackBuy WHERE ListFactorBackBuy.Activ =1 " & wherefrom &
                  IIf(ChkDiscount.Checked = True, "", " UNION ALL SELECT Disc=N'تخفیفات حجمی فاکتور فروش',ISNULL(SUM(DarsadMon),0) AS BedMon FROM KalaFactorSell INNER JOIN ListFactorSell ON KalaFactorSell.IdFactor=ListFactorSell.IdFactor WHERE ListFactorSell.Activ =1 AND ListFactorSell.Stat =3 " & wherefrom) &
                  " UNION ALL SELECT Disc=N'تخفیفات نقدی فاکتور فروش',ISNULL(SUM(Discount),0) AS BedMon FROM ListFactorSell WHERE ListFactorSell.Activ =1 AND ListFactorSell.Stat =3 " & wherefrom &
                  IIf(ChkDiscount.Checked = True, "", " UNION ALL  SELECT Disc=N'تخفیفات حجمی فاکتور فروش امانی',ISNULL(SUM(DarsadMon),0) AS BedMon FROM KalaFactorSell INNER JOIN ListFactorSell ON KalaFactorSell.IdFactor=ListFactorSell.IdFactor WHERE ListFactorSell.Activ =1 AND ListFactorSell.Stat =5 " & wherefrom) &
                  " UNION ALL SELECT Disc=N'تخفیفات نقدی فاکتور فروش امانی',ISNULL(SUM(Discount),0) AS BedMon FROM ListFactorSell WHERE ListFactorSell.Activ =1 AND ListFactorSell.Stat =5 " & wherefrom &
                  IIf(ChkDiscount.Checked = True, "", " UNION ALL SELECT Disc=N'تخفیفات حجمی فاکتور خدمات',ISNULL(SUM(DarsadMon),0) AS BedMon FROM KalaFactorService INNER JOIN ListFactorService ON KalaFactorService.IdFactor=ListFactorService.IdFactor WHERE ListFactorService.Activ =1 " & wherefrom) &
                  " UNION ALL SELECT Disc=N'تخفیفات نقدی فاکتور خدمات',ISNULL(SUM(Discount),0) AS BedMon FROM ListFactorService WHERE ListFactorService.Activ =1 " & wherefrom &
                  ") AS DiscountF) AS DiscountFrosh" &
                  ",(SELECT SUM(bedmon) FROM (SELECT Disc=N'تخفیفات دریافت از طرف حساب',ISNULL(SUM(Discount),0) AS BedMon FROM Get_Pay_Sanad WHERE [State]=0 AND Active =1 " & wherefrom &
                  ") AS discountfroshPeople) AS DiscountFroshPeople" &
                  ",(SELECT SUM(BedMon) FROM (SELECT Disc=N'تخفیفات هزینه فاکتور خرید',ISNULL(SUM(Discount),0) AS BedMon FROM ListFactorCharge WHERE Activ =1 " & wherefrom &
                  " UNION ALL SELECT Disc=N'تخفیفات هزینه متفرقه',ISNULL(SUM(Discount),0) AS BedMon FROM ListOtherCharge WHERE Activ =1 " & wherefrom &
                  ") AS dis) AS DiscountFroshCharge" &
                  ",(SELECT SUM(besmon) FROM (" &
                  IIf(ChkDiscount.Checked = True, "", "SELECT Disc=N'تخفیفات حجمی فاکتور خرید',ISNULL(SUM(DarsadMon),0) AS BesMon FROM KalaFactorBuy INNER JOIN ListFactorBuy ON KalaFactorBuy.IdFactor=ListFactorBuy.IdFactor WHERE ListFactorBuy.Activ =1 AND ListFactorBuy.Stat =0 " & wherefrom & "UNION ALL") &
                  "  SELECT Disc=N'تخفیفات نقدی فاکتور خرید',ISNULL(SUM(Discount),0) AS BesMon FROM ListFactorBuy WHERE ListFactorBuy.Activ =1 AND ListFactorBuy.Stat =0 " & wherefrom &
                  IIf(ChkDiscount.Checked = True, "", " UNION ALL SELECT Disc=N'تخفیفات حجمی فاکتور خرید امانی',ISNULL(SUM(DarsadMon),0) AS BesMon FROM KalaFactorBuy INNER JOIN ListFactorBuy ON KalaFactorBuy.IdFactor=ListFactorBuy.IdFactor WHERE ListFactorBuy.Activ =1 AND ListFactorBuy.Stat =2 " & wherefrom) &
                  " UNION ALL SELECT Disc=N'تخفیفات نقدی فاکتور خرید امانی',ISNULL(SUM(Discount),0) AS BesMon FROM ListFactorBuy WHERE ListFactorBuy.Activ =1 AND ListFactorBuy.Stat =2 " & wherefrom &
                  IIf(ChkDiscount.Checked = True, "", " UNION ALL SELECT Disc=N'تخفیفات حجمی فاکتور برگشت از فروش',ISNULL(SUM(DarsadMon),0) AS BesMon FROM KalaFactorBackSell INNER JOIN ListFactorBackSell ON KalaFactorBackSell.IdFactor=ListFactorBackSell.IdFactor WHERE ListFactorBackSell.Activ =1 " & wherefrom) &
                  " UNION ALL SELECT Disc=N'تخفیفات نقدی فاکتور برگشت از فروش',ISNULL(SUM(Discount),0) AS BesMon FROM ListFactorBackSell WHERE ListFactorBackSell.Activ =1 " & wherefrom &
                  ") AS discountkharid) AS DiscountKharid" &
                  ",(SELECT ISNULL(SUM(Discount),0) AS BesMon FROM Get_Pay_Sanad WHERE [State]=1 AND Active =1 " & wherefrom &
                  ") AS discountkharidPeople" &
                  ",(SELECT SUM(mon) FROM (SELECT Disc=N'ارزش افزوده فاکتور برگشت از خرید',ISNULL(SUM(MonAddedValue),0) AS mon FROM ListFactorBackBuy WHERE ListFactorBackBuy.Activ =1 " & wherefrom &
                  " UNION ALL SELECT Disc=N'ارزش افزوده فاکتور فروش',ISNULL(SUM(MonAddedValue),0) AS mon FROM ListFactorSell WHERE ListFactorSell.Activ =1 AND ListFactorSell.Stat =3 " & wherefrom &
                  ") AS mon) AS MonSellAddValue" &
                  ",(SELECT Sum(besmon) FROM (SELECT Disc=N'تخفیفات نقدی فاکتور خرید',ISNULL(SUM([MonAddedValue]),0) AS BesMon FROM ListFactorBuy WHERE ListFactorBuy.Activ =1 AND ListFactorBuy.Stat =0 " & wherefrom &
                  " UNION ALL SELECT Disc=N'تخفیفات نقدی فاکتور برگشت از فروش',ISNULL(SUM([MonAddedValue]),0) AS BesMon FROM ListFactorBackSell WHERE ListFactorBackSell.Activ =1 " & wherefrom &
                  ") AS EndMon) AS MonBuyAddValue" &
                  ",(SELECT ISNULL(SUM(Daramad),0) AS Daramad FROM (" &
                  "SELECT ISNULL(SUM(Cash + MonHavaleh + MonPayChk + Lend),0) AS Daramad " &
                  "FROM Get_Daramad " &
                  "INNER JOIN Define_Daramad ON Get_Daramad.IdDaramad=Define_Daramad.ID " &
                  "INNER JOIN Define_OneDaramad ON Define_Daramad.IdOne=Define_OneDaramad.Id " & where &
                  " UNION ALL SELECT ISNULL(SUM(KalaFactorService.Mon),0) Daramad " &
                  "FROM KalaFactorService " &
                  "INNER JOIN ListFactorService ON KalaFactorService.IdFactor=ListFactorService.IdFactor " &
                  "WHERE ListFactorService.Activ =1 " & wherefrom & ") AS Daramad) AS Daramad" &
                  ",SUM(OneKala) AS OneKala" &
                  ",SUM(Kharid) AS Kharid" &
                  ",SUM(Frosh) AS Frosh" &
                  ",SUM(Damage) AS Damage" &
                  ",SUM(BackFrosh) AS BackFrosh" &
                  ",SUM(BackKharid) AS BackKharid" &
                  ",SUM(EndKala) AS EndKala" &
                  ",SUM((Frosh-BackFrosh)-(((Kharid + OneKala)-BackKharid)-EndKala)) AS SodKala " &
                  "FROM (SELECT Id,OneKala,Kharid,Frosh,Damage,BackFrosh,BackKharid" &
                  ",EndKala=CASE WHEN (KOlCount = 0 AND JozCount = 0) Or (DK = 1 And round(JozCount,2) = 0) THEN 0  ELSE ROUND(ROUND(case when DK=1 then  JozCount else KolCount end, 2)  * " & method &
                  "(id,Round(case when DK=1 then  JozCount else KolCount end,2),case when DK=1 then  'JOZ' else 'KOL' end,''," & IIf(ChkTaDate.Checked = True, "@D2", "''") & "," & If(ChkDiscount.Checked = False, "'False'", "'True'") & IIf(RdoMozon.Checked = False, ",0", "") & IIf(RdoVizheh.Checked = True, ",batch", "") & "" & IIf(ChkCharge.Checked = True, ",1", ",0") & IIf(RdoFifo.Checked = True Or RdoFifoWMA.Checked = True, ",0", "") & If(method = "dbo.GetCostChargefifo2" Or method = "FIFO.GetCostChargefifo3" Or RdoVizheh.Checked = True, ",idanbar", "") &
                  "),0) END FROM (SELECT Id,idanbar,dk " & IIf(RdoVizheh.Checked = True, ",batch", "") &
                  ",(SELECT ISNULL(SUM(Mon),0) FROM Define_PrimaryKala WHERE IdKala =AllKalaAnbar.id And Idanbar=AllKalaAnbar.Idanbar " & IIf(RdoVizheh.Checked = True, "AND Batch=AllKalaAnbar.Batch " & IIf(ExpState = 1, "  AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar.ShamsiExp  AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar.MiladiExp ", ""), "") & IIf(ChkTaDate.Checked = True, wherefrom, "") & ") AS OneKala" &
                  ",(SELECT ISNULL(SUM(Mon" & If(ChkDiscount.Checked = False, ")", "- DarsadMon)") & ",0) FROM (" &
                  "SELECT KalaFactorBuy.IdFactor AS Id,KalaFactorBuy.JozCount,KalaFactorBuy.KolCount,KalaFactorBuy.Mon " & IIf(ChkCharge.Checked = True, "+ (CAST(KalaFactorBuy.Mon AS FLOAT) * (SELECT ISNULL(SUM(Mon),0) FROM ListFactorCharge INNER JOIN KalaFactorCharge ON ListFactorCharge.Id=KalaFactorCharge.IdSanad WHERE ListFactorCharge.IdFactor=ListFactorBuy.IdFactor AND ListFactorCharge.Activ =1)) / ((SELECT ISNULL(SUM(Mon),0) FROM KalaFactorBuy WHERE KalaFactorBuy.IdFactor=ListFactorBuy.IdFactor AND KalaFactorBuy.Activ =1))", "") & " AS Mon,KalaFactorBuy.DarsadMon,ListFactorBuy.d_date FROM KalaFactorBuy " &
                  "INNER JOIN ListFactorBuy ON KalaFactorBuy.IdFactor=ListFactorBuy.IdFactor " &
                  "WHERE (Stat =0 AND ListFactorBuy.Activ =1 AND IdKala =AllKalaAnbar.id And Idanbar=AllKalaAnbar.Idanbar " & IIf(RdoVizheh.Checked = True, "AND Batch=AllKalaAnbar.Batch " & IIf(ExpState = 1, "  AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar.ShamsiExp  AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar.MiladiExp", ""), "") & wherefrom & ")) as d) As Kharid" &
                  ",(SELECT ISNULL(SUM(Mon" & If(ChkDiscount.Checked = False, ")", "- DarsadMon)") & ",0) FROM KalaFactorSell INNER JOIN ListFactorSell ON KalaFactorSell.IdFactor=ListFactorSell.IdFactor WHERE KalaFactorSell.IdKala =AllKalaAnbar.id And Idanbar=AllKalaAnbar.Idanbar " & IIf(RdoVizheh.Checked = True, " AND KalaFactorSell.Batch=AllKalaAnbar.Batch " & IIf(ExpState = 1, "  AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar.ShamsiExp  AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar.MiladiExp", ""), "") & " AND ListFactorSell.Stat =3 AND ListFactorSell.Activ =1 " & wherefrom & ") AS Frosh" &
                  ",(SELECT ISNULL(SUM(Mon),0) FROM KalaFactorDamage INNER JOIN ListFactorDamage ON KalaFactorDamage.IdFactor=ListFactorDamage.IdFactor WHERE KalaFactorDamage.IdKala =AllKalaAnbar.id And Idanbar=AllKalaAnbar.Idanbar " & IIf(RdoVizheh.Checked = True, " AND KalaFactorDamage.Batch=AllKalaAnbar.Batch " & IIf(ExpState = 1, "  AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar.ShamsiExp  AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar.MiladiExp", ""), "") & " AND ListFactorDamage.Activ =1 " & wherefrom & ") AS Damage" &
                  ",(SELECT ISNULL(SUM(Mon" & If(ChkDiscount.Checked = False, ")", "- DarsadMon)") & ",0) FROM KalaFactorBackSell INNER JOIN ListFactorBackSell ON KalaFactorBackSell.IdFactor=ListFactorBackSell.IdFactor WHERE KalaFactorBackSell.IdKala =AllKalaAnbar.id And Idanbar=AllKalaAnbar.Idanbar " & IIf(RdoVizheh.Checked = True, " AND KalaFactorBackSell.Batch=AllKalaAnbar.Batch " & IIf(ExpState = 1, "  AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar.ShamsiExp  AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar.MiladiExp", ""), "") & " AND ListFactorBackSell.Stat =4 AND ListFactorBackSell.Activ =1 " & wherefrom & ") AS BackFrosh" &
                  ",(SELECT ISNULL(SUM(Mon" & If(ChkDiscount.Checked = False, ")", "- DarsadMon)") & ",0) FROM KalaFactorBackBuy INNER JOIN ListFactorBackBuy ON KalaFactorBackBuy.IdFactor=ListFactorBackBuy.IdFactor WHERE KalaFactorBackBuy.IdKala =AllKalaAnbar.id And Idanbar=AllKalaAnbar.Idanbar  " & IIf(RdoVizheh.Checked = True, "AND KalaFactorBackBuy.Batch=AllKalaAnbar.Batch " & IIf(ExpState = 1, "  AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar.ShamsiExp  AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar.MiladiExp", ""), "") & " AND ListFactorBackBuy.Activ =1 " & wherefrom & ") AS BackKharid" &
                  ",(SELECT ISNULL(SUM(AllKolCount.KolCount),0) FROM (" &
                  "SELECT ISNULL(SUM(Count_Kol),0) AS KolCount " &
                  "FROM Define_PrimaryKala WHERE IdKala =AllKalaAnbar.id And Idanbar=AllKalaAnbar.Idanbar " & IIf(RdoVizheh.Checked = True, " And Batch=AllKalaAnbar.Batch " & IIf(ExpState = 1, "  AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar.ShamsiExp  AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar.MiladiExp", ""), "") & wherefrom &
                  " UNION ALL " &
                  "SELECT ISNULL(SUM(KalaFactorBuy.KolCount),0) AS KolCount " &
                  "FROM KalaFactorBuy " &
                  "INNER JOIN ListFactorBuy ON KalaFactorBuy.IdFactor=ListFactorBuy.IdFactor " &
                  "WHERE (KalaFactorBuy.Activ =1 AND ListFactorBuy.Activ =1 AND ListFactorBuy.Stat =0) AND IdKala =AllKalaAnbar.id And Idanbar=AllKalaAnbar.Idanbar " & IIf(RdoVizheh.Checked = True, " AND Batch=AllKalaAnbar.Batch " & IIf(ExpState = 1, "  AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar.ShamsiExp  AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar.MiladiExp", ""), "") & wherefrom &
                  " UNION ALL " &
                  "SELECT ISNULL(SUM(KalaFactorBackSell.KolCount),0) AS KolCount " &
                  "FROM KalaFactorBackSell " &
                  "INNER JOIN ListFactorBackSell ON KalaFactorBackSell.IdFactor=ListFactorBackSell.IdFactor " &
                  "WHERE (KalaFactorBackSell.Activ =1 AND ListFactorBackSell.Activ =1) AND IdKala =AllKalaAnbar.id And Idanbar=AllKalaAnbar.Idanbar " & IIf(RdoVizheh.Checked = True, " AND Batch=AllKalaAnbar.Batch " & IIf(ExpState = 1, "  AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar.ShamsiExp  AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar.MiladiExp", ""), "") & wherefrom &
                  " UNION ALL " &
                  "SELECT ISNULL(SUM(KalaFactorSell.KolCount) * (-1),0) AS KolCount " &
                  "FROM KalaFactorSell " &
                  "INNER JOIN ListFactorSell ON KalaFactorSell.IdFactor=ListFactorSell.IdFactor " &
                  "WHERE (KalaFactorSell.Activ =1 AND ListFactorSell.Activ =1 AND ListFactorSell.Stat =3) AND IdKala =AllKalaAnbar.id And Idanbar=AllKalaAnbar.Idanbar " & IIf(RdoVizheh.Checked = True, " AND Batch=AllKalaAnbar.Batch " & IIf(ExpState = 1, " AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar.ShamsiExp AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar.MiladiExp", ""), "") & wherefrom &
                  " UNION ALL " &
                  "SELECT ISNULL(SUM(KalaFactorBackBuy.KolCount) * (-1),0) AS KolCount " &
                  "FROM KalaFactorBackBuy " &
                  "INNER JOIN listFactorBackBuy ON KalaFactorBackBuy.IdFactor=ListFactorBackBuy.IdFactor " &
                  "WHERE (KalaFactorBackBuy.Activ =1 AND listFactorBackBuy.Activ =1) AND IdKala =AllKalaAnbar.id And Idanbar=AllKalaAnbar.Idanbar " & IIf(RdoVizheh.Checked = True, " AND Batch=AllKalaAnbar.Batch " & IIf(ExpState = 1, "  AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar.ShamsiExp AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar.MiladiExp", ""), "") & wherefrom &
                  " UNION ALL " &
                  "SELECT ISNULL(SUM(KalaFactorDamage.KolCount) * (-1),0) AS KolCount " &
                  "FROM KalaFactorDamage " &
                  "INNER JOIN listFactorDamage ON KalaFactorDamage.IdFactor=ListFactorDamage.IdFactor " &
                  "WHERE (KalaFactorDamage.Activ =1 AND ListFactorDamage.Activ =1) AND IdKala =AllKalaAnbar.id And Idanbar=AllKalaAnbar.Idanbar " & IIf(RdoVizheh.Checked = True, " AND Batch=AllKalaAnbar.Batch " & IIf(ExpState = 1, "  AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar.ShamsiExp AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar.MiladiExp", ""), "") & wherefrom &
                  " UNION ALL " &
                  "SELECT ISNULL(SUM(Kol) * ( 1), 0) AS KolCount FROM Tranlate_Anbar WHERE IdKala = AllKalaAnbar.id AND IdTwoAnbar=AllKalaAnbar.Idanbar " & If(RdoVizheh.Checked = True, " AND Batch = AllKalaAnbar.Batch " & IIf(ExpState = 1, "  AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar.ShamsiExp AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar.MiladiExp", ""), "") & wherefrom &
                  " UNION ALL " &
                  "SELECT ISNULL(SUM(Kol) * ( -1), 0) AS KolCount FROM Tranlate_Anbar WHERE IdKala = AllKalaAnbar.id AND IdOneAnbar =allKalaAnbar.Idanbar " & If(RdoVizheh.Checked = True, " AND Batch = AllKalaAnbar.Batch " & IIf(ExpState = 1, "  AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar.ShamsiExp  AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar.MiladiExp", ""), "") & wherefrom & " ) AS AllKolCount) AS KolCount" &
                  ",(SELECT ISNULL(SUM(AllJozCount.JozCount),0) FROM (" &
                  "SELECT ISNULL(SUM(Count_joz),0) AS JozCount " &
                  "FROM Define_PrimaryKala " &
                  "WHERE IdKala =AllKalaAnbar.id And Idanbar=AllKalaAnbar.Idanbar " & IIf(RdoVizheh.Checked = True, " AND Batch=AllKalaAnbar.Batch " & IIf(ExpState = 1, "  AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar.ShamsiExp  AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar.MiladiExp", ""), "") & wherefrom &
                  " UNION ALL " &
                  "SELECT ISNULL(SUM(KalaFactorBuy.JozCount),0) AS JozCount " &
                  "FROM KalaFactorBuy " &
                  "INNER JOIN ListFactorBuy ON KalaFactorBuy.IdFactor=ListFactorBuy.IdFactor " &
                  "WHERE (KalaFactorBuy.Activ =1 AND ListFactorBuy.Activ =1 AND ListFactorBuy.Stat =0) AND IdKala =AllKalaAnbar.id And Idanbar=AllKalaAnbar.Idanbar " & IIf(RdoVizheh.Checked = True, " AND Batch=AllKalaAnbar.Batch " & IIf(ExpState = 1, "  AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar.ShamsiExp AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar.MiladiExp", ""), "") & wherefrom &
                  " UNION ALL " &
                  "SELECT ISNULL(SUM(KalaFactorBackSell.JozCount),0) AS JozCount " &
                  "FROM KalaFactorBackSell " &
                  "INNER JOIN ListFactorBackSell ON KalaFactorBackSell.IdFactor=ListFactorBackSell.IdFactor " &
                  "WHERE (KalaFactorBackSell.Activ =1 AND ListFactorBackSell.Activ =1) AND IdKala =AllKalaAnbar.id And Idanbar=AllKalaAnbar.Idanbar " & IIf(RdoVizheh.Checked = True, " AND Batch=AllKalaAnbar.Batch " & IIf(ExpState = 1, "  AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar.ShamsiExp AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar.MiladiExp", ""), "") & wherefrom &
                  " UNION ALL " &
                  "SELECT ISNULL(SUM(KalaFactorSell.JozCount) * (-1),0) AS JozCount " &
                  "FROM KalaFactorSell " &
                  "INNER JOIN ListFactorSell ON KalaFactorSell.IdFactor=ListFactorSell.IdFactor " &
                  "WHERE (KalaFactorSell.Activ =1 AND ListFactorSell.Activ =1 AND ListFactorSell.Stat =3) AND IdKala =AllKalaAnbar.id And Idanbar=AllKalaAnbar.Idanbar " & IIf(RdoVizheh.Checked = True, " AND Batch=AllKalaAnbar.Batch " & IIf(ExpState = 1, " AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar.ShamsiExp AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar.MiladiExp ", ""), "") & wherefrom &
                  " UNION ALL " &
                  "SELECT ISNULL(SUM(KalaFactorBackBuy.JozCount) * (-1),0) AS JozCount " &
                  "FROM KalaFactorBackBuy " &
                  "INNER JOIN listFactorBackBuy ON KalaFactorBackBuy.IdFactor=ListFactorBackBuy.IdFactor " &
                  "WHERE (KalaFactorBackBuy.Activ =1 AND listFactorBackBuy.Activ =1) AND IdKala =AllKalaAnbar.id And Idanbar=AllKalaAnbar.Idanbar " & IIf(RdoVizheh.Checked = True, " AND Batch=AllKalaAnbar.Batch " & IIf(ExpState = 1, " AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar.ShamsiExp AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar.MiladiExp ", ""), "") & wherefrom &
                  " UNION ALL " &
                  "SELECT ISNULL(SUM(KalaFactorDamage.JozCount) * (-1),0) AS JozCount " &
                  "FROM KalaFactorDamage " &
                  "INNER JOIN listFactorDamage ON KalaFactorDamage.IdFactor=ListFactorDamage.IdFactor " &
                  "WHERE (KalaFactorDamage.Activ =1 AND ListFactorDamage.Activ =1) AND IdKala =AllKalaAnbar.id And Idanbar=AllKalaAnbar.Idanbar " & IIf(RdoVizheh.Checked = True, " AND Batch=AllKalaAnbar.Batch " & IIf(ExpState = 1, " AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar.ShamsiExp AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar.MiladiExp ", ""), "") & wherefrom &
                  " UNION ALL " &
                  "SELECT ISNULL(SUM(Joz) * ( 1), 0) AS JozCount FROM Tranlate_Anbar WHERE IdKala = AllKalaAnbar.id AND IdTwoAnbar=AllKalaAnbar.Idanbar " & If(RdoVizheh.Checked = True, " AND Batch = AllKalaAnbar.Batch " & IIf(ExpState = 1, " AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar.ShamsiExp AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar.MiladiExp ", ""), "") & wherefrom &
                  " UNION ALL " &
                  "SELECT ISNULL(SUM(Joz) * ( -1), 0) AS JozCount FROM Tranlate_Anbar WHERE IdKala = AllKalaAnbar.id AND IdOneAnbar =allKalaAnbar.Idanbar " & If(RdoVizheh.Checked = True, " AND Batch = AllKalaAnbar.Batch " & IIf(ExpState = 1, " AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar.ShamsiExp AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar.MiladiExp ", ""), "") & wherefrom & ") AS AllJozCount) AS JozCount " &
                  "FROM (SELECT AllKala.* " &
                  ",Define_Anbar.nam AS NamAnbar " &
                  ",Define_Anbar.ID AS Idanbar FROM ( " &
                  "SELECT DISTINCT * FROM ( " &
                  "SELECT Define_Kala.Ex_date " &
                  ",Define_Kala.Id " &
                  ",Define_Kala.DK " &
                  ",Define_Kala.Nam " &
                  ",Define_Kala.IdCodeOne " &
                  ",Define_Kala.IdCodeTwo " &
                  ",Define_Kala.Activ " & IIf(RdoVizheh.Checked = True, ", Batch " & IIf(ExpState = 1, " ,(case when ShamsiExp is null then '' else ShamsiExp end) as ShamsiExp,(case when MiladiExp is null then '' else MiladiExp end) as MiladiExp ", ""), "") & " FROM Define_Kala " &
                  "INNER JOIN KalaFactorBuy ON KalaFactorBuy.IdKala = Define_Kala.Id " & IIf(RdoVizheh.Checked = True, " UNION ALL SELECT Define_Kala.Ex_date " &
                  ",Define_Kala.Id " &
                  ",Define_Kala.DK " &
                  ",Define_Kala.Nam " &
                  ",Define_Kala.IdCodeOne " &
                  ",Define_Kala.IdCodeTwo " &
                  ",Define_Kala.Activ ,Batch  " & IIf(ExpState = 1, ",ShamsiExp ,MiladiExp  ", "") & " FROM Define_Kala INNER JOIN KalaFactorBackSell ON KalaFactorBackSell.IdKala = Define_Kala.Id WHERE KalaFactorBackSell.IdKala NOT IN ( SELECT IdKala FROM Define_PrimaryKala UNION ALL SELECT IdKala FROM KalaFactorBuy ) ", "") &
                  " UNION ALL SELECT Define_Kala.Ex_date " &
                  ",Define_Kala.Id " &
                  ",Define_Kala.DK " &
                  ",Define_Kala.Nam " &
                  ",Define_Kala.IdCodeOne " &
                  ",Define_Kala.IdCodeTwo " &
                  ",Define_Kala.Activ " & IIf(RdoVizheh.Checked = True, ", Batch " & IIf(ExpState = 1, " ,(case when ShamsiExp is null then '' else ShamsiExp end) as ShamsiExp,(case when MiladiExp is null then '' else MiladiExp end) as MiladiExp  ", ""), "") &
                  " FROM Define_Kala INNER JOIN Define_PrimaryKala ON Define_PrimaryKala.IdKala = Define_Kala.Id " &
                  "UNION ALL " &
                  "SELECT Define_Kala.Ex_date " &
                  ",Define_Kala.Id " &
                  ",Define_Kala.DK " &
                  ",Define_Kala.Nam " &
                  ",Define_Kala.IdCodeOne " &
                  ",Define_Kala.IdCodeTwo " &
                  ",Define_Kala.Activ " & IIf(RdoVizheh.Checked = True, ", Batch " & IIf(ExpState = 1, " ,(case when ShamsiExp is null then '' else ShamsiExp end) as ShamsiExp,(case when MiladiExp is null then '' else MiladiExp end) as MiladiExp  ", ""), "") &
                  " FROM kalafactorbacksell inner join define_kala on define_kala.id=kalafactorbacksell.idkala  " & extraTransAztoCyvovo & ") AS LIST ) AS AllKala " &
                  ",Define_Anbar " &
                  ") AS AllKalaAnbar) AS Allinfo) AS Sod"

        ElseIf ChkAzDate.Checked = True And ChkTaDate.Checked = True Then
            ' Both bounds are set. OneKala here is the stock held before @D1, valued through the
            ' cost function with @D1 as its date, plus the Define_PrimaryKala value dated inside
            ' the range. The balance before @D1 uses d_date < @D1, the complement of the period
            ' filter d_date >= @D1. So a movement dated on @D1 counts in the period and never also
            ' in the opening stock. For the two FIFO functions, this opening valuation calls
            ' dbo.GetMojodyMoneyAwalDore with the FIFO argument list, so that function has to
            ' accept the same 10 arguments. The other methods reuse their own function. The nested
            ' grid AllKalaAnbar2 is rebuilt from the product sources and picked for each outer row
            ' by Id and idanbar, plus batch and expiry in RdoVizheh mode. Being a scalar
            ' sub-query, it must match at most one row per outer row. The closing counts take
            ' d_date <= @D2 and the period amounts take wherefrom, so opening, period and closing
            ' are three adjacent slices of the timeline.
            str = " Declare @D1 as nvarchar(Max) set @d1='" & If(ChkAzDate.Checked = True, Replace(FarsiDate1.ThisText, "'", "''"), "") & "' " &
                  "Declare @D2 as nvarchar(Max) set @d2='" & If(ChkTaDate.Checked = True, Replace(FarsiDate2.ThisText, "'", "''"), "") & "' " &
                  "SELECT " &
                  "(SELECT (ISNULL(SUM(BedMon),0)-ISNULL(SUM(BesMon),0)) As BesMon " &
                  "FROM (" &
                  IIf(ChkCharge.Checked = True, "", " SELECT Mon As BedMon,BesMon=0.0 " &
                  "FROM KalaFactorCharge " &
                  "INNER JOIN ListFactorCharge ON KalaFactorCharge.IdSanad=ListFactorCharge.Id " &
                  "INNER JOIN Define_Charge ON KalaFactorCharge.IdCharge=Define_Charge.ID " &
                  "INNER JOIN Define_OneCharge ON Define_Charge.IdOne=Define_OneCharge.Id " &
                  "where IdFactor in(select IdFactor from ListFactorBuy " & where & ") UNION All") &
                  " SELECT Mon As BedMon,BesMon=0.0 FROM KalaOtherCharge " &
                  "INNER JOIN ListOtherCharge ON KalaOtherCharge.IdSanad=ListOtherCharge.Id " &
                  "INNER JOIN Define_Charge ON KalaOtherCharge.IdCharge=Define_Charge.ID " &
                  "INNER JOIN Define_OneCharge ON Define_Charge.IdOne=Define_OneCharge.Id " & where &
                  " UNION ALL " &
                  "SELECT BedMon=(CASE WHEN Get_Pay_Amval.[State]=1 THEN lend ELSE 0 END),BesMon=(CASE WHEN Get_Pay_Amval.[State]=0 THEN lend ELSE 0 END) " &
                  "FROM Get_Pay_Amval INNER JOIN Define_Charge ON Get_Pay_Amval.LendCharge=Define_Charge.ID " &
                  "INNER JOIN Define_OneCharge ON Define_Charge.IdOne=Define_OneCharge.Id " &
                  "WHERE (Lend > 0 AND LendCharge IS NOT NULL) AND Active =1 " & wherefrom &
                  " UNION ALL SELECT BedMon=(CASE WHEN Get_Pay_Sarmayeh.[State]=1 THEN lend ELSE 0 END),BesMon=(CASE WHEN Get_Pay_Sarmayeh.[State]=0 THEN lend ELSE 0 END) " &
                  "FROM Get_Pay_Sarmayeh INNER JOIN Define_Charge ON Get_Pay_Sarmayeh.LendCharge=Define_Charge.ID " &
                  "INNER JOIN Define_OneCharge ON Define_Charge.IdOne=Define_OneCharge.Id " &
                  "WHERE (Lend > 0 AND LendCharge IS NOT NULL) AND Active =1 " & wherefrom &
                  ") As AllCharge) As ListCharge " &
                  ",(SELECT ISNULL(SUM(Mon),0) As BB " &
                  "FROM (SELECT ISNULL(SUM(Mon),0) AS Mon FROM Sanad_AddDecBox WHERE Flag =1 " & wherefrom & " UNION ALL " &
                  "SELECT ISNULL(SUM(Mon),0) As Mon FROM Sanad_AddDecBank WHERE Flag =1 " & wherefrom & " UNION ALL " &
                  "SELECT ISNULL(SUM(MonAdd),0) As ListBB FROM ListFactorBuy WHERE Activ =1 AND (Stat =0 or Stat =2) " & wherefrom & " UNION ALL " &
                  "SELECT ISNULL(SUM(MonDec),0) As ListBB FROM ListFactorSell WHERE Activ =1 AND (Stat =3 or Stat =5) " & wherefrom & " UNION ALL " &
                  "SELECT ISNULL(SUM(MonDec),0) As ListBB FROM ListFactorService WHERE Activ =1 " & wherefrom & " UNION ALL " &
                  "SELECT ISNULL(SUM(MonAdd),0) As ListBB FROM ListFactorBackSell WHERE Activ =1 " & wherefrom & " UNION ALL " &
                  "SELECT ISNULL(SUM(MonDec),0) As ListBB FROM ListFactorBackBuy WHERE Activ =1 " & wherefrom &
                  ") As ListA) As ListBB" &
                  ",(SELECT ISNULL(SUM(Mon),0) As AA FROM (SELECT ISNULL(SUM(Mon),0) AS Mon FROM Sanad_AddDecBox " &
                  "WHERE Flag =0 " & wherefrom & " UNION ALL " &
                  "SELECT ISNULL(SUM(Mon),0) As Mon FROM Sanad_AddDecBank WHERE Flag =0 " & wherefrom & " UNION ALL " &
                  "SELECT ISNULL(SUM(MonAdd),0) As ListAA FROM ListFactorSell WHERE Activ =1 AND (Stat =3 or Stat =5) " & wherefrom & " UNION ALL " &
                  "SELECT ISNULL(SUM(MonDec),0) As AA FROM ListFactorBuy WHERE Activ =1 AND (Stat =0 or Stat =2) " & wherefrom & " UNION ALL " &
                  "SELECT ISNULL(SUM(MonAdd),0) As AA FROM ListFactorService WHERE Activ =1 " & wherefrom & " UNION ALL " &
                  "SELECT ISNULL(SUM(MonDec),0) As ListBB FROM ListFactorBackSell WHERE Activ =1 " & wherefrom & " UNION ALL " &
                  "SELECT ISNULL(SUM(MonAdd),0) As ListBB FROM ListFactorBackBuy WHERE Activ =1 " & wherefrom &
                  ") As ListA) As ListAA" &
                  ",(SELECT SUM(BedMon) FROM (" &
                  IIf(ChkDiscount.Checked = True, "", "SELECT Disc=N'تخفیفات حجمی فاکتور برگشت از خرید',ISNULL(SUM(DarsadMon),0) AS BedMon FROM KalaFactorBackBuy INNER JOIN ListFactorBackBuy ON KalaFactorBackBuy.IdFactor=ListFactorBackBuy.IdFactor WHERE ListFactorBackBuy.Activ =1 " & wherefrom & " UNION ALL") & " SELECT Disc=N'تخفیفات نقدی فاکتور برگشت از خرید',ISNULL(SUM(Discount),0) AS BedMon FROM ListFactorBackBuy WHERE ListFactorBackBuy.Activ =1 " & wherefrom &
                  IIf(ChkDiscount.Checked = True, "", " UNION ALL SELECT Disc=N'تخفیفات حجمی فاکتور فروش',ISNULL(SUM(DarsadMon),0) AS BedMon FROM KalaFactorSell INNER JOIN ListFactorSell ON KalaFactorSell.IdFactor=ListFactorSell.IdFactor WHERE ListFactorSell.Activ =1 AND ListFactorSell.Stat =3 " & wherefrom) & " UNION ALL " &
                  "SELECT Disc=N'تخفیفات نقدی فاکتور فروش',ISNULL(SUM(Discount),0) AS BedMon FROM ListFactorSell WHERE ListFactorSell.Activ =1 AND ListFactorSell.Stat =3 " & wherefrom &
                  IIf(ChkDiscount.Checked = True, "", " UNION ALL  SELECT Disc=N'تخفیفات حجمی فاکتور فروش امانی',ISNULL(SUM(DarsadMon),0) AS BedMon FROM KalaFactorSell INNER JOIN ListFactorSell ON KalaFactorSell.IdFactor=ListFactorSell.IdFactor WHERE ListFactorSell.Activ =1 AND ListFactorSell.Stat =5 " & wherefrom) & " UNION ALL " &
                  "SELECT Disc=N'تخفیفات نقدی فاکتور فروش امانی',ISNULL(SUM(Discount),0) AS BedMon FROM ListFactorSell WHERE ListFactorSell.Activ =1 AND ListFactorSell.Stat =5 " & wherefrom &
                  IIf(ChkDiscount.Checked = True, "", " UNION ALL SELECT Disc=N'تخفیفات حجمی فاکتور خدمات',ISNULL(SUM(DarsadMon),0) AS BedMon FROM KalaFactorService INNER JOIN ListFactorService ON KalaFactorService.IdFactor=ListFactorService.IdFactor WHERE ListFactorService.Activ =1 " & wherefrom) & " UNION ALL " &
                  "SELECT Disc=N'تخفیفات نقدی فاکتور خدمات',ISNULL(SUM(Discount),0) AS BedMon FROM ListFactorService WHERE ListFactorService.Activ =1 " & wherefrom & ") AS DiscountF) AS DiscountFrosh" &
                  ",(SELECT SUM(bedmon) FROM (SELECT Disc=N'تخفیفات دریافت از طرف حساب',ISNULL(SUM(Discount),0) AS BedMon FROM Get_Pay_Sanad WHERE [State]=0 AND Active =1 " & wherefrom & ") AS discountfroshPeople) AS DiscountFroshPeople" &
                  ",(SELECT SUM(BedMon) FROM (" &
                  "SELECT Disc=N'تخفیفات هزینه فاکتور خرید',ISNULL(SUM(Discount),0) AS BedMon " &
                  "FROM ListFactorCharge " &
                  "WHERE Activ =1 " & wherefrom &
                  " UNION ALL " &
                  "SELECT Disc=N'تخفیفات هزینه متفرقه',ISNULL(SUM(Discount),0) AS BedMon " &
                  "FROM ListOtherCharge " &
                  "WHERE Activ =1 " & wherefrom &
                  ") AS dis) AS DiscountFroshCharge" &
                  ",(SELECT SUM(besmon) " &
                  "FROM  (" & IIf(ChkDiscount.Checked = True, "", "SELECT Disc=N'تخفیفات حجمی فاکتور خرید',ISNULL(SUM(DarsadMon),0) AS BesMon " &
                  "FROM KalaFactorBuy " &
                  "INNER JOIN ListFactorBuy ON KalaFactorBuy.IdFactor=ListFactorBuy.IdFactor " &
                  "WHERE ListFactorBuy.Activ =1 AND ListFactorBuy.Stat =0 " & wherefrom & "UNION ALL") &
                  "  SELECT Disc=N'تخفیفات نقدی فاکتور خرید',ISNULL(SUM(Discount),0) AS BesMon " &
                  "FROM ListFactorBuy " &
                  "WHERE ListFactorBuy.Activ =1 AND ListFactorBuy.Stat =0 " & wherefrom &
                  IIf(ChkDiscount.Checked = True, "", " UNION ALL " &
                  "SELECT Disc=N'تخفیفات حجمی فاکتور خرید امانی',ISNULL(SUM(DarsadMon),0) AS BesMon " &
                  "FROM KalaFactorBuy " &
                  "INNER JOIN ListFactorBuy ON KalaFactorBuy.IdFactor=ListFactorBuy.IdFactor " &
                  "WHERE ListFactorBuy.Activ =1 AND ListFactorBuy.Stat =2 " & wherefrom) & " UNION ALL " &
                  "SELECT Disc=N'تخفیفات نقدی فاکتور خرید امانی',ISNULL(SUM(Discount),0) AS BesMon " &
                  "FROM ListFactorBuy " &
                  "WHERE ListFactorBuy.Activ =1 AND ListFactorBuy.Stat =2 " & wherefrom &
                  IIf(ChkDiscount.Checked = True, "", " UNION ALL " &
                  "SELECT Disc=N'تخفیفات حجمی فاکتور برگشت از فروش',ISNULL(SUM(DarsadMon),0) AS BesMon " &
                  "FROM KalaFactorBackSell " &
                  "INNER JOIN ListFactorBackSell ON KalaFactorBackSell.IdFactor=ListFactorBackSell.IdFactor " &
                  "WHERE ListFactorBackSell.Activ =1 " & wherefrom) & " UNION ALL " &
                  "SELECT Disc=N'تخفیفات نقدی فاکتور برگشت از فروش',ISNULL(SUM(Discount),0) AS BesMon " &
                  "FROM ListFactorBackSell " &
                  "WHERE ListFactorBackSell.Activ =1 " & wherefrom &
                  ") AS discountkharid) AS DiscountKharid" &
                  ",(SELECT ISNULL(SUM(Discount),0) AS BesMon FROM Get_Pay_Sanad WHERE [State]=1 AND Active =1 " & wherefrom & ") AS discountkharidPeople" &
                  ",(SELECT SUM(mon) " &
                  "FROM (SELECT Disc=N'ارزش افزوده فاکتور برگشت از خرید',ISNULL(SUM(MonAddedValue),0) AS mon " &
                  "FROM ListFactorBackBuy " &
                  "WHERE ListFactorBackBuy.Activ =1 " & wherefrom &
                  " UNION ALL " &
                  "SELECT Disc=N'ارزش افزوده فاکتور فروش',ISNULL(SUM(MonAddedValue),0) AS mon " &
                  "FROM ListFactorSell " &
                  "WHERE ListFactorSell.Activ =1 AND ListFactorSell.Stat =3 " & wherefrom &
                  ") AS mon) AS MonSellAddValue" &
                  ",(SELECT Sum(besmon) from(SELECT Disc=N'تخفیفات نقدی فاکتور خرید',ISNULL(SUM([MonAddedValue]),0) AS BesMon FROM ListFactorBuy WHERE ListFactorBuy.Activ =1 AND ListFactorBuy.Stat =0 " & wherefrom & " UNION ALL SELECT Disc=N'تخفیفات نقدی فاکتور برگشت از فروش',ISNULL(SUM([MonAddedValue]),0) AS BesMon FROM ListFactorBackSell WHERE ListFactorBackSell.Activ =1 " & wherefrom & ") as EndMon) as MonBuyAddValue" &
                  ",(SELECT ISNULL(SUM(Daramad),0) As Daramad FROM (" &
                  "SELECT ISNULL(SUM(Cash + MonHavaleh + MonPayChk + Lend),0) As Daramad " &
                  "FROM Get_Daramad " &
                  "INNER JOIN Define_Daramad ON Get_Daramad.IdDaramad=Define_Daramad.ID " &
                  "INNER JOIN Define_OneDaramad ON Define_Daramad.IdOne=Define_OneDaramad.Id " & where &
                  " UNION ALL SELECT ISNULL(SUM(KalaFactorService.Mon),0) Daramad " &
                  "FROM KalaFactorService " &
                  "INNER JOIN ListFactorService ON KalaFactorService.IdFactor=ListFactorService.IdFactor " &
                  "WHERE ListFactorService.Activ =1 " & wherefrom &
                  ") As Daramad) AS Daramad" &
                  ",SUM(OneKala) As OneKala" &
                  ",SUM(Kharid) As Kharid" &
                  ",SUM(Frosh) As Frosh" &
                  ",SUM(Damage) As Damage" &
                  ",SUM(BackFrosh) As BackFrosh" &
                  ",SUM(BackKharid) As BackKharid" &
                  ",SUM(EndKala) As EndKala" &
                  ",SUM((Frosh-BackFrosh)-(((Kharid + OneKala)-BackKharid)-EndKala)) As SodKala " &
                  "FROM (SELECT Id,OneKala,Kharid,Frosh,Damage,BackFrosh,BackKharid" &
                  ",EndKala=CASE WHEN (KOlCount = 0 AND JozCount = 0) Or (DK = 1 And round(JozCount,2) = 0) THEN 0  ELSE ROUND(ROUND(case when DK=1 then  JozCount else KolCount end, 2)  * " & method &
                  "(id,Round(case when DK=1 then  JozCount else KolCount end,2),case when DK=1 then  'JOZ' else 'KOL' end,''," & IIf(ChkTaDate.Checked = True, "@D2", "''") & "," & If(ChkDiscount.Checked = False, "'False'", "'True'") & IIf(RdoMozon.Checked = False, ",0", "") & IIf(RdoVizheh.Checked = True, ",batch", "") & "" & IIf(ChkCharge.Checked = True, ",1", ",0") & IIf(RdoFifo.Checked = True Or RdoFifoWMA.Checked = True, ",0", "") & If(method = "dbo.GetCostChargefifo2" Or method = "FIFO.GetCostChargefifo3" Or RdoVizheh.Checked = True, ",idanbar", "") & "),0)  END " &
                  "FROM (SELECT Id,idanbar,dk" & IIf(RdoVizheh.Checked = True, ",batch", "") & ",(SELECT (EndKala +EndKala2) FROM (SELECT Id,idanbar" & IIf(RdoVizheh.Checked = True, ",batch", "") &
                  ",EndKala=CASE WHEN (KOlCount =0 AND JozCount =0) THEN 0  ELSE ROUND(ROUND(CASE WHEN DK = 1 THEN JozCount ELSE KolCount END,2) * " & If(method = "dbo.GetCostChargefifo2" Or method = "FIFO.GetCostChargefifo3", "dbo.GetMojodyMoneyAwalDore", method) &
                  "(id,ROUND(CASE WHEN DK = 1 THEN CAST(JozCount AS decimal)  ELSE KolCount END,2),CASE WHEN DK = 1 THEN 'JOZ' ELSE 'KOL' END,''," & IIf(ChkAzDate.Checked = True, "@D1", "''") & "," & If(ChkDiscount.Checked = False, "'False'", "'True'") & IIf(RdoMozon.Checked = False, ",0", "") & IIf(RdoVizheh.Checked = True, ",batch", "") & "" & IIf(ChkCharge.Checked = True, ",1", ",0") & IIf(RdoFifo.Checked = True Or RdoFifoWMA.Checked = True, ",0", "") & If(method = "dbo.GetCostChargefifo2" Or method = "FIFO.GetCostChargefifo3" Or RdoVizheh.Checked = True, ",idanbar", "") & "),0) END" &
                  ",(SELECT ISNULL(SUM(Mon),0) FROM Define_PrimaryKala WHERE IdKala =Allinfo2.Id and Idanbar=AllKalaAnbar.Idanbar  " & IIf(RdoVizheh.Checked = True, " And Batch=allInfo2.batch " & IIf(ExpState = 1, "  AND (case when ShamsiExp is null then '' else ShamsiExp end) = allInfo2.ShamsiExp  AND (case when MiladiExp is null then '' else MiladiExp end) = allInfo2.MiladiExp ", ""), "") & "" & wherefrom & ") As EndKala2 " &
                  "FROM (SELECT Id,idanbar" & IIf(RdoVizheh.Checked = True, " ,Batch " & IIf(ExpState = 1, " ,(case when ShamsiExp is null then '' else ShamsiExp end) as ShamsiExp,(case when MiladiExp is null then '' else MiladiExp end) as MiladiExp ", ""), "") & ",(SELECT ISNULL(SUM(AllKolCount.KolCount),0) FROM (" &
                  "SELECT ISNULL(SUM(Count_Kol),0) AS KolCount FROM Define_PrimaryKala WHERE IdKala =AllKalaAnbar2.Id and Idanbar=AllKalaAnbar2.Idanbar " & IIf(RdoVizheh.Checked = True, "  AND Batch=AllKalaAnbar2.batch " & IIf(ExpState = 1, "  AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar2.ShamsiExp  AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar2.MiladiExp ", ""), "") & "AND(d_date <@d1)" &
                  " UNION ALL " &
                  "SELECT ISNULL(SUM(KalaFactorBuy.KolCount),0) AS KolCount " &
                  "FROM KalaFactorBuy " &
                  "INNER JOIN ListFactorBuy ON KalaFactorBuy.IdFactor=ListFactorBuy.IdFactor " &
                  "WHERE (KalaFactorBuy.Activ =1 and ListFactorBuy.Activ =1 and ListFactorBuy.Stat =0) And IdKala =AllKalaAnbar2.Id and Idanbar=AllKalaAnbar2.Idanbar  " & IIf(RdoVizheh.Checked = True, "  AND Batch=AllKalaAnbar2.batch " & IIf(ExpState = 1, "  AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar2.ShamsiExp  AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar2.MiladiExp", ""), "") & " AND(d_date <@D1 )" &
                  " UNION ALL " &
                  "SELECT ISNULL(SUM(KalaFactorBackSell.KolCount),0) AS KolCount " &
                  "FROM KalaFactorBackSell " &
                  "INNER JOIN ListFactorBackSell ON KalaFactorBackSell.IdFactor=ListFactorBackSell.IdFactor " &
                  "WHERE (KalaFactorBackSell.Activ =1 and ListFactorBackSell.Activ =1) And IdKala =AllKalaAnbar2.Id and Idanbar=AllKalaAnbar2.Idanbar  " & IIf(RdoVizheh.Checked = True, "  AND Batch=AllKalaAnbar2.batch " & IIf(ExpState = 1, "  AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar2.ShamsiExp  AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar2.MiladiExp", ""), "") & " AND(d_date <@D1 )" &
                  " UNION ALL " &
                  "SELECT ISNULL(SUM(KalaFactorSell.KolCount) * (-1),0) AS KolCount FROM KalaFactorSell " &
                  "INNER JOIN ListFactorSell ON KalaFactorSell.IdFactor=ListFactorSell.IdFactor " &
                  "WHERE (KalaFactorSell.Activ =1 and ListFactorSell.Activ =1 and ListFactorSell.Stat =3) And IdKala =AllKalaAnbar2.Id and Idanbar=AllKalaAnbar2.Idanbar " & IIf(RdoVizheh.Checked = True, "  AND Batch=AllKalaAnbar2.batch " & IIf(ExpState = 1, "  AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar2.ShamsiExp  AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar2.MiladiExp", ""), "") & " AND(d_date <@D1 )" &
                  " UNION ALL " &
                  "SELECT ISNULL(SUM(KalaFactorBackBuy.KolCount) * (-1),0) AS KolCount FROM KalaFactorBackBuy " &
                  "INNER JOIN listFactorBackBuy ON KalaFactorBackBuy.IdFactor=ListFactorBackBuy.IdFactor " &
                  "WHERE (KalaFactorBackBuy.Activ =1 and listFactorBackBuy.Activ =1) And IdKala =AllKalaAnbar2.Id and Idanbar=AllKalaAnbar2.Idanbar  " & IIf(RdoVizheh.Checked = True, "  AND Batch=AllKalaAnbar2.batch " & IIf(ExpState = 1, "  AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar2.ShamsiExp  AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar2.MiladiExp", ""), "") & " AND(d_date <@D1 )" &
                  " UNION ALL SELECT ISNULL(SUM(KalaFactorDamage.KolCount) * (-1),0) AS KolCount " &
                  "FROM KalaFactorDamage " &
                  "INNER JOIN listFactorDamage ON KalaFactorDamage.IdFactor=ListFactorDamage.IdFactor " &
                  "WHERE (KalaFactorDamage.Activ =1 and ListFactorDamage.Activ =1) And IdKala =AllKalaAnbar2.Id and Idanbar=AllKalaAnbar2.Idanbar  " & IIf(RdoVizheh.Checked = True, "  AND Batch=AllKalaAnbar2.batch " & IIf(ExpState = 1, "  AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar2.ShamsiExp  AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar2.MiladiExp", ""), "") & " AND(d_date <@D1 )" &
                  " UNION ALL " &
                  "SELECT ISNULL(SUM(Kol) * ( 1), 0) AS KolCount FROM Tranlate_Anbar WHERE IdKala = AllKalaAnbar.id AND IdTwoAnbar=AllKalaAnbar.Idanbar " & If(RdoVizheh.Checked = True, " AND Batch = AllKalaAnbar.Batch " & IIf(ExpState = 1, "  AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar.ShamsiExp  AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar.MiladiExp", ""), "") & " AND(d_date <@D1 )" &
                  " UNION ALL " &
                  "SELECT ISNULL(SUM(Kol) * ( -1), 0) AS KolCount FROM Tranlate_Anbar WHERE IdKala = AllKalaAnbar.id AND IdOneAnbar =allKalaAnbar.Idanbar " & If(RdoVizheh.Checked = True, " AND Batch = allKalaAnbar.Batch " & IIf(ExpState = 1, "  AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar.ShamsiExp  AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar.MiladiExp", ""), "") & " AND(d_date <@D1 ) " &
                  ") AS AllKolCount) As KolCount" &
                  ",(SELECT ISNULL(SUM(AllJozCount.JozCount),0) FROM (SELECT ISNULL(SUM(Count_joz),0) AS JozCount " &
                  "FROM Define_PrimaryKala " &
                  "WHERE IdKala =AllKalaAnbar2.Id and Idanbar=AllKalaAnbar2.Idanbar  " & IIf(RdoVizheh.Checked = True, "  AND Batch=AllKalaAnbar2.batch " & IIf(ExpState = 1, " AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar2.ShamsiExp AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar2.MiladiExp", ""), "") & " AND(d_date <@D1 )" &
                  " UNION ALL " &
                  "SELECT ISNULL(SUM(KalaFactorBuy.JozCount),0) AS JozCount FROM KalaFactorBuy " &
                  "INNER JOIN ListFactorBuy ON KalaFactorBuy.IdFactor=ListFactorBuy.IdFactor " &
                  "WHERE (KalaFactorBuy.Activ =1 and ListFactorBuy.Activ =1 and ListFactorBuy.Stat =0) And IdKala =AllKalaAnbar2.Id and Idanbar=AllKalaAnbar2.Idanbar  " & IIf(RdoVizheh.Checked = True, "  AND Batch=AllKalaAnbar2.batch " & IIf(ExpState = 1, "  AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar2.ShamsiExp AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar2.MiladiExp", ""), "") & " AND(d_date <@D1 )" &
                  " UNION ALL " &
                  "SELECT ISNULL(SUM(KalaFactorBackSell.JozCount),0) AS JozCount FROM KalaFactorBackSell " &
                  "INNER JOIN ListFactorBackSell ON KalaFactorBackSell.IdFactor=ListFactorBackSell.IdFactor " &
                  "WHERE (KalaFactorBackSell.Activ =1 and ListFactorBackSell.Activ =1) And IdKala =AllKalaAnbar2.Id and Idanbar=AllKalaAnbar2.Idanbar  " & IIf(RdoVizheh.Checked = True, "  AND Batch=AllKalaAnbar2.batch " & IIf(ExpState = 1, "  AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar2.ShamsiExp AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar2.MiladiExp", ""), "") & " AND(d_date <@D1 )" &
                  " UNION ALL " &
                  "SELECT ISNULL(SUM(KalaFactorSell.JozCount) * (-1),0) AS JozCount FROM KalaFactorSell " &
                  "INNER JOIN ListFactorSell ON KalaFactorSell.IdFactor=ListFactorSell.IdFactor " &
                  "WHERE (KalaFactorSell.Activ =1 and ListFactorSell.Activ =1 and ListFactorSell.Stat =3) And IdKala =AllKalaAnbar2.Id and Idanbar=AllKalaAnbar2.Idanbar  " & IIf(RdoVizheh.Checked = True, "  AND Batch=AllKalaAnbar2.batch " & IIf(ExpState = 1, "  AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar2.ShamsiExp AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar2.MiladiExp", ""), "") & " AND(d_date <@D1 )" &
                  " UNION ALL " &
                  "SELECT ISNULL(SUM(KalaFactorBackBuy.JozCount) * (-1),0) AS JozCount FROM KalaFactorBackBuy " &
                  "INNER JOIN listFactorBackBuy ON KalaFactorBackBuy.IdFactor=ListFactorBackBuy.IdFactor " &
                  "WHERE (KalaFactorBackBuy.Activ =1 and listFactorBackBuy.Activ =1) And IdKala =AllKalaAnbar2.Id and Idanbar=AllKalaAnbar2.Idanbar  " & IIf(RdoVizheh.Checked = True, "  AND Batch=AllKalaAnbar2.batch " & IIf(ExpState = 1, "  AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar2.ShamsiExp AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar2.MiladiExp", ""), "") & " AND (d_date <@D1 )" &
                  " UNION ALL " &
                  "SELECT ISNULL(SUM(KalaFactorDamage.JozCount) * (-1),0) AS JozCount " &
                  "FROM KalaFactorDamage " &
                  "INNER JOIN listFactorDamage ON KalaFactorDamage.IdFactor=ListFactorDamage.IdFactor " &
                  "WHERE (KalaFactorDamage.Activ =1 and ListFactorDamage.Activ =1) And IdKala =AllKalaAnbar2.Id and Idanbar=AllKalaAnbar2.Idanbar " & IIf(RdoVizheh.Checked = True, "  AND Batch=AllKalaAnbar2.batch " & IIf(ExpState = 1, "  AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar2.ShamsiExp AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar2.MiladiExp", ""), "") & " AND(d_date <@D1 )" &
                  " UNION ALL " &
                  "SELECT ISNULL(SUM(Joz) * ( 1), 0) AS JozCount FROM Tranlate_Anbar WHERE IdKala = AllKalaAnbar.id AND IdTwoAnbar=AllKalaAnbar.Idanbar " & If(RdoVizheh.Checked = True, " AND Batch = AllKalaAnbar.Batch " & IIf(ExpState = 1, "  AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar.ShamsiExp  AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar.MiladiExp", ""), "") & " AND(d_date <@D1 )" &
                  " UNION ALL " &
                  "SELECT ISNULL(SUM(Joz) * ( -1), 0) AS JozCount FROM Tranlate_Anbar WHERE IdKala = AllKalaAnbar.id AND IdOneAnbar =allKalaAnbar.Idanbar " & If(RdoVizheh.Checked = True, " AND Batch = AllKalaAnbar.Batch " & IIf(ExpState = 1, " AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar.ShamsiExp  AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar.MiladiExp", ""), "") & " AND(d_date <@D1 )) AS AllJozCount) AS JozCount" &
                  " FROM (SELECT AllKala.*" &
                  " ,Define_Anbar.nam AS NamAnbar" &
                  " ,Define_Anbar.ID AS Idanbar" & IIf(RdoVizheh.Checked = True, " ,Batch " & IIf(ExpState = 1, " ,(case when ShamsiExp is null then '' else ShamsiExp end) as ShamsiExp,(case when MiladiExp is null then '' else MiladiExp end) as MiladiExp ", ""), "") & "  FROM ( SELECT DISTINCT * FROM ( SELECT Define_Kala.Ex_date " &
                  ",Define_Kala.Id " &
                  ",Define_Kala.DK " &
                  ",Define_Kala.Nam " &
                  ",Define_Kala.IdCodeOne " &
                  ",Define_Kala.IdCodeTwo " &
                  ",Define_Kala.Activ FROM Define_Kala INNER JOIN KalaFactorBuy ON KalaFactorBuy.IdKala = Define_Kala.Id " &
                  "UNION ALL " &
                  "SELECT Define_Kala.Ex_date " &
                  ",Define_Kala.Id " &
                  ",Define_Kala.DK " &
                  ",Define_Kala.Nam " &
                  ",Define_Kala.IdCodeOne " &
                  ",Define_Kala.IdCodeTwo " &
                  ",Define_Kala.Activ FROM Define_Kala INNER JOIN Define_PrimaryKala ON Define_PrimaryKala.IdKala = Define_Kala.Id " & extraTransAztoCyvovoNoBatch &
                  " ) AS LIST ) AS AllKala ,Define_Anbar ) AS AllKalaAnbar2) As Allinfo2) As Allinfo3 WHERE Id=AllKalaAnbar.id and AllKalaAnbar.idanbar=idanbar " & IIf(RdoVizheh.Checked = True, " AND Batch=AllKalaAnbar.Batch " & IIf(ExpState = 1, " AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar.ShamsiExp AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar.MiladiExp ", ""), "") & ") As OneKala" &
                  ",(SELECT ISNULL(SUM(Mon" & If(ChkDiscount.Checked = False, ")", "- DarsadMon)") & ",0) FROM (" &
                  "SELECT KalaFactorBuy.IdFactor AS Id,KalaFactorBuy.JozCount,KalaFactorBuy.KolCount,KalaFactorBuy.Mon " & IIf(ChkCharge.Checked = True, "+ (CAST(KalaFactorBuy.Mon AS FLOAT) * (" & IIf(ChkCharge.Checked = True, " SELECT ISNULL(SUM(Mon),0) " &
                  "FROM ListFactorCharge INNER JOIN KalaFactorCharge ON ListFactorCharge.Id=KalaFactorCharge.IdSanad " &
                  "WHERE ListFactorCharge.IdFactor=ListFactorBuy.IdFactor " &
                  "AND ListFactorCharge.Activ =1 " & "and idfactor in ( select IdFactor from ListFactorBuy " & where & ")", "0") & ")) / ((SELECT ISNULL(SUM(Mon),0) FROM KalaFactorBuy WHERE KalaFactorBuy.IdFactor=ListFactorBuy.IdFactor AND KalaFactorBuy.Activ =1 " & wherefrom & "))", "") & " AS Mon,KalaFactorBuy.DarsadMon,ListFactorBuy.d_date " &
                  "FROM KalaFactorBuy " &
                  "INNER JOIN ListFactorBuy ON KalaFactorBuy.IdFactor=ListFactorBuy.IdFactor " &
                  "WHERE (Stat =0 AND ListFactorBuy.Activ =1 AND IdKala =AllKalaAnbar.id and AllKalaAnbar.idanbar=idanbar " & IIf(RdoVizheh.Checked = True, " AND Batch=AllKalaAnbar.Batch " & IIf(ExpState = 1, " AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar.ShamsiExp AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar.MiladiExp ", ""), "") & wherefrom &
                  ")) as d) As Kharid" &
                  ",(SELECT ISNULL(SUM(Mon" & If(ChkDiscount.Checked = False, ")", "- DarsadMon)") & ",0) FROM KalaFactorSell INNER JOIN ListFactorSell ON KalaFactorSell.IdFactor=ListFactorSell.IdFactor WHERE KalaFactorSell.IdKala =AllKalaAnbar.id and AllKalaAnbar.idanbar=idanbar " & IIf(RdoVizheh.Checked = True, " And KalaFactorSell.Batch=AllKalaAnbar.Batch " & IIf(ExpState = 1, "  AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar.ShamsiExp  AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar.MiladiExp ", ""), "") &
                  "AND ListFactorSell.Stat =3 and ListFactorSell.Activ =1 " & wherefrom & ") As Frosh" &
                  ",(SELECT ISNULL(SUM(Mon),0) FROM KalaFactorDamage INNER JOIN ListFactorDamage ON KalaFactorDamage.IdFactor=ListFactorDamage.IdFactor WHERE KalaFactorDamage.IdKala =AllKalaAnbar.id and AllKalaAnbar.idanbar=idanbar " & IIf(RdoVizheh.Checked = True, " AND KalaFactorDamage.Batch=AllKalaAnbar.Batch " & IIf(ExpState = 1, "  AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar.ShamsiExp  AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar.MiladiExp ", ""), "") &
                  "and ListFactorDamage.Activ =1 " & wherefrom & ") As Damage" &
                  ",(SELECT ISNULL(SUM(Mon" & If(ChkDiscount.Checked = False, ")", "- DarsadMon)") & ",0) FROM KalaFactorBackSell INNER JOIN ListFactorBackSell ON KalaFactorBackSell.IdFactor=ListFactorBackSell.IdFactor WHERE KalaFactorBackSell.IdKala =AllKalaAnbar.id and AllKalaAnbar.idanbar=idanbar " & IIf(RdoVizheh.Checked = True, " And KalaFactorBackSell.Batch=AllKalaAnbar.Batch " & IIf(ExpState = 1, "  AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar.ShamsiExp  AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar.MiladiExp ", ""), "") &
                  "AND ListFactorBackSell.Stat =4 and ListFactorBackSell.Activ =1 " & wherefrom & ") As BackFrosh" &
                  ",(SELECT ISNULL(SUM(Mon" & If(ChkDiscount.Checked = False, ")", "- DarsadMon)") & ",0) FROM KalaFactorBackBuy INNER JOIN ListFactorBackBuy ON KalaFactorBackBuy.IdFactor=ListFactorBackBuy.IdFactor WHERE KalaFactorBackBuy.IdKala =AllKalaAnbar.id and AllKalaAnbar.idanbar=idanbar " & IIf(RdoVizheh.Checked = True, " And KalaFactorBackBuy.Batch=AllKalaAnbar.Batch " & IIf(ExpState = 1, "  AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar.ShamsiExp  AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar.MiladiExp ", ""), "") & " And ListFactorBackBuy.Activ =1 " & wherefrom & ") As BackKharid" &
                  ",(SELECT ISNULL(SUM(AllKolCount.KolCount),0) FROM (" &
                  "SELECT ISNULL(SUM(Count_Kol),0) AS KolCount FROM Define_PrimaryKala WHERE IdKala =AllKalaAnbar.id and AllKalaAnbar.idanbar=idanbar " & IIf(RdoVizheh.Checked = True, " And Batch=AllKalaAnbar.Batch " & IIf(ExpState = 1, "  AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar.ShamsiExp  AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar.MiladiExp ", ""), "") & IIf(ChkTaDate.Checked = True, "AND (d_date <=@D2)", "") &
                  " UNION ALL " &
                  "SELECT ISNULL(SUM(KalaFactorBuy.KolCount),0) AS KolCount " &
                  "FROM KalaFactorBuy " &
                  "INNER JOIN ListFactorBuy ON KalaFactorBuy.IdFactor=ListFactorBuy.IdFactor " &
                  "WHERE (KalaFactorBuy.Activ =1 and ListFactorBuy.Activ =1 and ListFactorBuy.Stat =0) And IdKala =AllKalaAnbar.id and AllKalaAnbar.idanbar=idanbar " & IIf(RdoVizheh.Checked = True, " And Batch=AllKalaAnbar.Batch " & IIf(ExpState = 1, "  AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar.ShamsiExp  AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar.MiladiExp ", ""), "") & IIf(ChkTaDate.Checked = True, "AND (d_date <=@D2)", "") &
                  " UNION ALL " &
                  "SELECT ISNULL(SUM(KalaFactorBackSell.KolCount),0) AS KolCount " &
                  "FROM KalaFactorBackSell " &
                  "INNER JOIN ListFactorBackSell ON KalaFactorBackSell.IdFactor=ListFactorBackSell.IdFactor " &
                  "WHERE (KalaFactorBackSell.Activ =1 and ListFactorBackSell.Activ =1) And IdKala =AllKalaAnbar.id and AllKalaAnbar.idanbar=idanbar " & IIf(RdoVizheh.Checked = True, " And  Batch=AllKalaAnbar.Batch " & IIf(ExpState = 1, "  AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar.ShamsiExp  AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar.MiladiExp ", ""), "") & IIf(ChkTaDate.Checked = True, "AND (d_date <=@D2)", "") &
                  " UNION ALL " &
                  "SELECT ISNULL(SUM(KalaFactorSell.KolCount) * (-1),0) AS KolCount " &
                  "FROM KalaFactorSell " &
                  "INNER JOIN ListFactorSell ON KalaFactorSell.IdFactor=ListFactorSell.IdFactor " &
                  "WHERE (KalaFactorSell.Activ =1 and ListFactorSell.Activ =1 and ListFactorSell.Stat =3) And IdKala =AllKalaAnbar.id and AllKalaAnbar.idanbar=idanbar " & IIf(RdoVizheh.Checked = True, " And Batch=AllKalaAnbar.Batch " & IIf(ExpState = 1, "  AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar.ShamsiExp  AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar.MiladiExp ", ""), "") & IIf(ChkTaDate.Checked = True, "AND (d_date <=@D2)", "") &
                  " UNION ALL " &
                  "SELECT ISNULL(SUM(KalaFactorBackBuy.KolCount) * (-1),0) AS KolCount " &
                  "FROM KalaFactorBackBuy " &
                  "INNER JOIN listFactorBackBuy ON KalaFactorBackBuy.IdFactor=ListFactorBackBuy.IdFactor " &
                  "WHERE (KalaFactorBackBuy.Activ =1 and listFactorBackBuy.Activ =1) And IdKala =AllKalaAnbar.id and AllKalaAnbar.idanbar=idanbar " & IIf(RdoVizheh.Checked = True, " AND Batch=AllKalaAnbar.Batch " & IIf(ExpState = 1, "  AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar.ShamsiExp  AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar.MiladiExp ", ""), "") & IIf(ChkTaDate.Checked = True, "AND (d_date <=@D2)", "") &
                  " UNION ALL " &
                  "SELECT ISNULL(SUM(KalaFactorDamage.KolCount) * (-1),0) AS KolCount " &
                  "FROM KalaFactorDamage " &
                  "INNER JOIN listFactorDamage ON KalaFactorDamage.IdFactor=ListFactorDamage.IdFactor " &
                  "WHERE (KalaFactorDamage.Activ =1 and ListFactorDamage.Activ =1) And IdKala =AllKalaAnbar.id and AllKalaAnbar.idanbar=idanbar " & IIf(RdoVizheh.Checked = True, " AND Batch=AllKalaAnbar.Batch " & IIf(ExpState = 1, "  AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar.ShamsiExp  AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar.MiladiExp ", ""), "") & IIf(ChkTaDate.Checked = True, "AND (d_date <=@D2)", "") &
                  " UNION ALL " &
                  "SELECT ISNULL(SUM(Kol) * ( 1), 0) AS KolCount FROM Tranlate_Anbar WHERE IdKala = AllKalaAnbar.id AND IdTwoAnbar=AllKalaAnbar.Idanbar " & If(RdoVizheh.Checked = True, " AND Batch = AllKalaAnbar.Batch " & IIf(ExpState = 1, "  AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar.ShamsiExp  AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar.MiladiExp ", ""), "") & " AND(d_date <=@D2 )" &
                  " UNION ALL " &
                  "SELECT ISNULL(SUM(Kol) * ( -1), 0) AS KolCount FROM Tranlate_Anbar WHERE IdKala = AllKalaAnbar.id AND IdOneAnbar =allKalaAnbar.Idanbar " & If(RdoVizheh.Checked = True, " AND Batch = AllKalaAnbar.Batch " & IIf(ExpState = 1, "  AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar.ShamsiExp  AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar.MiladiExp ", ""), "") & " AND(d_date <=@D2 ) " &
                  ") AS AllKolCount) As KolCount" &
                  ",(SELECT ISNULL(SUM(AllJozCount.JozCount),0) FROM (SELECT ISNULL(SUM(Count_joz),0) AS JozCount FROM Define_PrimaryKala WHERE IdKala =AllKalaAnbar.id and AllKalaAnbar.idanbar=idanbar " & IIf(RdoVizheh.Checked = True, " AND Batch=AllKalaAnbar.Batch " & IIf(ExpState = 1, "  AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar.ShamsiExp  AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar.MiladiExp ", ""), "") & IIf(ChkTaDate.Checked = True, "AND (d_date <=@d2)", "") &
                  " UNION ALL " &
                  "SELECT ISNULL(SUM(KalaFactorBuy.JozCount),0) AS JozCount " &
                  "FROM KalaFactorBuy " &
                  "INNER JOIN ListFactorBuy ON KalaFactorBuy.IdFactor=ListFactorBuy.IdFactor " &
                  "WHERE (KalaFactorBuy.Activ =1 and ListFactorBuy.Activ =1 and ListFactorBuy.Stat =0) And IdKala =AllKalaAnbar.id and AllKalaAnbar.idanbar=idanbar " & IIf(RdoVizheh.Checked = True, " AND Batch=AllKalaAnbar.Batch " & IIf(ExpState = 1, "  AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar.ShamsiExp  AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar.MiladiExp ", ""), "") & IIf(ChkTaDate.Checked = True, "AND (d_date <=@D2)", "") &
                  " UNION ALL " &
                  "SELECT ISNULL(SUM(KalaFactorBackSell.JozCount),0) AS JozCount " &
                  "FROM KalaFactorBackSell " &
                  "INNER JOIN ListFactorBackSell ON KalaFactorBackSell.IdFactor=ListFactorBackSell.IdFactor " &
                  "WHERE (KalaFactorBackSell.Activ =1 and ListFactorBackSell.Activ =1) And IdKala =AllKalaAnbar.id and AllKalaAnbar.idanbar=idanbar " & IIf(RdoVizheh.Checked = True, " And Batch=AllKalaAnbar.Batch " & IIf(ExpState = 1, "  AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar.ShamsiExp  AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar.MiladiExp ", ""), "") & IIf(ChkTaDate.Checked = True, "AND (d_date <=@d2)", "") &
                  " UNION ALL " &
                  "SELECT ISNULL(SUM(KalaFactorSell.JozCount) * (-1),0) AS JozCount " &
                  "FROM KalaFactorSell " &
                  "INNER JOIN ListFactorSell ON KalaFactorSell.IdFactor=ListFactorSell.IdFactor " &
                  "WHERE (KalaFactorSell.Activ =1 and ListFactorSell.Activ =1 and ListFactorSell.Stat =3) And IdKala =AllKalaAnbar.id and AllKalaAnbar.idanbar=idanbar " & IIf(RdoVizheh.Checked = True, " And Batch=AllKalaAnbar.Batch " & IIf(ExpState = 1, "  AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar.ShamsiExp  AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar.MiladiExp ", ""), "") & IIf(ChkTaDate.Checked = True, "AND (d_date <=@d2)", "") &
                  " UNION ALL " &
                  "SELECT ISNULL(SUM(KalaFactorBackBuy.JozCount) * (-1),0) AS JozCount " &
                  "FROM KalaFactorBackBuy " &
                  "INNER JOIN listFactorBackBuy ON KalaFactorBackBuy.IdFactor=ListFactorBackBuy.IdFactor " &
                  "WHERE (KalaFactorBackBuy.Activ =1 and listFactorBackBuy.Activ =1) And IdKala =AllKalaAnbar.id and AllKalaAnbar.idanbar=idanbar " & IIf(RdoVizheh.Checked = True, " AND Batch=AllKalaAnbar.Batch " & IIf(ExpState = 1, "  AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar.ShamsiExp  AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar.MiladiExp ", ""), "") & IIf(ChkTaDate.Checked = True, "AND (d_date <=@D2)", "") &
                  " UNION ALL " &
                  "SELECT ISNULL(SUM(KalaFactorDamage.JozCount) * (-1),0) AS JozCount " &
                  "FROM KalaFactorDamage " &
                  "INNER JOIN listFactorDamage ON KalaFactorDamage.IdFactor=ListFactorDamage.IdFactor " &
                  "WHERE (KalaFactorDamage.Activ =1 and ListFactorDamage.Activ =1) And IdKala =AllKalaAnbar.id and AllKalaAnbar.idanbar=idanbar " & IIf(RdoVizheh.Checked = True, " AND Batch=AllKalaAnbar.Batch " & IIf(ExpState = 1, "  AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar.ShamsiExp  AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar.MiladiExp ", ""), "") & IIf(ChkTaDate.Checked = True, "AND (d_date <=@D2)", "") &
                  " UNION ALL " &
                  "SELECT ISNULL(SUM(Joz) * ( 1), 0) AS JozCount FROM Tranlate_Anbar WHERE IdKala = AllKalaAnbar.id AND IdTwoAnbar=AllKalaAnbar.Idanbar " & If(RdoVizheh.Checked = True, " AND Batch = AllKalaAnbar.Batch " & IIf(ExpState = 1, "  AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar.ShamsiExp  AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar.MiladiExp ", ""), "") & " AND(d_date <=@D2 )" &
                  " UNION ALL " &
                  "SELECT ISNULL(SUM(Joz) * ( -1), 0) AS JozCount FROM Tranlate_Anbar WHERE IdKala = AllKalaAnbar.id AND IdOneAnbar =allKalaAnbar.Idanbar " & If(RdoVizheh.Checked = True, " AND Batch = AllKalaAnbar.Batch " & IIf(ExpState = 1, "  AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar.ShamsiExp  AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar.MiladiExp ", ""), "") & " AND(d_date <=@D2 )" &
                  ") AS AllJozCount) AS JozCount" &
                  " FROM (SELECT AllKala.* ,Define_Anbar.nam AS NamAnbar ,Define_Anbar.ID AS Idanbar FROM ( SELECT DISTINCT * FROM ( SELECT Define_Kala.Ex_date " &
                  ",Define_Kala.Id " &
                  ",Define_Kala.DK " &
                  ",Define_Kala.Nam " &
                  ",Define_Kala.IdCodeOne " &
                  ",Define_Kala.IdCodeTwo " &
                  ",Define_Kala.Activ " & IIf(RdoVizheh.Checked = True, ", Batch " & IIf(ExpState = 1, " ,(case when ShamsiExp is null then '' else ShamsiExp end) as ShamsiExp,(case when MiladiExp is null then '' else MiladiExp end) as MiladiExp ", ""), "") & " FROM Define_Kala INNER JOIN KalaFactorBuy ON KalaFactorBuy.IdKala = Define_Kala.Id " & IIf(RdoVizheh.Checked = True, " UNION ALL SELECT Define_Kala.Ex_date " &
                  ",Define_Kala.Id " &
                  ",Define_Kala.DK " &
                  ",Define_Kala.Nam " &
                  ",Define_Kala.IdCodeOne " &
                  ",Define_Kala.IdCodeTwo " &
                  ",Define_Kala.Activ ,Batch " & IIf(ExpState = 1, ",ShamsiExp ,MiladiExp  ", "") &
                  " FROM Define_Kala " &
                  "INNER JOIN KalaFactorBackSell ON KalaFactorBackSell.IdKala = Define_Kala.Id " &
                  "WHERE KalaFactorBackSell.IdKala NOT IN ( SELECT IdKala FROM Define_PrimaryKala UNION ALL SELECT IdKala FROM KalaFactorBuy ) ", "") &
                  " UNION ALL SELECT Define_Kala.Ex_date " &
                  ",Define_Kala.Id " &
                  ",Define_Kala.DK " &
                  ",Define_Kala.Nam " &
                  ",Define_Kala.IdCodeOne " &
                  ",Define_Kala.IdCodeTwo " &
                  ",Define_Kala.Activ " & IIf(RdoVizheh.Checked = True, ", Batch " & IIf(ExpState = 1, " ,(case when ShamsiExp is null then '' else ShamsiExp end) as ShamsiExp,(case when MiladiExp is null then '' else MiladiExp end) as MiladiExp ", ""), "") & " FROM Define_Kala INNER JOIN Define_PrimaryKala ON Define_PrimaryKala.IdKala = Define_Kala.Id " &
                  "UNION ALL " &
                  "SELECT Define_Kala.Ex_date " &
                  ",Define_Kala.Id " &
                  ",Define_Kala.DK " &
                  ",Define_Kala.Nam " &
                  ",Define_Kala.IdCodeOne " &
                  ",Define_Kala.IdCodeTwo " &
                  ",Define_Kala.Activ " & IIf(RdoVizheh.Checked = True, ", Batch " & IIf(ExpState = 1, " ,(case when ShamsiExp is null then '' else ShamsiExp end) as ShamsiExp,(case when MiladiExp is null then '' else MiladiExp end) as MiladiExp  ", ""), "") & " FROM kalafactorbacksell inner join define_kala on define_kala.id=kalafactorbacksell.idkala  " & extraTransAztoCyvovo &
                  ") AS LIST ) AS AllKala ,Define_Anbar " &
                  ") AS AllKalaAnbar) As Allinfo) As Sod"


        ElseIf ChkAzDate.Checked = True And ChkTaDate.Checked = False Then
            ' Lower bound only. Opening stock is built as in the branch above. The
            ' IIf(ChkTaDate...) conditions on the closing counts add nothing on this path, and the
            ' closing valuation gets '' as its date argument.
            str = " Declare @D1 as nvarchar(Max) set @d1='" & If(ChkAzDate.Checked = True, Replace(FarsiDate1.ThisText, "'", "''"), "") & "' " &
                  "Declare @D2 as nvarchar(Max) set @d2='" & If(ChkTaDate.Checked = True, Replace(FarsiDate2.ThisText, "'", "''"), "") & "' " &
                  "SELECT " &
                  "(SELECT (ISNULL(SUM(BedMon),0)-ISNULL(SUM(BesMon),0)) As BesMon FROM (" & IIf(ChkCharge.Checked = True, "", " SELECT Mon As BedMon,BesMon=0.0 FROM KalaFactorCharge INNER JOIN ListFactorCharge ON KalaFactorCharge.IdSanad=ListFactorCharge.Id INNER JOIN Define_Charge ON KalaFactorCharge.IdCharge=Define_Charge.ID INNER JOIN Define_OneCharge ON Define_Charge.IdOne=Define_OneCharge.Id where IdFactor in(select IdFactor from ListFactorBuy " & where & ") UNION All") & " SELECT Mon As BedMon,BesMon=0.0 FROM KalaOtherCharge INNER JOIN ListOtherCharge ON KalaOtherCharge.IdSanad=ListOtherCharge.Id INNER JOIN Define_Charge ON KalaOtherCharge.IdCharge=Define_Charge.ID INNER JOIN Define_OneCharge ON Define_Charge.IdOne=Define_OneCharge.Id " & where & " UNION ALL SELECT BedMon=(CASE WHEN Get_Pay_Amval.[State]=1 THEN lend ELSE 0 END),BesMon=(CASE WHEN Get_Pay_Amval.[State]=0 THEN lend ELSE 0 END) FROM Get_Pay_Amval INNER JOIN Define_Charge ON Get_Pay_Amval.LendCharge=Define_Charge.ID INNER JOIN Define_OneCharge ON Define_Charge.IdOne=Define_OneCharge.Id WHERE (Lend > 0 AND LendCharge IS NOT NULL) AND Active =1 " & wherefrom & " UNION ALL SELECT BedMon=(CASE WHEN Get_Pay_Sarmayeh.[State]=1 THEN lend ELSE 0 END),BesMon=(CASE WHEN Get_Pay_Sarmayeh.[State]=0 THEN lend ELSE 0 END) FROM Get_Pay_Sarmayeh INNER JOIN Define_Charge ON Get_Pay_Sarmayeh.LendCharge=Define_Charge.ID INNER JOIN Define_OneCharge ON Define_Charge.IdOne=Define_OneCharge.Id WHERE (Lend > 0 AND LendCharge IS NOT NULL) AND Active =1 " & wherefrom & ") As AllCharge) As ListCharge" &
                  ",(SELECT ISNULL(SUM(Mon),0) As BB FROM (" &
                  "SELECT ISNULL(SUM(Mon),0) AS Mon " &
                  "FROM Sanad_AddDecBox " &
                  "WHERE Flag =1 " & wherefrom &
                  " UNION ALL " &
                  "SELECT ISNULL(SUM(Mon),0) As Mon " &
                  "FROM Sanad_AddDecBank " &
                  "WHERE Flag =1 " & wherefrom &
                  " UNION ALL " &
                  "SELECT ISNULL(SUM(MonAdd),0) As ListBB " &
                  "FROM ListFactorBuy " &
                  "WHERE Activ =1 AND (Stat =0 or Stat =2) " & wherefrom &
                  " UNION ALL " &
                  "SELECT ISNULL(SUM(MonDec),0) As ListBB " &
                  "FROM ListFactorSell " &
                  "WHERE Activ =1 AND (Stat =3 or Stat =5) " & wherefrom &
                  " UNION ALL " &
                  "SELECT ISNULL(SUM(MonDec),0) As ListBB " &
                  "FROM ListFactorService " &
                  "WHERE Activ =1 " & wherefrom &
                  " UNION ALL " &
                  "SELECT ISNULL(SUM(MonAdd),0) As ListBB " &
                  "FROM ListFactorBackSell " &
                  "WHERE Activ =1 " & wherefrom &
                  " UNION ALL " &
                  "SELECT ISNULL(SUM(MonDec),0) As ListBB " &
                  "FROM ListFactorBackBuy " &
                  "WHERE Activ =1 " & wherefrom &
                  ") As ListA) As ListBB" &
                  ",(SELECT ISNULL(SUM(Mon),0) As AA " &
                  "FROM (SELECT ISNULL(SUM(Mon),0) AS Mon " &
                  "FROM Sanad_AddDecBox " &
                  "WHERE Flag =0 " & wherefrom &
                  " UNION ALL " &
                  "SELECT ISNULL(SUM(Mon),0) As Mon " &
                  "FROM Sanad_AddDecBank " &
                  "WHERE Flag =0 " & wherefrom &
                  " UNION ALL " &
                  "SELECT ISNULL(SUM(MonAdd),0) As ListAA " &
                  "FROM ListFactorSell " &
                  "WHERE Activ =1 AND (Stat =3 or Stat =5) " & wherefrom &
                  " UNION ALL " &
                  "SELECT ISNULL(SUM(MonDec),0) As AA " &
                  "FROM ListFactorBuy " &
                  "WHERE Activ =1 AND (Stat =0 or Stat =2) " & wherefrom &
                  " UNION ALL " &
                  "SELECT ISNULL(SUM(MonAdd),0) As AA " &
                  "FROM ListFactorService " &
                  "WHERE Activ =1 " & wherefrom &
                  " UNION ALL " &
                  "SELECT ISNULL(SUM(MonDec),0) As ListBB " &
                  "FROM ListFactorBackSell " &
                  "WHERE Activ =1 " & wherefrom &
                  " UNION ALL " &
                  "SELECT ISNULL(SUM(MonAdd),0) As ListBB " &
                  "FROM ListFactorBackBuy " &
                  "WHERE Activ =1 " & wherefrom &
                  ") As ListA) As ListAA" &
                  ",(SELECT SUM(BedMon) FROM (" & IIf(ChkDiscount.Checked = True, "", "SELECT Disc=N'تخفیفات حجمی فاکتور برگشت از خرید',ISNULL(SUM(DarsadMon),0) AS BedMon FROM KalaFactorBackBuy INNER JOIN ListFactorBackBuy ON KalaFactorBackBuy.IdFactor=ListFactorBackBuy.IdFactor WHERE ListFactorBackBuy.Activ =1 " & wherefrom & " UNION ALL") & " SELECT Disc=N'تخفیفات نقدی فاکتور برگشت از خرید',ISNULL(SUM(Discount),0) AS BedMon FROM ListFactorBackBuy WHERE ListFactorBackBuy.Activ =1 " & wherefrom & IIf(ChkDiscount.Checked = True, "", " UNION ALL SELECT Disc=N'تخفیفات حجمی فاکتور فروش',ISNULL(SUM(DarsadMon),0) AS BedMon FROM KalaFactorSell INNER JOIN ListFactorSell ON KalaFactorSell.IdFactor=ListFactorSell.IdFactor WHERE ListFactorSell.Activ =1 AND ListFactorSell.Stat =3 " & wherefrom) & " UNION ALL SELECT Disc=N'تخفیفات نقدی فاکتور فروش',ISNULL(SUM(Discount),0) AS BedMon FROM ListFactorSell WHERE ListFactorSell.Activ =1 AND ListFactorSell.Stat =3 " & wherefrom &
                  IIf(ChkDiscount.Checked = True, "", " UNION ALL  SELECT Disc=N'تخفیفات حجمی فاکتور فروش امانی',ISNULL(SUM(DarsadMon),0) AS BedMon FROM KalaFactorSell INNER JOIN ListFactorSell ON KalaFactorSell.IdFactor=ListFactorSell.IdFactor WHERE ListFactorSell.Activ =1 AND ListFactorSell.Stat =5 " & wherefrom) & " UNION ALL SELECT Disc=N'تخفیفات نقدی فاکتور فروش امانی',ISNULL(SUM(Discount),0) AS BedMon FROM ListFactorSell WHERE ListFactorSell.Activ =1 AND ListFactorSell.Stat =5 " & wherefrom & IIf(ChkDiscount.Checked = True, "", " UNION ALL SELECT Disc=N'تخفیفات حجمی فاکتور خدمات',ISNULL(SUM(DarsadMon),0) AS BedMon FROM KalaFactorService INNER JOIN ListFactorService ON KalaFactorService.IdFactor=ListFactorService.IdFactor WHERE ListFactorService.Activ =1 " & wherefrom) &
                  " UNION ALL SELECT Disc=N'تخفیفات نقدی فاکتور خدمات',ISNULL(SUM(Discount),0) AS BedMon FROM ListFactorService WHERE ListFactorService.Activ =1 " & wherefrom & ") AS DiscountF) AS DiscountFrosh" &
                  ",(SELECT SUM(bedmon) FROM (SELECT Disc=N'تخفیفات دریافت از طرف حساب',ISNULL(SUM(Discount),0) AS BedMon FROM Get_Pay_Sanad WHERE [State]=0 AND Active =1 " & wherefrom & ") AS discountfroshPeople) AS DiscountFroshPeople" &
                  ",(SELECT SUM(BedMon) FROM (" &
                  "SELECT Disc=N'تخفیفات هزینه فاکتور خرید',ISNULL(SUM(Discount),0) AS BedMon " &
                  "FROM ListFactorCharge " &
                  "WHERE Activ =1 " & wherefrom &
                  " UNION ALL " &
                  "SELECT Disc=N'تخفیفات هزینه متفرقه',ISNULL(SUM(Discount),0) AS BedMon " &
                  "FROM ListOtherCharge " &
                  "WHERE Activ =1 " & wherefrom &
                  ") AS dis) AS DiscountFroshCharge" &
                  ",(SELECT SUM(besmon) FROM  (" & IIf(ChkDiscount.Checked = True, "", "SELECT Disc=N'تخفیفات حجمی فاکتور خرید',ISNULL(SUM(DarsadMon),0) AS BesMon " &
                  "FROM KalaFactorBuy " &
                  "INNER JOIN ListFactorBuy ON KalaFactorBuy.IdFactor=ListFactorBuy.IdFactor " &
                  "WHERE ListFactorBuy.Activ =1 AND ListFactorBuy.Stat =0 " & wherefrom & "UNION ALL") &
                  "  SELECT Disc=N'تخفیفات نقدی فاکتور خرید',ISNULL(SUM(Discount),0) AS BesMon " &
                  "FROM ListFactorBuy " &
                  "WHERE ListFactorBuy.Activ =1 AND ListFactorBuy.Stat =0 " & wherefrom &
                  IIf(ChkDiscount.Checked = True, "", " UNION ALL " & "SELECT Disc=N'تخفیفات حجمی فاکتور خرید امانی',ISNULL(SUM(DarsadMon),0) AS BesMon " &
                  "FROM KalaFactorBuy " &
                  "INNER JOIN ListFactorBuy ON KalaFactorBuy.IdFactor=ListFactorBuy.IdFactor " &
                  "WHERE ListFactorBuy.Activ =1 AND ListFactorBuy.Stat =2 " & wherefrom) & " UNION ALL " &
                  "SELECT Disc=N'تخفیفات نقدی فاکتور خرید امانی',ISNULL(SUM(Discount),0) AS BesMon " &
                  "FROM ListFactorBuy " &
                  "WHERE ListFactorBuy.Activ =1 AND ListFactorBuy.Stat =2 " & wherefrom &
                  IIf(ChkDiscount.Checked = True, "", " UNION ALL " &
                  "SELECT Disc=N'تخفیفات حجمی فاکتور برگشت از فروش',ISNULL(SUM(DarsadMon),0) AS BesMon " &
                  "FROM KalaFactorBackSell " &
                  "INNER JOIN ListFactorBackSell ON KalaFactorBackSell.IdFactor=ListFactorBackSell.IdFactor " &
                  "WHERE ListFactorBackSell.Activ =1 " & wherefrom) & " UNION ALL " &
                  "SELECT Disc=N'تخفیفات نقدی فاکتور برگشت از فروش',ISNULL(SUM(Discount),0) AS BesMon " &
                  "FROM ListFactorBackSell " &
                  "WHERE ListFactorBackSell.Activ =1 " & wherefrom & ") AS discountkharid)" &
                  " AS DiscountKharid" &
                  ",(SELECT ISNULL(SUM(Discount),0) AS BesMon FROM Get_Pay_Sanad WHERE [State]=1 AND Active =1 " & wherefrom & ") AS discountkharidPeople" &
                  ",(SELECT SUM(mon) " &
                  "FROM (SELECT Disc=N'ارزش افزوده فاکتور برگشت از خرید',ISNULL(SUM(MonAddedValue),0) AS mon " &
                  "FROM ListFactorBackBuy " &
                  "WHERE ListFactorBackBuy.Activ =1 " & wherefrom &
                  " UNION ALL " &
                  "SELECT Disc=N'ارزش افزوده فاکتور فروش',ISNULL(SUM(MonAddedValue),0) AS mon " &
                  "FROM ListFactorSell " &
                  "WHERE ListFactorSell.Activ =1 AND ListFactorSell.Stat =3 " & wherefrom &
                  ") AS mon) " &
                  "AS MonSellAddValue" &
                  ",(SELECT Sum(besmon) from(SELECT Disc=N'تخفیفات نقدی فاکتور خرید',ISNULL(SUM([MonAddedValue]),0) AS BesMon " &
                  "FROM ListFactorBuy " &
                  "WHERE ListFactorBuy.Activ =1 AND ListFactorBuy.Stat =0 " & wherefrom &
                  " UNION ALL " &
                  "SELECT Disc=N'تخفیفات نقدی فاکتور برگشت از فروش',ISNULL(SUM([MonAddedValue]),0) AS BesMon " &
                  "FROM ListFactorBackSell " &
                  "WHERE ListFactorBackSell.Activ =1 " & wherefrom & ") as EndMon) as MonBuyAddValue" &
                  ",(SELECT ISNULL(SUM(Daramad),0) As Daramad " &
                  "FROM (" &
                  "SELECT ISNULL(SUM(Cash + MonHavaleh + MonPayChk + Lend),0) As Daramad " &
                  "FROM Get_Daramad " &
                  "INNER JOIN Define_Daramad ON Get_Daramad.IdDaramad=Define_Daramad.ID " &
                  "INNER JOIN Define_OneDaramad ON Define_Daramad.IdOne=Define_OneDaramad.Id " & where &
                  " UNION ALL SELECT ISNULL(SUM(KalaFactorService.Mon),0) Daramad " &
                  "FROM KalaFactorService " &
                  "INNER JOIN ListFactorService ON KalaFactorService.IdFactor=ListFactorService.IdFactor " &
                  "WHERE ListFactorService.Activ =1 " & wherefrom & ") As Daramad) AS Daramad" &
                  ",SUM(OneKala) As OneKala" &
                  ",SUM(Kharid) As Kharid" &
                  ",SUM(Frosh) As Frosh" &
                  ",SUM(Damage) As Damage" & ",SUM(BackFrosh) As BackFrosh" &
                  ",SUM(BackKharid) As BackKharid" &
                  ",SUM(EndKala) As EndKala" &
                  ",SUM((Frosh-BackFrosh)-(((Kharid + OneKala)-BackKharid)-EndKala)) As SodKala " &
                  "FROM (SELECT Id,OneKala,Kharid,Frosh,Damage,BackFrosh,BackKharid,EndKala=CASE WHEN (KOlCount = 0 AND JozCount = 0) Or (DK = 1 And round(JozCount,2) = 0) THEN 0 ELSE ROUND(ROUND(case when DK=1 then  JozCount else KolCount end, 2)  * " & method & "(id,Round(case when DK=1 then  JozCount else KolCount end,2),case when DK=1 then  'JOZ' else 'KOL' end,''," & IIf(ChkTaDate.Checked = True, "@D2", "''") & "," & If(ChkDiscount.Checked = False, "'False'", "'True'") & IIf(RdoMozon.Checked = False, ",0", "") & IIf(RdoVizheh.Checked = True, ",batch", "") & "" & IIf(ChkCharge.Checked = True, ",1", ",0") & IIf(RdoFifo.Checked = True Or RdoFifoWMA.Checked = True, ",0", "") & If(method = "dbo.GetCostChargefifo2" Or method = "FIFO.GetCostChargefifo3" Or RdoVizheh.Checked = True, ",idanbar", "") & "),0) END " &
                  "FROM (SELECT Id,idanbar,dk" & IIf(RdoVizheh.Checked = True, ",batch", "") & ",(SELECT (EndKala +EndKala2) FROM (SELECT Id,idanbar" & IIf(RdoVizheh.Checked = True, ",batch", "") & ",EndKala=CASE WHEN (KOlCount =0 AND JozCount =0) THEN 0  ELSE ROUND(ROUND(CASE WHEN DK = 1 THEN JozCount ELSE KolCount END,2) * " & If(method = "dbo.GetCostChargefifo2" Or method = "FIFO.GetCostChargefifo3", "dbo.GetMojodyMoneyAwalDore", method) & "(id,ROUND(CASE WHEN DK = 1 THEN CAST(JozCount AS decimal)  ELSE KolCount END,2),CASE WHEN DK = 1 THEN 'JOZ' ELSE 'KOL' END,''," & IIf(ChkAzDate.Checked = True, "@D1", "''") & "," & If(ChkDiscount.Checked = False, "'False'", "'True'") & IIf(RdoMozon.Checked = False, ",0", "") & IIf(RdoVizheh.Checked = True, ",batch", "") & "" & IIf(ChkCharge.Checked = True, ",1", ",0") & IIf(RdoFifo.Checked = True Or RdoFifoWMA.Checked = True, ",0", "") & If(method = "dbo.GetCostChargefifo2" Or method = "FIFO.GetCostChargefifo3" Or RdoVizheh.Checked = True, ",idanbar", "") & "),0) END,(SELECT ISNULL(SUM(Mon),0) FROM Define_PrimaryKala WHERE IdKala =Allinfo2.Id and Idanbar=AllKalaAnbar.Idanbar  " & IIf(RdoVizheh.Checked = True, " And Batch=allInfo2.batch " & IIf(ExpState = 1, "  AND (case when ShamsiExp is null then '' else ShamsiExp end) = allInfo2.ShamsiExp  AND (case when MiladiExp is null then '' else MiladiExp end) = allInfo2.MiladiExp ", ""), "") & "" & wherefrom & ") As EndKala2 " &
                  "FROM (SELECT Id,idanbar" & IIf(RdoVizheh.Checked = True, " ,Batch " & IIf(ExpState = 1, " ,(case when ShamsiExp is null then '' else ShamsiExp end) as ShamsiExp,(case when MiladiExp is null then '' else MiladiExp end) as MiladiExp ", ""), "") & ",(SELECT ISNULL(SUM(AllKolCount.KolCount),0) FROM (" &
                  "SELECT ISNULL(SUM(Count_Kol),0) AS KolCount FROM Define_PrimaryKala WHERE IdKala =AllKalaAnbar2.Id and Idanbar=AllKalaAnbar2.Idanbar " & IIf(RdoVizheh.Checked = True, "  AND Batch=AllKalaAnbar2.batch " & IIf(ExpState = 1, "  AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar2.ShamsiExp  AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar2.MiladiExp ", ""), "") & "AND(d_date <@d1) UNION ALL SELECT ISNULL(SUM(KalaFactorBuy.KolCount),0) AS KolCount FROM KalaFactorBuy INNER JOIN ListFactorBuy ON KalaFactorBuy.IdFactor=ListFactorBuy.IdFactor WHERE (KalaFactorBuy.Activ =1 and ListFactorBuy.Activ =1 and ListFactorBuy.Stat =0) And IdKala =AllKalaAnbar2.Id and Idanbar=AllKalaAnbar2.Idanbar  " & IIf(RdoVizheh.Checked = True, "  AND Batch=AllKalaAnbar2.batch " & IIf(ExpState = 1, "  AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar2.ShamsiExp  AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar2.MiladiExp", ""), "") & " AND(d_date <@D1 ) UNION ALL SELECT ISNULL(SUM(KalaFactorBackSell.KolCount),0) AS KolCount FROM KalaFactorBackSell INNER JOIN ListFactorBackSell ON KalaFactorBackSell.IdFactor=ListFactorBackSell.IdFactor WHERE (KalaFactorBackSell.Activ =1 and ListFactorBackSell.Activ =1) And IdKala =AllKalaAnbar2.Id and Idanbar=AllKalaAnbar2.Idanbar  " & IIf(RdoVizheh.Checked = True, "  AND Batch=AllKalaAnbar2.batch " & IIf(ExpState = 1, "  AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar2.ShamsiExp  AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar2.MiladiExp", ""), "") & " AND(d_date <@D1 ) UNION ALL SELECT ISNULL(SUM(KalaFactorSell.KolCount) * (-1),0) AS KolCount FROM KalaFactorSell INNER JOIN ListFactorSell ON KalaFactorSell.IdFactor=ListFactorSell.IdFactor WHERE (KalaFactorSell.Activ =1 and ListFactorSell.Activ =1 and ListFactorSell.Stat =3) And IdKala =AllKalaAnbar2.Id and Idanbar=AllKalaAnbar2.Idanbar " & IIf(RdoVizheh.Checked = True, "  AND Batch=AllKalaAnbar2.batch " & IIf(ExpState = 1, "  AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar2.ShamsiExp  AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar2.MiladiExp", ""), "") & " AND(d_date <@D1 )" &
                  " UNION ALL " &
                  "SELECT ISNULL(SUM(KalaFactorBackBuy.KolCount) * (-1),0) AS KolCount FROM KalaFactorBackBuy INNER JOIN listFactorBackBuy ON KalaFactorBackBuy.IdFactor=ListFactorBackBuy.IdFactor WHERE (KalaFactorBackBuy.Activ =1 and listFactorBackBuy.Activ =1) And IdKala =AllKalaAnbar2.Id and Idanbar=AllKalaAnbar2.Idanbar  " & IIf(RdoVizheh.Checked = True, "  AND Batch=AllKalaAnbar2.batch " & IIf(ExpState = 1, "  AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar2.ShamsiExp  AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar2.MiladiExp", ""), "") & " AND(d_date <@D1 )" &
                  " UNION ALL " &
                  "SELECT ISNULL(SUM(KalaFactorDamage.KolCount) * (-1),0) AS KolCount " &
                  "FROM KalaFactorDamage " &
                  "INNER JOIN listFactorDamage ON KalaFactorDamage.IdFactor=ListFactorDamage.IdFactor " &
                  "WHERE (KalaFactorDamage.Activ =1 and ListFactorDamage.Activ =1) And IdKala =AllKalaAnbar2.Id and Idanbar=AllKalaAnbar2.Idanbar  " & IIf(RdoVizheh.Checked = True, "  AND Batch=AllKalaAnbar2.batch " & IIf(ExpState = 1, "  AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar2.ShamsiExp  AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar2.MiladiExp", ""), "") & " AND(d_date <@D1 )" &
                  " UNION ALL " &
                  "SELECT ISNULL(SUM(Kol) * ( 1), 0) AS KolCount FROM Tranlate_Anbar WHERE IdKala = AllKalaAnbar.id AND IdTwoAnbar=AllKalaAnbar.Idanbar " & If(RdoVizheh.Checked = True, " AND Batch = AllKalaAnbar.Batch " & IIf(ExpState = 1, "  AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar.ShamsiExp  AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar.MiladiExp", ""), "") & " AND(d_date <@D1 ) UNION ALL SELECT ISNULL(SUM(Kol) * ( -1), 0) AS KolCount FROM Tranlate_Anbar WHERE IdKala = AllKalaAnbar.id AND IdOneAnbar =allKalaAnbar.Idanbar " & If(RdoVizheh.Checked = True, " AND Batch = allKalaAnbar.Batch " & IIf(ExpState = 1, "  AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar.ShamsiExp  AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar.MiladiExp", ""), "") & " AND(d_date <@D1 ) " &
                  ") AS AllKolCount) As KolCount" &
                  ",(SELECT ISNULL(SUM(AllJozCount.JozCount),0) FROM (SELECT ISNULL(SUM(Count_joz),0) AS JozCount FROM Define_PrimaryKala WHERE IdKala =AllKalaAnbar2.Id and Idanbar=AllKalaAnbar2.Idanbar  " & IIf(RdoVizheh.Checked = True, "  AND Batch=AllKalaAnbar2.batch " & IIf(ExpState = 1, " AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar2.ShamsiExp AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar2.MiladiExp", ""), "") & " AND(d_date <@D1 ) UNION ALL SELECT ISNULL(SUM(KalaFactorBuy.JozCount),0) AS JozCount FROM KalaFactorBuy INNER JOIN ListFactorBuy ON KalaFactorBuy.IdFactor=ListFactorBuy.IdFactor WHERE (KalaFactorBuy.Activ =1 and ListFactorBuy.Activ =1 and ListFactorBuy.Stat =0) And IdKala =AllKalaAnbar2.Id and Idanbar=AllKalaAnbar2.Idanbar  " & IIf(RdoVizheh.Checked = True, "  AND Batch=AllKalaAnbar2.batch " & IIf(ExpState = 1, "  AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar2.ShamsiExp AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar2.MiladiExp", ""), "") & " AND(d_date <@D1 ) UNION ALL SELECT ISNULL(SUM(KalaFactorBackSell.JozCount),0) AS JozCount FROM KalaFactorBackSell INNER JOIN ListFactorBackSell ON KalaFactorBackSell.IdFactor=ListFactorBackSell.IdFactor WHERE (KalaFactorBackSell.Activ =1 and ListFactorBackSell.Activ =1) And IdKala =AllKalaAnbar2.Id and Idanbar=AllKalaAnbar2.Idanbar  " & IIf(RdoVizheh.Checked = True, "  AND Batch=AllKalaAnbar2.batch " & IIf(ExpState = 1, "  AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar2.ShamsiExp AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar2.MiladiExp", ""), "") & " AND(d_date <@D1 ) UNION ALL SELECT ISNULL(SUM(KalaFactorSell.JozCount) * (-1),0) AS JozCount FROM KalaFactorSell INNER JOIN ListFactorSell ON KalaFactorSell.IdFactor=ListFactorSell.IdFactor WHERE (KalaFactorSell.Activ =1 and ListFactorSell.Activ =1 and ListFactorSell.Stat =3) And IdKala =AllKalaAnbar2.Id and Idanbar=AllKalaAnbar2.Idanbar  " & IIf(RdoVizheh.Checked = True, "  AND Batch=AllKalaAnbar2.batch " & IIf(ExpState = 1, "  AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar2.ShamsiExp AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar2.MiladiExp", ""), "") & " AND(d_date <@D1 )" &
                  " UNION ALL " &
                  "SELECT ISNULL(SUM(KalaFactorBackBuy.JozCount) * (-1),0) AS JozCount FROM KalaFactorBackBuy INNER JOIN listFactorBackBuy ON KalaFactorBackBuy.IdFactor=ListFactorBackBuy.IdFactor WHERE (KalaFactorBackBuy.Activ =1 and listFactorBackBuy.Activ =1) And IdKala =AllKalaAnbar2.Id and Idanbar=AllKalaAnbar2.Idanbar  " & IIf(RdoVizheh.Checked = True, "  AND Batch=AllKalaAnbar2.batch " & IIf(ExpState = 1, "  AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar2.ShamsiExp AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar2.MiladiExp", ""), "") & " AND (d_date <@D1 )" &
                  " UNION ALL " &
                  "SELECT ISNULL(SUM(KalaFactorDamage.JozCount) * (-1),0) AS JozCount " &
                  "FROM KalaFactorDamage " &
                  "INNER JOIN listFactorDamage ON KalaFactorDamage.IdFactor=ListFactorDamage.IdFactor " &
                  "WHERE (KalaFactorDamage.Activ =1 and ListFactorDamage.Activ =1) And IdKala =AllKalaAnbar2.Id and Idanbar=AllKalaAnbar2.Idanbar  " & IIf(RdoVizheh.Checked = True, "  AND Batch=AllKalaAnbar2.batch " & IIf(ExpState = 1, "  AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar2.ShamsiExp AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar2.MiladiExp", ""), "") & " AND(d_date <@D1 )" &
                  " UNION ALL " &
                  "SELECT ISNULL(SUM(Joz) * ( 1), 0) AS JozCount FROM Tranlate_Anbar WHERE IdKala = AllKalaAnbar.id AND IdTwoAnbar=AllKalaAnbar.Idanbar " & If(RdoVizheh.Checked = True, " AND Batch = AllKalaAnbar.Batch " & IIf(ExpState = 1, "  AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar.ShamsiExp  AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar.MiladiExp", ""), "") & " AND(d_date <@D1 ) UNION ALL SELECT ISNULL(SUM(Joz) * ( -1), 0) AS JozCount FROM Tranlate_Anbar WHERE IdKala = AllKalaAnbar.id AND IdOneAnbar =allKalaAnbar.Idanbar " & If(RdoVizheh.Checked = True, " AND Batch = AllKalaAnbar.Batch " & IIf(ExpState = 1, " AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar.ShamsiExp  AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar.MiladiExp", ""), "") & " AND(d_date <@D1 )) AS AllJozCount) AS JozCount" &
                  " FROM (SELECT AllKala.* " &
                  ",Define_Anbar.nam AS NamAnbar " &
                  ",Define_Anbar.ID AS Idanbar" & IIf(RdoVizheh.Checked = True, " ,Batch " & IIf(ExpState = 1, " ,(case when ShamsiExp is null then '' else ShamsiExp end) as ShamsiExp,(case when MiladiExp is null then '' else MiladiExp end) as MiladiExp ", ""), "") &
                  "  FROM ( SELECT DISTINCT * FROM ( " &
                  "SELECT Define_Kala.Ex_date " &
                  ",Define_Kala.Id " &
                  ",Define_Kala.DK " &
                  ",Define_Kala.Nam " &
                  ",Define_Kala.IdCodeOne " &
                  ",Define_Kala.IdCodeTwo " &
                  ",Define_Kala.Activ FROM Define_Kala INNER JOIN KalaFactorBuy ON KalaFactorBuy.IdKala = Define_Kala.Id " &
                  "UNION ALL " &
                  "SELECT Define_Kala.Ex_date " &
                  ",Define_Kala.Id " &
                  ",Define_Kala.DK " &
                  ",Define_Kala.Nam " &
                  ",Define_Kala.IdCodeOne " &
                  ",Define_Kala.IdCodeTwo " &
                  ",Define_Kala.Activ FROM Define_Kala INNER JOIN Define_PrimaryKala ON Define_PrimaryKala.IdKala = Define_Kala.Id " & extraTransAztoCyvovoNoBatch &
                  ") AS LIST ) AS AllKala ," & "Define_Anbar ) AS AllKalaAnbar2) As Allinfo2) As Allinfo3 WHERE Id=AllKalaAnbar.id and AllKalaAnbar.idanbar=idanbar " & IIf(RdoVizheh.Checked = True, " AND Batch=AllKalaAnbar.Batch " & IIf(ExpState = 1, " AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar.ShamsiExp AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar.MiladiExp ", ""), "") & ") As OneKala" &
                  ",(SELECT ISNULL(SUM(Mon" & If(ChkDiscount.Checked = False, ")", "- DarsadMon)") & ",0) FROM (" &
                  "SELECT KalaFactorBuy.IdFactor AS Id,KalaFactorBuy.JozCount,KalaFactorBuy.KolCount,KalaFactorBuy.Mon " & IIf(ChkCharge.Checked = True, "+ (CAST(KalaFactorBuy.Mon AS FLOAT) * (" & IIf(ChkCharge.Checked = True, " SELECT ISNULL(SUM(Mon),0) " &
                  "FROM ListFactorCharge INNER JOIN KalaFactorCharge ON ListFactorCharge.Id=KalaFactorCharge.IdSanad " &
                  "WHERE ListFactorCharge.IdFactor=ListFactorBuy.IdFactor " &
                  "AND ListFactorCharge.Activ =1 " & "and idfactor in ( select IdFactor from ListFactorBuy " & where & ")", "0") & ")) / ((SELECT ISNULL(SUM(Mon),0) FROM KalaFactorBuy WHERE KalaFactorBuy.IdFactor=ListFactorBuy.IdFactor AND KalaFactorBuy.Activ =1 " & wherefrom & "))", "") & " AS Mon,KalaFactorBuy.DarsadMon,ListFactorBuy.d_date " &
                  "FROM KalaFactorBuy " &
                  "INNER JOIN ListFactorBuy ON KalaFactorBuy.IdFactor=ListFactorBuy.IdFactor " &
                  "WHERE (Stat =0 AND ListFactorBuy.Activ =1 AND IdKala =AllKalaAnbar.id and AllKalaAnbar.idanbar=idanbar " & IIf(RdoVizheh.Checked = True, " AND Batch=AllKalaAnbar.Batch " & IIf(ExpState = 1, " AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar.ShamsiExp AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar.MiladiExp ", ""), "") & wherefrom &
                  ")) as d) As Kharid" &
                  ",(SELECT ISNULL(SUM(Mon" & If(ChkDiscount.Checked = False, ")", "- DarsadMon)") & ",0) FROM KalaFactorSell INNER JOIN ListFactorSell ON KalaFactorSell.IdFactor=ListFactorSell.IdFactor WHERE KalaFactorSell.IdKala =AllKalaAnbar.id and AllKalaAnbar.idanbar=idanbar " & IIf(RdoVizheh.Checked = True, " And KalaFactorSell.Batch=AllKalaAnbar.Batch " & IIf(ExpState = 1, "  AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar.ShamsiExp  AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar.MiladiExp ", ""), "") & "AND ListFactorSell.Stat =3 and ListFactorSell.Activ =1 " & wherefrom & ") As Frosh" &
                  ",(SELECT ISNULL(SUM(Mon),0) FROM KalaFactorDamage INNER JOIN ListFactorDamage ON KalaFactorDamage.IdFactor=ListFactorDamage.IdFactor WHERE KalaFactorDamage.IdKala =AllKalaAnbar.id and AllKalaAnbar.idanbar=idanbar " & IIf(RdoVizheh.Checked = True, " AND KalaFactorDamage.Batch=AllKalaAnbar.Batch " & IIf(ExpState = 1, "  AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar.ShamsiExp  AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar.MiladiExp ", ""), "") & "and ListFactorDamage.Activ =1 " & wherefrom & ") As Damage" &
                  ",(SELECT ISNULL(SUM(Mon" & If(ChkDiscount.Checked = False, ")", "- DarsadMon)") & ",0) FROM KalaFactorBackSell INNER JOIN ListFactorBackSell ON KalaFactorBackSell.IdFactor=ListFactorBackSell.IdFactor WHERE KalaFactorBackSell.IdKala =AllKalaAnbar.id and AllKalaAnbar.idanbar=idanbar " & IIf(RdoVizheh.Checked = True, " And KalaFactorBackSell.Batch=AllKalaAnbar.Batch " & IIf(ExpState = 1, "  AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar.ShamsiExp  AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar.MiladiExp ", ""), "") & "AND ListFactorBackSell.Stat =4 and ListFactorBackSell.Activ =1 " & wherefrom & ") As BackFrosh" &
                  ",(SELECT ISNULL(SUM(Mon" & If(ChkDiscount.Checked = False, ")", "- DarsadMon)") & ",0) FROM KalaFactorBackBuy INNER JOIN ListFactorBackBuy ON KalaFactorBackBuy.IdFactor=ListFactorBackBuy.IdFactor WHERE KalaFactorBackBuy.IdKala =AllKalaAnbar.id and AllKalaAnbar.idanbar=idanbar " & IIf(RdoVizheh.Checked = True, " And KalaFactorBackBuy.Batch=AllKalaAnbar.Batch " & IIf(ExpState = 1, "  AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar.ShamsiExp  AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar.MiladiExp ", ""), "") & " And ListFactorBackBuy.Activ =1 " & wherefrom & ") As BackKharid" &
                  ",(SELECT ISNULL(SUM(AllKolCount.KolCount),0) FROM (" &
                  "SELECT ISNULL(SUM(Count_Kol),0) AS KolCount FROM Define_PrimaryKala WHERE IdKala =AllKalaAnbar.id and AllKalaAnbar.idanbar=idanbar " & IIf(RdoVizheh.Checked = True, " And Batch=AllKalaAnbar.Batch " & IIf(ExpState = 1, "  AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar.ShamsiExp  AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar.MiladiExp ", ""), "") & IIf(ChkTaDate.Checked = True, "AND (d_date <=@D2)", "") &
                  " UNION ALL " &
                  "SELECT ISNULL(SUM(KalaFactorBuy.KolCount),0) AS KolCount " &
                  "FROM KalaFactorBuy " &
                  "INNER JOIN ListFactorBuy ON KalaFactorBuy.IdFactor=ListFactorBuy.IdFactor " &
                  "WHERE (KalaFactorBuy.Activ =1 and ListFactorBuy.Activ =1 and ListFactorBuy.Stat =0) And IdKala =AllKalaAnbar.id and AllKalaAnbar.idanbar=idanbar " & IIf(RdoVizheh.Checked = True, " And Batch=AllKalaAnbar.Batch " & IIf(ExpState = 1, "  AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar.ShamsiExp  AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar.MiladiExp ", ""), "") & IIf(ChkTaDate.Checked = True, "AND (d_date <=@D2)", "") &
                  " UNION ALL " &
                  "SELECT ISNULL(SUM(KalaFactorBackSell.KolCount),0) AS KolCount " &
                  "FROM KalaFactorBackSell " &
                  "INNER JOIN ListFactorBackSell ON KalaFactorBackSell.IdFactor=ListFactorBackSell.IdFactor " &
                  "WHERE (KalaFactorBackSell.Activ =1 and ListFactorBackSell.Activ =1) And IdKala =AllKalaAnbar.id and AllKalaAnbar.idanbar=idanbar " & IIf(RdoVizheh.Checked = True, " And  Batch=AllKalaAnbar.Batch " & IIf(ExpState = 1, "  AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar.ShamsiExp  AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar.MiladiExp ", ""), "") & IIf(ChkTaDate.Checked = True, "AND (d_date <=@D2)", "") &
                  " UNION ALL " &
                  "SELECT ISNULL(SUM(KalaFactorSell.KolCount) * (-1),0) AS KolCount " &
                  "FROM KalaFactorSell " &
                  "INNER JOIN ListFactorSell ON KalaFactorSell.IdFactor=ListFactorSell.IdFactor " &
                  "WHERE (KalaFactorSell.Activ =1 and ListFactorSell.Activ =1 and ListFactorSell.Stat =3) And IdKala =AllKalaAnbar.id and AllKalaAnbar.idanbar=idanbar " & IIf(RdoVizheh.Checked = True, " And Batch=AllKalaAnbar.Batch " & IIf(ExpState = 1, "  AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar.ShamsiExp  AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar.MiladiExp ", ""), "") & IIf(ChkTaDate.Checked = True, "AND (d_date <=@D2)", "") &
                  " UNION ALL " &
                  "SELECT ISNULL(SUM(KalaFactorBackBuy.KolCount) * (-1),0) AS KolCount " &
                  "FROM KalaFactorBackBuy " &
                  "INNER JOIN listFactorBackBuy ON KalaFactorBackBuy.IdFactor=ListFactorBackBuy.IdFactor " &
                  "WHERE (KalaFactorBackBuy.Activ =1 and listFactorBackBuy.Activ =1) And IdKala =AllKalaAnbar.id and AllKalaAnbar.idanbar=idanbar " & IIf(RdoVizheh.Checked = True, " AND Batch=AllKalaAnbar.Batch " & IIf(ExpState = 1, "  AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar.ShamsiExp  AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar.MiladiExp ", ""), "") & IIf(ChkTaDate.Checked = True, "AND (d_date <=@D2)", "") &
                  " UNION ALL " &
                  "SELECT ISNULL(SUM(KalaFactorDamage.KolCount) * (-1),0) AS KolCount " &
                  "FROM KalaFactorDamage " &
                  "INNER JOIN listFactorDamage ON KalaFactorDamage.IdFactor=ListFactorDamage.IdFactor " &
                  "WHERE (KalaFactorDamage.Activ =1 and ListFactorDamage.Activ =1) And IdKala =AllKalaAnbar.id and AllKalaAnbar.idanbar=idanbar " & IIf(RdoVizheh.Checked = True, " AND Batch=AllKalaAnbar.Batch " & IIf(ExpState = 1, "  AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar.ShamsiExp  AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar.MiladiExp ", ""), "") & IIf(ChkTaDate.Checked = True, "AND (d_date <=@D2)", "") &
                  " UNION ALL " &
                  "SELECT ISNULL(SUM(Kol) * ( 1), 0) AS KolCount FROM Tranlate_Anbar WHERE IdKala = AllKalaAnbar.id AND IdTwoAnbar=AllKalaAnbar.Idanbar " & If(RdoVizheh.Checked = True, " AND Batch = AllKalaAnbar.Batch " & IIf(ExpState = 1, "  AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar.ShamsiExp  AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar.MiladiExp ", ""), "") & IIf(ChkTaDate.Checked = True, " AND(d_date <=@D2 )", "") &
                  " UNION ALL " &
                  "SELECT ISNULL(SUM(Kol) * ( -1), 0) AS KolCount FROM Tranlate_Anbar WHERE IdKala = AllKalaAnbar.id AND IdOneAnbar =allKalaAnbar.Idanbar " & If(RdoVizheh.Checked = True, " AND Batch = AllKalaAnbar.Batch " & IIf(ExpState = 1, "  AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar.ShamsiExp  AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar.MiladiExp ", ""), "") & IIf(ChkTaDate.Checked = True, " AND(d_date <=@D2 ) ", "") &
                  ") AS AllKolCount) As KolCount" &
                  ",(SELECT ISNULL(SUM(AllJozCount.JozCount),0) FROM (SELECT ISNULL(SUM(Count_joz),0) AS JozCount FROM Define_PrimaryKala WHERE IdKala =AllKalaAnbar.id and AllKalaAnbar.idanbar=idanbar " & IIf(RdoVizheh.Checked = True, " AND Batch=AllKalaAnbar.Batch " & IIf(ExpState = 1, "  AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar.ShamsiExp  AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar.MiladiExp ", ""), "") & IIf(ChkTaDate.Checked = True, "AND (d_date <=@d2)", "") &
                  " UNION ALL " &
                  "SELECT ISNULL(SUM(KalaFactorBuy.JozCount),0) AS JozCount " &
                  "FROM KalaFactorBuy " &
                  "INNER JOIN ListFactorBuy ON KalaFactorBuy.IdFactor=ListFactorBuy.IdFactor " &
                  "WHERE (KalaFactorBuy.Activ =1 and ListFactorBuy.Activ =1 and ListFactorBuy.Stat =0) And IdKala =AllKalaAnbar.id and AllKalaAnbar.idanbar=idanbar " & IIf(RdoVizheh.Checked = True, " AND Batch=AllKalaAnbar.Batch " & IIf(ExpState = 1, "  AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar.ShamsiExp  AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar.MiladiExp ", ""), "") & IIf(ChkTaDate.Checked = True, "AND (d_date <=@D2)", "") &
                  " UNION ALL " &
                  "SELECT ISNULL(SUM(KalaFactorBackSell.JozCount),0) AS JozCount " &
                  "FROM KalaFactorBackSell " &
                  "INNER JOIN ListFactorBackSell ON KalaFactorBackSell.IdFactor=ListFactorBackSell.IdFactor " &
                  "WHERE (KalaFactorBackSell.Activ =1 and ListFactorBackSell.Activ =1) And IdKala =AllKalaAnbar.id and AllKalaAnbar.idanbar=idanbar " & IIf(RdoVizheh.Checked = True, " And Batch=AllKalaAnbar.Batch " & IIf(ExpState = 1, "  AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar.ShamsiExp  AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar.MiladiExp ", ""), "") & IIf(ChkTaDate.Checked = True, "AND (d_date <=@d2)", "") &
                  " UNION ALL " &
                  "SELECT ISNULL(SUM(KalaFactorSell.JozCount) * (-1),0) AS JozCount " &
                  "FROM KalaFactorSell " &
                  "INNER JOIN ListFactorSell ON KalaFactorSell.IdFactor=ListFactorSell.IdFactor " &
                  "WHERE (KalaFactorSell.Activ =1 and ListFactorSell.Activ =1 and ListFactorSell.Stat =3) And IdKala =AllKalaAnbar.id and AllKalaAnbar.idanbar=idanbar " & IIf(RdoVizheh.Checked = True, " And Batch=AllKalaAnbar.Batch " & IIf(ExpState = 1, "  AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar.ShamsiExp  AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar.MiladiExp ", ""), "") & IIf(ChkTaDate.Checked = True, "AND (d_date <=@d2)", "") &
                  " UNION ALL " &
                  "SELECT ISNULL(SUM(KalaFactorBackBuy.JozCount) * (-1),0) AS JozCount " &
                  "FROM KalaFactorBackBuy " &
                  "INNER JOIN listFactorBackBuy ON KalaFactorBackBuy.IdFactor=ListFactorBackBuy.IdFactor " &
                  "WHERE (KalaFactorBackBuy.Activ =1 and listFactorBackBuy.Activ =1) And IdKala =AllKalaAnbar.id and AllKalaAnbar.idanbar=idanbar " & IIf(RdoVizheh.Checked = True, " AND Batch=AllKalaAnbar.Batch " & IIf(ExpState = 1, "  AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar.ShamsiExp  AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar.MiladiExp ", ""), "") & IIf(ChkTaDate.Checked = True, "AND (d_date <=@D2)", "") &
                  " UNION ALL " &
                  "SELECT ISNULL(SUM(KalaFactorDamage.JozCount) * (-1),0) AS JozCount " &
                  "FROM KalaFactorDamage " &
                  "INNER JOIN listFactorDamage ON KalaFactorDamage.IdFactor=ListFactorDamage.IdFactor " &
                  "WHERE (KalaFactorDamage.Activ =1 and ListFactorDamage.Activ =1) And IdKala =AllKalaAnbar.id and AllKalaAnbar.idanbar=idanbar " & IIf(RdoVizheh.Checked = True, " AND Batch=AllKalaAnbar.Batch " & IIf(ExpState = 1, "  AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar.ShamsiExp  AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar.MiladiExp ", ""), "") & IIf(ChkTaDate.Checked = True, "AND (d_date <=@D2)", "") &
                  " UNION ALL " &
                  "SELECT ISNULL(SUM(Joz) * ( 1), 0) AS JozCount FROM Tranlate_Anbar WHERE IdKala = AllKalaAnbar.id AND IdTwoAnbar=AllKalaAnbar.Idanbar " & If(RdoVizheh.Checked = True, " AND Batch = AllKalaAnbar.Batch " & IIf(ExpState = 1, "  AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar.ShamsiExp  AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar.MiladiExp ", ""), "") & IIf(ChkTaDate.Checked = True, " AND(d_date <=@D2 )", "") &
                  " UNION ALL " &
                  "SELECT ISNULL(SUM(Joz) * ( -1), 0) AS JozCount FROM Tranlate_Anbar WHERE IdKala = AllKalaAnbar.id AND IdOneAnbar =allKalaAnbar.Idanbar " & If(RdoVizheh.Checked = True, " AND Batch = AllKalaAnbar.Batch " & IIf(ExpState = 1, "  AND (case when ShamsiExp is null then '' else ShamsiExp end) = AllKalaAnbar.ShamsiExp  AND (case when MiladiExp is null then '' else MiladiExp end) = AllKalaAnbar.MiladiExp ", ""), "") & IIf(ChkTaDate.Checked = True, " AND(d_date <=@D2 )", "") &
                  ") AS AllJozCount) AS JozCount" &
                  " FROM (SELECT AllKala.* ," &
                  "Define_Anbar.nam AS NamAnbar ,Define_Anbar.ID AS Idanbar FROM ( SELECT DISTINCT * FROM ( " &
                  "SELECT Define_Kala.Ex_date " &
                  ",Define_Kala.Id " &
                  ",Define_Kala.DK " &
                  ",Define_Kala.Nam " &
                  ",Define_Kala.IdCodeOne " &
                  ",Define_Kala.IdCodeTwo " &
                  ",Define_Kala.Activ " & IIf(RdoVizheh.Checked = True, ", Batch " & IIf(ExpState = 1, " ,(case when ShamsiExp is null then '' else ShamsiExp end) as ShamsiExp,(case when MiladiExp is null then '' else MiladiExp end) as MiladiExp ", ""), "") &
                  " FROM Define_Kala " &
                  "INNER JOIN KalaFactorBuy ON KalaFactorBuy.IdKala = Define_Kala.Id " & IIf(RdoVizheh.Checked = True, " UNION ALL " & "SELECT Define_Kala.Ex_date " &
                  ",Define_Kala.Id " &
                  ",Define_Kala.DK " &
                  ",Define_Kala.Nam " &
                  ",Define_Kala.IdCodeOne " &
                  ",Define_Kala.IdCodeTwo " &
                  ",Define_Kala.Activ ,Batch  " & IIf(ExpState = 1, ",ShamsiExp ,MiladiExp  ", "") &
                  " FROM Define_Kala INNER JOIN KalaFactorBackSell ON KalaFactorBackSell.IdKala = Define_Kala.Id WHERE KalaFactorBackSell.IdKala NOT IN ( SELECT IdKala FROM Define_PrimaryKala UNION ALL SELECT IdKala FROM KalaFactorBuy ) ", "") &
                  " UNION ALL " &
                  "SELECT Define_Kala.Ex_date " &
                  ",Define_Kala.Id " &
                  ",Define_Kala.DK " &
                  ",Define_Kala.Nam " &
                  ",Define_Kala.IdCodeOne " &
                  ",Define_Kala.IdCodeTwo " &
                  ",Define_Kala.Activ " & IIf(RdoVizheh.Checked = True, ", Batch " & IIf(ExpState = 1, " ,(case when ShamsiExp is null then '' else ShamsiExp end) as ShamsiExp,(case when MiladiExp is null then '' else MiladiExp end) as MiladiExp ", ""), "") &
                  " FROM Define_Kala INNER JOIN Define_PrimaryKala ON Define_PrimaryKala.IdKala = Define_Kala.Id " & "UNION ALL " &
                  "SELECT Define_Kala.Ex_date " &
                  ",Define_Kala.Id " &
                  ",Define_Kala.DK " &
                  ",Define_Kala.Nam " &
                  ",Define_Kala.IdCodeOne " &
                  ",Define_Kala.IdCodeTwo " &
                  ",Define_Kala.Activ " & IIf(RdoVizheh.Checked = True, ", Batch " & IIf(ExpState = 1, " ,(case when ShamsiExp is null then '' else ShamsiExp end) as ShamsiExp,(case when MiladiExp is null then '' else MiladiExp end) as MiladiExp  ", ""), "") & " FROM kalafactorbacksell  inner join define_kala on define_kala.id=kalafactorbacksell.idkala  " & extraTransAztoCyvovo & ") AS LIST ) AS AllKala " &
                  ",Define_Anbar ) AS AllKalaAnbar) As Allinfo) As Sod"
        End If

        ' The trace call comes before the query, so it is made even when the query then fails.
        PublicFunction.TraceUser(Id_User, GetDate(0), Date.Now.ToLongTimeString, "سود و زیان خالص", "سود و زیان", "", "")
        ' str is never empty here. With ChkTime off the first shape always applies, and with
        ' ChkTime on the checks above leave only the three bound combinations that the branches
        ' cover. The dates travel inside str as the literals assigned to @D1 and @D2, so the call
        ' needs nothing beyond the text.
        Sod(str)
        ' Sod, Calculate and GetSarmayeh run strictly in this order. An exception in any one of
        ' them skips the calls after it.
        Calculate()
        GetSarmayeh()
        ' Reached only when Sod, Calculate and GetSarmayeh all return normally.
        Enabled = True
    End Sub
End Class
