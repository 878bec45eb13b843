Imports System.Data.SqlClient

Partial Public Class FrmSelectMoeinForAutoDocument
    Inherits Form

    ''' <summary>
    ''' Builds, in StrSelectFactor, the SQL for the voucher lines of one invoice. idFactor picks the
    ''' invoice, and the form-level StateSanad picks the tables, the account codes and which side
    ''' each amount lands on. Each code comes from GetDefaultRefrence(StateSanad, slot), and a
    ''' literal fallback is used when that call returns 0. For states other than 6, the invoice
    ''' totals are read first. Sale and sale return also price their goods through the cost
    ''' functions before the string is built. StateSanad must be set before the call; a value
    ''' outside 0 to 8 matches no branch and leaves both table names empty.
    ''' </summary>
    Private Sub Factor(ByVal idFactor As Integer)
        ' States 2, 5 and 7 set only a title. Fie_Factor and Fie_Kala stay empty for them, and
        ' the queries below splice those names in as table names.
        Dim title As String = "", Fie_Factor As String = "", Fie_Kala As String = ""
        ' Only the state 6 branch assigns this and DamageKalaRefrence, from slots 1 and 0, and
        ' only the damage query reads them. In every other state both stay 0.
        Dim DamageCostRefrence As Long = 0
        Dim DamageKalaRefrence As Long = 0
        ' Every branch that assigns this sets it to 0, and no slot is read for it. The Sum_Mon
        ' line of the voucher query therefore looks up refrence 0. If Define_Coding has such a
        ' row, that row carries refrence 0 and is removed by the final refrence > 0 filter, so
        ' Sum_Mon never reaches the voucher through this code.
        Dim DebtorRefrence As Long = 0
        ' Read from slot 3, with a fallback that depends on the state: 603003 for 0 and 1, 602002
        ' for 3 and 8, and 602001 for 4. States 2, 5 and 7 leave it at 0, so their volume-discount
        ' line is removed by the refrence > 0 filter.
        Dim CreditorRefrence As Long = 0
        ' Read from slot 4, with 301004 as the fallback for states 0, 1, 3 and 4. States 7 and 8
        ' set it to 0 outright, and 2, 5 and 6 never touch it. For all of those, the added-value
        ' line is removed by the refrence > 0 filter.
        Dim CostRefrence As Long = 0
        ' The starting value survives only for states 2, 5, 6 and 7, whose branches do not read
        ' slot 5. In the voucher query the line for this code carries MonAdd. Its MoeinName is
        ' looked up a second time: it is the name of the Define_Coding row whose refrence equals
        ' idgroup + idkol + Idmoein of this code's row. The code's own name goes to TafsilName.
        Dim DiscountRefrence As Long = 6030050001
        ' Follows the same pattern as DiscountRefrence but reads slot 6. The starting value
        ' survives for states 2, 5, 6 and 7. The line for this code carries MonDec, and its
        ' MoeinName comes from the coding row that idgroup + idkol + Idmoein of this code's row
        ' points to.
        Dim AddFactorRefrence As Long = 8030310001
        ' Read from slot 7, with a fallback that depends on the state: 107003 for 0 and 1, 701001
        ' for 3 and 4, and 701003 for 8. Every other state keeps 0. Its line carries
        ' CreditorValue, which is the computed cost of goods for 3 and 4 and the invoice total
        ' otherwise.
        Dim DecFactorRefrence As Long = 0
        ' Gives 302001 for states 0 and 1 and 103002 for every other state. IIf evaluates both
        ' of its branches, so the inner IIf runs even when the outer test is true.
        Dim PeopleRefrence As Long = IIf(StateSanad = 3 Or StateSanad = 4, 103002, IIf(StateSanad = 0 Or StateSanad = 1, 302001, 103002))
        ' Read from slot 8, with 602003 as the fallback in each of states 0, 1, 3, 4 and 8. In the
        ' voucher query this number is written directly as the refrence of the cash-discount line.
        ' That line's amount is the discount column of the invoice header. Its group, kol, moein
        ' and tafsil come from the Define_Coding row that has this refrence.
        Dim TakhfifNaghdeRefrence As Long = 602003
        ' GetDefaultRefrence returning 0 means no code is set for that state and slot, and the
        ' literal after it is used. When the result is not 0, the call runs a second time to
        ' supply the value.
        Dim AddedValueFactorRefrence As Long = If(GetDefaultRefrence(StateSanad, 9) = 0, 107017, GetDefaultRefrence(StateSanad, 9))
        ' Shares slot 9 with AddedValueFactorRefrence, so the two are equal whenever that slot is
        ' set and differ only in their fallbacks. For example, a slot value of 0 gives 107017 and
        ' 107018, while a slot value of 500 gives 500 to both. Only the state 4 extra line reads
        ' AddedValue, and only the state 3 extra line reads AddedValueFactorRefrence.
        Dim AddedValue As Long = If(GetDefaultRefrence(StateSanad, 9) = 0, 107018, GetDefaultRefrence(StateSanad, 9))
        ' Read from slot 10, with fallback 107003, the same literal that states 0 and 1 use for
        ' DecFactorRefrence. It names the account of the second extra line for both sale and sale
        ' return, and that line carries CreditorValue.
        Dim AddedValuePeopleRefrence As Long = If(GetDefaultRefrence(StateSanad, 10) = 0, 107003, GetDefaultRefrence(StateSanad, 10))

        ' Each state sets the two table names spliced into the SQL, plus its own code
        ' defaults. The discount and addition defaults swap between states. For 0 and 4,
        ' discount falls back to 8030310001 and addition to 6030050001. For 1, 3 and 8 the two
        ' are reversed.
        If StateSanad = 0 Then
            title = "خرید"
            ' Fie_Factor names the invoice header table and Fie_Kala the item table. Every query
            ' below joins them on IdFactor and filters by the idFactor argument, so both must be
            ' set together for a state to produce rows.
            Fie_Factor = "ListFactorBuy"
            Fie_Kala = "KalaFactorBuy"
            DebtorRefrence = 0
            ' State 1 uses the same 603003 fallback. What differs between 0 and 1 is the side each
            ' amount lands on, because 1 flips together with 3 and 8.
            CreditorRefrence = If(GetDefaultRefrence(StateSanad, 3) = 0, 603003, GetDefaultRefrence(StateSanad, 3))
            CostRefrence = If(GetDefaultRefrence(StateSanad, 4) = 0, 301004, GetDefaultRefrence(StateSanad, 4))
            DiscountRefrence = If(GetDefaultRefrence(StateSanad, 5) = 0, 8030310001, GetDefaultRefrence(StateSanad, 5))
            AddFactorRefrence = If(GetDefaultRefrence(StateSanad, 6) = 0, 6030050001, GetDefaultRefrence(StateSanad, 6))
            ' Within this branch StateSanad is 0, so the literal 0 reads the same slot as the
            ' other calls.
            DecFactorRefrence = If(GetDefaultRefrence(0, 7) = 0, 107003, GetDefaultRefrence(StateSanad, 7))
            TakhfifNaghdeRefrence = If(GetDefaultRefrence(StateSanad, 8) = 0, 602003, GetDefaultRefrence(StateSanad, 8))
        ElseIf StateSanad = 1 Then
            ' State 1 reads ListFactorBackBuy and KalaFactorBackBuy. In the voucher query it flips
            ' sides together with 3 and 8, while state 0 does not. For example, with DarsadMon
            ' 50,000, state 0 posts it in MonBes on CreditorRefrence and state 1 posts it in
            ' MonBed.
            title = "برگشت از خرید"
            Fie_Factor = "ListFactorBackBuy"
            Fie_Kala = "KalaFactorBackBuy"
            DebtorRefrence = 0
            CreditorRefrence = If(GetDefaultRefrence(StateSanad, 3) = 0, 603003, GetDefaultRefrence(StateSanad, 3))
            CostRefrence = If(GetDefaultRefrence(StateSanad, 4) = 0, 301004, GetDefaultRefrence(StateSanad, 4))
            DiscountRefrence = If(GetDefaultRefrence(StateSanad, 5) = 0, 6030050001, GetDefaultRefrence(StateSanad, 5))
            AddFactorRefrence = If(GetDefaultRefrence(StateSanad, 6) = 0, 8030310001, GetDefaultRefrence(StateSanad, 6))
            ' Falls back to 107003, as in state 0. For state 1 this line carries Sum_Mon, because
            ' CreditorValue is replaced only for 3 and 4. It lands in MonBes because 1 is among
            ' the states 4, 1 and 8 that flip this line.
            DecFactorRefrence = If(GetDefaultRefrence(StateSanad, 7) = 0, 107003, GetDefaultRefrence(StateSanad, 7))
            TakhfifNaghdeRefrence = If(GetDefaultRefrence(StateSanad, 8) = 0, 602003, GetDefaultRefrence(StateSanad, 8))
        ElseIf StateSanad = 2 Then
            title = "خرید امانی"
        ElseIf StateSanad = 3 Then
            ' With no slot set, a sale maps DarsadMon to 602002, MonAddedValue to 301004, MonAdd
            ' to 6030050001, MonDec to 8030310001, and the cost of goods in CreditorValue to
            ' 701001. For example, DarsadMon 100,000 and MonAddedValue 81,000 give a MonBed line
            ' of 100,000 on 602002 and a MonBes line of 81,000 on 301004.
            title = "فروش"
            Fie_Factor = "ListFactorSell"
            Fie_Kala = "KalaFactorSell"
            DebtorRefrence = 0
            CreditorRefrence = If(GetDefaultRefrence(StateSanad, 3) = 0, 602002, GetDefaultRefrence(StateSanad, 3))
            CostRefrence = If(GetDefaultRefrence(StateSanad, 4) = 0, 301004, GetDefaultRefrence(StateSanad, 4))
            DiscountRefrence = If(GetDefaultRefrence(StateSanad, 5) = 0, 6030050001, GetDefaultRefrence(StateSanad, 5))
            AddFactorRefrence = If(GetDefaultRefrence(StateSanad, 6) = 0, 8030310001, GetDefaultRefrence(StateSanad, 6))
            ' 701001 is shared with state 4 and with the fallback for the damage credit side.
            ' State 8 uses 701003 instead.
            DecFactorRefrence = If(GetDefaultRefrence(StateSanad, 7) = 0, 701001, GetDefaultRefrence(StateSanad, 7))
            TakhfifNaghdeRefrence = If(GetDefaultRefrence(StateSanad, 8) = 0, 602003, GetDefaultRefrence(StateSanad, 8))
        ElseIf StateSanad = 4 Then
            ' Sale return differs from sale in three ways. The creditor fallback is 602001. The
            ' discount and addition fallbacks swap. The main lines stay on the unflipped sides,
            ' while the DecFactorRefrence line flips. For example, a CreditorValue of 48,000 goes
            ' to MonBes on 701001 for state 4 but to MonBed for state 3.
            title = "برگشت از فروش"
            Fie_Factor = "ListFactorBackSell"
            Fie_Kala = "KalaFactorBackSell"
            DebtorRefrence = 0
            CreditorRefrence = If(GetDefaultRefrence(StateSanad, 3) = 0, 602001, GetDefaultRefrence(StateSanad, 3))
            CostRefrence = If(GetDefaultRefrence(StateSanad, 4) = 0, 301004, GetDefaultRefrence(StateSanad, 4))
            DiscountRefrence = If(GetDefaultRefrence(StateSanad, 5) = 0, 8030310001, GetDefaultRefrence(StateSanad, 5))
            AddFactorRefrence = If(GetDefaultRefrence(StateSanad, 6) = 0, 6030050001, GetDefaultRefrence(StateSanad, 6))
            DecFactorRefrence = If(GetDefaultRefrence(StateSanad, 7) = 0, 701001, GetDefaultRefrence(StateSanad, 7))
            TakhfifNaghdeRefrence = If(GetDefaultRefrence(StateSanad, 8) = 0, 602003, GetDefaultRefrence(StateSanad, 8))
        ElseIf StateSanad = 5 Then
            title = "فروش امانی"
        ElseIf StateSanad = 6 Then
            ' Damage reads only slots 0 and 1. Every other code keeps its starting value, and the
            ' damage query uses none of them.
            title = "ضایعات"
            Fie_Factor = "ListFactorDamage"
            Fie_Kala = "KalaFactorDamage"
            ' Slot 1 feeds the credit half of the damage voucher. Its fallback 701001 equals the
            ' DecFactorRefrence fallback of states 3 and 4.
            DamageCostRefrence = If(GetDefaultRefrence(StateSanad, 1) = 0, 701001, GetDefaultRefrence(StateSanad, 1))
            ' Slot 0 feeds the debit half. With no slot set, items worth 500 in total give 500 in
            ' MonBed on 803032 and 500 in MonBes on 701001.
            DamageKalaRefrence = If(GetDefaultRefrence(StateSanad, 0) = 0, 803032, GetDefaultRefrence(StateSanad, 0))
        ElseIf StateSanad = 7 Then
            title = "پیش فاکتور"
            ' CostRefrence was already 0, so it stays 0. With both table names empty, this state
            ' sets no other code.
            CostRefrence = 0
        ElseIf StateSanad = 8 Then
            ' State 8 reads the service tables, and in the totals query it joins Define_Service on
            ' IdService instead of Define_Kala. In the voucher query it takes the same flipped
            ' sides as 3 and 1, including the flipped DecFactorRefrence line. Its CreditorValue
            ' stays equal to Sum_Mon.
            title = "خدمات"
            Fie_Factor = "ListFactorService"
            Fie_Kala = "KalaFactorService"
            DebtorRefrence = 0
            CreditorRefrence = If(GetDefaultRefrence(StateSanad, 3) = 0, 602002, GetDefaultRefrence(StateSanad, 3))
            ' State 8 has no cost code. The CostRefrence line therefore looks up refrence 0
            ' and is removed by the refrence > 0 filter.
            CostRefrence = 0
            ' For state 8 the DiscountRefrence line puts MonAdd in MonBes, because 8 flips with 3
            ' and 1. With no slot set, that line goes to code 6030050001.
            DiscountRefrence = If(GetDefaultRefrence(StateSanad, 5) = 0, 6030050001, GetDefaultRefrence(StateSanad, 5))
            AddFactorRefrence = If(GetDefaultRefrence(StateSanad, 6) = 0, 8030310001, GetDefaultRefrence(StateSanad, 6))
            ' 701003 is a fallback used only in this branch. Because CreditorValue equals Sum_Mon
            ' here, a service invoice of 400,000 puts 400,000 in MonBes on this code.
            DecFactorRefrence = If(GetDefaultRefrence(StateSanad, 7) = 0, 701003, GetDefaultRefrence(StateSanad, 7))
            TakhfifNaghdeRefrence = If(GetDefaultRefrence(StateSanad, 8) = 0, 602003, GetDefaultRefrence(StateSanad, 8))
        End If

        ' Only the non-damage branch replaces this adapter, using it for the totals query over the
        ' header and item tables. That query fills FactorSet under the table name PrimListFactor,
        ' and every total below is read from there.
        Dim dsFactor As New SqlDataAdapter
        Dim FactorSet As New DataSet
        ' Holds the voucher query for either branch. The non-damage string adds one line per
        ' cheque in chk_get_pay for this invoice, with current_type 0 for states 0 and 1 and 3
        ' otherwise. A cheque whose kind differs from current_kind is coded 103002; otherwise it
        ' uses PeopleRefrence. Group, kol and moein are cut from that code's digits, so 302001
        ' gives idgroup '3', idkol '02' and idmoein '001'. Further lines carry box, bank, person,
        ' cash, transfer, discount, added-value, addition and deduction amounts, each keyed to a
        ' floating code with refrence 0.
        Dim StrSelectFactor As String = ""

        Dim ds_ListFactor As New SqlDataAdapter
        Dim ds_MoeinList As New DataSet


        ' Damage builds two equal lines from the same item sum. The debit goes to
        ' DamageKalaRefrence and the credit to DamageCostRefrence. For example, items of 300
        ' and 200 give 500 on each side. The inner join on Define_Coding.refrence drops a line
        ' whose code has no coding row. With no item rows, both sums are NULL.
        If StateSanad = 6 Then
            ' The outer select names each line twice from Define_Coding. moeinName comes from the
            ' row with IdTafsil 0 under the line's group, kol and moein. tafsilname comes from the
            ' row with the line's own IdTafsil. StateBes is 0 on the debit half and 1 on the
            ' credit half, and Disc takes the max of the header's Disc. This branch builds only
            ' the string and reads no totals into locals.
            StrSelectFactor = "select *,moeinName=(select nam from Define_Coding where Idgroup=dd.Idgroup and idKol=dd.idKol and idmoein=dd.idmoein and IdTafsil=0),tafsilname=(select nam from Define_Coding where Idgroup=dd.Idgroup and idKol=dd.idKol and idmoein=dd.idmoein and IdTafsil=dd.IdTafsil) from(select d.*,idgroup,idKol,idmoein,idtafsil from(" &
               "select sum(Mon) as MonBed,0 as MonBes,0 as StateBes,sum(Mon) as Mon,max(" & Fie_Factor & ".Disc) as Disc,refrence=(" & DamageKalaRefrence & "),max(d_date) as d_date " &
                " from " & Fie_Factor & " inner join " & Fie_Kala & " on " & Fie_Kala & ".idfactor=" & Fie_Factor & ".IdFactor where " & Fie_Factor & ".IdFactor=" & idFactor &
                " union all select 0 as MonBed,sum(Mon) as MonBes,1 as StateBes,sum(Mon) as Mon,max(" & Fie_Factor & ".Disc) as Disc,refrence=(" & DamageCostRefrence & "),max(d_date) as d_date " &
                " from " & Fie_Factor & " inner join " & Fie_Kala & " on " & Fie_Kala & ".idfactor=" & Fie_Factor & ".IdFactor where " & Fie_Factor & ".IdFactor=" & idFactor & ") as d" &
                " inner join Define_Coding on Define_Coding.refrence=d.refrence ) as dd"
        Else
            ' Reads the invoice totals in one row. Header columns such as Cash, MonAdd,
            ' MonDec, MonHavaleh, Disc and D_Date repeat on every item row, so max takes the
            ' header value once instead of adding it per item. The added-value amount per item
            ' is (Mon − darsadmon) × darsad_AddedValue / 100. For example, (1,000,000 −
            ' 100,000) × 9 / 100 = 81,000. State 8 joins Define_Service on IdService and every
            ' other state joins Define_Kala on IdKala. Items without a matching definition row
            ' are left out of every total. discountCash is selected only for states 3 and 4.
            dsFactor = New SqlDataAdapter("select isnull(sum(mon),0) as Mon," _
            & IIf(StateSanad = 3 Or StateSanad = 4, " ( SELECT discount FROM " & Fie_Factor & " WHERE idfactor = " & idFactor & " ) AS discountCash,", "") _
                & "isnull(Sum(darsadmon),0) as darsadmon,isnull(sum(Monaddedvalue),0) as Monaddedvalue,max(Disc) as Disc,max(D_Date) as D_Date,isnull(max(Cash),0) as Cash,isnull(max(MonAdd),0) as MonAdd,isnull(max(MonDec),0) as MonDec,isnull(max(MonHavaleh), 0) AS MonHavaleh " &
                "from(select " & Fie_Factor & ".d_date," & Fie_Factor & ".disc," & Fie_Factor & ".Cash," & Fie_Factor & ".MonAdd," & Fie_Factor & ".MonDec," & Fie_Factor & ".MonHavaleh,Mon=(" & If(StateSanad = 8, " Mon ", "Mon") & "),DarsadMon,MonAddedValue=((( " & If(StateSanad = 8, "(Mon)", "(Mon)") & "-(darsadmon))*(darsad_AddedValue))/100) from " & Fie_Kala & "  " _
                     & "inner join " & Fie_Factor & " on " & Fie_Factor & ".IdFactor=" & Fie_Kala & ".IdFactor " _
                     & "inner join " & If(StateSanad = 8, " Define_Service on Define_Service.Id=" & Fie_Kala & ".IdService ", " Define_Kala on Define_Kala.Id=" & Fie_Kala & ".IdKala ") _
                     & "  where " & Fie_Factor & ".IdFactor=" & idFactor & " ) as d", DataSource)
            FactorSet.Clear()
            ' Fill creates the PrimListFactor table in FactorSet. The lines below read its columns
            ' by name, and DataRow item lookup falls back to a case-insensitive match. That is how
            ' DarsadMon and MonAddedValue find the darsadmon and Monaddedvalue columns.
            dsFactor.Fill(FactorSet, "PrimListFactor")

            ' An aggregate without GROUP BY always returns exactly one row, so Rows(0) exists
            ' even for an unknown idFactor. isnull turns the sum for an invoice with no
            ' matching item rows into 0.
            Dim Sum_Mon As Long = FactorSet.Tables("PrimListFactor").Rows(0).Item("Mon")

            ' The volume discount summed over the invoice's items, which isnull turns into 0 when
            ' no item row matches. It is subtracted from Sum_Mon for CostValue. It is also posted
            ' on CreditorRefrence and on the person's floating code, on opposite sides. For
            ' example, state 0 with DarsadMon 100,000 gets a CreditorRefrence line with 100,000 in
            ' MonBes and a person line with 100,000 in MonBed.
            Dim DarsadMon As Long = FactorSet.Tables("PrimListFactor").Rows(0).Item("DarsadMon")

            ' Math.Round keeps one decimal, then the assignment to Long rounds to a whole
            ' number, halves to even. For example, 12.5 becomes 12 and 13.5 becomes 14.
            Dim MonAddedValue As Long = Math.Round(FactorSet.Tables("PrimListFactor").Rows(0).Item("MonAddedValue"), 1)


            ' Both come from max over the repeated header values, and isnull turns a missing
            ' value into 0.
            Dim MonAdd As Long = FactorSet.Tables("PrimListFactor").Rows(0).Item("MonAdd")
            ' MonAdd and MonDec each appear twice in the voucher query, on opposite sides. Take a
            ' sale with MonAdd 30,000 and MonDec 20,000. The DiscountRefrence line puts 30,000 in
            ' MonBes and its person line puts 30,000 in MonBed. The AddFactorRefrence line puts
            ' 20,000 in MonBed and its person line puts 20,000 in MonBes.
            Dim MonDec As Long = FactorSet.Tables("PrimListFactor").Rows(0).Item("MonDec")
            ' Read only by the state 3 extra line, which posts the invoice total to
            ' AddedValueFactorRefrence.
            Dim DebtorValue As Long = Sum_Mon
            ' For states 0, 1 and 8 this stays the invoice total, and it is what the
            ' DecFactorRefrence line carries. For example, a state 0 invoice of 1,000,000 puts
            ' 1,000,000 in MonBed on DecFactorRefrence, while states 1 and 8 put it in MonBes.
            Dim CreditorValue As Long = Sum_Mon
            ' Invoice total less the volume discount. For example, 1,000,000 − 100,000 =
            ' 900,000. The state 4 extra lines use this value.
            Dim CostValue As Long = Sum_Mon - DarsadMon
            Dim TakhfifNaghdevalue As Long = Sum_Mon
            Dim PeopleValue As Long = Sum_Mon - DarsadMon + MonAddedValue
            ' The header Cash value, through max and isnull. It is posted on the person's floating
            ' code, in MonBes for states 3, 1 and 8 and in MonBed otherwise. The box line takes
            ' the opposite side, with its amount from the Moein_Box row whose ID is the header's
            ' idbox and the box's floating code where stauto is 1. For example, a sale with Cash
            ' 300,000 gives a person line with 300,000 in MonBes.
            Dim MonCash As Long = FactorSet.Tables("PrimListFactor").Rows(0).Item("Cash")
            ' Works like MonCash, but for transfers. The person line carries MonHavaleh on the
            ' same side as the cash line. The bank line sits on the other side, with its amount
            ' from the Moein_Bank row whose ID is the header's idbank and the bank's floating code
            ' where stauto is 2.
            Dim MonHavaleh As Long = FactorSet.Tables("PrimListFactor").Rows(0).Item("MonHavaleh")

            ' Stays empty except for states 3 and 4. It is spliced directly after the
            ' DecFactorRefrence line, inside the set filtered by MonBed > 0 OR MonBes > 0. Its
            ' extra lines are therefore dropped when their amount is 0, and, like every other
            ' line, when their code is 0.
            Dim UnionAll_Back As String = ""

            ' For sale and sale return, CreditorValue stops being the invoice total. It
            ' becomes the cost of the goods that left or came back, and two extra lines are
            ' appended through UnionAll_Back. In every other state CreditorValue stays equal
            ' to Sum_Mon.
            If StateSanad = 3 Or StateSanad = 4 Then
                If StateSanad = 3 Then
                    ' Reset before accumulating, because CreditorValue was initialised to
                    ' Sum_Mon.
                    CreditorValue = 0
                    ' Returns the sale only if Stat = 3 and Activ = 1, and only if its person
                    ' and city rows exist, because of the inner joins. Otherwise no row comes
                    ' back and CreditorValue stays 0. Back counts the returns made against
                    ' this sale. Discount adds two parts. One is Discount + MonDec − MonAdd
                    ' from the header. The other is the discounts on receipts that settle this
                    ' invoice alone, where C_Count = 1.
                    Dim strGetListFactorBack As String = "SELECT IdFactor ,D_date ,Nam ,MonFac ,Discount ,Back = ( SELECT Count(IdFactor) FROM ListFactorBackSell WHERE IdFacSell = EndList.IdFactor ) FROM ( " & _
               "SELECT IdFactor ,D_date ,Nam ,( SELECT ISNULL(SUM(Mon), 0) AS MonFac FROM KalaFactorSell WHERE IdFactor = ListFactor.IdFactor ) AS MonFac ,( " & _
               "SELECT ISNULL(SUM(Discount), 0) AS Discount FROM ( SELECT ((Discount + MonDec) - MonAdd) AS Discount FROM ListFactorSell WHERE IdFactor = ListFactor.IdFactor UNION ALL SELECT ISNULL(SUM(Discount), 0) AS Discount FROM Get_Pay_Sanad WHERE Get_Pay_Sanad.[State] = 0 AND Get_Pay_Sanad.Active = 1 AND Id IN ( SELECT IdSanad FROM ( SELECT IdSanad ,COUNT(IdSanad) AS C_Count FROM PayLimitFrosh WHERE IdSanad IN ( SELECT IdSanad FROM PayLimitFrosh WHERE IdFactor = ListFactor.IdFactor ) GROUP BY IdSanad ) AS ListSanad WHERE C_Count = 1 ) ) AS ListDiscount ) AS Discount FROM ( SELECT IdFactor ,D_date ,Nam ,Code ,D_date2 FROM ListFactorSell INNER JOIN Define_People ON ListFactorSell.IdName = Define_People.ID INNER JOIN Define_City ON Define_People.IdCity = Define_City.Code WHERE ( ListFactorSell.Stat = 3 AND ListFactorSell.Activ = 1 )  AND (IdFactor=" + idFactor.ToString + ") ) AS ListFactor " & _
               ") AS EndList ORDER BY IdFactor"

                    ' Holds at most one row, the sale itself. Its IdFactor is spliced into every
                    ' part of the item query below.
                    Dim ds_GetListFactor As New DataSet
                    Dim ds_GetListFactor1 As New SqlDataAdapter
                    ds_GetListFactor.Clear()
                    If ds_GetListFactor1 IsNot Nothing Then ds_GetListFactor1.Dispose()
                    ds_GetListFactor1 = New SqlDataAdapter(strGetListFactorBack, DataSource)
                    ' When no row comes back, the DecFactorRefrence line and the second extra line
                    ' carry 0 and fall to the MonBed > 0 OR MonBes > 0 filter. The first extra
                    ' line still carries the invoice total.
                    ds_GetListFactor1.Fill(ds_GetListFactor)
                    ds_GetListFactor.Tables(0).Columns.Add("DarsadSod", Type.GetType("System.String"))
                    ds_GetListFactor.Tables(0).Columns.Add("Sod", Type.GetType("System.Double"))
                    ds_GetListFactor.Tables(0).Columns.Add("NSod", Type.GetType("System.Double"))

                    ' Unit cost for one netted item. It is reset before each item and multiplied
                    ' by that item's Co.
                    Dim CostPubForBack As Double = 0
                    Dim CostFactorBack As Double = 0
                    Dim SqlSelectPrimFactorBack As String = ""
                    ' The list is filtered by idFactor, so this loop runs zero or one time.
                    For i1 As Integer = 0 To ds_GetListFactor.Tables(0).Rows.Count - 1
                        ' A new adapter and dataset are made for each sale row, so
                        ' PrimListKalaOrService.Tables(0) holds only that sale's netted items.
                        Dim ds_GetListKalaOrService As New SqlDataAdapter
                        Dim PrimListKalaOrService As New DataSet
                        If ds_GetListKalaOrService IsNot Nothing Then ds_GetListKalaOrService.Dispose()
                        ' Nets each item sold on this invoice against what was returned from
                        ' it through ListFactorBackSell.IdFacSell. Lines with DarsadDiscount
                        ' <> 100 and lines with DarsadDiscount = 100 are netted in separate
                        ' halves; the second half also includes service lines. Co counts
                        ' JozCount when DK = 1 and KolCount otherwise, and Str1 names that
                        ' unit. For example, 10 KOL sold and 4 KOL returned give Co 6. WHERE
                        ' Co > 0 drops items returned in full. fe spreads DarsadMon over the
                        ' counted quantity, so a line whose counted quantity is 0 fails the
                        ' division and Fill throws.
                        SqlSelectPrimFactorBack = "SELECT * FROM ( " & _
                                "SELECT IdKala ,sum(KolCount) AS KolCount ,sum(JozCount) AS JozCount ,( round(sum(fe) / CASE WHEN dk = 1 THEN sum(JozCount) ELSE sum(KolCount) END, 2) ) AS fe ,DK ,IdFactor ,max(D_date) AS d_date ,( CASE WHEN DK = 1 THEN sum(JozCount) ELSE sum(KolCount) END ) AS Co ,( CASE WHEN DK = 1 THEN 'JOZ' ELSE 'KOL' END ) AS Str1 ,IdAnbar FROM ( SELECT IdKala ,KolCount ,JozCount ,( ( fe - ( CASE WHEN dk = 1 THEN (DarsadMon) / JozCount ELSE (DarsadMon) / KolCount END ) ) * ( CASE WHEN DK = 1 THEN JozCount ELSE KolCount END ) ) AS fe ,DK ,KalaFactorSell.IdFactor AS IdFactor ,D_date ,IdAnbar FROM KalaFactorSell INNER JOIN Define_Kala ON Define_Kala.Id = KalaFactorSell.IdKala INNER JOIN ListFactorSell ON KalaFactorSell.idfactor = listfactorsell.idfactor WHERE listfactorsell.IdFactor = " & ds_GetListFactor.Tables(0).Rows(i1).Item("IdFactor") _
                                & " AND KalaFactorSell.DarsadDiscount <> 100 UNION ALL SELECT IdKala ,sum(KolCount) * (- 1) ,sum(JozCount) * (- 1) ,( SELECT sum(KalaFactorSell.Fe) * (- 1) * ( CASE WHEN CAST(MAX(CAST(dk AS INT)) AS BIT) = 1 THEN sum(KalaFactorBackSell.JozCount) ELSE sum(KalaFactorBackSell.KolCount) END ) FROM KalaFactorSell WHERE IdKala = KalaFactorBackSell.IdKala AND IdFactor = " & ds_GetListFactor.Tables(0).Rows(i1).Item("IdFactor") _
                                & " AND KalaFactorSell.DarsadDiscount <> 100 GROUP BY IdKala ) AS fe ,CAST(MAX(CAST(dk AS INT)) AS BIT) ," & ds_GetListFactor.Tables(0).Rows(i1).Item("IdFactor") _
                                & " AS IdFactor ,'' AS d_date ,IdAnbar FROM KalaFactorBackSell INNER JOIN Define_Kala ON Define_Kala.Id = KalaFactorBackSell.IdKala INNER JOIN ListFactorBackSell ON KalaFactorBackSell.idfactor = ListFactorBackSell.idfactor WHERE IdFacSell = " & ds_GetListFactor.Tables(0).Rows(i1).Item("IdFactor") _
                                & " AND KalaFactorBackSell.DarsadDiscount <> 100 GROUP BY IdKala,IdAnbar ) AS d GROUP BY idkala ,IdFactor ,DK ,IdAnbar UNION ALL SELECT IdKala ,sum(KolCount) AS KolCount ,sum(JozCount) AS JozCount ,( round(sum(fe) / CASE WHEN dk = 1 THEN sum(JozCount) ELSE sum(KolCount) END, 2) ) AS fe ,DK ,IdFactor ,max(D_date) AS d_date ,( CASE WHEN DK = 1 THEN sum(JozCount) ELSE sum(KolCount) END ) AS Co ,( CASE WHEN DK = 1 THEN 'JOZ' ELSE 'KOL' END ) AS Str1 ,IdAnbar FROM ( " _
                                & "SELECT KalaFactorSell.IdKala ,KalaFactorSell.KolCount ,KalaFactorSell.JozCount ,DK ,( ( fe - ( CASE WHEN dk = 1 THEN (DarsadMon) / JozCount ELSE (DarsadMon) / KolCount END ) ) * ( CASE WHEN DK = 1 THEN JozCount ELSE KolCount END ) ) AS fe ,KalaFactorSell.DarsadDiscount ,KalaFactorSell.DarsadMon ,KalaFactorSell.Mon ,KalaFactorSell.KalaDisc ,Define_Kala.Nam AS NamKala ,Define_Anbar.nam AS NamAnbar ,Define_OneGroup.NamOne + '-' + Define_TwoGroup.NamTwo AS GroupKala ,Define_Vahed.Nam AS Vahed ,ListFactorSell.d_date ,ListFactorSell.idfactor ,IdAnbar" _
                                & " FROM ListFactorSell INNER JOIN KalaFactorSell ON ListFactorSell.IdFactor = KalaFactorSell.IdFactor INNER JOIN Define_Kala ON KalaFactorSell.IdKala = Define_Kala.Id INNER JOIN Define_Anbar ON KalaFactorSell.IdAnbar = Define_Anbar.ID INNER JOIN Define_OneGroup ON Define_Kala.IdCodeOne = Define_OneGroup.Id INNER JOIN Define_TwoGroup ON Define_Kala.IdCodeTwo = Define_TwoGroup.Id AND Define_OneGroup.Id = Define_TwoGroup.IdOne INNER JOIN Define_Vahed ON Define_Kala.IdVahed = Define_Vahed.Id WHERE ListFactorSell.IdFactor = " & ds_GetListFactor.Tables(0).Rows(i1).Item("IdFactor") _
                                & " AND KalaFactorSell.DarsadDiscount = 100 UNION ALL SELECT KalaFactorSell.IdService AS IdKala ,KalaFactorSell.KolCount ,KalaFactorSell.JozCount ,DK ,( ( fe - ( CASE WHEN dk = 1 THEN (DarsadMon) / JozCount ELSE (DarsadMon) / KolCount END ) ) * ( CASE WHEN DK = 1 THEN JozCount ELSE KolCount END ) ) AS fe ,KalaFactorSell.DarsadDiscount ,KalaFactorSell.DarsadMon ,KalaFactorSell.Mon ,KalaFactorSell.KalaDisc ,Define_Service.Nam AS NamKala ,NamAnbar = '' ,GroupKala = N'کالای خدماتی' ,Vahed = N'خدمات' ,ListFactorSell.d_date ,ListFactorSell.idfactor ,IdAnbar FROM ListFactorSell INNER JOIN KalaFactorSell ON ListFactorSell.IdFactor = KalaFactorSell.IdFactor INNER JOIN Define_Service ON KalaFactorSell.IdService = Define_Service.ID INNER JOIN Define_Kala ON Define_Kala.Id = KalaFactorSell.IdKala WHERE ListFactorSell.IdFactor = " & ds_GetListFactor.Tables(0).Rows(i1).Item("IdFactor") _
                                & " AND KalaFactorSell.DarsadDiscount = 100 " _
                                & "UNION ALL SELECT IdKala ,KolCount * (- 1) ,JozCount * (- 1) ,DK ,( SELECT KalaFactorSell.Fe * (- 1) * ( CASE WHEN dk = 1 THEN KalaFactorBackSell.JozCount ELSE KalaFactorBackSell.KolCount END ) FROM KalaFactorSell WHERE IdKala = KalaFactorBackSell.IdKala AND IdFactor = " & ds_GetListFactor.Tables(0).Rows(i1).Item("IdFactor") _
                                & " AND KalaFactorSell.DarsadDiscount = 100 ) AS fe ,0 AS DarsadDiscount ,0 AS DarsadMon ,( SELECT KalaFactorSell.Fe * (- 1) * ( CASE WHEN dk = 1 THEN KalaFactorBackSell.JozCount ELSE KalaFactorBackSell.KolCount END ) FROM KalaFactorSell WHERE IdKala = KalaFactorBackSell.IdKala AND IdFactor = " & ds_GetListFactor.Tables(0).Rows(i1).Item("IdFactor") _
                                & " AND KalaFactorSell.DarsadDiscount = 100 ) AS Mon ,0 AS KalaDisc ,Define_Kala.Nam AS NamKala ,Define_Anbar.nam AS NamAnbar ,Define_OneGroup.NamOne + '-' + Define_TwoGroup.NamTwo AS GroupKala ,Define_Vahed.Nam AS Vahed ,'' AS d_date ," & ds_GetListFactor.Tables(0).Rows(i1).Item("IdFactor") _
                                & " AS idfactor ,IdAnbar" _
                                & " FROM ListFactorBackSell INNER JOIN KalaFactorBackSell ON KalaFactorBackSell.IdFactor = ListFactorBackSell.IdFactor INNER JOIN Define_Kala ON KalaFactorBackSell.IdKala = Define_Kala.Id INNER JOIN Define_Anbar ON KalaFactorBackSell.IdAnbar = Define_Anbar.ID INNER JOIN Define_OneGroup ON Define_Kala.IdCodeOne = Define_OneGroup.Id INNER JOIN Define_TwoGroup ON Define_Kala.IdCodeTwo = Define_TwoGroup.Id AND Define_OneGroup.Id = Define_TwoGroup.IdOne INNER JOIN Define_Vahed ON Define_Kala.IdVahed = Define_Vahed.Id WHERE IdFacSell = " & ds_GetListFactor.Tables(0).Rows(i1).Item("IdFactor") _
                                & " AND KalaFactorBackSell.DarsadDiscount = 100 " & _
                               ") AS d GROUP BY idkala ,IdFactor ,DK,IdAnbar ) AS m WHERE Co > 0"
                        ds_GetListKalaOrService = New SqlDataAdapter(SqlSelectPrimFactorBack, DataSource)
                        ds_GetListKalaOrService.Fill(PrimListKalaOrService)
                        CostFactorBack = 0
                        ' Each netted row is one group of item, unit and warehouse, and its cost
                        ' times Co is added to CreditorValue. For example, two items with unit
                        ' costs 12,000 and 5,000 and Co values of 6 and 2 give 72,000 + 10,000 =
                        ' 82,000.
                        For j1 As Integer = 0 To PrimListKalaOrService.Tables(0).Rows.Count - 1
                            CostPubForBack = 0
                            ' Unit cost of the net quantity, taken with the invoice's
                            ' IdFactor, date and warehouse. It is multiplied by Co on the next
                            ' line. For example, a cost of 12,000 with Co 6 adds 72,000.
                            CostPubForBack = GetCostKalaWithDiscountForSodkala(PrimListKalaOrService.Tables(0).Rows(j1).Item("IdKala"), PrimListKalaOrService.Tables(0).Rows(j1).Item("Co"), PrimListKalaOrService.Tables(0).Rows(j1).Item("Str1"), PrimListKalaOrService.Tables(0).Rows(j1).Item("D_date"), "", "True", "True", PrimListKalaOrService.Tables(0).Rows(j1).Item("IdFactor"), PrimListKalaOrService.Tables(0).Rows(j1).Item("IdFactor"), 1, 0, PrimListKalaOrService.Tables(0).Rows(j1).Item("IdAnbar"))
                            ' CostPubForBack is a Double and CreditorValue is a Long, so each
                            ' addition is rounded back to a whole number, halves to even.
                            ' Rounding happens per item, not on the total. Three items costing
                            ' 0.5 each give 0, where the unrounded total 1.5 would give 2.
                            CreditorValue += CostPubForBack * PrimListKalaOrService.Tables(0).Rows(j1).Item("Co")
                        Next
                    Next
                    ' Inside this branch StateSanad is always 3, so both extra lines go to
                    ' MonBes. The first posts the invoice total on AddedValueFactorRefrence.
                    ' The second posts the cost of goods on AddedValuePeopleRefrence. For
                    ' state 3 the DecFactorRefrence line in the main query carries the same
                    ' CreditorValue in MonBed, so the cost of goods appears on both sides.
                    UnionAll_Back = " UNION All " & _
                        "SELECT nam AS MoeinName ,idgroup ,idkol ,idmoein ,cast(IdTafsil as nvarchar(max)) as IdTafsil ,refrence ,MonBed = " & If(StateSanad = 3, 0, DebtorValue) _
                        & " ,MonBes = " & If(StateSanad = 3, DebtorValue, 0) _
                        & " ,mon = " & DebtorValue _
                        & " ,TafsilName = '' " _
                        & "FROM Define_Coding WHERE refrence = " & If(StateSanad = 3, AddedValueFactorRefrence, AddedValue) & "  " & _
                                                         " Union All " & _
                        "SELECT nam AS MoeinName ,idgroup ,idkol ,idmoein ,cast(IdTafsil as nvarchar(max)) as IdTafsil ,refrence ,MonBed = " & If(StateSanad = 3, 0, CreditorValue) _
                        & " ,MonBes = " & If(StateSanad = 3, CreditorValue, 0) _
                        & " ,mon = " & CreditorValue _
                        & " ,TafsilName = '' FROM Define_Coding WHERE refrence = " & AddedValuePeopleRefrence & " "

                Else
                    ' Reset before accumulating, for the same reason as the sale branch.
                    CreditorValue = 0
                    ' Returns the return invoice only if Stat = 4 and Activ = 1, and only if
                    ' its person and city rows exist.
                    Dim strGetListFactorBack As String = "SELECT IdFactor ,D_date ,Nam ,MonFac ,Discount FROM ( SELECT IdFactor ,D_date ,Nam ,( SELECT ISNULL(SUM(Mon), 0) AS MonFac FROM KalaFactorBackSell WHERE IdFactor = ListFactor.IdFactor ) AS MonFac ,( SELECT ISNULL(SUM(Discount), 0) AS Discount FROM ( SELECT ((Discount + MonDec) - MonAdd) AS Discount FROM ListFactorBackSell WHERE IdFactor = ListFactorBackSell.IdFactor ) AS ListDiscount ) AS Discount FROM ( SELECT IdFactor ,D_date ,Nam ,Code ,D_date2 FROM ListFactorBackSell INNER JOIN Define_People ON ListFactorBackSell.IdName = Define_People.ID INNER JOIN Define_City ON Define_People.IdCity = Define_City.Code WHERE ( ListFactorBackSell.Stat = 4 AND ListFactorBackSell.Activ = 1 )  AND (IdFactor = " & idFactor.ToString & ")  ) AS ListFactor " & _
              ") AS EndList ORDER BY IdFactor"

                    ' Holds at most one row, the return invoice itself, read from
                    ' ListFactorBackSell. Its IdFactor drives the item query below.
                    Dim ds_GetListFactorBack As New DataSet
                    Dim ds_GetListFactor1Back As New SqlDataAdapter
                    ds_GetListFactorBack.Clear()
                    If ds_GetListFactor1Back IsNot Nothing Then ds_GetListFactor1Back.Dispose()
                    ds_GetListFactor1Back = New SqlDataAdapter(strGetListFactorBack, DataSource)
                    ' If the return is missing or inactive, the result is empty and CreditorValue
                    ' stays 0. The DecFactorRefrence line and the second extra line are then
                    ' dropped by the amount filter, while the first extra line still carries
                    ' CostValue.
                    ds_GetListFactor1Back.Fill(ds_GetListFactorBack)
                    ds_GetListFactorBack.Tables(0).Columns.Add("DarsadSod", Type.GetType("System.String"))
                    ds_GetListFactorBack.Tables(0).Columns.Add("Sod", Type.GetType("System.Double"))
                    ds_GetListFactorBack.Tables(0).Columns.Add("NSod", Type.GetType("System.Double"))

                    Dim CostPubForBack As Double = 0
                    Dim CostFactorBack As Double = 0
                    Dim SqlSelectPrimFactorBack As String = ""
                    ' The list is filtered by idFactor, so this loop runs zero or one time.
                    For i1 As Integer = 0 To ds_GetListFactorBack.Tables(0).Rows.Count - 1
                        Dim ds_GetListKalaOrService As New SqlDataAdapter
                        Dim PrimListKalaOrService As New DataSet
                        If ds_GetListKalaOrService IsNot Nothing Then ds_GetListKalaOrService.Dispose()
                        ' Groups the return lines per item and unit, with no netting, no Co >
                        ' 0 filter and no warehouse column. Co and Str1 follow the same DK
                        ' rule as the sale query.
                        SqlSelectPrimFactorBack = "SELECT IdKala ,sum(KolCount) AS KolCount ,sum(JozCount) AS JozCount ,( round(sum(fe) / CASE WHEN dk = 1 THEN sum(JozCount) ELSE sum(KolCount) END, 2) ) AS fe ,DK ,IdFactor ,max(D_date) AS d_date ,( CASE WHEN DK = 1 THEN sum(JozCount) ELSE sum(KolCount) END ) AS Co ,( CASE WHEN DK = 1 THEN 'JOZ' ELSE 'KOL' END ) AS Str1 " & _
                                "FROM ( SELECT IdKala ,KolCount ,JozCount ,( ( fe - ( CASE WHEN dk = 1 THEN (DarsadMon) / JozCount ELSE (DarsadMon) / KolCount END ) ) * ( CASE WHEN DK = 1 THEN JozCount ELSE KolCount END ) ) AS fe ,DK ,KalaFactorBackSell.IdFactor AS IdFactor ,D_date FROM KalaFactorBackSell INNER JOIN Define_Kala ON Define_Kala.Id = KalaFactorBackSell.IdKala INNER JOIN ListFactorbackSell ON KalaFactorBackSell.idfactor = ListFactorbackSell.idfactor WHERE ListFactorbackSell.IdFactor = " & ds_GetListFactorBack.Tables(0).Rows(i1).Item("IdFactor") & " ) AS d GROUP BY idkala ,IdFactor ,DK"
                        ' Groups by item, IdFactor and DK only, so lines of one item from
                        ' different warehouses merge into a single row. A line or group whose
                        ' counted quantity is 0 makes a division fail, and Fill throws.
                        ds_GetListKalaOrService = New SqlDataAdapter(SqlSelectPrimFactorBack, DataSource)
                        ds_GetListKalaOrService.Fill(PrimListKalaOrService)
                        CostFactorBack = 0
                        ' For example, a return of 4 units at a unit cost of 12,000 adds 48,000 to
                        ' CreditorValue.
                        For j1 As Integer = 0 To PrimListKalaOrService.Tables(0).Rows.Count - 1
                            CostPubForBack = 0
                            ' Uses the same argument pattern as the sale branch's cost call, minus
                            ' the warehouse argument, so the cost is requested per item and unit
                            ' only.
                            CostPubForBack = GetCostKalaWithDiscountForBackSellkala(PrimListKalaOrService.Tables(0).Rows(j1).Item("IdKala"), PrimListKalaOrService.Tables(0).Rows(j1).Item("Co"), PrimListKalaOrService.Tables(0).Rows(j1).Item("Str1"), PrimListKalaOrService.Tables(0).Rows(j1).Item("D_date"), "", "True", "True", PrimListKalaOrService.Tables(0).Rows(j1).Item("IdFactor"), PrimListKalaOrService.Tables(0).Rows(j1).Item("IdFactor"), 1, 0)
                            ' Same per-item rounding to Long as in the sale branch.
                            CreditorValue += CostPubForBack * PrimListKalaOrService.Tables(0).Rows(j1).Item("Co")
                        Next
                    Next

                    ' Inside this branch StateSanad is always 4, so both extra lines go to
                    ' MonBed. The first carries CostValue on AddedValue, the second the return
                    ' cost on AddedValuePeopleRefrence. For state 4 the DecFactorRefrence line
                    ' in the main query takes CreditorValue in MonBes, which balances the
                    ' second line.
                    UnionAll_Back = " UNION All " & _
                       "SELECT nam AS MoeinName ,idgroup ,idkol ,idmoein ,cast(IdTafsil as nvarchar(max)) as IdTafsil ,refrence ,MonBed = " & If(StateSanad = 3, 0, CostValue) _
                       & " ,MonBes = " & If(StateSanad = 3, CostValue, 0) _
                       & " ,mon = " & CostValue _
                       & " ,TafsilName = '' " _
                       & "FROM Define_Coding WHERE refrence = " & If(StateSanad = 3, AddedValueFactorRefrence, AddedValue) & "  " & _
                       " Union All " & _
                       "SELECT nam AS MoeinName ,idgroup ,idkol ,idmoein ,cast(IdTafsil as nvarchar(max)) as IdTafsil ,refrence ,MonBed = " & If(StateSanad = 3, 0, CreditorValue) _
                       & " ,MonBes = " & If(StateSanad = 3, CreditorValue, 0) _
                       & " ,mon = " & CreditorValue _
                       & " ,TafsilName = '' FROM Define_Coding WHERE refrence = " & AddedValuePeopleRefrence & " "
                End If
            End If

            ' Builds the voucher query for states other than 6, one line per account. Amounts
            ' pair with codes as follows: Sum_Mon with DebtorRefrence, DarsadMon with
            ' CreditorRefrence, MonAddedValue with CostRefrence, MonAdd with DiscountRefrence,
            ' MonDec with AddFactorRefrence, and CreditorValue with DecFactorRefrence.
            ' UnionAll_Back follows these lines. For states 3, 1 and 8 every pair flips sides.
            ' For example, a sale with Sum_Mon 1,000,000 and DarsadMon 100,000 puts 1,000,000
            ' in MonBes and 100,000 in MonBed. The DecFactorRefrence line is the exception: it
            ' flips on 4, 1 and 8 instead. The filter on MonBed > 0 OR MonBes > 0 drops lines
            ' whose amount is zero or negative. The filter on refrence > 0 drops lines whose
            ' code is 0.
            StrSelectFactor = "SELECT * FROM ( " & _
                "SELECT OrderS = 0 ,MonBed ,MonBes ,Statebes = CASE WHEN MonBes > MonBed THEN 1 ELSE 0 END ,mon ,Disc = '' ,moeinname ,TafsilName ,Idmoein ,cast(IdTafsil AS NVARCHAR(max)) AS IdTafsil ,refrence FROM ( " & _
                "SELECT nam AS MoeinName ,idgroup ,idkol ,idmoein ,cast(IdTafsil AS NVARCHAR(max)) AS IdTafsil ,refrence ,MonBed = " & _
                If(StateSanad = 3 Or StateSanad = 1 Or StateSanad = 8, 0, Sum_Mon) & " ,MonBes = " & _
                If(StateSanad = 3 Or StateSanad = 1 Or StateSanad = 8, Sum_Mon, 0) & " ,mon = " & Sum_Mon & " ,TafsilName = '' FROM Define_Coding WHERE refrence = " & _
                DebtorRefrence & " " & _
                "UNION ALL " & _
                "SELECT nam AS MoeinName ,idgroup ,idkol ,idmoein ,cast(IdTafsil AS NVARCHAR(max)) AS IdTafsil ,refrence ,MonBed = " & _
                If(StateSanad = 3 Or StateSanad = 1 Or StateSanad = 8, DarsadMon, 0) & " ,MonBes = " & _
                If(StateSanad = 3 Or StateSanad = 1 Or StateSanad = 8, 0, DarsadMon) & " ,mon = " & DarsadMon & _
                " ,TafsilName = '' " & _
                "FROM Define_Coding WHERE refrence = " & _
                CreditorRefrence & " " & _
                "UNION ALL " & _
                "SELECT nam AS MoeinName ,idgroup ,idkol ,idmoein ,idtafsil ,refrence ,MonBed = " & _
                If(StateSanad = 3 Or StateSanad = 1 Or StateSanad = 8, 0, MonAddedValue) & " ,MonBes = " & _
                If(StateSanad = 3 Or StateSanad = 1 Or StateSanad = 8, MonAddedValue, 0) & " ,mon = " & MonAddedValue & _
                " ,TafsilName = '' " & _
                "FROM Define_Coding WHERE refrence = " & _
                CostRefrence & " " & _
                "UNION ALL " & _
                "SELECT ( SELECT nam FROM define_coding WHERE refrence = ( SELECT idgroup + idkol + Idmoein FROM Define_Coding WHERE refrence = " & _
                DiscountRefrence & " ) ) AS MoeinName ,idgroup ,idkol ,idmoein ,cast(IdTafsil AS NVARCHAR(max)) AS IdTafsil ,refrence ,MonBed = " & _
                If(StateSanad = 3 Or StateSanad = 1 Or StateSanad = 8, 0, MonAdd) & " ,MonBes = " & _
                If(StateSanad = 3 Or StateSanad = 1 Or StateSanad = 8, MonAdd, 0) & " ,mon = " & MonAdd & _
                " ,nam AS TafsilName " & _
                "FROM Define_Coding WHERE refrence = " & _
                DiscountRefrence & " " & _
                "UNION ALL " & _
                "SELECT ( SELECT nam FROM define_coding WHERE refrence = ( SELECT idgroup + idkol + Idmoein FROM Define_Coding WHERE refrence = " & _
                AddFactorRefrence & " ) ) AS MoeinName ,idgroup ,idkol ,idmoein ,cast(IdTafsil AS NVARCHAR(max)) AS IdTafsil ,refrence ,MonBed = " & _
                If(StateSanad = 3 Or StateSanad = 1 Or StateSanad = 8, MonDec, 0) & " ,MonBes = " & _
                If(StateSanad = 3 Or StateSanad = 1 Or StateSanad = 8, 0, MonDec) & " ,mon = " & MonDec & _
                " ,nam AS TafsilName " & _
                "FROM Define_Coding WHERE refrence = " & _
                AddFactorRefrence & " " & _
                "UNION ALL " & _
                "SELECT nam AS MoeinName ,idgroup ,idkol ,idmoein ,cast(IdTafsil AS NVARCHAR(max)) AS IdTafsil ,refrence ,MonBed = " & _
                If(StateSanad = 4 Or StateSanad = 1 Or StateSanad = 8, 0, CreditorValue) & _
                " ,MonBes = " & If(StateSanad = 4 Or StateSanad = 1 Or StateSanad = 8, CreditorValue, 0) & " ,mon = " & _
                CreditorValue & " ,TafsilName = '' FROM Define_Coding WHERE refrence = " & DecFactorRefrence & " " & UnionAll_Back & " ) AS d WHERE ( MonBed > 0 OR MonBes > 0 ) " & _
                "UNION ALL " & _
                "SELECT MonBed = (" & If(StateSanad = 3 Or StateSanad = 1 Or StateSanad = 8, " moneychk ", " 0 ") & ") ,MonBes = (" & _
                If(StateSanad = 3 Or StateSanad = 1 Or StateSanad = 8, " 0 ", " moneychk ") & ") ,mon = moneychk ,STATE = 0 ,( SELECT disccash FROM " & _
                Fie_Factor & " WHERE IdFactor = " & idFactor & " ) AS Disc ,moein_name ,TafsilName ,idmoein ,cast(IdTafsil AS NVARCHAR(max)) AS IdTafsil ,refrence FROM ( SELECT * ,refrence1 AS Refrence ,MonBed = (0) ,MonBes = (0) ,STATE = 0 ,( CASE WHEN ( SELECT DiscChk FROM " & _
                Fie_Factor & " WHERE IdFactor = " & idFactor & " ) = '' THEN discChk ELSE discChk + ' ' + ( SELECT DiscChk FROM " & _
                Fie_Factor & " WHERE IdFactor = " & idFactor & " ) END ) AS Disc ,moein_name = ( SELECT nam FROM define_coding WHERE idgroup = d.Idgroup AND idKol = d.idKol AND d.Idmoein = Idmoein AND IdTafsil = 0 ) ,TafsilName = ( SELECT nam FROM define_coding WHERE idgroup = d.Idgroup AND idKol = d.idKol AND d.Idmoein = Idmoein AND IdTafsil = d.idtafsil ) FROM ( SELECT moneychk ,refrence1 = CASE WHEN kind != current_kind THEN 103002 ELSE " _
                & PeopleRefrence & " END ,idgroup = CASE WHEN kind != current_kind THEN SUBSTRING('103002', 1, 1) ELSE SUBSTRING('" & PeopleRefrence & "', 1, 1) END ,idkol = CASE WHEN kind != current_kind THEN SUBSTRING('103002', 2, 2) ELSE SUBSTRING('" & PeopleRefrence & "', 2, 2) END ," _
                & "idmoein = CASE WHEN kind != current_kind THEN SUBSTRING('103002', 4, 3) ELSE SUBSTRING('" & PeopleRefrence & "', 4, 3) END ,idtafsil = '0000' ,disc AS discChk FROM chk_get_pay " _
                & "WHERE current_type = " & IIf(StateSanad = 0 Or StateSanad = 1, 0, 3) & " AND Current_Number_Type = " & idFactor & " ) AS d ) AS dd " & _
                "UNION ALL " & _
                "SELECT MonBed = (" & If(StateSanad = 3 Or StateSanad = 1 Or StateSanad = 8, " mon ", " 0 ") & ") ,MonBes = (" & _
                If(StateSanad = 3 Or StateSanad = 1 Or StateSanad = 8, " 0 ", " mon ") & ") ,mon ,STATE = 0 ,( SELECT disccash FROM " & Fie_Factor & " WHERE IdFactor = " & idFactor & " ) AS Disc ,moein_name ,TafsilName ,idmoein ,cast(IdTafsil AS NVARCHAR(max)) AS IdTafsil ,refrence = " & TakhfifNaghdeRefrence & " FROM ( SELECT * ,MonBed = (0) ,MonBes = (0) ,STATE = 0 ,moein_name = ( SELECT nam FROM define_coding WHERE idgroup = d.Idgroup AND idKol = d.idKol AND d.Idmoein = Idmoein AND IdTafsil = 0 ) ,TafsilName = ( SELECT nam " & _
                "FROM define_coding WHERE idgroup = d.Idgroup AND idKol = d.idKol AND d.Idmoein = Idmoein AND IdTafsil = d.idtafsil ) FROM ( SELECT idgroup ,idKol ,idmoein ,cast(IdTafsil AS NVARCHAR(max)) AS IdTafsil ,( SELECT discount FROM " & Fie_Factor & " WHERE idfactor = " & idFactor & " ) AS mon " & _
                "FROM define_coding WHERE refrence = " & TakhfifNaghdeRefrence & " ) AS d ) AS dd ) AS ListSanadFactor WHERE ( MonBes > 0 OR MonBed > 0 ) GROUP BY refrence ,Mon ,Disc ,moein_name ,TafsilName ,Idmoein ,IdTafsil ) AS FinalList WHERE refrence > 0 " & _
                "SELECT OrderS = 1 ,MonBed = sum(MonBed) ,MonBes = sum(MonBes) ,(" & If(StateSanad = 3 Or StateSanad = 1 Or StateSanad = 8, " 0 ", " 1 ") & ") AS StateBes ,mon ,Disc ,'' AS moeinName ,TafsilName ,'' as Idmoein ,cast(IdTafsil AS NVARCHAR(max)) AS IdTafsil ,refrence FROM ( SELECT MonBed = (" & If(StateSanad = 3 Or StateSanad = 1 Or StateSanad = 8, " mon ", " 0 ") & ") ,MonBes = (" & If(StateSanad = 3 Or StateSanad = 1 Or StateSanad = 8, " 0 ", " mon ") & ") ,mon ,STATE = 0 ,( SELECT disccash FROM " & Fie_Factor & " WHERE IdFactor = " & idFactor & " ) AS Disc ,moein_name ,TafsilName ,idmoein ,IdTafsil ,0 as refrence FROM ( SELECT * ,MonBed = (" & If(StateSanad = 3 Or StateSanad = 1 Or StateSanad = 8, " mon ", " 0 ") & ") ,MonBes = (" & If(StateSanad = 3 Or StateSanad = 1 Or StateSanad = 8, " 0 ", " mon ") & _
                ") ,STATE = 0 ,( SELECT disccash FROM " & Fie_Factor & " WHERE IdFactor = " & idFactor & " ) AS Disc ,moein_name = '' ,d.nam as TafsilName FROM ( SELECT IDBox ,mon ,Define_FloatingCoding.FloatingCoding as IdTafsil ,define_box.nam FROM Moein_Box INNER JOIN define_box ON Define_Box.ID = Moein_Box.IDBox inner join Define_FloatingCoding on Define_Box.id=Define_FloatingCoding.AutoId and Define_FloatingCoding.stauto=1 WHERE Moein_BOX.ID = ( SELECT idbox FROM " & Fie_Factor & " WHERE IdFactor = " & idFactor & " ) ) AS d ) AS dd " & _
                "UNION ALL " & _
                "SELECT MonBed = (" & If(StateSanad = 3 Or StateSanad = 1 Or StateSanad = 8, " mon ", " 0 ") & ") ,MonBes = (" & _
                If(StateSanad = 3 Or StateSanad = 1 Or StateSanad = 8, " 0 ", " mon ") & _
                ") ,mon ,STATE = 0 ,( SELECT disccash FROM " & Fie_Factor & " WHERE IdFactor = " & idFactor & " ) AS Disc ,'' as moein_name ,TafsilName ,'' as idmoein ,cast(IdTafsil AS NVARCHAR(max)) AS IdTafsil ,refrence FROM ( SELECT * ,MonBed = (0) ,MonBes = (0) ,STATE = 0 ,( SELECT DiscHavaleh FROM " & Fie_Factor & " WHERE IdFactor = " & idFactor & " ) AS Disc ,'' as moein_name ,nam as TafsilName FROM ( SELECT IDBank ,mon ,0 as refrence ,'' as Idmoein ,Define_FloatingCoding.FloatingCoding as IdTafsil ,Define_Bank.nam FROM moein_bank INNER JOIN Define_Bank ON Define_Bank.ID = Moein_Bank.IDBank inner join Define_FloatingCoding on Define_Bank.id=Define_FloatingCoding.AutoId and Define_FloatingCoding.stauto=2 WHERE Moein_Bank.ID = ( SELECT idbank FROM " & Fie_Factor & " WHERE IdFactor = " & idFactor & " ) ) AS d ) AS dd " & _
                "union all " & _
                "SELECT MonBes = (" & If(StateSanad = 3 Or StateSanad = 1 Or StateSanad = 8, " 0 ", " mon ") & _
                ") ,MonBed = (" & If(StateSanad = 3 Or StateSanad = 1 Or StateSanad = 8, " mon ", " 0 ") & ") ,mon ,STATE = 0 ,N'اسناد' AS Disc ,moein_name ,TafsilName ,idmoein ,IdTafsil ,refrence FROM ( SELECT * ,MonBed = (0) ,MonBes = (0) ,STATE = 0 ,'' as moein_name ,nam as TafsilName ,Mon = ( SELECT sum(moneychk) FROM chk_get_pay WHERE current_type = 3 AND Current_Number_Type = " & idFactor & " ) FROM ( SELECT IdName ,'' as Idmoein ,Define_FloatingCoding.FloatingCoding as IdTafsil ,0 as refrence ,Define_People.Nam FROM ListFactorSell INNER JOIN Define_People ON Define_People.ID = ListFactorSell.IdName inner join Define_FloatingCoding on Define_People.id=Define_FloatingCoding.AutoId and Define_FloatingCoding.stauto=0 WHERE IdFactor = " & idFactor & " ) AS d ) AS dd " & _
                "union all " & _
                "SELECT MonBes = (" & If(StateSanad = 0, " Mon ", " 0 ") & ") ,MonBed = (" & If(StateSanad = 0, " 0 ", " Mon ") & _
                ") ,mon ,STATE = 1 ,N'اسناد' AS Disc ,moein_name ,TafsilName ,idmoein ,IdTafsil ,refrence FROM ( SELECT * ,MonBed = (0) ,MonBes = (0) ,STATE = 0 ,'' as moein_name ,nam as TafsilName " & _
                ",Mon = ( SELECT sum(moneychk) FROM chk_get_pay WHERE current_type = 0 AND Current_Number_Type = " & idFactor & " ) FROM ( SELECT IdName ,'' as Idmoein ,Define_FloatingCoding.FloatingCoding as IdTafsil ,0 as refrence ,Define_People.nam FROM ListFactorBuy INNER JOIN Define_People ON Define_People.ID = ListFactorBuy.IdName inner join Define_FloatingCoding on Define_People.id=Define_FloatingCoding.AutoId and Define_FloatingCoding.stauto=0 WHERE IdFactor = " & idFactor & " ) AS d ) AS dd" & _
                " union all " & _
                "SELECT MonBed = (" & If(StateSanad = 3 Or StateSanad = 1 Or StateSanad = 8, " mon ", " 0 ") & _
                ") ,MonBes = (" & If(StateSanad = 3 Or StateSanad = 1 Or StateSanad = 8, " 0 ", " mon ") & _
                ") ,mon ,STATE = 0 ,N'نسیه' AS Disc ,moein_name ,TafsilName ,idmoein ,IdTafsil ,refrence FROM ( SELECT * ,MonBed = (0) ,MonBes = (0) ,STATE = 0 ,'' as moein_name ,nam as TafsilName ,Mon = ( SELECT sum(mon) FROM " & Fie_Kala & " WHERE IdFactor = " & idFactor & " ) FROM ( SELECT IdName ,'' as Idmoein ,Define_FloatingCoding.FloatingCoding as IdTafsil ,0 as refrence ,define_people.nam FROM " & Fie_Factor & " INNER JOIN Define_People ON Define_People.ID = " & Fie_Factor & ".IdName inner join Define_FloatingCoding on Define_People.id=Define_FloatingCoding.AutoId and Define_FloatingCoding.stauto=0 WHERE IdFactor = " & idFactor & " ) AS d ) AS dd " & _
                "Union all " & _
                "SELECT MonBed = (" & If(StateSanad = 3 Or StateSanad = 1 Or StateSanad = 8, " 0 ", " mon ") & ") ,MonBes = (" & If(StateSanad = 3 Or StateSanad = 1 Or StateSanad = 8, " mon ", " 0 ") & ") ,mon ,STATE = 0 ,'' AS Disc ,moein_name ,TafsilName ,idmoein , IdTafsil ,refrence " & _
                "FROM ( SELECT * ,MonBed = (0) ,MonBes = (0) ,STATE = 0 ,'' as moein_name ,nam as TafsilName ,Mon = (" & MonCash & ") FROM ( SELECT IdName ,Idmoein ,Define_FloatingCoding.FloatingCoding as IdTafsil ,0 as refrence ,Define_People.nam FROM " & Fie_Factor & " INNER JOIN Define_People ON Define_People.ID = " & Fie_Factor & ".IdName inner join Define_FloatingCoding on Define_People.id=Define_FloatingCoding.AutoId and Define_FloatingCoding.stauto=0 WHERE IdFactor = " & idFactor & " ) AS d ) AS dd " & _
                "UNION ALL " & _
                "SELECT MonBed = (" & If(StateSanad = 3 Or StateSanad = 1 Or StateSanad = 8, " 0 ", " mon ") & ") ,MonBes = (" & If(StateSanad = 3 Or StateSanad = 1 Or StateSanad = 8, " mon ", " 0 ") & ") ,mon ,STATE = 0 ,'' AS Disc ,moein_name ,TafsilName ,idmoein ,IdTafsil ,refrence FROM ( SELECT * ,MonBed = (0) ,MonBes = (0) ,STATE = 0 ,'' as moein_name ,nam as TafsilName ,Mon = (" & MonHavaleh & ") FROM ( SELECT IdName ,Idmoein ,Define_FloatingCoding.FloatingCoding as IdTafsil ,0 as refrence ,Define_People.Nam FROM " & Fie_Factor & " INNER JOIN Define_People ON Define_People.ID = " & Fie_Factor & ".IdName inner join Define_FloatingCoding on Define_People.id=Define_FloatingCoding.AutoId and Define_FloatingCoding.stauto=0 WHERE IdFactor = " & idFactor & " ) AS d ) AS dd " & _
                "UNION ALL " & _
                "SELECT MonBed = (" & If(StateSanad = 3 Or StateSanad = 1 Or StateSanad = 8, 0, DarsadMon) & ") ,MonBes = (" & If(StateSanad = 3 Or StateSanad = 1 Or StateSanad = 8, DarsadMon, 0) & ") ,mon ,STATE = 0 ,N'تخفیفات حجمی' AS Disc ,moein_name ,TafsilName ,idmoein ,cast(IdTafsil AS NVARCHAR(max)) AS IdTafsil ,refrence " & _
                "FROM ( SELECT * ,MonBed = (0) ,MonBes = (0) ,STATE = 0 ,'' as moein_name ,nam as TafsilName ,Mon = (" & DarsadMon & ") FROM ( SELECT IdName ,'' as Idmoein ,Define_FloatingCoding.FloatingCoding as IdTafsil ,0 as refrence " & _
                "FROM " & Fie_Factor & " INNER JOIN Define_People ON Define_People.ID = " & Fie_Factor & ".IdName inner join Define_FloatingCoding on Define_People.id=Define_FloatingCoding.AutoId and Define_FloatingCoding.stauto=0 WHERE IdFactor = " & idFactor & " ) AS d ) AS dd " & _
                "UNION ALL " & _
                "SELECT MonBed = (" & If(StateSanad = 3 Or StateSanad = 1 Or StateSanad = 8, " 0 ", " mon ") & ") ,MonBes = (" & If(StateSanad = 3 Or StateSanad = 1 Or StateSanad = 8, " mon ", " 0 ") & ") ,mon ,STATE = 0 ,N'تخفیفات نقدی' AS Disc ,moein_name ,TafsilName ,idmoein ,IdTafsil ,refrence " & _
                "FROM ( SELECT * ,MonBed = (0) ,MonBes = (0) ,STATE = 0 ,'' as moein_name ,nam as TafsilName ,Mon = ( SELECT discount FROM " & Fie_Factor & " WHERE idfactor = " & idFactor & " ) FROM ( SELECT IdName ,'' as Idmoein ,Define_FloatingCoding.FloatingCoding as IdTafsil ,0 as refrence ,Define_People.nam FROM " & Fie_Factor & " INNER JOIN Define_People ON Define_People.ID = " & Fie_Factor & ".IdName " & _
                "inner join Define_FloatingCoding on Define_People.id=Define_FloatingCoding.AutoId and Define_FloatingCoding.stauto=0 WHERE " & _
                "IdFactor = " & idFactor & " ) AS d ) AS dd " & _
                "UNION ALL " & _
                "SELECT MonBed = (" & If(StateSanad = 3 Or StateSanad = 1 Or StateSanad = 8, MonAddedValue, 0) & ") ,MonBes = (" & _
                If(StateSanad = 3 Or StateSanad = 1 Or StateSanad = 8, 0, MonAddedValue) & ") ,mon ,STATE = 0 ,N'ارزش افزوده' AS Disc ,moein_name ,TafsilName ,idmoein ,IdTafsil ,refrence " & _
                "FROM ( SELECT * ,MonBed = (0) ,MonBes = (0) ,STATE = 0 ,'' as moein_name ,nam as TafsilName ,Mon = (" & MonAddedValue & ") FROM ( SELECT IdName ,Idmoein ,Define_FloatingCoding.FloatingCoding as IdTafsil ,0 as refrence ,Define_People.Nam FROM " & Fie_Factor & " " & _
                "INNER JOIN Define_People ON Define_People.ID = " & Fie_Factor & ".IdName inner join Define_FloatingCoding on Define_People.id=Define_FloatingCoding.AutoId and Define_FloatingCoding.stauto=0 WHERE IdFactor = " & idFactor & " ) AS d ) AS dd " & _
                "UNION ALL " & _
                "SELECT MonBed = (" & If(StateSanad = 3 Or StateSanad = 1 Or StateSanad = 8, MonAdd, 0) & ") ,MonBes = (" & _
                If(StateSanad = 3 Or StateSanad = 1 Or StateSanad = 8, 0, MonAdd) & ") ,mon ,STATE = 0 ,N'اضافات فاکتور' AS Disc ,moein_name ,TafsilName " & _
                ",'' as idmoein ,IdTafsil ,refrence " & _
                "FROM ( SELECT * ,MonBed = (0) ,MonBes = (0) ,STATE = 0 ,'' as moein_name ,nam as TafsilName ,Mon = (" & MonAdd & ") FROM ( SELECT IdName ,Idmoein ,Define_FloatingCoding.FloatingCoding as IdTafsil ,0 as refrence ,define_people.nam FROM " & Fie_Factor & " INNER JOIN Define_People ON Define_People.ID = " & Fie_Factor & ".IdName inner join Define_FloatingCoding on Define_People.id=Define_FloatingCoding.AutoId and Define_FloatingCoding.stauto=0 WHERE IdFactor = " & idFactor & " ) AS d ) AS dd " & _
                "UNION ALL " & _
                "SELECT MonBed = (" & If(StateSanad = 3 Or StateSanad = 1 Or StateSanad = 8, 0, MonDec) & ") ,MonBes = (" & _
                If(StateSanad = 3 Or StateSanad = 1 Or StateSanad = 8, MonDec, 0) & _
                ") ,mon ,STATE = 0 ,N'کسورات فاکتور' AS Disc ,moein_name ,TafsilName " & _
                ",'' as idmoein ,IdTafsil ,refrence " & _
                "FROM ( SELECT * ,MonBed = (0) ,MonBes = (0) ,STATE = 0 ,'' as moein_name ,nam as TafsilName ,Mon = (" & MonDec & ") FROM ( SELECT IdName ,Idmoein ,Define_FloatingCoding.FloatingCoding as IdTafsil ,0 as refrence ,define_people.nam FROM " & Fie_Factor & " INNER JOIN Define_People ON Define_People.ID = " & Fie_Factor & ".IdName inner join Define_FloatingCoding on Define_People.id=Define_FloatingCoding.AutoId and Define_FloatingCoding.stauto=0 WHERE IdFactor = " & idFactor & " ) AS d ) AS dd"
        End If
    End Sub

End Class
