Partial Friend Class GetSanadInfo
    ''' <summary>
    ''' Builds the voucher lines for one invoice into PublicFunction.ItemAutoSanad and saves them
    ''' only when debit equals credit and isPreview is off. typeSanad selects the invoice tables: 0
    ''' purchase, 1 purchase return, 3 sale, 4 sale return, 6 damage, 8 service. Types 2, 5 and 7
    ''' set only a caption.
    ''' </summary>
    Friend Sub GetFactor(ByVal idFactor As Integer, ByVal typeSanad As String)
        ' typeSanad is a String but is compared with numbers throughout (typeSanad = 3). VB
        ' converts the text to a number for each test, so "3" matches 3. Text that is not a number
        ' throws InvalidCastException and ends in the Catch at the bottom before any SQL runs.
        Try
            ' Every branch of the type chain below sets this caption. It is written into the
            ' article-description text of the first query and passed to SaveManualsanad as the
            ' voucher title. A type outside 0 to 8 leaves it empty.
            Dim CaptionSanad As String = ""
            ' Header table for the chosen invoice type. It is spliced into every SQL string below,
            ' so it must be set before the first query runs. Types 2, 5 and 7 and any unknown type
            ' leave it empty.
            Dim TableList As String = ""
            ' Line table that pairs with TableList. Every join below matches the two on IdFactor,
            ' so both must name the same invoice kind.
            Dim TableKalaList As String = ""
            ' Only the damage branch sets this. It is the account credited with the cost of
            ' damaged goods in the damage query.
            Dim TheRefrenceBed As Long = 0
            ' Only the damage branch sets this. It is the account debited with the damage invoice
            ' total.
            Dim TheRefrenceBedDamageLose As Long = 0
            ' Account that takes the goods amount (_Mon) in the main query. It stays 0 except when
            ' a purchase return copies moein2 into it. A row looked up with refrence 0 never
            ' survives, because the final WHERE refrence > 0 removes it.
            Dim moeinbox1 As Long = 0
            ' Account for the volume-discount row built in StrNot_pay_Havaleh. The number of
            ' digits in this code decides which of the two query forms is used there.
            Dim moeinbank1 As Long = 0
            ' Account for the added-value amount (_MonAddedValue). Type 7 sets it to 0 explicitly,
            ' and other types without a branch keep 0.
            Dim moein31 As Long = 0
            ' Account for invoice additions (_MonAdd). This starting value stays in force for
            ' sale, purchase return, service and the types that never reassign it. Purchase and
            ' sale return swap the two built-in 13-digit codes between moein32 and moein1.
            Dim moein32 As Long = 6030050000001
            ' Account for invoice deductions (_MonDec). Its built-in default is swapped with
            ' moein32's in exactly the same branches, so the two defaults always differ.
            Dim moein1 As Long = 8030310000001
            Dim moein2 As Long = 0
            ' IIf is an ordinary function, so both branches are evaluated before one is picked.
            ' Types 0 and 1 get 302001, and every other type, including 3 and 4, gets 103002.
            ' These are the same two codes the cheque rows further down choose between by cheque
            ' kind.
            Dim moein19 As Long = IIf(typeSanad = 3 Or typeSanad = 4, 103002, IIf(typeSanad = 0 Or typeSanad = 1, 302001, 103002))
            ' Account that receives the header's discount column in the main query, where its
            ' refrence is forced onto the row. Every type branch that sets it uses the same
            ' fallback, so this default only stands for types that never reach one of those
            ' branches.
            Dim moein0 As Long = 602003
            ' A zero from GetDefaultRefrence means no account is configured, and the built-in code
            ' is used instead. The same pattern holds for every account below.
            Dim moein12 As Long = If(PublicFunction.GetDefaultRefrence(typeSanad, 9) = 0, 107017, PublicFunction.GetDefaultRefrence(typeSanad, 9))
            ' Reads settings slot 9, the same slot as moein12, so a configured slot gives both
            ' variables the same account. Only the fallbacks differ. moein12 is used for sales and
            ' moein13 for sale returns.
            Dim moein13 As Long = If(PublicFunction.GetDefaultRefrence(typeSanad, 9) = 0, 107018, PublicFunction.GetDefaultRefrence(typeSanad, 9))
            ' Account for the computed cost of goods. Purchase returns credit it, sales credit it
            ' and sale returns debit it, each through StrNot_Pay_Moein.
            Dim moein17 As Long = If(PublicFunction.GetDefaultRefrence(typeSanad, 10) = 0, 107003, PublicFunction.GetDefaultRefrence(typeSanad, 10))
            ' Stays 0 except for sales and sale returns. For a purchase return the service row
            ' then looks up refrence 0 with zero amounts, and the outer MonBed > 0 OR MonBes > 0
            ' filter drops it.
            Dim moein108 As Long = 0
            ' Only the damage branch fills this. It becomes the voucher date for type 6, because
            ' dt_Kala has no row in that case.
            Dim DateDamage As String = ""
            ' Each branch picks the header and line tables and resolves the accounts through
            ' GetDefaultRefrence(type, slot). The slot number identifies which account the setting
            ' holds, and a 0 result falls back to the built-in code written next to it.
            If typeSanad = 0 Then
                ' خرید
                TableList = "ListFactorBuy"
                ' Purchase lines are read from this table joined to ListFactorBuy on IdFactor.
                TableKalaList = "KalaFactorBuy"
                ' Set to 0 so the goods-amount row is dropped for purchases. The goods value
                ' reaches the voucher through the moein2 row instead.
                moeinbox1 = 0
                ' Volume-discount account for purchases. Its built-in code has six digits, so
                ' StrNot_pay_Havaleh takes the single-account form when it falls back.
                moeinbank1 = If(PublicFunction.GetDefaultRefrence(typeSanad, 3) = 0, 603003, PublicFunction.GetDefaultRefrence(typeSanad, 3))
                ' The added-value account uses the same fallback for every type that sets it.
                moein31 = If(PublicFunction.GetDefaultRefrence(typeSanad, 4) = 0, 301004, PublicFunction.GetDefaultRefrence(typeSanad, 4))
                ' For purchases the built-in additions code is the one the declaration gave
                ' moein1. It is swapped back for purchase returns, sales and services.
                moein32 = If(PublicFunction.GetDefaultRefrence(typeSanad, 5) = 0, 8030310000001, PublicFunction.GetDefaultRefrence(typeSanad, 5))
                ' The deductions default is likewise swapped relative to its declaration.
                moein1 = If(PublicFunction.GetDefaultRefrence(typeSanad, 6) = 0, 6030050000001, PublicFunction.GetDefaultRefrence(typeSanad, 6))
                ' For a purchase, moein2 is the row debited with the goods amount. That is _Mon,
                ' or _Mon less volume discount when STMojodyKhalesSanad is on. Its fallback 107003
                ' equals moein17's.
                moein2 = If(PublicFunction.GetDefaultRefrence(0, 7) = 0, 107003, PublicFunction.GetDefaultRefrence(typeSanad, 7))
                ' Account that the header's cash-discount column is posted to. The payment side
                ' follows the 3/1/8 rule.
                moein0 = If(PublicFunction.GetDefaultRefrence(typeSanad, 8) = 0, 602003, PublicFunction.GetDefaultRefrence(typeSanad, 8))
                ' Also used in the article text that lists the item ids.
                CaptionSanad = "خرید"
            ElseIf typeSanad = 1 Then
                ' برگشت از خرید
                TableList = "ListFactorBackBuy"
                ' Purchase-return lines. The cost lookup further down reads this same table
                ' directly by name.
                TableKalaList = "KalaFactorBackBuy"
                ' Reset to 0 here. The STSystemAccountingKala test just below may replace it with
                ' moein2.
                moeinbox1 = 0
                ' Same settings slots and fallbacks as a purchase for the discount account.
                moeinbank1 = If(PublicFunction.GetDefaultRefrence(typeSanad, 3) = 0, 603003, PublicFunction.GetDefaultRefrence(typeSanad, 3))
                ' Added-value account, with the same slot and fallback as every other type.
                moein31 = If(PublicFunction.GetDefaultRefrence(typeSanad, 4) = 0, 301004, PublicFunction.GetDefaultRefrence(typeSanad, 4))
                ' For purchase returns the additions and deductions defaults revert to the
                ' declaration's order, the opposite of a purchase.
                moein32 = If(PublicFunction.GetDefaultRefrence(typeSanad, 5) = 0, 6030050000001, PublicFunction.GetDefaultRefrence(typeSanad, 5))
                ' Deductions account, with a default swapped relative to the purchase branch.
                moein1 = If(PublicFunction.GetDefaultRefrence(typeSanad, 6) = 0, 8030310000001, PublicFunction.GetDefaultRefrence(typeSanad, 6))
                ' With STSystemAccountingKala on, this code also becomes moeinbox1, so the goods
                ' credit lands on it. Otherwise the moein2 row has zero amounts for type 1 and is
                ' filtered out.
                moein2 = If(PublicFunction.GetDefaultRefrence(typeSanad, 7) = 0, 107003, PublicFunction.GetDefaultRefrence(typeSanad, 7))
                ' Cash-discount account, with the shared fallback.
                moein0 = If(PublicFunction.GetDefaultRefrence(typeSanad, 8) = 0, 602003, PublicFunction.GetDefaultRefrence(typeSanad, 8))
                ' Caption for purchase returns, used in the article text and as the voucher title.
                CaptionSanad = "برگشت از خرید"
                ' With STSystemAccountingKala on, the goods-amount line for a purchase return
                ' posts to moein2 instead of the unset box account.
                If PublicFunction.STSystemAccountingKala Then
                    ' Copying moein2 here is what lets the goods row survive the refrence > 0
                    ' filter for purchase returns.
                    moeinbox1 = moein2
                End If
            ElseIf typeSanad = 2 Then
                ' خرید امانی
                CaptionSanad = "خرید امانی"
            ElseIf typeSanad = 3 Then
                'فروش
                TableList = "ListFactorSell"
                ' Sale lines. This table is also the one queried for per-line costs later.
                TableKalaList = "KalaFactorSell"
                ' Zero so the goods row drops. A sale credits goods through moein12 in
                ' StrNot_Pay_Moein instead.
                moeinbox1 = 0
                ' Volume-discount account for sales. It is debited, because type 3 is on the
                ' receiving side of the 3/1/8 rule.
                moeinbank1 = If(PublicFunction.GetDefaultRefrence(typeSanad, 3) = 0, 602002, PublicFunction.GetDefaultRefrence(typeSanad, 3))
                ' Added-value account for sales. It is credited under the 3/1/8 rule.
                moein31 = If(PublicFunction.GetDefaultRefrence(typeSanad, 4) = 0, 301004, PublicFunction.GetDefaultRefrence(typeSanad, 4))
                ' Additions account for sales, credited.
                moein32 = If(PublicFunction.GetDefaultRefrence(typeSanad, 5) = 0, 6030050000001, PublicFunction.GetDefaultRefrence(typeSanad, 5))
                ' Deductions account for sales, debited.
                moein1 = If(PublicFunction.GetDefaultRefrence(typeSanad, 6) = 0, 8030310000001, PublicFunction.GetDefaultRefrence(typeSanad, 6))
                ' For a sale, moein2 is debited with the computed cost (_BesMoeinKalaState). This
                ' pairs with the moein17 credit in StrNot_Pay_Moein.
                moein2 = If(PublicFunction.GetDefaultRefrence(typeSanad, 7) = 0, 701001, PublicFunction.GetDefaultRefrence(typeSanad, 7))
                ' Cash-discount account for sales.
                moein0 = If(PublicFunction.GetDefaultRefrence(typeSanad, 8) = 0, 602003, PublicFunction.GetDefaultRefrence(typeSanad, 8))
                ' Caption for sales.
                CaptionSanad = "فروش"
                ' Read from the type-8 settings slot, not this type's, so sales and sale returns
                ' use the service account configured there.
                moein108 = If(PublicFunction.GetDefaultRefrence(8, 2) = 0, 601002, PublicFunction.GetDefaultRefrence(8, 2))
            ElseIf typeSanad = 4 Then
                ' برگشت از فروش
                TableList = "ListFactorBackSell"
                TableKalaList = "KalaFactorBackSell"
                moeinbox1 = 0
                moeinbank1 = If(PublicFunction.GetDefaultRefrence(typeSanad, 3) = 0, 602001, PublicFunction.GetDefaultRefrence(typeSanad, 3))
                moein31 = If(PublicFunction.GetDefaultRefrence(typeSanad, 4) = 0, 301004, PublicFunction.GetDefaultRefrence(typeSanad, 4))
                moein32 = If(PublicFunction.GetDefaultRefrence(typeSanad, 5) = 0, 8030310000001, PublicFunction.GetDefaultRefrence(typeSanad, 5))
                moein1 = If(PublicFunction.GetDefaultRefrence(typeSanad, 6) = 0, 6030050000001, PublicFunction.GetDefaultRefrence(typeSanad, 6))
                moein2 = If(PublicFunction.GetDefaultRefrence(typeSanad, 7) = 0, 701001, PublicFunction.GetDefaultRefrence(typeSanad, 7))
                moein0 = If(PublicFunction.GetDefaultRefrence(typeSanad, 8) = 0, 602003, PublicFunction.GetDefaultRefrence(typeSanad, 8))
                CaptionSanad = "برگشت از فروش"
                ' Sale returns use the same service account as sales, read from the type-8
                ' settings slot.
                moein108 = If(PublicFunction.GetDefaultRefrence(8, 2) = 0, 601002, PublicFunction.GetDefaultRefrence(8, 2))
            ElseIf typeSanad = 5 Then
                ' فروش امانی
                CaptionSanad = "فروش امانی"
            ElseIf typeSanad = 6 Then
                ' ضایعات
                TableList = "ListFactorDamage"
                ' Damage lines. The damage branch below also reads KalaFactorDamage directly by
                ' name.
                TableKalaList = "KalaFactorDamage"
                ' Account credited with the damage cost, or with the invoice total when
                ' STSystemAccountingKala is on.
                TheRefrenceBed = If(PublicFunction.GetDefaultRefrence(typeSanad, 1) = 0, 701001, PublicFunction.GetDefaultRefrence(typeSanad, 1))
                ' Account debited with the damage invoice total. When cost and total are equal,
                ' str3 repeats this account's row for SELECT distinct to merge.
                TheRefrenceBedDamageLose = If(PublicFunction.GetDefaultRefrence(typeSanad, 0) = 0, 803032, PublicFunction.GetDefaultRefrence(typeSanad, 0))
                ' Caption for damage. Its article description stays empty because dt_Kala is not
                ' filled for this type.
                CaptionSanad = "ضایعات"
            ElseIf typeSanad = 7 Then
                ' پیش فاکتور
                moein31 = 0
                ' No tables are set for this type, so it never reaches a saved voucher.
                CaptionSanad = "پیش فاکتور"
            ElseIf typeSanad = 8 Then
                ' خدمات
                TableList = "ListFactorService"
                ' Service lines are keyed by idservice and joined to Define_Service in the
                ' aggregate query.
                TableKalaList = "KalaFactorService"
                ' Zero so the goods row drops. Service revenue goes to moein2 instead.
                moeinbox1 = 0
                ' Volume-discount account for services, debited under the 3/1/8 rule.
                moeinbank1 = If(PublicFunction.GetDefaultRefrence(typeSanad, 3) = 0, 602002, PublicFunction.GetDefaultRefrence(typeSanad, 3))
                ' Added-value account for services, credited.
                moein31 = If(PublicFunction.GetDefaultRefrence(typeSanad, 4) = 0, 301004, PublicFunction.GetDefaultRefrence(typeSanad, 4))
                ' Additions account for services, credited.
                moein32 = If(PublicFunction.GetDefaultRefrence(typeSanad, 5) = 0, 6030050000001, PublicFunction.GetDefaultRefrence(typeSanad, 5))
                ' Deductions account for services, debited.
                moein1 = If(PublicFunction.GetDefaultRefrence(typeSanad, 6) = 0, 8030310000001, PublicFunction.GetDefaultRefrence(typeSanad, 6))
                ' For a service invoice, moein2 is credited with the full _Mon, because
                ' _BesMoeinKalaState is never replaced by a cost for type 8.
                moein2 = If(PublicFunction.GetDefaultRefrence(typeSanad, 7) = 0, 701003, PublicFunction.GetDefaultRefrence(typeSanad, 7))
                ' Cash-discount account for services.
                moein0 = If(PublicFunction.GetDefaultRefrence(typeSanad, 8) = 0, 602003, PublicFunction.GetDefaultRefrence(typeSanad, 8))
                ' Caption for services.
                CaptionSanad = "خدمات"
            End If
            ' (State = Open) = False is True only when the connection is not open, so an open
            ' connection is reused as is.
            If PublicFunction.ConectionBank.State = ConnectionState.Open = False Then
                ' The shared connection is opened only for the user-id lookup and is closed again
                ' straight after it.
                PublicFunction.ConectionBank.Open()
            End If
            ' IdUserAuto holds the invoice's user and is passed as the last argument when the
            ' voucher is saved.
            Using cmd2 As New SqlClient.SqlCommand("select iduser from  " & TableList & " where Idfactor=" & idFactor, PublicFunction.ConectionBank)
                ' idFactor is an Integer, so it appears in the SQL text as plain digits. When
                ' TableList is empty (types 2, 5, 7 or an unknown type), the statement has no
                ' table name, and the SQL error goes to the Catch before any voucher work.
                IdUserAuto = cmd2.ExecuteScalar()
            End Using
            ' Closed because every query after this point goes through adapters built on
            ' DataSource, not on the shared connection.
            If PublicFunction.ConectionBank.State <> ConnectionState.Closed Then
                ' Closing here also matches GetEndfe, which reopens the shared connection itself
                ' when it finds it closed.
                PublicFunction.ConectionBank.Close()
            End If
            ' Account that takes the difference between invoice amounts and computed cost.
            Dim newCode As Int64 = If(PublicFunction.GetDefaultRefrence(30, 0) = 0, 603008, PublicFunction.GetDefaultRefrence(30, 0))
            ' For non-damage types this holds the one aggregate row of invoice totals. Its Disc,
            ' d_date and KalaListId feed the article text and the save.
            Dim dt_Kala As New DataTable
            ' Final query text. Each branch builds it whole, and it is the only query whose rows
            ' become voucher lines.
            Dim StrWhere As String = ""
            ' Result rows of StrWhere. Each row becomes one ItemAutoSanad entry in the order
            ' returned.
            Dim dt_moein As New DataTable
            ' Column used only to build the comma-separated id list in KalaListId.
            Dim IdKalaColumn As String = "idkala"
            ' Service invoices key their lines by idservice, so the article description lists
            ' service ids.
            If typeSanad = 8 Then
                IdKalaColumn = "idservice"
            End If
            ' Only when MultiHavaleh is on: one line per bank transfer linked to this invoice
            ' through havaleh_Id with Type_R equal to the voucher type. It is a debit for types 3,
            ' 1 and 8 and a credit otherwise, like the other payment lines.
            Dim StrMultiHavaleh As String = If(PublicFunction.MultiHavaleh, " Union all " &
          "SELECT MonBed = (" & IIf(typeSanad = 3 Or typeSanad = 1 Or typeSanad = 8, "mon", "0") & " ) ,MonBes = (" & IIf(typeSanad = 3 Or typeSanad = 1 Or typeSanad = 8, "0", "mon") & ") ,STATE = 0 ,mon ,( SELECT DiscHavaleh FROM " & TableList & " WHERE IdFactor = " & idFactor & " ) AS Disc ,(select nam from Define_Coding where IdTafsil=0 and Idmoein=a.Idmoein and idKol=a.idKol and Idgroup=a.Idgroup ) moein_name ,Define_Bank.n_bank As TafsilName ,idmoein ,cast(IdTafsil AS NVARCHAR(max)) AS IdTafsil ,Define_Bank.refrence FROM " & TableList & " INNER JOIN havaleh_Id ON havaleh_Id.IdsanadRelation = " & TableList & ".idfactor And havaleh_Id.Type_R=" & typeSanad & " INNER JOIN Moein_Bank ON havaleh_Id.IdMoeinBank = Moein_Bank.ID INNER JOIN Define_Bank ON Moein_Bank.IDBank = Define_Bank.ID INNER JOIN Define_Coding a ON Define_Bank.refrence = a.refrence WHERE " & TableList & ".idfactor =" & idFactor,
          "")
            ' The damage voucher has three parts: a loss debit, a cost credit and an optional
            ' balancing row. It never fills dt_Kala.
            If typeSanad = 6 Then
                ' Extra SQL spliced into the loss-debit SELECT. It stays empty when
                ' STSystemAccountingKala is on.
                Dim str3 As String = ""
                ' Accumulates the cost of the damaged goods as a money amount, and is later
                ' replaced by the invoice total when STSystemAccountingKala is on.
                Dim DiscountFactor As Double = 0
                ' Invoice total taken from MonFac. It is compared with the cost total to size the
                ' balancing row.
                Dim _MonFactor As Long = 0
                ' Header query result for the damage invoice.
                Dim dt2 As New DataTable
                ' MonFac is the sum of line amounts, 0 when the invoice has no lines. Discount is
                ' a constant 0 here and is not read later.
                Using da As New SqlClient.SqlDataAdapter("SELECT IdFactor ,D_date ,MonFac ,Discount FROM ( SELECT IdFactor ,D_date ,( SELECT ISNULL(SUM(Mon), 0) AS MonFac FROM KalaFactorDamage WHERE IdFactor = ListFactor.IdFactor ) AS MonFac ,(0) AS Discount FROM ( SELECT IdFactor ,D_date ,D_date2 FROM ListFactorDamage WHERE  (IdFactor = " & idFactor & ") ) AS ListFactor ) AS EndList ORDER BY IdFactor", PublicFunction.DataSource)
                    ' Filled through DataSource, so the shared connection stays closed.
                    da.Fill(dt2)
                End Using
                ' Unit cost of the current line. It is reset before every lookup so a failed
                ' lookup never carries over an old value.
                Dim EndFe As Double = 0
                ' Throws when the damage invoice is missing, which ends in the catch below.
                _MonFactor = dt2.Rows(0)("MonFac")
                ' Kept for the save call, because the damage voucher takes its date from here.
                DateDamage = dt2.Rows(0)("D_date")
                ' Per-item costing runs only when goods are not posted at invoice value.
                If PublicFunction.STSystemAccountingKala = False Then
                    ' Reset before the loop, so the total covers only this invoice's lines.
                    DiscountFactor = 0
                    ' Recreated for each header row, so lines from one header never mix with
                    ' another's.
                    Dim dt5 As DataTable
                    ' dt2 is filtered to idFactor, so this loop walks only that invoice's header
                    ' rows.
                    For I As Integer = 0 To dt2.Rows.Count - 1
                        ' A fresh table per header, because Fill would otherwise append to the
                        ' previous lines.
                        dt5 = New DataTable
                        ' Co is the count in the line's unit and Str1 names that unit. Example: DK
                        ' 1, JozCount 12 and fe 50 give Co 12, Str1 'JOZ' and Mon 600. The inner
                        ' join on Define_Kala skips lines whose item is not defined.
                        Using da As New SqlClient.SqlDataAdapter("select IdKala ,KolCount ,JozCount ,fe,( ( fe  ) * ( CASE WHEN DK = 1 THEN JozCount ELSE KolCount END ) ) AS Mon ,DK ,KalaFactorDamage .IdFactor AS IdFactor ,D_date ,( CASE WHEN DK = 1 THEN (JozCount) ELSE (KolCount) END ) AS Co ,( CASE WHEN DK = 1 THEN 'JOZ' ELSE 'KOL' END ) AS Str1,idanbar,isnull(batch,'') as batch from KalaFactorDamage inner join ListFactorDamage on ListFactorDamage.IdFactor=KalaFactorDamage.IdFactor inner join Define_Kala on Define_Kala.id=KalaFactorDamage.IdKala where ListFactorDamage.IdFactor= " & dt2.Rows(I)("IdFactor"), PublicFunction.DataSource)
                            ' Filled through DataSource, independently of the shared connection.
                            da.Fill(dt5)
                        End Using
                        ' Each line adds its own cost times its count to DiscountFactor.
                        For i2 As Integer = 0 To dt5.Rows.Count - 1
                            ' Cleared so the zero test below reflects only this line's lookup.
                            EndFe = 0
                            ' The batch is passed to the cost lookup only when ExpState or
                            ' PartNumber is 1. Otherwise cost is looked up without a batch.
                            If PublicFunction.ExpState = 1 Or PublicFunction.PartNumber = 1 Then
                                ' The two calls differ only in the batch argument. All other
                                ' arguments, including date, invoice, unit and store, come from
                                ' the same line.
                                EndFe = PublicFunction.GetCostKalaDamage(dt5.Rows(i2)("IdKala"), dt5.Rows(i2)("Co"), dt5.Rows(i2)("Str1"), "", dt5.Rows(i2)("D_date"), "True", "True", dt5.Rows(i2)("Batch"), dt5.Rows(i2)("IdFactor"), 1, 0, dt5.Rows(i2)("IdAnbar"))
                            Else
                                ' Same lookup with an empty batch, used when neither ExpState nor
                                ' PartNumber is 1.
                                EndFe = PublicFunction.GetCostKalaDamage(dt5.Rows(i2)("IdKala"), dt5.Rows(i2)("Co"), dt5.Rows(i2)("Str1"), "", dt5.Rows(i2)("D_date"), "True", "True", "", dt5.Rows(i2)("IdFactor"), 1, 0, dt5.Rows(i2)("IdAnbar"))
                            End If
                            ' When no cost is found for a damaged item, its invoice price stands
                            ' in so the item still adds to the credited amount.
                            If EndFe = 0 Then
                                ' Example: fe 50 and Co 12 add 600 when no cost is found.
                                DiscountFactor += dt5.Rows(i2)("fe") * dt5.Rows(i2)("Co")
                            Else
                                ' Example: unit cost 45 and Co 12 add 540 to the cost total.
                                DiscountFactor += EndFe * dt5.Rows(i2)("Co")
                            End If
                        Next
                    Next
                End If
                ' With STSystemAccountingKala on, cost is taken as the invoice total, so str3
                ' stays empty and the voucher is just total debit against total credit.
                If PublicFunction.STSystemAccountingKala Then
                    ' With cost equal to the total, the loss debit and the cost credit carry the
                    ' same amount and no balancing row is needed.
                    DiscountFactor = _MonFactor
                Else
                    ' Rounded to whole units before it is written into the SQL text. This makes
                    ' the later cast to bigint exact and keeps the difference row an integer.
                    DiscountFactor = Math.Round(DiscountFactor, 0)
                    ' For type 6 the gap between invoice total and cost goes to newCode. It is a
                    ' debit when cost is higher, otherwise a credit. Example: total 1000 and cost
                    ' 1200 gives a 200 debit, so 1000 + 200 = 1200 credited. Total 1200 and cost
                    ' 1000 gives a 200 credit. The outer filter drops the row when both sides are
                    ' zero.
                    str3 = If((_MonFactor - DiscountFactor) = 0,
                " UNION ALL " &
                "SELECT MonBed ,MonBes ,StateBes ,Mon ,Disc ,refrence ,d_date " &
                "FROM ( " &
                "SELECT ( (" & DiscountFactor & ")) AS MonBed " &
                ",(0) AS MonBes " &
                ",0 AS StateBes " &
                ",sum(Mon) AS Mon " &
                ",max(" & TableList & ".Disc) AS Disc " &
                ",refrence = (" & TheRefrenceBedDamageLose & ") " &
                ",max(d_date) AS d_date " &
                "FROM " & TableList & " " &
                "INNER JOIN " & TableKalaList & " ON " & TableKalaList & ".idfactor = " & TableList & ".IdFactor " &
                "WHERE " & TableList & ".IdFactor = " & idFactor & " " &
                ") AS InnerList " &
                "WHERE InnerList.MonBes > 0 " &
                "OR InnerList.MonBed > 0 ", " ") &
                "  UNION ALL " &
                "SELECT * From(SELECT MonBed = " & If(typeSanad = 6, If((_MonFactor - DiscountFactor) < 0, DiscountFactor - _MonFactor, 0), If((_MonFactor - DiscountFactor) > 0, _MonFactor - DiscountFactor, 0)) & " " &
                ",MonBes = " & If(typeSanad = 6, If((_MonFactor - DiscountFactor) < 0, 0, _MonFactor - DiscountFactor), If((_MonFactor - DiscountFactor) < 0, DiscountFactor - _MonFactor, 0)) & " " &
                ",StateBes = 0 " &
                ",mon = " & If(typeSanad = 6, If((_MonFactor - DiscountFactor) < 0, DiscountFactor - _MonFactor, 0), If((_MonFactor - DiscountFactor) > 0, _MonFactor - DiscountFactor, 0)) & " " &
                ",Disc = '' " &
                ",refrence " &
                ",cast(d_date as nvarchar(max)) as d_date " &
                "FROM Define_Coding " &
                "WHERE refrence= " & newCode & " ) As List where (List.MonBes>0 or List.MonBed>0)"
                End If
                ' The damage voucher debits TheRefrenceBedDamageLose with the invoice total and
                ' credits TheRefrenceBed with the cost. str3 adds the balancing row between them.
                ' When the difference is zero, str3 instead adds a loss row whose values all equal
                ' the first loss row. SELECT distinct then keeps only one, so removing distinct
                ' would count the loss debit twice and unbalance the voucher.
                StrWhere = "SELECT distinct * " &
                            ",moeinName = ( SELECT TOP 1 nam FROM Define_Coding WHERE Idgroup = dd.Idgroup AND idKol = dd.idKol AND idmoein = dd.idmoein AND IdTafsil = 0 ) " &
                            ",tafsilname = ( SELECT nam FROM Define_Coding WHERE Idgroup = dd.Idgroup AND idKol = dd.idKol AND idmoein = dd.idmoein AND IdTafsil = dd.IdTafsil ) " &
                            "FROM ( " &
                            "SELECT d.* ,idgroup ,idKol ,idmoein ,idtafsil " &
                            "FROM ( " &
                            "SELECT sum(Mon) AS MonBed ,0 AS MonBes ,0 AS StateBes " &
                            ",sum(Mon) AS Mon " &
                            ",max(" & TableList & ".Disc) AS Disc " &
                            ",refrence = (" & TheRefrenceBedDamageLose & ") " &
                            ",max(d_date) AS d_date " &
                            "FROM " & TableList & " " &
                            "INNER JOIN " & TableKalaList & " ON " & TableKalaList & ".idfactor = " & TableList & ".IdFactor " &
                            "WHERE " & TableList & ".IdFactor = " & idFactor & " " & str3 & " " &
                            "UNION ALL " &
                            "SELECT 0 AS MonBed " &
                            ",max(cast(" & DiscountFactor & "  as bigint)) AS MonBes " &
                            ",1 AS StateBes " &
                            ",max(cast(" & DiscountFactor & "  as bigint)) AS Mon " &
                            ",max(" & TableList & ".Disc) AS Disc " &
                            ",refrence = (" & TheRefrenceBed & ") " &
                            ",max(d_date) AS d_date " &
                            "FROM " & TableList & " " &
                            "INNER JOIN " & TableKalaList & " ON " & TableKalaList & ".idfactor = " & TableList & ".IdFactor " &
                            "WHERE " & TableList & ".IdFactor = " & idFactor & " " &
                            ") AS d " &
                            "INNER JOIN Define_Coding ON Define_Coding.refrence = d.refrence " &
                            ") AS dd"
            Else
                ' dt_Kala was just created, so it holds no rows before this Fill.
                dt_Kala.Clear()
                ' This returns one aggregate row. Cash, MonAdd, MonDec, MonHavaleh, Disc and
                ' D_Date are header values repeated on every item line, so max() yields the header
                ' value once. ServiceMon is filled only for type 3, from lines that have a
                ' service but no item. KalaListId lists the distinct item (or service) ids for the
                ' article description.
                Using dar As New SqlClient.SqlDataAdapter("select sum(mon) as Mon," & IIf(typeSanad = 3, "(select ISNULL(sum(mon),0) from  " & TableKalaList & "  where idfactor=" & idFactor & " and idkala is null and idservice is not null) as ServiceMon,", "(0) as ServiceMon,") & IIf(typeSanad = 3 Or typeSanad = 4, " ( SELECT discount FROM " & TableList & " WHERE idfactor = " & idFactor & " ) AS discountCash,", "") & _
"isnull(Sum(darsadmon),0) as darsadmon,isnull(sum(Monaddedvalue),0) as Monaddedvalue,max(Disc) as Disc,max(D_Date) as D_Date,isnull(max(Cash),0) as Cash,isnull(max(MonAdd),0) as MonAdd,isnull(max(MonDec),0) as MonDec,isnull(max(MonHavaleh), 0) AS MonHavaleh,(select N'  بابت  " & CaptionSanad & "  کالا با کد  '+ ' (' + (SELECT DISTINCT SUBSTRING(STUFF(( SELECT DISTINCT ' , ' + cast(" & IdKalaColumn & " AS NVARCHAR(max)) FROM " & TableKalaList & " a WHERE idfactor = " & idFactor & " FOR XML PATH('') ), 1, 1, '') , 2, len(STUFF(( SELECT DISTINCT ' , ' + cast(" & IdKalaColumn & " AS NVARCHAR(max)) FROM " & TableKalaList & " a WHERE idfactor = " & idFactor & " FOR XML PATH('') ), 1, 1, '')) ) ) + ') ' As KalaList) As KalaListId from(select " & TableList & ".d_date," & TableList & ".disc," & TableList & ".Cash," & TableList & ".MonAdd," & TableList & ".MonDec," & TableList & ".MonHavaleh,Mon=(" & If(typeSanad = 8, " Mon ", "Mon") & "),DarsadMon,MonAddedValue=Round(((( " & If(typeSanad = 8, "(Mon)", "(Mon)") & "-(darsadmon))*(darsad_AddedValue))/100),0) from " & TableKalaList & "  inner join " & TableList & " on " & TableList & ".IdFactor=" & TableKalaList & ".IdFactor  " & If(typeSanad = 8, " inner join Define_Service on Define_Service.Id=" & TableKalaList & ".IdService ", " Left join Define_Kala on Define_Kala.Id=" & TableKalaList & ".IdKala  left join Define_Service on Define_Service.ID=" & TableKalaList & ".IdService") & "  where " & TableList & ".IdFactor=" & idFactor & " ) as d", PublicFunction.DataSource)
                    ' An aggregate without GROUP BY always returns exactly one row. With no
                    ' matching lines, Mon comes back NULL, and the Long conversion of _Mon below
                    ' throws into the Catch. Example for MonAddedValue: Mon 10000, darsadmon 1000
                    ' and rate 9 give Round(9000 * 9 / 100, 0) = 810.
                    dar.Fill(dt_Kala)
                End Using

                ' _Mon leaves out the service amount because services get their own line on
                ' moein108. _BedMonDamageLosr is the goods amount net of volume discount. Example:
                ' Mon 10000 and DarsadMon 1000 give 9000.
                Dim _Mon As Long = dt_Kala.Rows(0)("Mon") - dt_Kala.Rows(0)("ServiceMon")
                ' Sum of per-line volume discounts, 0 when none, because the SQL wraps it in
                ' isnull.
                Dim _DarsadMon As Long = dt_Kala.Rows(0)("DarsadMon")
                ' Sum of per-line rounded added-value amounts.
                Dim _MonAddedValue As Long = dt_Kala.Rows(0)("MonAddedValue")
                ' Header additions, taken once through max().
                Dim _MonAdd As Long = dt_Kala.Rows(0)("MonAdd")
                ' Header deductions, taken once through max().
                Dim _MonDec As Long = dt_Kala.Rows(0)("MonDec")
                ' Goods amount credited to moein12 for a sale.
                Dim _BedMon As Long = _Mon
                ' Starts at _Mon. Purchase returns, sales and sale returns reset it to 0 and then
                ' to a computed cost. Purchases and services keep _Mon, which is what their moein2
                ' row posts.
                Dim _BesMoeinKalaState As Double = _Mon
                ' Used for the purchase moein2 row when STMojodyKhalesSanad is on, and as the
                ' credit on moein12 or moein13 in the sale-return string's sale case.
                Dim _BedMonDamageLosr As Long = _Mon - _DarsadMon
                Dim _BesMoeinKalaStateDamageLosr As Long = _Mon
                ' Goods net of volume discount plus added value. Example: 10000 - 1000 + 810 =
                ' 9810.
                Dim _BesMoeinKalaStateCaptionWork As Long = _Mon - _DarsadMon + _MonAddedValue
                ' Header cash amount. It goes on the party account as its own row in the main
                ' query.
                Dim _MonCash As Long = dt_Kala.Rows(0)("Cash")
                ' Header transfer amount. It also goes on the party account as a separate row.
                Dim _MonHavaleh As Long = dt_Kala.Rows(0)("MonHavaleh")
                ' Service amount, non-zero only for sales. It adds the service row on moein108 and
                ' is subtracted from the credit-sale row on the party account.
                Dim CaptionSevice As Long = dt_Kala.Rows(0)("ServiceMon")
                ' Extra rows spliced in right after the moein2 row. It stays empty for purchases
                ' and services.
                Dim StrNot_Pay_Moein As String = ""
                ' Only these three types replace the goods value with a computed cost and add the
                ' cost lines.
                If typeSanad = 3 Or typeSanad = 4 Or typeSanad = 1 Then
                    ' Purchase return: cost is found with GetEndfe, and the gap to the goods
                    ' amount goes to newCode.
                    If typeSanad = 1 Then
                        ' Zeroed so that, with STSystemAccountingKala on, no cost row is produced
                        ' and the moein17 line filters out.
                        _BesMoeinKalaState = 0
                        ' Costing is skipped when goods are posted at invoice value.
                        If PublicFunction.STSystemAccountingKala = False Then
                            ' Holds the active purchase-return header, or nothing.
                            Dim dt4 As New DataTable
                            ' Only active purchase returns are read. An inactive one yields no
                            ' rows, leaving the cost at 0.
                            Using da As New SqlClient.SqlDataAdapter("SELECT IdFactor ,D_date ,Nam ,MonFac ,Discount  FROM ( SELECT IdFactor ,D_date ,Nam ,( SELECT ISNULL(SUM(Mon), 0) AS MonFac FROM KalaFactorbackBuy WHERE IdFactor = ListFactor.IdFactor ) AS MonFac ,( SELECT ISNULL(SUM(Discount), 0) AS Discount FROM ( SELECT ((Discount + MonDec) - MonAdd) AS Discount FROM ListFactorbackBuy WHERE IdFactor = ListFactor.IdFactor  ) AS ListDiscount ) AS Discount FROM ( SELECT IdFactor ,D_date ,Nam ,Code ,D_date2 FROM ListFactorBackBuy INNER JOIN Define_People ON ListFactorBackBuy.IdName = Define_People.ID INNER JOIN Define_City ON Define_People.IdCity = Define_City.Code WHERE (  ListFactorBackBuy.Activ = 1 )  AND (IdFactor=" & idFactor & ") ) AS ListFactor ) AS EndList ORDER BY IdFactor", PublicFunction.DataSource)
                                ' Only IdFactor is read from these rows. MonFac and Discount are
                                ' computed but not used by the loop.
                                da.Fill(dt4)
                            End Using
                            ' Unit cost from GetEndfe, which returns 0 on any error or on a DBNull
                            ' result.
                            Dim EndFe As Double = 0
                            Dim _Bf As String = ""
                            ' Reset again so only this invoice's lines make up the cost.
                            _BesMoeinKalaState = 0
                            ' Line table for one header row.
                            Dim dt5 As DataTable
                            ' Runs once per active header row. An inactive return skips the loop,
                            ' and the cost stays 0.
                            For I As Integer = 0 To dt4.Rows.Count - 1
                                ' Recreated so Fill does not append to the previous header's
                                ' lines.
                                dt5 = New DataTable
                                ' Mon is the line value net of its volume discount: fe * count -
                                ' DarsadMon. Example: fe 100, count 10 and DarsadMon 50 give 950.
                                ' Co and Str1 give the count and unit as in the damage query.
                                Using da As New SqlClient.SqlDataAdapter("SELECT IdKala ,KolCount ,JozCount ,( ( fe - ( CASE WHEN dk = 1 THEN (DarsadMon) / JozCount ELSE (DarsadMon) / KolCount END ) ) * ( CASE WHEN DK = 1 THEN JozCount ELSE KolCount END ) ) AS Mon ,DK ,KalaFactorBackBuy.IdFactor AS IdFactor ,D_date ,( CASE WHEN DK = 1 THEN (JozCount) ELSE (KolCount) END ) AS Co ,( CASE WHEN DK = 1 THEN 'JOZ' ELSE 'KOL' END ) AS Str1,idanbar,isnull(batch,'') as batch " &
                        " FROM KalaFactorBackBuy INNER JOIN Define_Kala ON Define_Kala.Id = KalaFactorBackBuy.IdKala INNER JOIN ListFactorBackBuy ON KalaFactorBackBuy.idfactor = ListFactorBackBuy.idfactor " &
                        "WHERE ListFactorBackBuy.IdFactor = " & dt4.Rows(I)("IdFactor"), PublicFunction.DataSource)
                                    ' Filled through DataSource. GetEndfe below opens the shared
                                    ' connection itself.
                                    da.Fill(dt5)
                                End Using
                                ' Each line adds either its cost or its own net value.
                                For i2 As Integer = 0 To dt5.Rows.Count - 1
                                    ' Cleared so the fallback test below sees only this line's
                                    ' result.
                                    EndFe = 0
                                    ' A zero cost from GetEndfe falls back to the line's own value
                                    ' net of volume discount.
                                    EndFe = GetEndfe(dt5.Rows(i2)("IdKala"), dt5.Rows(i2)("IdFactor"), "BuyBack", dt5.Rows(i2)("Str1"), dt5.Rows(i2)("Idanbar"), 1)
                                    If EndFe = 0 Then
                                        _BesMoeinKalaState += dt5.Rows(i2)("Mon")
                                    Else
                                        ' Example: unit cost 46 and Co 100 add 4600.
                                        _BesMoeinKalaState += EndFe * dt5.Rows(i2)("Co")
                                    End If
                                Next
                            Next
                        End If
                        ' Rounded before being written into SQL so the voucher amounts carry no
                        ' fractions.
                        _BesMoeinKalaState = Math.Round(_BesMoeinKalaState, 0)
                        ' Purchase-return lines: moein17 is credited with the cost. Unless
                        ' STSystemAccountingKala is on, the gap between goods amount and cost goes
                        ' to newCode: a debit when cost is higher, otherwise a credit. Example:
                        ' amount 5000 and cost 4600 give 4600 plus a 400 credit, 5000 in all.
                        StrNot_Pay_Moein = " Union all " &
                "Select nam As MoeinName , idgroup, idkol, idmoein, cast(IdTafsil As NVARCHAR(max)) As IdTafsil ,refrence" &
                " ,MonBed = " & If(typeSanad = 1, 0, _BesMoeinKalaState) &
               " ,MonBes = " & If(typeSanad = 1, _BesMoeinKalaState, 0) &
               " ,mon = " & _BesMoeinKalaState &
               " ,TafsilName = ''" &
               " FROM Define_Coding WHERE refrence = " & moein17 &
               If(PublicFunction.STSystemAccountingKala,
                          "",
                          " UNION ALL " &
               "SELECT nam AS MoeinName ,idgroup ,idkol ,idmoein ,cast(IdTafsil AS NVARCHAR(max)) AS IdTafsil ,refrence ,MonBed = " & If(typeSanad = 1, If(_Mon - _BesMoeinKalaState < 0, _BesMoeinKalaState - _Mon, 0), If(_Mon - _BesMoeinKalaState > 0, _Mon - _BesMoeinKalaState, 0)) & " ,MonBes = " & If(typeSanad = 1, If(_Mon - _BesMoeinKalaState < 0, 0, _Mon - _BesMoeinKalaState), If(_Mon - _BesMoeinKalaState < 0, _BesMoeinKalaState - _Mon, 0)) & " ,mon = " & (_Mon - _BesMoeinKalaState) &
               " ,TafsilName = ''" &
               " FROM Define_Coding WHERE refrence = " & newCode) &
                " UNION ALL " &
                "SELECT nam AS MoeinName ,idgroup ,idkol ,idmoein ,cast(IdTafsil AS NVARCHAR(max)) AS IdTafsil ,refrence ,MonBed = " & If(typeSanad = 1, 0, CaptionSevice) & " " &
                ",MonBes = " & If(typeSanad = 1, CaptionSevice, 0) & " " &
                ",mon = " & CaptionSevice & " " &
                ",TafsilName = '' " &
                "FROM Define_Coding " &
                "WHERE refrence =" & moein108 & " "
                    ElseIf typeSanad = 3 Then
                        ' Sale: cost comes from GetCostKalaWithDiscountForSodkala and is written
                        ' back to each line before the voucher is built.
                        _BesMoeinKalaState = 0
                        ' With goods posted at invoice value, cost stays 0, and the moein2 and
                        ' moein17 cost rows filter out.
                        If PublicFunction.STSystemAccountingKala = False Then
                            ' Holds the sale header when it is active with Stat 3.
                            Dim dt4 As New DataTable
                            ' Only sales with Stat 3 and Activ 1 are costed. Any other sale keeps
                            ' a cost of 0.
                            Using da As New SqlClient.SqlDataAdapter("SELECT IdFactor ,D_date ,Nam ,MonFac ,Discount ,Back = ( SELECT Count(IdFactor) FROM ListFactorBackSell WHERE IdFacSell = EndList.IdFactor ) FROM ( SELECT IdFactor ,D_date ,Nam ,( SELECT ISNULL(SUM(Mon), 0) AS MonFac FROM KalaFactorSell WHERE IdFactor = ListFactor.IdFactor ) AS MonFac ,( SELECT ISNULL(SUM(Discount), 0) AS Discount FROM ( SELECT ((Discount + MonDec) - MonAdd) AS Discount FROM ListFactorSell WHERE IdFactor = ListFactor.IdFactor UNION ALL SELECT ISNULL(SUM(Discount), 0) AS Discount FROM Get_Pay_Sanad WHERE Get_Pay_Sanad.[State] = 0 AND Get_Pay_Sanad.Active = 1 AND Id IN ( SELECT IdSanad FROM ( SELECT IdSanad ,COUNT(IdSanad) AS C_Count FROM PayLimitFrosh WHERE IdSanad IN ( SELECT IdSanad FROM PayLimitFrosh WHERE IdFactor = ListFactor.IdFactor ) GROUP BY IdSanad ) AS ListSanad WHERE C_Count = 1 ) ) AS ListDiscount ) AS Discount FROM ( SELECT IdFactor ,D_date ,Nam ,Code ,D_date2 FROM ListFactorSell INNER JOIN Define_People ON ListFactorSell.IdName = Define_People.ID INNER JOIN Define_City ON Define_People.IdCity = Define_City.Code WHERE ( ListFactorSell.Stat = 3 AND ListFactorSell.Activ = 1 )  AND (IdFactor=" & idFactor & ") ) AS ListFactor ) AS EndList ORDER BY IdFactor", PublicFunction.DataSource)
                                ' Only IdFactor is read from these rows. Back, MonFac and Discount
                                ' are computed but not used by the loop.
                                da.Fill(dt4)
                            End Using
                            ' Unit cost per line.
                            Dim EndFe As Double = 0
                            Dim _Bf As String = ""
                            ' Reset so only this invoice's lines count.
                            _BesMoeinKalaState = 0
                            ' Line table for one header row.
                            Dim dt5 As DataTable
                            ' Runs once per qualifying header row. A sale that is not Stat 3 and
                            ' active skips costing, and no FeEffective write happens.
                            For I As Integer = 0 To dt4.Rows.Count - 1
                                ' Fresh table per header, so Fill does not append.
                                dt5 = New DataTable
                                ' fe here is the line value after spreading the volume discount
                                ' over the units: (fe - darsadmon / count) * count. Example: fe
                                ' 100, count 10, darsadmon 50 gives 950.
                                Using da As New SqlClient.SqlDataAdapter("SELECT KalaFactorSell.Id As FactorSellId, IdKala ,KolCount ,JozCount ,( ( fe - ( CASE WHEN dk = 1 THEN (DarsadMon) / JozCount ELSE (DarsadMon) / KolCount END ) ) * ( CASE WHEN DK = 1 THEN JozCount ELSE KolCount END ) ) AS fe ,DK ,KalaFactorSell.IdFactor AS IdFactor,KalaFactorSell.FeEffective ,D_date ,( CASE WHEN DK = 1 THEN (JozCount) ELSE (KolCount) END ) AS Co ,( CASE WHEN DK = 1 THEN 'JOZ' ELSE 'KOL' END ) AS Str1,idanbar,isnull(batch,'') as batch  FROM KalaFactorSell " &
                                                    "INNER JOIN Define_Kala ON Define_Kala.Id = KalaFactorSell.IdKala " &
                                                    "INNER JOIN ListFactorSell ON KalaFactorSell.idfactor = listfactorsell.idfactor " &
                                                    "WHERE listfactorsell.IdFactor = " & dt4.Rows(I)("IdFactor"), PublicFunction.DataSource)
                                    ' Filled through DataSource.
                                    da.Fill(dt5)
                                End Using
                                ' The list is emptied before each invoice's lines so it holds only
                                ' the ids written back for that invoice.
                                KalaEndFeList.Clear()
                                ' Every sale line is costed separately, with no grouping, so each
                                ' KalaFactorSell row gets its own FeEffective.
                                For i2 As Integer = 0 To dt5.Rows.Count - 1
                                    ' Cleared so a line whose lookup returns nothing records 0
                                    ' rather than the previous line's cost.
                                    EndFe = 0
                                    ' Same batch rule as for damage: the batch is passed only when
                                    ' ExpState or PartNumber is 1.
                                    If PublicFunction.ExpState = 1 Or PublicFunction.PartNumber = 1 Then
                                        ' Called with the line's item, count, unit, date, batch,
                                        ' invoice and store.
                                        EndFe = PublicFunction.GetCostKalaWithDiscountForSodkala(dt5.Rows(i2)("IdKala"), dt5.Rows(i2)("Co"), dt5.Rows(i2)("Str1"), "", dt5.Rows(i2)("D_date"), "True", "True", dt5.Rows(i2)("Batch"), dt5.Rows(i2)("IdFactor"), 1, 0, dt5.Rows(i2)("IdAnbar"))
                                    Else
                                        ' Same call with an empty batch.
                                        EndFe = PublicFunction.GetCostKalaWithDiscountForSodkala(dt5.Rows(i2)("IdKala"), dt5.Rows(i2)("Co"), dt5.Rows(i2)("Str1"), "", dt5.Rows(i2)("D_date"), "True", "True", "", dt5.Rows(i2)("IdFactor"), 1, 0, dt5.Rows(i2)("IdAnbar"))
                                    End If
                                    ' The key is the line's own KalaFactorSell.Id, so every sale
                                    ' line gets one entry.
                                    KalaEndFeList.Add(dt5.Rows(i2)("FactorSellId"), EndFe)
                                    ' Example: unit cost 70 and Co 100 add 7000. A zero cost adds
                                    ' nothing here, with no fallback to price, unlike purchase
                                    ' returns and damage.
                                    _BesMoeinKalaState += (EndFe * dt5.Rows(i2)("Co"))
                                Next
                                ' Each line's unit cost is written back to
                                ' KalaFactorSell.FeEffective, keyed by the line id. If that write
                                ' fails, the method returns before any voucher line is built or
                                ' saved.
                                If ManualSanad.UpdateFeEffective(KalaEndFeList, "KalaFactorSell") = False Then Return
                            Next
                        End If
                        ' Sale lines: moein12 is credited with the full goods amount, moein17 with
                        ' the cost and moein108 with the service amount. The moein2 row in the
                        ' main query debits the same cost. Example: cost 7000 gives 7000 debit on
                        ' moein2 and 7000 credit on moein17, so the pair always nets to zero.
                        StrNot_Pay_Moein = " UNION All SELECT nam AS MoeinName ,idgroup ,idkol ,idmoein ,cast(IdTafsil as nvarchar(max)) as IdTafsil ,refrence " &
                ",MonBed = " & If(typeSanad = 3, 0, _BedMon) & " " &
                ",MonBes = " & If(typeSanad = 3, _BedMon, 0) & " " &
                ",mon = " & _BedMon & " " &
                ",TafsilName = '' " &
                "FROM Define_Coding WHERE refrence = " & If(typeSanad = 3, moein12, moein13) & "   Union All SELECT nam AS MoeinName ,idgroup ,idkol ,idmoein ,cast(IdTafsil as nvarchar(max)) as IdTafsil ,refrence " &
                ",MonBed = " & If(typeSanad = 3, 0, _BesMoeinKalaState) & " " &
                ",MonBes = " & If(typeSanad = 3, _BesMoeinKalaState, 0) & " " &
                ",mon = " & _BesMoeinKalaState & " " &
                ",TafsilName = '' " &
                "FROM Define_Coding WHERE refrence = " & moein17 & " UNION ALL " &
               "SELECT nam AS MoeinName ,idgroup ,idkol ,idmoein ,cast(IdTafsil AS NVARCHAR(max)) AS IdTafsil ,refrence ,MonBed = " & If(typeSanad = 3, 0, CaptionSevice) & " " &
               ",MonBes = " & If(typeSanad = 3, CaptionSevice, 0) & " " &
               ",mon = " & CaptionSevice & " " &
               ",TafsilName = '' " &
               "FROM Define_Coding " &
               "WHERE refrence = " & moein108 & " "
                    Else
                        ' Only sale returns reach this Else, because the enclosing test admits
                        ' types 1, 3 and 4 only.
                        _BesMoeinKalaState = 0
                        ' Costing and the FeEffective write are skipped when goods are posted at
                        ' invoice value.
                        If PublicFunction.STSystemAccountingKala = False Then
                            ' Holds the sale-return header when it is active with Stat 4.
                            Dim dt4 As New DataTable
                            ' Only sale returns with Stat 4 and Activ 1 are costed.
                            Using da As New SqlClient.SqlDataAdapter("SELECT IdFactor ,D_date ,Nam ,MonFac ,Discount FROM ( SELECT IdFactor ,D_date ,Nam ,( SELECT ISNULL(SUM(Mon), 0) AS MonFac FROM KalaFactorBackSell WHERE IdFactor = ListFactor.IdFactor ) AS MonFac ,( SELECT ISNULL(SUM(Discount), 0) AS Discount FROM ( SELECT ((Discount + MonDec) - MonAdd) AS Discount FROM ListFactorBackSell WHERE IdFactor = ListFactorBackSell.IdFactor ) AS ListDiscount ) AS Discount FROM ( SELECT IdFactor ,D_date ,Nam ,Code ,D_date2 FROM ListFactorBackSell INNER JOIN Define_People ON ListFactorBackSell.IdName = Define_People.ID INNER JOIN Define_City ON Define_People.IdCity = Define_City.Code WHERE ( ListFactorBackSell.Stat = 4 AND ListFactorBackSell.Activ = 1 )  AND (IdFactor = " & idFactor & ")  ) AS ListFactor ) AS EndList ORDER BY IdFactor", PublicFunction.DataSource)
                                ' Only the row count matters here. The line query inside the loop
                                ' filters by idFactor directly.
                                da.Fill(dt4)
                            End Using
                            ' Unit cost per group from GetEndfe.
                            Dim EndFe As Double = 0
                            Dim _Bf As String = ""
                            ' Reset so only this return's lines count.
                            _BesMoeinKalaState = 0
                            ' Grouped line table for one header row.
                            Dim dt5 As DataTable
                            ' For sale returns the list is emptied once before the loop. Lines are
                            ' grouped by item, warehouse, unit, price, discount and, when the
                            ' setting is on, batch. max(id) is the key written back for each
                            ' group.
                            KalaEndFeList.Clear()
                            ' Runs once per qualifying header row. A return that is not Stat 4 and
                            ' active keeps a cost of 0.
                            For I As Integer = 0 To dt4.Rows.Count - 1
                                ' Fresh table so Fill does not append.
                                dt5 = New DataTable
                                ' The Batch column and the batch grouping are added only when
                                ' Double_State is 1 or ExpState is -1, so the column list and
                                ' GROUP BY must change together.
                                Using da As New SqlClient.SqlDataAdapter("SELECT max(KalaFactorBackSell.id) As FactorBackSellId,KalaFactorBackSell.IdKala ,sum(KalaFactorBackSell.KolCount) As KolCount ,sum(KalaFactorBackSell.JozCount) As JozCount ,max(KalaFactorBackSell.fe) AS fe ,DK ,max(KalaFactorBackSell.IdFactor) AS IdFactor ,max(D_date) As D_date ,sum( CASE WHEN DK = 1 THEN (KalaFactorBackSell.JozCount) ELSE (KalaFactorBackSell.KolCount) END ) AS Co ,( CASE WHEN DK = 1 THEN 'JOZ' ELSE 'KOL' END ) AS Str1 ,darsadmon,idanbar " & If(PublicFunction.Double_State = 1 Or PublicFunction.ExpState = -1, ",isnull(Batch,'') As Batch", "") & " FROM KalaFactorBackSell " &
                        "INNER JOIN Define_Kala ON Define_Kala.Id = KalaFactorBackSell.IdKala " &
                        "INNER JOIN ListFactorBackSell ON KalaFactorBackSell.idfactor = ListFactorBackSell.idfactor " &
                        "WHERE KalaFactorBackSell.IdFactor = " & idFactor & " group by idkala,idanbar" & If(PublicFunction.Double_State = 1 Or PublicFunction.ExpState = -1, ",isnull(Batch,'')", "") & ",dk,fe,darsadmon ", PublicFunction.DataSource)
                                    ' Filled through DataSource. GetEndfe reopens the shared
                                    ' connection as needed.
                                    da.Fill(dt5)
                                End Using
                                ' One iteration per group, not per line.
                                For i2 As Integer = 0 To dt5.Rows.Count - 1
                                    ' Cleared so a failed lookup records 0.
                                    EndFe = 0
                                    ' Mode "SellBack" with ReturnSellBackMode 1. The invoice
                                    ' passed is max(IdFactor) of the group, which equals idFactor.
                                    EndFe = GetEndfe(dt5.Rows(i2)("IdKala"), dt5.Rows(i2)("IdFactor"), "SellBack", dt5.Rows(i2)("Str1"), dt5.Rows(i2)("Idanbar"), 1)
                                    ' One entry per group, keyed by the highest line id in it.
                                    ' Lines of a group other than that one get no entry.
                                    KalaEndFeList.Add(dt5.Rows(i2)("FactorBackSellId"), EndFe)
                                    ' Co is summed over the group. Example: two lines of 5 units
                                    ' at unit cost 30 add 300.
                                    _BesMoeinKalaState += EndFe * dt5.Rows(i2)("Co")
                                Next
                                ' Same early return as for sales. A failed FeEffective write means
                                ' no voucher.
                                If ManualSanad.UpdateFeEffective(KalaEndFeList, "KalaFactorBackSell") = False Then Return
                            Next
                        End If
                        ' Sale-return lines: moein13 and moein17 are debited (goods amount and
                        ' cost). The moein2 row in the main query credits the same cost, so the
                        ' cost pair nets to zero here too.
                        StrNot_Pay_Moein = "  UNION All SELECT nam AS MoeinName ,idgroup ,idkol ,idmoein ,cast(IdTafsil as nvarchar(max)) as IdTafsil ,refrence " &
                ",MonBed = " & If(typeSanad = 3, 0, _Mon) & " " &
                ",MonBes = " & If(typeSanad = 3, _BedMonDamageLosr, 0) & " " &
                ",mon = " & _Mon & " " &
                ",TafsilName = '' " &
                "FROM Define_Coding WHERE refrence = " & If(typeSanad = 3, moein12, moein13) & "   Union All SELECT nam AS MoeinName ,idgroup ,idkol ,idmoein ,cast(IdTafsil as nvarchar(max)) as IdTafsil ,refrence " &
                ",MonBed = " & If(typeSanad = 3, 0, _BesMoeinKalaState) & " " &
                ",MonBes = " & If(typeSanad = 3, _BesMoeinKalaState, 0) & " " &
                ",mon = " & _BesMoeinKalaState & " " &
                ",TafsilName = '' " &
                "FROM Define_Coding WHERE refrence = " & moein17 & " UNION ALL " &
               "SELECT nam AS MoeinName ,idgroup ,idkol ,idmoein ,cast(IdTafsil AS NVARCHAR(max)) AS IdTafsil ,refrence ,MonBed = " & If(typeSanad = 3, 0, CaptionSevice) & " " &
               ",MonBes = " & If(typeSanad = 3, CaptionSevice, 0) & " " &
               ",mon = " & CaptionSevice & " " &
               ",TafsilName = '' " &
               "FROM Define_Coding " &
               "WHERE refrence = " & moein108 & "  "
                    End If
                End If
                ' VB gives And higher precedence than Or, so the volume-discount line is left out
                ' when STMojodyKhalesSanad is on and either the type is 0, or the type is 1 with
                ' STSystemAccountingKala on. A moeinbank1 code shorter than 7 digits is used on
                ' its own as the ledger account. A longer code gets the name of the row with the
                ' same group, kol and moein and IdTafsil 0 as MoeinName, and its own name as
                ' TafsilName. The discount is on the debit side for types 3, 1 and 8 and on the
                ' credit side otherwise.
                Dim StrNot_pay_Havaleh As String = IIf(PublicFunction.STMojodyKhalesSanad And (typeSanad = 0 Or typeSanad = 1 And PublicFunction.STSystemAccountingKala), "", IIf(moeinbank1.ToString.Length < 7, " UNION ALL " &
               "SELECT nam AS MoeinName ,idgroup ,idkol ,idmoein ,cast(IdTafsil AS NVARCHAR(max)) AS IdTafsil ,refrence ,MonBed = " & If(typeSanad = 3 Or typeSanad = 1 Or typeSanad = 8, _DarsadMon, 0) & " " &
               ",MonBes = " & If(typeSanad = 3 Or typeSanad = 1 Or typeSanad = 8, 0, _DarsadMon) & " " &
               ",mon = " & _DarsadMon & " " &
               ",TafsilName = '' " &
               "FROM Define_Coding " &
               "WHERE refrence = " & moeinbank1 & " ", " UNION ALL " &
               "select (select nam from define_coding where Idgroup=DiscountList.Idgroup and idKol=DiscountList.idKol and Idmoein=DiscountList.Idmoein and IdTafsil=0) as MoeinName ,idgroup ,idkol ,idmoein ,IdTafsil ,refrence ,MonBed ,MonBes ,mon ,TafsilName from(SELECT '' AS MoeinName ,idgroup ,idkol ,idmoein ,cast(IdTafsil AS NVARCHAR(max)) AS IdTafsil ,refrence ,MonBed = " & If(typeSanad = 3 Or typeSanad = 1 Or typeSanad = 8, _DarsadMon, 0) & " " &
               ",MonBes = " & If(typeSanad = 3 Or typeSanad = 1 Or typeSanad = 8, 0, _DarsadMon) & " " &
               ",mon = " & _DarsadMon & " " &
               ",nam as TafsilName " &
               " FROM Define_Coding " &
               "WHERE refrence = " & moeinbank1 & " ) as DiscountList "))
                ' Types 3, 1 and 8 (sale, purchase return, service) debit payments received and
                ' credit goods. Every other type uses the opposite sides. Each If(typeSanad = 3 Or
                ' 1 Or 8) below applies that rule, so a new type must be added to all of them
                ' together.
                StrWhere = "SELECT * " &
                    "FROM ( " &
                    "SELECT OrderS = 0 " &
                    ",MonBed ,MonBes ,Statebes = CASE WHEN MonBes > MonBed THEN 1 ELSE 0 END " &
                    ",mon ,Disc = '' ,moeinname ,TafsilName ,Idmoein ,cast(IdTafsil AS NVARCHAR(max)) AS IdTafsil ,refrence " &
                    "FROM ( " &
                    "SELECT nam AS MoeinName ,idgroup ,idkol ,idmoein ,cast(IdTafsil AS NVARCHAR(max)) AS IdTafsil ,refrence ,MonBed = " & If(typeSanad = 3 Or typeSanad = 1 Or typeSanad = 8, 0, _Mon) & " " &
                    ",MonBes = " & If(typeSanad = 3 Or typeSanad = 1 Or typeSanad = 8, If(PublicFunction.STSystemAccountingKala And typeSanad = 1, _Mon - _DarsadMon, _Mon), 0) & " " &
                    ",mon = " & _Mon & " " &
                    ",TafsilName = '' " &
                    "FROM Define_Coding " &
                    "WHERE refrence = " & moeinbox1 & StrNot_pay_Havaleh & " " &
                      "UNION ALL " &
                    "SELECT nam AS MoeinName ,idgroup ,idkol ,idmoein ,idtafsil ,refrence ,MonBed = " & If(typeSanad = 3 Or typeSanad = 1 Or typeSanad = 8, 0, _MonAddedValue) & " " &
                    ",MonBes = " & If(typeSanad = 3 Or typeSanad = 1 Or typeSanad = 8, _MonAddedValue, 0) & " " &
                    ",mon = " & _MonAddedValue & " " &
                    ",TafsilName = '' " &
                    "FROM Define_Coding " &
                    "WHERE refrence = " & moein31 & " " &
                      "UNION ALL " &
                    "SELECT ( SELECT nam FROM define_coding WHERE refrence = ( SELECT refrence FROM Define_Coding WHERE refrence = " & moein32 & " ) ) AS MoeinName ,idgroup ,idkol ,idmoein ,cast(IdTafsil AS NVARCHAR(max)) AS IdTafsil ,refrence ,MonBed = " & If(typeSanad = 3 Or typeSanad = 1 Or typeSanad = 8, 0, _MonAdd) & " " &
                    ",MonBes = " & If(typeSanad = 3 Or typeSanad = 1 Or typeSanad = 8, _MonAdd, 0) & " " &
                    ",mon = " & _MonAdd & " " &
                    ",nam AS TafsilName " &
                    "FROM Define_Coding " &
                    "WHERE refrence = " & moein32 & " " &
                      "UNION ALL " &
                    "SELECT ( SELECT nam FROM define_coding WHERE refrence = ( SELECT refrence FROM Define_Coding WHERE refrence = " & moein1 & " ) ) AS MoeinName ,idgroup ,idkol ,idmoein ,cast(IdTafsil AS NVARCHAR(max)) AS IdTafsil ,refrence ,MonBed = " & If(typeSanad = 3 Or typeSanad = 1 Or typeSanad = 8, _MonDec, 0) & " " &
                    ",MonBes = " & If(typeSanad = 3 Or typeSanad = 1 Or typeSanad = 8, 0, _MonDec) & " " &
                    ",mon = " & _MonDec & " " &
                    ",nam AS TafsilName " &
                    "FROM Define_Coding " &
                    "WHERE refrence = " & moein1 & " " &
                      "UNION ALL " &
                    "SELECT nam AS MoeinName ,idgroup ,idkol ,idmoein ,cast(IdTafsil AS NVARCHAR(max)) AS IdTafsil ,refrence ,MonBed = " & If(typeSanad = 4 Or typeSanad = 1 Or typeSanad = 8, 0, IIf((typeSanad = 0 Or typeSanad = 1) And PublicFunction.STMojodyKhalesSanad, If(typeSanad = 1, 0, _BedMonDamageLosr), If(typeSanad = 1, 0, _BesMoeinKalaState))) &
                    " ,MonBes = " & If(typeSanad = 4 Or typeSanad = 1 Or typeSanad = 8, IIf((typeSanad = 0 Or typeSanad = 1) And PublicFunction.STMojodyKhalesSanad, If(typeSanad = 1, 0, _BedMonDamageLosr), If(typeSanad = 1, 0, _BesMoeinKalaState)), 0) &
                    " ,mon = " & IIf((typeSanad = 0 Or typeSanad = 1) And PublicFunction.STMojodyKhalesSanad, If(typeSanad = 1, 0, _BedMonDamageLosr), If(typeSanad = 1, 0, _BesMoeinKalaState)) &
                    " ,TafsilName = '' " &
                    "FROM Define_Coding " &
                    "WHERE refrence = " & moein2 & " " & StrNot_Pay_Moein & " " &
                    ") AS d " &
                    "WHERE ( MonBed > 0 OR MonBes > 0 ) " &
                    "UNION ALL " &
                    "SELECT OrderS = 1 " &
                    ",MonBed = sum(MonBed) " &
                    ",MonBes = sum(MonBes) " &
                    ",(" & If(typeSanad = 3 Or typeSanad = 1 Or typeSanad = 8, " 0 ", " 1 ") & ") AS StateBes " &
                    ",mon ,Disc ,moein_name AS moeinName ,TafsilName ,Idmoein ,cast(IdTafsil AS NVARCHAR(max)) AS IdTafsil ,refrence " &
                    "FROM ( " &
                    "SELECT MonBed = (" & If(typeSanad = 3 Or typeSanad = 1 Or typeSanad = 8, " mon ", " 0 ") & ") " &
                    ",MonBes = (" & If(typeSanad = 3 Or typeSanad = 1 Or typeSanad = 8, " 0 ", " mon ") & ") " &
                      ",mon ,STATE = 0 " &
                      ",( SELECT disccash FROM " & TableList & " WHERE IdFactor = " & idFactor & " ) AS Disc " &
                      ",moein_name ,TafsilName ,idmoein ,cast(IdTafsil AS NVARCHAR(max)) AS IdTafsil ,refrence " &
                      "FROM ( " &
                      "SELECT * " &
                      ",MonBed = (" & If(typeSanad = 3 Or typeSanad = 1 Or typeSanad = 8, " mon ", " 0 ") & ") " &
                      ",MonBes = (" & If(typeSanad = 3 Or typeSanad = 1 Or typeSanad = 8, " 0 ", " mon ") & ") " &
                        ",STATE = 0 " &
                        ",( SELECT disccash FROM " & TableList & " WHERE IdFactor = " & idFactor & " ) AS Disc " &
                        ",moein_name = ( SELECT nam FROM define_coding WHERE idgroup = d.Idgroup AND idKol = d.idKol AND d.Idmoein = Idmoein AND IdTafsil = 0 ) " &
                        ",TafsilName = ( SELECT nam FROM define_coding WHERE idgroup = d.Idgroup AND idKol = d.idKol AND d.Idmoein = Idmoein AND IdTafsil = d.idtafsil ) " &
                        "FROM ( " &
                        "SELECT IDBox ,mon ,define_box.refrence ,idgroup ,idKol ,Idmoein ,cast(IdTafsil AS NVARCHAR(max)) AS IdTafsil " &
                        "FROM Moein_Box " &
                        "INNER JOIN define_box ON Define_Box.ID = Moein_Box.IDBox " &
                        "INNER JOIN Define_Coding ON Define_Coding.refrence = define_box.refrence " &
                        "WHERE Moein_BOX.ID = ( SELECT idbox FROM " & TableList & " WHERE IdFactor = " & idFactor & " ) " &
                        ") AS d " &
                        ") AS dd " &
                      "" & StrMultiHavaleh & " " &
                      "UNION ALL " &
                      "SELECT MonBed = (" & If(typeSanad = 3 Or typeSanad = 1 Or typeSanad = 8, " mon ", " 0 ") & ")" &
                      " ,MonBes = (" & If(typeSanad = 3 Or typeSanad = 1 Or typeSanad = 8, " 0 ", " mon ") & ")" &
                      " ,STATE = 0 ,mon ,( SELECT disccash FROM " & TableList & " WHERE IdFactor = " & idFactor & " ) AS Disc " &
                      ",moein_name ,TafsilName ,idmoein ,cast(IdTafsil AS NVARCHAR(max)) AS IdTafsil ,refrence " &
                      "FROM ( " &
                      "SELECT * " &
                      ",MonBed = (0) " &
                      ",MonBes = (0) " &
                        ",STATE = 0 " &
                        ",( SELECT DiscHavaleh FROM " & TableList & " WHERE IdFactor = " & idFactor & " ) AS Disc " &
                        ",moein_name = ( SELECT nam FROM define_coding WHERE idgroup = d.Idgroup AND idKol = d.idKol AND d.Idmoein = Idmoein AND IdTafsil = 0 ) " &
                        ",TafsilName = ( SELECT nam FROM define_coding WHERE idgroup = d.Idgroup AND idKol = d.idKol AND d.Idmoein = Idmoein AND IdTafsil = d.idtafsil ) " &
                        "FROM ( " &
                        "SELECT IDBank ,mon ,Define_Bank.refrence ,idgroup ,idKol ,Idmoein ,cast(IdTafsil AS NVARCHAR(max)) AS IdTafsil " &
                        "FROM moein_bank " &
                        "INNER JOIN Define_Bank ON Define_Bank.ID = Moein_Bank.IDBank " &
                        "INNER JOIN Define_Coding ON Define_Coding.refrence = Define_Bank.refrence " &
                        "WHERE Moein_Bank.ID = ( SELECT idbank FROM " & TableList & " WHERE IdFactor = " & idFactor & " ) " &
                        ") AS d " &
                        ") AS dd " &
                     "UNION ALL " &
                     "SELECT MonBed = (" & If(typeSanad = 3 Or typeSanad = 1 Or typeSanad = 8, " moneychk ", " 0 ") & ")" &
                     " ,MonBes = (" & If(typeSanad = 3 Or typeSanad = 1 Or typeSanad = 8, " 0 ", " moneychk ") & ")" &
                     " ,STATE = 0 ,mon = moneychk ,( SELECT disccash FROM " & TableList & " WHERE IdFactor = " & idFactor & " ) AS Disc " &
                     ",moein_name ,TafsilName ,idmoein ,cast(IdTafsil AS NVARCHAR(max)) AS IdTafsil ,refrence " &
                                "FROM ( " &
                                "SELECT * " &
                                ",refrence1 AS Refrence " &
                                ",MonBed = (0) " &
                                ",MonBes = (0) " &
                                  ",STATE = 0 " &
                                  ",( CASE WHEN ( SELECT DiscChk FROM " & TableList & " WHERE IdFactor = " & idFactor & " ) = '' THEN discChk ELSE discChk + ' ' + ( SELECT DiscChk FROM " & TableList & " WHERE IdFactor = " & idFactor & " ) END ) AS Disc " &
                                  ",moein_name = ( SELECT nam FROM define_coding WHERE idgroup = d.Idgroup AND idKol = d.idKol AND d.Idmoein = Idmoein AND IdTafsil = 0 ) " &
                                  ",TafsilName = ( SELECT nam FROM define_coding WHERE idgroup = d.Idgroup AND idKol = d.idKol AND d.Idmoein = Idmoein AND IdTafsil = d.idtafsil ) " &
                                "FROM ( " &
                                "SELECT DISTINCT moneychk " &
                                ",refrence1 = CASE WHEN ((kind != current_kind)  or (kind = current_kind)) and kind=0 THEN '103002' ELSE '302001' END " &
                                ",idgroup = CASE WHEN ((kind != current_kind)  or (kind = current_kind)) and kind=0 THEN SUBSTRING('103002', 1, 1) ELSE SUBSTRING('302001', 1, 1) END " &
                                ",idkol = CASE WHEN ((kind != current_kind)  or (kind = current_kind)) and kind=0 THEN SUBSTRING('103002', 2, 2) ELSE SUBSTRING('302001', 2, 2) END " &
                                ",idmoein = CASE WHEN ((kind != current_kind)  or (kind = current_kind)) and kind=0 THEN SUBSTRING('103002', 4, 3) ELSE SUBSTRING('302001', 4, 3) END " &
                                ",idtafsil = '0000000' " &
                                ",chk_get_pay.disc AS discChk " &
                                ",chk_get_pay.ID " &
                                "FROM chk_get_pay INNER JOIN chk_state ON chk_get_pay.id = chk_state.id " &
                                "WHERE ( ( current_type = " & typeSanad & " AND chk_get_pay.Current_Number_Type = " & idFactor & " ) OR ( [type] = " & typeSanad & " AND Number_Type = " & idFactor & " ) ) " &
                                   "" & If(typeSanad = 0, " OR ( ( Chk_State.Current_Number_Type = " & idFactor & " AND Chk_State.Current_State = 2 ) AND Chk_Get_Pay.kind = 0 And Type=" & typeSanad & " ) ", "") &
                                " ) AS d " &
                                ") AS dd " &
                                 "UNION ALL " &
                                "SELECT MonBed = (" & If(typeSanad = 3 Or typeSanad = 1 Or typeSanad = 8, " 0 ", " mon ") & ")" &
                                " ,MonBes = (" & If(typeSanad = 3 Or typeSanad = 1 Or typeSanad = 8, " mon ", " 0 ") & ")" &
                                 " ,STATE = 0 ,mon ,N'اسناد' AS Disc " &
                                 ",moein_name ,TafsilName ,idmoein ,cast(IdTafsil AS NVARCHAR(max)) AS IdTafsil ,refrence " &
                  "FROM ( " &
                  "SELECT * " &
                  ",MonBed = (0) " &
                  ",MonBes = (0) " &
                          ",STATE = 0 " &
                          ",moein_name = ( SELECT nam FROM define_coding WHERE idgroup = d.Idgroup AND idKol = d.idKol AND d.Idmoein = Idmoein AND IdTafsil = 0 ) " &
                          ",TafsilName = ( SELECT nam FROM define_coding WHERE idgroup = d.Idgroup AND idKol = d.idKol AND d.Idmoein = Idmoein AND IdTafsil = d.idtafsil ) " &
                        ",Mon = ( " & If(typeSanad = 0, " MonSellChk ", " SELECT sum(moneychk) FROM chk_get_pay WHERE ( current_type = " & typeSanad & " AND Current_Number_Type = " & idFactor & " AND Type_Chk = Current_Type_Chk ) OR ( [type] = " & typeSanad & " AND Number_Type = " & idFactor & " ) ") & " ) " &
                        "FROM ( " &
                        "SELECT IdName ,Define_Coding.Idgroup ,idKol ,Idmoein ,cast(IdTafsil AS NVARCHAR(max)) AS IdTafsil ,Define_People.refrence " & If(typeSanad = 0, " ,ListFactorBuy.MonSellChk ", "") & " " &
                        "FROM " & TableList & " " &
                        "INNER JOIN Define_People ON Define_People.ID = " & TableList & ".IdName " &
                        "INNER JOIN Define_Coding ON Define_Coding.refrence = Define_People.refrence " &
                        "WHERE IdFactor = " & idFactor & " " &
                        ") AS d " &
                        ") AS dd " &
                      "UNION ALL " &
                      "SELECT MonBed = (" & If(typeSanad = 0, " Mon ", " 0 ") & ") " &
                        ",MonBes = (" & If(typeSanad = 0, " 0 ", " 0 ") & ") " &
                  ",STATE = 1 " &
                  ",mon ,N'اسناد' AS Disc " &
                        ",moein_name ,TafsilName ,idmoein ,cast(IdTafsil AS NVARCHAR(max)) AS IdTafsil ,refrence " &
                  "FROM ( " &
                  "SELECT * " &
                  ",MonBed = (0) " &
                  ",MonBes = (0) " &
                          ",STATE = 0 " &
                          ",moein_name = ( SELECT nam FROM define_coding WHERE idgroup = d.Idgroup AND idKol = d.idKol AND d.Idmoein = Idmoein AND IdTafsil = 0 ) " &
                          ",TafsilName = ( SELECT nam FROM define_coding WHERE idgroup = d.Idgroup AND idKol = d.idKol AND d.Idmoein = Idmoein AND IdTafsil = d.idtafsil ) " &
                        ",Mon = ( " &
                         "( SELECT sum(moneychk) FROM ( " &
                         "SELECT sum(moneychk) AS moneychk FROM chk_get_pay WHERE ( current_type = " & typeSanad & " AND Current_Number_Type = " & idFactor & " AND Type_Chk = Current_Type_Chk ) " &
                       "OR ( [type] = 0 AND Number_Type = " & idFactor & " ) " & If(typeSanad = 0, " UNION ALL SELECT sum(moneychk) AS moneychk FROM Chk_Get_Pay INNER JOIN Chk_State ON Chk_Get_Pay.ID = Chk_State.Id INNER JOIN Chk_Id ON Chk_Get_Pay.ID = Chk_Id.Id INNER JOIN Define_People ON Chk_Id.IdPeople = Define_People.ID WHERE ( Chk_State.Current_Number_Type = " & idFactor & " AND Chk_State.Current_State = 2 ) AND Chk_Get_Pay.kind = 0 And Type=" & typeSanad & "", "") & " ) AS List ) ) " &
                        "FROM ( " &
                        "SELECT IdName ,Define_Coding.Idgroup ,idKol ,Idmoein ,cast(IdTafsil AS NVARCHAR(max)) AS IdTafsil ,Define_People.refrence " &
                        "FROM " & TableList & " " &
                        "INNER JOIN Define_People ON Define_People.ID = " & TableList & ".IdName " &
                        "INNER JOIN Define_Coding ON Define_Coding.refrence = Define_People.refrence " &
                        "WHERE IdFactor = " & idFactor & " " &
                        ") AS d " &
                        ") AS dd " &
                      "UNION ALL " &
                      "SELECT MonBed = (" & If(typeSanad = 3 Or typeSanad = 1 Or typeSanad = 8, " mon ", " 0 ") & ")" &
                      " ,MonBes = (" & If(typeSanad = 3 Or typeSanad = 1 Or typeSanad = 8, " 0 ", " mon ") & ")" &
                      " ,STATE = 0 ," &
                      "mon ," &
                      "( SELECT disccash FROM " & TableList & " WHERE IdFactor = " & idFactor & " ) AS Disc " &
                      ",moein_name ,TafsilName ,idmoein ,cast(IdTafsil AS NVARCHAR(max)) AS IdTafsil ,refrence = " & moein0 & " " &
                      "FROM ( " &
                      "SELECT * " &
                      ",MonBed = (0) " &
                      ",MonBes = (0) " &
                        ",STATE = 0 " &
                        ",moein_name = ( SELECT nam FROM define_coding WHERE refrence = d.Idmoein ) " &
                        ",TafsilName = ( SELECT nam FROM define_coding WHERE idgroup = d.Idgroup AND idKol = d.idKol AND d.Idmoein = Idmoein AND IdTafsil = d.idtafsil ) " &
                        "FROM ( " &
                        "SELECT idgroup ,idKol ,idmoein ,cast(IdTafsil AS NVARCHAR(max)) AS IdTafsil " &
                        ",( SELECT discount FROM " & TableList & " WHERE idfactor = " & idFactor & " ) AS mon FROM define_coding WHERE refrence = " & moein0 & " ) AS d ) AS dd " &
                   "UNION ALL " &
                   "SELECT MonBed = (" & If(typeSanad = 3 Or typeSanad = 1 Or typeSanad = 8, " mon " & If(CaptionSevice > 0, " - " & CaptionSevice, ""), " 0 ") & ")" &
                   " ,MonBes = (" & If(typeSanad = 3 Or typeSanad = 1 Or typeSanad = 8, " 0 ", " mon " & If(CaptionSevice > 0, " - " & CaptionSevice, "")) & ")" &
                   " ,STATE = 0 ,mon ,N'نسیه' AS Disc " &
                   ",moein_name ,TafsilName ,idmoein ,cast(IdTafsil AS NVARCHAR(max)) AS IdTafsil ,refrence " &
                   "FROM ( " &
                   "SELECT * " &
                   ",MonBed = (0) " &
                   ",MonBes = (0) " &
                    ",STATE = 0 " &
                    ",moein_name = ( SELECT nam FROM define_coding WHERE idgroup = d.Idgroup AND idKol = d.idKol AND d.Idmoein = Idmoein AND IdTafsil = 0 ) " &
                    ",TafsilName = ( SELECT nam FROM define_coding WHERE idgroup = d.Idgroup AND idKol = d.idKol AND d.Idmoein = Idmoein AND IdTafsil = d.idtafsil ) " &
                    ",Mon = ( SELECT sum(mon) FROM " & TableKalaList & " WHERE IdFactor = " & idFactor & " ) " &
                    "FROM ( " &
                    "SELECT IdName ,Define_Coding.Idgroup ,idKol ,Idmoein ,cast(IdTafsil AS NVARCHAR(max)) AS IdTafsil ,Define_People.refrence " &
                    "FROM " & TableList & " " &
                    "INNER JOIN Define_People ON Define_People.ID = " & TableList & ".IdName " &
                    "INNER JOIN Define_Coding ON Define_Coding.refrence = Define_People.refrence " &
                    "WHERE IdFactor = " & idFactor & " ) AS d ) AS dd UNION ALL " &
                    "SELECT MonBed = (" & If(typeSanad = 3 Or typeSanad = 1 Or typeSanad = 8, " 0 ", " mon ") & ")" &
                    " ,MonBes = (" & If(typeSanad = 3 Or typeSanad = 1 Or typeSanad = 8, " mon ", " 0 ") & ")" &
                    " ,STATE = 0 ,mon ,'' AS Disc ,moein_name ,TafsilName ,idmoein ,cast(IdTafsil AS NVARCHAR(max)) AS IdTafsil ,refrence " &
                    "FROM ( SELECT * ,MonBed = (0) ,MonBes = (0) ,STATE = 0 ,moein_name = ( SELECT nam FROM define_coding WHERE idgroup = d.Idgroup AND idKol = d.idKol AND d.Idmoein = Idmoein AND IdTafsil = 0 ) ,TafsilName = ( SELECT nam FROM define_coding WHERE idgroup = d.Idgroup AND idKol = d.idKol AND d.Idmoein = Idmoein AND IdTafsil = d.idtafsil ) ,Mon = (" & _MonCash & ") " &
                    "FROM ( " &
                    "SELECT IdName ,Define_Coding.Idgroup ,idKol ,Idmoein ,cast(IdTafsil AS NVARCHAR(max)) AS IdTafsil ,Define_People.refrence " &
                    "FROM " & TableList & " " &
                    "INNER JOIN Define_People ON Define_People.ID = " & TableList & ".IdName " &
                    "INNER JOIN Define_Coding ON Define_Coding.refrence = Define_People.refrence " &
                    "WHERE IdFactor = " & idFactor & " " &
                    ") AS d " &
                    ") AS dd " &
                    "UNION ALL " &
                    "SELECT MonBed = (" & If(typeSanad = 3 Or typeSanad = 1 Or typeSanad = 8, " 0 ", " mon ") & ")" &
                    " ,MonBes = (" & If(typeSanad = 3 Or typeSanad = 1 Or typeSanad = 8, " mon ", " 0 ") & ")" &
                    " ,STATE = 0 ,mon ,'' AS Disc ,moein_name ,TafsilName ,idmoein ,cast(IdTafsil AS NVARCHAR(max)) AS IdTafsil ,refrence " &
                    "FROM ( SELECT * ,MonBed = (0) ,MonBes = (0) ,STATE = 0 ,moein_name = ( SELECT nam FROM define_coding WHERE idgroup = d.Idgroup AND idKol = d.idKol AND d.Idmoein = Idmoein AND IdTafsil = 0 ) ,TafsilName = ( SELECT nam FROM define_coding WHERE idgroup = d.Idgroup AND idKol = d.idKol AND d.Idmoein = Idmoein AND IdTafsil = d.idtafsil ) ,Mon = (" & _MonHavaleh & ") " &
                    "FROM ( " &
                    "SELECT IdName ,Define_Coding.Idgroup ,idKol ,Idmoein ,cast(IdTafsil AS NVARCHAR(max)) AS IdTafsil ,Define_People.refrence " &
                    "FROM " & TableList & " " &
                    "INNER JOIN Define_People ON Define_People.ID = " & TableList & ".IdName " &
                    "INNER JOIN Define_Coding ON Define_Coding.refrence = Define_People.refrence " &
                    "WHERE IdFactor = " & idFactor & " " &
                    ") AS d " &
                    ") AS dd " &
                    "UNION ALL " &
                    "SELECT MonBed = (" & If(typeSanad = 3 Or typeSanad = 1 Or typeSanad = 8, 0, _DarsadMon) & ")" &
                    " ,MonBes = (" & If(typeSanad = 3 Or typeSanad = 1 Or typeSanad = 8, _DarsadMon, 0) & ")" &
                    " ,STATE = 0 ,mon ,N'تخفیفات حجمی' AS Disc ,moein_name ,TafsilName ,idmoein ,cast(IdTafsil AS NVARCHAR(max)) AS IdTafsil ,refrence " &
                    "FROM ( SELECT * ,MonBed = (0) ,MonBes = (0) ,STATE = 0 ,moein_name = ( SELECT nam FROM define_coding WHERE idgroup = d.Idgroup AND idKol = d.idKol AND d.Idmoein = Idmoein AND IdTafsil = 0 ) ,TafsilName = ( SELECT nam FROM define_coding WHERE idgroup = d.Idgroup AND idKol = d.idKol AND d.Idmoein = Idmoein AND IdTafsil = d.idtafsil ) ,Mon = (" & _DarsadMon & ") " &
                    "FROM ( " &
                    "SELECT IdName ,Define_Coding.Idgroup ,idKol ,Idmoein ,cast(IdTafsil AS NVARCHAR(max)) AS IdTafsil ,Define_People.refrence " &
                    "FROM " & TableList & " " &
                    "INNER JOIN Define_People ON Define_People.ID = " & TableList & ".IdName " &
                    "INNER JOIN Define_Coding ON Define_Coding.refrence = Define_People.refrence " &
                    "WHERE IdFactor = " & idFactor & " " &
                    ") AS d " &
                    ") AS dd " &
                    "UNION ALL " &
                    "SELECT MonBed = (" & If(typeSanad = 3 Or typeSanad = 1 Or typeSanad = 8, " 0 ", " mon ") & ")" &
                    " ,MonBes = (" & If(typeSanad = 3 Or typeSanad = 1 Or typeSanad = 8, " mon ", " 0 ") & ")" &
                    " ,STATE = 0 ,mon ,N'تخفیفات نقدی' AS Disc ,moein_name ,TafsilName ,idmoein ,cast(IdTafsil AS NVARCHAR(max)) AS IdTafsil ,refrence " &
                    "FROM ( SELECT * ,MonBed = (0) ,MonBes = (0) ,STATE = 0 ,moein_name = ( SELECT nam FROM define_coding WHERE idgroup = d.Idgroup AND idKol = d.idKol AND d.Idmoein = Idmoein AND IdTafsil = 0 ) ,TafsilName = ( SELECT nam FROM define_coding WHERE idgroup = d.Idgroup AND idKol = d.idKol AND d.Idmoein = Idmoein AND IdTafsil = d.idtafsil ) ,Mon = ( SELECT discount FROM " & TableList & " WHERE idfactor = " & idFactor & " ) " &
                    "FROM ( " &
                    "SELECT IdName ,Define_Coding.Idgroup ,idKol ,Idmoein ,cast(IdTafsil AS NVARCHAR(max)) AS IdTafsil ,Define_People.refrence " &
                    "FROM " & TableList & " " &
                    "INNER JOIN Define_People ON Define_People.ID = " & TableList & ".IdName " &
                    "INNER JOIN Define_Coding ON Define_Coding.refrence = Define_People.refrence " &
                    "WHERE IdFactor = " & idFactor & " " &
                    ") AS d " &
                    ") AS dd " &
                    If(CaptionSevice > 0, " UNION ALL SELECT MonBed = (" & If(typeSanad = 3 Or typeSanad = 1 Or typeSanad = 8, CaptionSevice, 0) & ")" &
                    " ,MonBes = (" & If(typeSanad = 3 Or typeSanad = 1 Or typeSanad = 8, 0, CaptionSevice) & ")" &
                    " ,STATE = 0 ,mon ,N'خدمات' AS Disc ,moein_name ,TafsilName ,idmoein ,cast(IdTafsil AS NVARCHAR(max)) AS IdTafsil ,refrence " &
                    "FROM ( SELECT * ,MonBed = (0) ,MonBes = (0) ,STATE = 0 ,moein_name = ( SELECT nam FROM define_coding WHERE idgroup = d.Idgroup AND idKol = d.idKol AND d.Idmoein = Idmoein AND IdTafsil = 0 ) ,TafsilName = ( SELECT nam FROM define_coding WHERE idgroup = d.Idgroup AND idKol = d.idKol AND d.Idmoein = Idmoein AND IdTafsil = d.idtafsil ) ,Mon = (0) " &
                    "FROM ( " &
                    "SELECT IdName ,Define_Coding.Idgroup ,idKol ,Idmoein ,cast(IdTafsil AS NVARCHAR(max)) AS IdTafsil ,Define_People.refrence " &
                    "FROM ListFactorSell " &
                    "INNER JOIN Define_People ON Define_People.ID = ListFactorSell.IdName " &
                    "INNER JOIN Define_Coding ON Define_Coding.refrence = Define_People.refrence " &
                    "WHERE IdFactor = " & idFactor & " " &
                    ") AS d " &
                    ") AS dd ", "") &
                    " UNION ALL " &
                    "SELECT MonBed = (" & If(typeSanad = 3 Or typeSanad = 1 Or typeSanad = 8, _MonAddedValue, 0) & ")" &
                    " ,MonBes = (" & If(typeSanad = 3 Or typeSanad = 1 Or typeSanad = 8, 0, _MonAddedValue) & ")" &
                    " ,STATE = 0 ,mon ,N'ارزش افزوده' AS Disc ,moein_name ,TafsilName ,idmoein ,cast(IdTafsil AS NVARCHAR(max)) AS IdTafsil ,refrence " &
                    "FROM ( SELECT * ,MonBed = (0) ,MonBes = (0) ,STATE = 0 ,moein_name = ( SELECT nam FROM define_coding WHERE idgroup = d.Idgroup AND idKol = d.idKol AND d.Idmoein = Idmoein AND IdTafsil = 0 ) ,TafsilName = ( SELECT nam FROM define_coding WHERE idgroup = d.Idgroup AND idKol = d.idKol AND d.Idmoein = Idmoein AND IdTafsil = d.idtafsil ) ,Mon = (" & _MonAddedValue & ") " &
                    "FROM ( " &
                    "SELECT IdName ,Define_Coding.Idgroup ,idKol ,Idmoein ,cast(IdTafsil AS NVARCHAR(max)) AS IdTafsil ,Define_People.refrence " &
                    "FROM " & TableList & " " &
                    "INNER JOIN Define_People ON Define_People.ID = " & TableList & ".IdName " &
                    "INNER JOIN Define_Coding ON Define_Coding.refrence = Define_People.refrence " &
                    "WHERE IdFactor = " & idFactor & " " &
                    ") AS d " &
                    ") AS dd " &
                   "UNION ALL " &
                   "SELECT MonBed = (" & If(typeSanad = 3 Or typeSanad = 1 Or typeSanad = 8, _MonAdd, 0) & ")" &
                   " ,MonBes = (" & If(typeSanad = 3 Or typeSanad = 1 Or typeSanad = 8, 0, _MonAdd) & ")" &
                   " ,STATE = 0 ,mon ,N'اضافات فاکتور' AS Disc " &
                   ",moein_name ,TafsilName ,idmoein ,cast(IdTafsil AS NVARCHAR(max)) AS IdTafsil ,refrence " &
                   "FROM ( " &
                   "SELECT * " &
                   ",MonBed = (0) " &
                   ",MonBes = (0) " &
                   ",STATE = 0 " &
                   ",moein_name = ( SELECT nam FROM define_coding WHERE idgroup = d.Idgroup AND idKol = d.idKol AND d.Idmoein = Idmoein AND IdTafsil = 0 ) " &
                   ",TafsilName = ( SELECT nam FROM define_coding WHERE idgroup = d.Idgroup AND idKol = d.idKol AND d.Idmoein = Idmoein AND IdTafsil = d.idtafsil ) " &
                   ",Mon = (" & _MonAdd & ") " &
                   "FROM ( " &
                   "SELECT IdName ,Define_Coding.Idgroup ,idKol ,Idmoein ,cast(IdTafsil AS NVARCHAR(max)) AS IdTafsil ,Define_People.refrence " &
                   "FROM " & TableList & " " &
                   "INNER JOIN Define_People ON Define_People.ID = " & TableList & ".IdName " &
                   "INNER JOIN Define_Coding ON Define_Coding.refrence = Define_People.refrence " &
                   "WHERE IdFactor = " & idFactor & " " &
                   ") AS d " &
                   ") AS dd UNION ALL " &
                   "SELECT MonBed = (" & If(typeSanad = 3 Or typeSanad = 1 Or typeSanad = 8, 0, _MonDec) & ")" &
                   " ,MonBes = (" & If(typeSanad = 3 Or typeSanad = 1 Or typeSanad = 8, _MonDec, 0) & ")" &
                   " ,STATE = 0 ,mon ,N'کسورات فاکتور' AS Disc " &
                   ",moein_name ,TafsilName ,idmoein ,cast(IdTafsil AS NVARCHAR(max)) AS IdTafsil ,refrence " &
                   "FROM ( " &
                   "SELECT * " &
                   ",MonBed = (0) " &
                   ",MonBes = (0) " &
                   ",STATE = 0 " &
                   ",moein_name = ( SELECT nam FROM define_coding WHERE idgroup = d.Idgroup AND idKol = d.idKol AND d.Idmoein = Idmoein AND IdTafsil = 0 ) " &
                   ",TafsilName = ( SELECT nam FROM define_coding WHERE idgroup = d.Idgroup AND idKol = d.idKol AND d.Idmoein = Idmoein AND IdTafsil = d.idtafsil ) " &
                   ",Mon = (" & _MonDec & ") " &
                   "FROM ( " &
                   "SELECT IdName ,Define_Coding.Idgroup ,idKol ,Idmoein ,cast(IdTafsil AS NVARCHAR(max)) AS IdTafsil ,Define_People.refrence " &
                   "FROM " & TableList & " " &
                   "INNER JOIN Define_People ON Define_People.ID = " & TableList & ".IdName " &
                   "INNER JOIN Define_Coding ON Define_Coding.refrence = Define_People.refrence " &
                   "WHERE IdFactor = " & idFactor & " " &
                   ") AS d " &
                   ") AS dd ) AS ListSanadFactor WHERE ( MonBes > 0 OR MonBed > 0 ) GROUP BY refrence ,Mon ,Disc ,moein_name ,TafsilName ,Idmoein ,IdTafsil ) AS FinalList WHERE refrence > 0 ORDER BY OrderS ,MonBes"
            End If
            ' The rows come back ordered by OrderS and then by MonBes. OrderS 0 holds the lines
            ' built from amounts computed here (goods, VAT, additions, deductions, cost). OrderS 1
            ' holds the party, cash box, bank, cheque and discount lines read from tables. Rows
            ' with refrence 0 or less are dropped.
            Using dq As New SqlClient.SqlDataAdapter(StrWhere, PublicFunction.DataSource)
                ' This adapter takes DataSource rather than the shared connection, which is why
                ' that connection could be closed after the user-id lookup.
                dq.Fill(dt_moein)
            End Using
            ' Shrinking to an empty array first discards every item of the previous voucher. The
            ' second ReDim then yields one default item per result row.
            ReDim Preserve PublicFunction.ItemAutoSanad(-1)
            ' With no result rows the array ends empty and the loop is skipped. Both sums stay 0
            ' and pass the balance test. Type 6 then fails on dt_moein.Rows(0) in the save and
            ' ends in the Catch. Other types pass an empty item array to SaveManualsanad.
            ReDim Preserve PublicFunction.ItemAutoSanad(dt_moein.Rows.Count - 1)
            ' Moves in step with i1, because every row becomes one item.
            Dim i_list As Integer = 0
            ' Long totals of the rounded debit amounts.
            Dim SumBedList As Long = 0
            ' Long totals of the rounded credit amounts.
            Dim SumBesList As Long = 0
            ' Rows are taken in query order: OrderS, then MonBes for the main types, or the order
            ' of the distinct result for damage.
            For i1 As Integer = 0 To dt_moein.Rows.Count - 1
                ' No DBNull check here, so a row whose Idmoein is NULL throws and ends in the
                ' Catch.
                PublicFunction.ItemAutoSanad(i_list).IdMoein = dt_moein.Rows(i1)("Idmoein")
                ' Missing account names become empty strings so the item fields are never DBNull.
                PublicFunction.ItemAutoSanad(i_list).MoeinName = If(dt_moein.Rows(i1)("moeinname") Is DBNull.Value Or dt_moein.Rows(i1)("moeinname") Is Nothing, "", dt_moein.Rows(i1)("moeinname"))
                ' IdTafsil comes from SQL as nvarchar text in most rows and is assigned as
                ' returned.
                PublicFunction.ItemAutoSanad(i_list).IdTafsil = dt_moein.Rows(i1)("IdTafsil")
                ' Same empty-string rule as for the account name.
                PublicFunction.ItemAutoSanad(i_list).TafsilName = If(dt_moein.Rows(i1)("TafsilName") Is Nothing Or dt_moein.Rows(i1)("TafsilName") Is DBNull.Value, "", dt_moein.Rows(i1)("TafsilName"))
                ' The account key that SaveManualsanad receives for this line.
                PublicFunction.ItemAutoSanad(i_list).Refrence = dt_moein.Rows(i1)("Refrence")
                If typeSanad <> 6 Then
                    ' dt_Kala is filled only outside the damage branch, so reading its first row
                    ' for type 6 would fail.
                    PublicFunction.ItemAutoSanad(i_list).ArticleDesc = dt_Kala.Rows(0)("KalaListId")
                Else
                    ' Damage lines carry no item-id list.
                    PublicFunction.ItemAutoSanad(i_list).ArticleDesc = ""
                End If
                ' A line with equal debit and credit counts as debit (State 0).
                PublicFunction.ItemAutoSanad(i_list).State = If(dt_moein.Rows(i1)("MonBed") >= dt_moein.Rows(i1)("MonBes"), 0, 1)
                ' Math.Round uses round-half-to-even by default, so 2.5 becomes 2 and 3.5 becomes
                ' 4.
                PublicFunction.ItemAutoSanad(i_list).Bed = Math.Round(dt_moein.Rows(i1)("MonBed"), 0)
                ' Rounded the same way as Bed, so both sides of a line are whole amounts.
                PublicFunction.ItemAutoSanad(i_list).Bes = Math.Round(dt_moein.Rows(i1)("MonBes"), 0)
                ' 0 for every line this method builds.
                PublicFunction.ItemAutoSanad(i_list).idchk = 0
                ' The totals add the rounded amounts, so the balance check compares exactly what
                ' is stored in ItemAutoSanad.
                SumBedList += Math.Round(dt_moein.Rows(i1)("MonBed"), 0)
                SumBesList += Math.Round(dt_moein.Rows(i1)("MonBes"), 0)
                ' Advances in step with i1.
                i_list += 1

            Next
            ' In preview the items stay filled for display, but nothing is saved and the purchase
            ' follow-up does not run.
            If isPreview Then Exit Sub
            ' An unbalanced voucher is silently not saved: no message and no exception.
            If SumBedList = SumBesList Then

                ' The description comes from the invoice header, except for damage. Damage has no
                ' dt_Kala row and takes Disc from the first voucher row. Its date comes from the
                ' damage header read earlier.
                ManualSanad.SaveManualsanad(0, PublicFunction.Id_User, "", If(typeSanad <> 6, If(dt_Kala.Rows(0)("disc") Is DBNull.Value Or dt_Kala.Rows(0)("disc") Is Nothing, "", dt_Kala.Rows(0)("disc")), If(dt_moein.Rows(0)("disc") Is DBNull.Value Or dt_moein.Rows(0)("disc") Is Nothing, "", dt_moein.Rows(0)("disc"))), If(typeSanad = 6, DateDamage, dt_Kala.Rows(0)("d_date")), "", 1, 1, PublicFunction.ItemAutoSanad, 0, 1, typeSanad, idFactor, 0, 1, CaptionSanad, IdUserAuto)

                ' The follow-up receives the same idFactor. The voucher is already saved by then,
                ' so an exception there is logged by the Catch without undoing the save.
                If typeSanad = 0 Then
                    ' Runs only for purchases and only after a balanced voucher has been saved.
                    FindAndConvertFactorChargByFactorBuy(idFactor)
                End If
            End If

        Catch ex As Exception
            ' Every failure ends here and is reported but not rethrown. This includes a missing
            ' invoice row, a failed query and an unbalanced-free but empty result. The caller
            ' cannot tell that no voucher was saved.
            PublicFunction.GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "GetSanadInfo", "getFactor")
        End Try

    End Sub
End Class
