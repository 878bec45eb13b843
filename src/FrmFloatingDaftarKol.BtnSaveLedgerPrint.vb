Partial Public Class FrmFloatingDaftarKol
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds one ledger query from the filter controls and the chosen level and layout, shows it
    ''' in the print viewer, and logs the action for the current user.
    ''' </summary>
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        ' The handler runs no SQL for the report itself: it builds StrPrintName and StrPrint from
        ' control values and hands them to FrmPrint. An exception anywhere in that building skips
        ' the print form and the log entry and lands in the Catch. Examples are SqlNumber
        ' rejecting a box, or CmbSarFasl.Items being read past its last entry.
        Try
            ' StrPrint becomes the layout key passed to FrmPrint.CHoose, and StrPrintName becomes
            ' the SQL text passed to FrmPrint.PrintSQl. Both start empty and stay empty when no
            ' level or layout branch below matches.
            Dim StrPrint As String = ""
            Dim StrPrintName As String = ""
            ' SqlDateSanad collects every filter on current-period rows. It is either empty or
            ' starts with one leading keyword. It is pasted straight after the last INNER JOIN of
            ' each query's current half, so that keyword decides whether it opens a WHERE or
            ' extends the join's ON clause.
            Dim SqlDateSanad As String = ""
            ' SqlGroupCoding starts as the coding-level filter with its own leading where. It is
            ' first copied into SqlDateSanad. It is then rewritten per layout, in keyword and
            ' column names, before being spliced into the opening half or the outer d level, so
            ' the order of those rewrites matters.
            Dim SqlGroupCoding As String = ""
            ' With no vouchers there is nothing to report, so the form is re-enabled and the
            ' handler returns before any SQL is built.
            If CountSanad() = 0 Then
                MessageBox.Show("سندی جهت نمایش وجود ندارد", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Enabled = True
                ' Leaving here skips the print form and the TraceUser call, so nothing is logged
                ' when there are no vouchers.
                Exit Sub
            End If

            ' ChkDouble only controls whether the coding filter is built. Each ticked level's box
            ' goes through SqlNumber, so a ticked level whose box is empty or not an integer
            ' throws FormatException, and the report stops in the Catch.
            If ChkDouble.Checked = True Then
                ' Only nested prefixes of the levels produce a filter: group, then group + kol,
                ' then group + kol + moein, then all four. Any other pattern, such as kol without
                ' group, leaves SqlGroupCoding empty. ChkTafsil is only considered when the three
                ' levels above it are ticked.
                If ChkGroupCoding.Checked = True And ChkKolCoding.Checked = True And ChkMoeinCoding.Checked = True And ChkTafsil.Checked = True Then
                    ' Example: boxes 1, 02, 003 and 120001 give " where IdGroup=1 and IdKol=2 and
                    ' define_coding.Idmoein=3 and FloatTafsilRef=120001". SqlNumber drops the
                    ' leading zeros, so the values go in as plain numeric literals, not padded
                    ' text.
                    SqlGroupCoding = " where IdGroup=" & SqlNumber(TxtIdGroupDouble.Text) & " and IdKol=" & SqlNumber(TxtIdkol.Text) & " and define_coding.Idmoein=" & SqlNumber(TxtIdmoein.Text) & " and FloatTafsilRef=" & SqlNumber(TxtTafsilId.Text)
                ElseIf ChkGroupCoding.Checked = True And ChkKolCoding.Checked = True And ChkMoeinCoding.Checked = True And ChkTafsil.Checked = False Then
                    ' This is the same filter without the tafsil test. The moein column keeps its
                    ' define_coding. qualifier, which several layouts later rename to fit the
                    ' column names of derived table d.
                    SqlGroupCoding = " where IdGroup=" & SqlNumber(TxtIdGroupDouble.Text) & " and IdKol=" & SqlNumber(TxtIdkol.Text) & " and define_coding.Idmoein=" & SqlNumber(TxtIdmoein.Text)
                ElseIf ChkGroupCoding.Checked = True And ChkKolCoding.Checked = True And ChkMoeinCoding.Checked = False Then
                    SqlGroupCoding = " where IdGroup=" & SqlNumber(TxtIdGroupDouble.Text) & " and IdKol=" & SqlNumber(TxtIdkol.Text)
                ElseIf ChkGroupCoding.Checked = True And ChkKolCoding.Checked = False And ChkMoeinCoding.Checked = False Then
                    SqlGroupCoding = " where IdGroup=" & SqlNumber(TxtIdGroupDouble.Text)
                End If
            End If
            'تاریخ
            Dim SqlFloating As String = ""
            ' SqlFloating holds only the date fragment. Like the other fragments, it opens with
            ' its own where so it can stand alone in SqlDateSanad. With ChkDate ticked but neither
            ' bound ticked, it stays empty and no date limit applies.
            If ChkDate.Checked = True Then
                If ChkAzDate.Checked = True And ChkTaDate.Checked = True Then
                    ' D_Date is compared as text, so the order is lexical. A range only works when
                    ' the stored dates and the entered dates share the same fixed-width,
                    ' year-first layout. Both bounds are inclusive.
                    SqlFloating = " where ListsanadDouble.D_Date<=N'" & SqlText(FarsiDateta.ThisText) & "' and ListsanadDouble.D_Date>=N'" & SqlText(FarsiDateaz.ThisText) & "'"
                ElseIf ChkAzDate.Checked = True And ChkTaDate.Checked = False Then
                    ' A from-date alone keeps postings on or after the from-date. The same
                    ' from-date text becomes the exclusive upper bound of the opening rows in
                    ' date1 below, so opening and current rows meet at that date without
                    ' overlapping.
                    SqlFloating = " where  ListsanadDouble.D_Date>=N'" & SqlText(FarsiDateaz.ThisText) & "'"
                ElseIf ChkAzDate.Checked = False And ChkTaDate.Checked = True Then
                    ' A to-date alone limits current rows only. The opening columns depend on the
                    ' from-date alone, so in this case date1 stays empty and @Prv stays 0.
                    SqlFloating = " where ListsanadDouble.D_Date<=N'" & SqlText(FarsiDateta.ThisText) & "'"
                End If

            End If

            'شماره سند
            Dim StrSql2 As String = ""
            ' Voucher limits are numeric. Each box goes through SqlNumber, so 007 and 7 select the
            ' same vouchers, and a box holding text throws and ends the report in the Catch.
            If ChkMahdodiatsanad.Checked = True Then
                ' A bound only counts when its box is ticked and its text is not empty. If both
                ' boxes are ticked but either text is empty, none of the branches match and no
                ' voucher filter is applied. Both bounds are inclusive.
                If ChkAzSanad.Checked = True And TxtAzSanad.Text <> "" And ChkTaSanad.Checked = True And TxtTaSanad.Text <> "" Then
                    ' Example: from 10 to 20 gives " where ListsanadDouble.IdManualSanad >=10 and
                    ' ListsanadDouble.IdManualSanad <= 20". A from value above the to value is
                    ' passed on as written and then matches no voucher.
                    StrSql2 = " where ListsanadDouble.IdManualSanad >=" & SqlNumber(TxtAzSanad.Text) & " and ListsanadDouble.IdManualSanad <= " & SqlNumber(TxtTaSanad.Text) & ""
                ElseIf ChkAzSanad.Checked = True And TxtAzSanad.Text <> "" And ChkTaSanad.Checked = False Then
                    ' The voucher limits reach only SqlDateSanad, the filter of current-period
                    ' rows. The opening half of the 6- and 8-column queries is built from date1
                    ' and SqlGroupCoding, so opening amounts are never limited by voucher number.
                    StrSql2 = " where  ListsanadDouble.IdManualSanad >=" & SqlNumber(TxtAzSanad.Text) & ""
                ElseIf ChkAzSanad.Checked = False And ChkTaSanad.Checked = True And TxtTaSanad.Text <> "" Then
                    ' This branch needs ChkAzSanad unticked. A ticked from-box left empty
                    ' therefore also stops a filled to-box from taking effect.
                    StrSql2 = " where ListsanadDouble.IdManualSanad <=" & SqlNumber(TxtTaSanad.Text) & ""
                End If

            End If
            ' StrSQLcenter holds the centre filter. CmbCenter.SelectedValue is joined into the
            ' text as it stands, without SqlNumber or quotes, so it ends up as a bare literal
            ' compared with CenterCode or FloatGroupCode.
            Dim StrSQLcenter As String = ""
            'floating Center
            If ChkFloatingCenter.Checked Then
                ' Each ElseIf reads Items by index. The list must keep at least as many entries as
                ' the highest index reached, or the lookup throws and control lands in the Catch.
                ' The match is made on the displayed text, so two entries with the same text would
                ' both take the first matching branch.
                If CmbSarFasl.Text = CmbSarFasl.Items(0) Then
                    ' The subquery cuts the last five characters off each RelatedMoeinRefrence to
                    ' get the group code. Example: a 7-character reference "1020003" gives "10" (7
                    ' - 5 = 2 characters). This relies on the kol and moein parts at the end of
                    ' the reference always being 2 and 3 characters long.
                    StrSQLcenter = " WHERE define_coding.idgroup in(select distinct SUBSTRING(cast(RelatedMoeinRefrence  as nvarchar(max)),1, len(cast(RelatedMoeinRefrence  as nvarchar(max)))-5 )   from Define_FloatingMoeinRelation where CenterCode  =" & CmbCenter.SelectedValue & ") "
                ElseIf CmbSarFasl.Text = CmbSarFasl.Items(1) Then
                    ' The same layout with only the last three characters cut off, which leaves
                    ' group + kol. Example: "1020003" gives "1020". The left side trims both codes
                    ' before joining them, so stray spaces in the stored codes do not stop a
                    ' match.
                    StrSQLcenter = " WHERE (Rtrim(LTRIM(Idgroup))+Rtrim(LTRIM(idKol))) in (select distinct SUBSTRING(cast(RelatedMoeinRefrence  as nvarchar(max)),1, len(cast(RelatedMoeinRefrence  as nvarchar(max)))-3 )   from Define_FloatingMoeinRelation where CenterCode  =" & CmbCenter.SelectedValue & ")"
                ElseIf CmbSarFasl.Text = CmbSarFasl.Items(2) Or CmbSarFasl.Text = CmbSarFasl.Items(4) Then
                    ' The list compares the trimmed concatenation Idgroup + idKol + Idmoein with
                    ' the whole RelatedMoeinRefrence, so a reference must be exactly those three
                    ' codes joined with no separator. Items 2 and 4 both filter at this moein
                    ' level.
                    StrSQLcenter = " WHERE (Rtrim(LTRIM(Idgroup))+Rtrim(LTRIM(idKol))+Rtrim(LTRIM(define_coding.Idmoein))) in(select distinct RelatedMoeinRefrence   from Define_FloatingMoeinRelation where CenterCode =" & CmbCenter.SelectedValue & ")"
                ElseIf CmbSarFasl.Text = CmbSarFasl.Items(3) Or CmbSarFasl.Text = CmbSarFasl.Items(5) Or CmbSarFasl.Text = CmbSarFasl.Items(6) Or CmbSarFasl.Text = CmbSarFasl.Items(7) Then
                    ' The tafsil-level items match on FloatTafsilRef against the floating codes of
                    ' the chosen group instead of on the moein reference.
                    StrSQLcenter = " WHERE FloatTafsilRef in(select distinct FloatingCoding  from Define_FloatingCoding where FloatGroupCode  =" & CmbCenter.SelectedValue & ")"
                End If

            End If


            If SqlFloating <> "" And StrSql2 <> "" Then
                ' Every fragment is built with its own leading "where" so it can stand alone. Only
                ' the first fragment in SqlDateSanad keeps it, and each later one is rewritten to
                ' "and". The order is date, then voucher number, then coding, then centre, and the
                ' lower-case "where" in these fragments must match the Replace calls.
                StrSql2 = StrSql2.Replace("where", "and")
                ' Example: a from-date fragment followed by " where ListsanadDouble.IdManualSanad
                ' >=10" becomes "... D_Date>=N'...' and ListsanadDouble.IdManualSanad >=10".
                ' StrSql2 holds a single where, so Replace changes only its leading keyword.
                SqlDateSanad = SqlFloating & StrSql2
            ElseIf SqlFloating <> "" And StrSql2 = "" Then
                SqlDateSanad = SqlFloating
            ElseIf SqlFloating = "" And StrSql2 <> "" Then
                ' A voucher range alone keeps its where, which now opens SqlDateSanad. With
                ' neither a date nor a voucher filter, SqlDateSanad is still empty after this
                ' step, and the coding and centre parts below start it.
                SqlDateSanad = StrSql2
            End If

            ' When there is no date or voucher filter, SqlDateSanad is still empty here, so the
            ' coding part added now starts with " and". Every query pastes SqlDateSanad right
            ' after "ON define_coding.refrence = ItemSanadDouble.FloatMoeinRef", so the condition
            ' extends that inner join's ON clause. For an inner join, this keeps the same rows a
            ' WHERE would.
            If SqlGroupCoding <> "" Then
                ' SqlDateSanad takes its copy of the coding filter here, before the per-report
                ' renames further down. It therefore keeps the define_coding. qualifiers, which
                ' the inner joined SELECTs need.
                Dim str As String = SqlGroupCoding.Replace("where", "and")
                ' Example: group 1 alone, with no dates and no voucher range, gives SqlDateSanad "
                ' and IdGroup=1". The 4-column group query then reads "... =
                ' ItemSanadDouble.FloatMoeinRef  and IdGroup=1 GROUP BY Idgroup".
                SqlDateSanad = SqlDateSanad & str
            End If
            ' Through SqlDateSanad, the centre filter limits current-period rows only. Opening
            ' rows get it only through the 8-column branches for Items(7) and Items(8), which also
            ' append StrSQLcenter to SqlGroupCoding.
            If StrSQLcenter <> "" Then
                ' String.Replace is case-sensitive. The outer keyword of this fragment is
                ' upper-case WHERE and the keyword inside its subquery is lower-case "where", so
                ' only the outer one becomes "and". Writing the outer keyword in lower case would
                ' also rewrite the subquery and break it.
                Dim str As String = StrSQLcenter.Replace("WHERE", "and")
                ' Example: a centre filter alone at the Items(1) level gives SqlDateSanad starting
                ' " and (Rtrim(LTRIM(Idgroup))+..." inside the join's ON clause, while the
                ' subquery keeps its lower-case "where CenterCode =".
                SqlDateSanad = SqlDateSanad & str

            End If
            ' date1 is the opening-rows filter. Its < pairs with the >= of the current from-date
            ' fragment, so a posting dated exactly on the from-date counts as current, never as
            ' opening.
            Dim date1 As String = ""
            ' DatePrv is concatenated after "SET @Prv = " in the 6- and 8-column batches. It is 0
            ' unless a from-date is in use.
            Dim DatePrv As Integer = 0
            ' The 4-column layout skips this block. Its queries use neither date1 nor @Prv, and
            ' they read SqlGroupCoding only through the copy already inside SqlDateSanad.
            If RBtTaraz6.Checked = True Then
                ' In the 6-column queries SqlGroupCoding is appended after "WHERE
                ' StatusOnBalanceSheet <> 0", so it has to start with "and". The 8-column queries
                ' place it straight after ") AS d", where it opens that WHERE, so they keep the
                ' leading "where".
                SqlGroupCoding = SqlGroupCoding.Replace("where", "and")
                ' date1 and DatePrv are set only when ChkDate and ChkAzDate are both ticked. That
                ' is the same condition under which SqlFloating gets a from-date, so the opening
                ' cut-off matches the start of the current period.
                If ChkDate.Checked = True Then
                    If ChkAzDate.Checked Then
                        ' DatePrv becomes @Prv in the query. Set to 1, it fills the
                        ' opening-balance columns from rows dated before the from-date. date1
                        ' starts with AND, so it must follow a WHERE already present in the text
                        ' it is spliced into. Without a from-date, @Prv stays 0 and the opening
                        ' columns come out as 0.
                        date1 = " AND ListsanadDouble.d_date < N'" & SqlText(FarsiDateaz.ThisText) & "'"
                        ' With @Prv = 0, the stat = 1 half still returns every posting it reaches,
                        ' of any date, but BedPrv and BesPrv become 0, so those rows change no
                        ' sum. Example: a bed of 70 in that half adds 70 to BedPrv only when @Prv
                        ' = 1.
                        DatePrv = 1

                    End If
                End If
            ElseIf RBtTaraz8.Checked = True Then
                ' The 8-column branch sets the same two values. Its queries place date1 after
                ' "WHERE StatusOnBalanceSheet <> 0" in the opening half. The 6-column queries
                ' place it straight after the last join, where its AND becomes part of that join's
                ' ON clause.
                If ChkDate.Checked = True Then
                    If ChkAzDate.Checked Then
                        date1 = " AND ListsanadDouble.d_date < N'" & SqlText(FarsiDateaz.ThisText) & "'"
                        DatePrv = 1

                    End If
                End If
            End If
            Dim DateColum As Integer = 0
            ' The selected level chooses the grouping. Each level has a 4-, 6- and 8-column
            ' variant, chosen by the radio buttons, and every variant returns BedMon/BesMon and
            ' MandehBed/MandehBes for the print layout.
            If CmbSarFasl.Text = CmbSarFasl.Items(0) Then 'گروه


                ' The level chain compares CmbSarFasl.Text with Items(0) onward, so a text that
                ' matches none of them reads all nine items and leaves StrPrintName empty. In this
                ' group query, ISNULL turns a missing header name into '', so "dd.nam IS NOT NULL"
                ' never drops a row. A group without an idKol = 0 row is listed with an empty
                ' name.
                If RBtTaraz4.Checked = True Then

                    ' Single-period layout: the sums come only from rows passing SqlDateSanad and
                    ' there is no opening part. Groups whose debit and credit sums are both 0 or
                    ' less are dropped. Example: BedMon 500, BesMon 200 give MandehBed 300 and
                    ' MandehBes 0.
                    StrPrintName = "SELECT * FROM ( SELECT * ,MandehBed = CASE WHEN (BedMon - BesMon) <= 0 THEN 0 ELSE (BedMon - BesMon) END ,MandehBes = CASE WHEN (BesMon - BedMon) <= 0 THEN 0 ELSE (BesMon - BedMon) END ,ISNULL(( ( SELECT nam FROM Define_Coding WHERE Idgroup = d.Idgroup AND idKol = 0 ) ), '') AS nam FROM ( SELECT define_coding.Idgroup ,SUM(bed) AS BedMon ,SUM(bes) AS BesMon FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.FloatMoeinRef " & SqlDateSanad & " GROUP BY Idgroup ) AS d ) AS dd WHERE ( dd.BedMon > 0 OR dd.BesMon > 0 ) AND dd.nam IS NOT NULL"
                ElseIf RBtTaraz6.Checked Then

                    ' SqlGroupCoding goes inside the joins of the opening rows here, where the
                    ' define_coding qualifier of Idmoein resolves, so it is kept.
                    If ChkTafsil.Checked Then
                        SqlGroupCoding = SqlGroupCoding.Replace("define_coding.IdTafsil", "IdTafsil")
                    End If

                    ' Rows tagged stat = 0 are the filtered current-period lines and rows tagged
                    ' stat = 1 are the opening lines. UNION ALL keeps duplicate rows, so two
                    ' identical postings are both summed rather than merged into one. The text
                    ' starts with DECLARE, so it must run as a batch and cannot be nested as a
                    ' subquery. Example: BedPrv 100, BesPrv 0, BedMon 50, BesMon 300 give debit
                    ' 150 against credit 300, so MandehBes = 150 and MandehBed = 0.
                    StrPrintName = "DECLARE @Prv INT SET @Prv = " & DatePrv & " SELECT * ,MandehBed = CASE WHEN ((BedMon + BedPrv) - (BesMon + BesPrv)) <= 0 THEN 0 ELSE ((BedMon + BedPrv) - (BesMon + BesPrv)) END ,MandehBes = CASE WHEN ((BesMon + Besprv) - (BedMon + BedPrv)) <= 0 THEN 0 ELSE ((BesMon + Besprv) - (BedMon + BedPrv)) END FROM ( SELECT ( SELECT nam FROM define_coding WHERE idgroup = dd.idgroup AND idkol = 0 ) AS nam ,( SELECT refrence FROM define_coding WHERE idgroup = dd.idgroup AND idkol = 0 ) AS refrence ,SUM(BedPrv) AS BedPrv ,SUM(BesPrv) AS BesPrv ,SUM(BedMon) AS BedMon ,SUM(BesMon) AS BesMon FROM ( SELECT * ,BedMon = CASE WHEN stat = 0 THEN bed ELSE 0 END ,BesMon = CASE WHEN stat = 0 THEN bes ELSE 0 END ,BedPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bed ELSE 0 END ELSE 0 END ,BesPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bes ELSE 0 END ELSE 0 END FROM ( SELECT stat = 0 ,bed ,Bes ,define_coding.Idgroup ,IdManualSanad ,StatusOnBalanceSheet ,ListsanadDouble.d_date FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.FloatMoeinRef " & SqlDateSanad & " UNION ALL SELECT stat = 1 ,bed AS BedPrv ,Bes ,define_coding.Idgroup ,IdManualSanad ,StatusOnBalanceSheet ,ListsanadDouble.d_date FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.FloatMoeinRef " & date1 & SqlGroupCoding & ") AS d WHERE  StatusOnBalanceSheet <> 0 ) AS dd GROUP BY Idgroup ) AS ddd WHERE ( ddd.BedMon > 0 OR ddd.BesMon > 0 OR ddd.BedPrv > 0 OR ddd.BesPrv > 0 ) and ddd.nam is not null"

                ElseIf RBtTaraz8.Checked Then
                    If ChkMoeinCoding.Checked Then
                        ' The 8-column group-level query below does not splice SqlGroupCoding in,
                        ' so the rename has no effect on this report.
                        SqlGroupCoding = SqlGroupCoding.Replace("define_coding.Idmoein", "Idmoein")
                    End If
                    If ChkTafsil.Checked Then
                        SqlGroupCoding = SqlGroupCoding.Replace("define_coding.IdTafsil", "IdTafsil")
                    End If
                    ' Current-period rows are split by StatusOnBalanceSheet. Rows where it is 0 go
                    ' to BedPrim/BesPrim and the others go to BedMon/BesMon. Opening rows only
                    ' count where it is not 0. The final filter tests only the Mon and Prim
                    ' columns, so an account that has only opening amounts is not listed in this
                    ' layout, unlike the 6-column one. Example: Prim 40/0, Mon 10/80, Prv 0/0 give
                    ' debit 50 against credit 80, so MandehBes = 30.
                    StrPrintName = "DECLARE @Prv INT SET @Prv = " & DatePrv & " SELECT * ,MandehBed = CASE WHEN ((BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv)) <= 0 THEN 0 ELSE ((BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv)) END ,MandehBes = CASE WHEN ((BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv)) <= 0 THEN 0 ELSE ((BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv)) END FROM ( SELECT ( SELECT nam FROM define_coding WHERE idgroup = dd.idgroup AND idkol = 0 ) AS nam ,( SELECT refrence FROM define_coding WHERE idgroup = dd.idgroup AND idkol = 0 ) AS refrence ,SUM(BedPrim) AS BedPrim ,SUM(BesPrim) AS BesPrim ,SUM(BedPrv) AS BedPrv ,SUM(BesPrv) AS BesPrv ,SUM(BedMon) AS BedMon ,SUM(BesMon) AS BesMon FROM ( SELECT * ,BedPrim = CASE WHEN stat = 0  AND StatusOnBalanceSheet = 0 THEN bed ELSE 0 END ,BesPrim = CASE WHEN stat = 0  AND StatusOnBalanceSheet = 0 THEN bes ELSE 0 END ,BedMon = CASE WHEN stat = 0  AND StatusOnBalanceSheet <> 0 THEN bed ELSE 0 END ,BesMon = CASE WHEN stat = 0  AND StatusOnBalanceSheet <> 0 THEN bes ELSE 0 END ,BedPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bed ELSE 0 END ELSE 0 END ,BesPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bes ELSE 0 END ELSE 0 END FROM ( SELECT stat = 0 ,bed ,Bes ,define_coding.Idgroup ,IdManualSanad ,StatusOnBalanceSheet ,ListsanadDouble.d_date FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.FloatMoeinRef " & SqlDateSanad & " UNION ALL SELECT stat = 1 ,bed AS BedPrv ,Bes ,define_coding.Idgroup ,IdManualSanad ,StatusOnBalanceSheet ,ListsanadDouble.d_date FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.FloatMoeinRef WHERE   StatusOnBalanceSheet <> 0 " & date1 & " ) AS d ) AS dd GROUP BY Idgroup ) AS ddd WHERE ( ddd.BedMon > 0 OR ddd.BesMon > 0 OR BedPrim > 0 OR BesPrim > 0 ) and ddd.nam is not null"
                End If
            ElseIf CmbSarFasl.Text = CmbSarFasl.Items(1) Then 'کل
                ' Grouping is by Idgroup and idKol, so each kol appears once under its group. As
                ' in the group query, ISNULL turns a missing header name into '', so the final nam
                ' test keeps such kol codes with an empty name.
                If RBtTaraz4.Checked = True Then
                    ' The name lookup takes the kol header row, the one with Idmoein = 0. Kol
                    ' codes that have no such row are dropped by "dd.nam is not null".
                    StrPrintName = "select * from(SELECT * ,MandehBed = CASE WHEN (BedMon - BesMon) <= 0 THEN 0 ELSE (BedMon - BesMon) END ,MandehBes = CASE WHEN (BesMon - BedMon) <= 0 THEN 0 ELSE (BesMon - BedMon) END ,ISNULL(( ( SELECT nam FROM Define_Coding WHERE Idgroup = d.Idgroup AND idKol = d.IdKol AND Idmoein = 0 ) ) , '' ) AS nam FROM ( SELECT define_coding.Idgroup ,define_coding.idKol ,SUM(bed) AS BedMon ,SUM(bes) AS BesMon FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.FloatMoeinRef  " & SqlDateSanad & "  GROUP BY Idgroup ,idkol ) AS d) as dd WHERE ( dd.BedMon > 0 OR dd.BesMon > 0 )  and dd.nam is not null "

                ElseIf RBtTaraz6.Checked Then
                    ' In this layout, SqlGroupCoding, already turned into " and ...", is applied
                    ' after "WHERE StatusOnBalanceSheet <> 0" on derived table d. d exposes
                    ' Idmoein and Idtafsil without the define_coding prefix, so the names in the
                    ' filter are rewritten to match. That WHERE also drops current rows whose
                    ' StatusOnBalanceSheet is 0, which the 8-column layout keeps in its Prim
                    ' columns.
                    If ChkMoeinCoding.Checked Then
                        SqlGroupCoding = SqlGroupCoding.Replace("define_coding.Idmoein", "Idmoein")
                    End If
                    If ChkTafsil.Checked Then
                        ' Example: " and IdGroup=1 and IdKol=2 and define_coding.Idmoein=3 and
                        ' FloatTafsilRef=120001" becomes " and IdGroup=1 and IdKol=2 and Idmoein=3
                        ' and IdTafsil=120001". This matches the FloatTafsilRef AS Idtafsil column
                        ' of d.
                        SqlGroupCoding = SqlGroupCoding.Replace("FloatTafsilRef", "IdTafsil")
                    End If
                    ' Each scalar name or reference lookup must find at most one define_coding row
                    ' with Idmoein = 0 for the group and kol. A second match makes SQL Server
                    ' raise an error for the whole report. No match gives NULL, and "nam is not
                    ' null" then drops the row.
                    StrPrintName = "DECLARE @Prv INT SET @Prv = " & DatePrv & " SELECT * ,MandehBed = CASE WHEN ((BedMon + BedPrv) - (BesMon + BesPrv)) <= 0 THEN 0 ELSE ((BedMon + BedPrv) - (BesMon + BesPrv)) END ,MandehBes = CASE WHEN ((BesMon + Besprv) - (BedMon + BedPrv)) <= 0 THEN 0 ELSE ((BesMon + Besprv) - (BedMon + BedPrv)) END FROM ( SELECT ( ( SELECT nam FROM define_coding WHERE idgroup = dd.idgroup AND idkol = dd.idKol AND Idmoein = 0 ) ) AS nam ,( SELECT refrence FROM define_coding WHERE idgroup = dd.idgroup AND idkol = dd.idKol AND Idmoein = 0 ) AS refrence ,SUM(BedPrv) AS BedPrv ,SUM(BesPrv) AS BesPrv ,SUM(BedMon) AS BedMon ,SUM(BesMon) AS BesMon FROM ( SELECT * ,BedMon = CASE WHEN stat = 0 THEN bed ELSE 0 END ,BesMon = CASE WHEN stat = 0 THEN bes ELSE 0 END ,BedPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bed ELSE 0 END ELSE 0 END ,BesPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bes ELSE 0 END ELSE 0 END FROM ( SELECT stat = 0 ,bed ,Bes ,define_coding.Idgroup ,define_coding.idKol,define_coding.Idmoein,FloatTafsilRef AS Idtafsil ,IdManualSanad ,StatusOnBalanceSheet ,ListsanadDouble.d_date FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.FloatMoeinRef " & SqlDateSanad & " UNION ALL SELECT stat = 1 ,bed AS BedPrv ,Bes ,define_coding.Idgroup ,define_coding.idKol,define_coding.Idmoein,FloatTafsilRef AS Idtafsil ,IdManualSanad ,StatusOnBalanceSheet ,ListsanadDouble.d_date FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.FloatMoeinRef " & date1 & " ) AS d WHERE   StatusOnBalanceSheet <> 0 " & SqlGroupCoding & " ) AS dd GROUP BY Idgroup ,idkol ) AS ddd WHERE ( ddd.BedMon > 0 OR ddd.BesMon > 0 OR ddd.BedPrv > 0 OR ddd.BesPrv > 0 ) and ddd.nam is not null"

                ElseIf RBtTaraz8.Checked Then
                    ' Here SqlGroupCoding still starts with where and follows ") AS d", so it
                    ' filters the current and the opening halves alike. Current rows therefore
                    ' meet the same coding conditions twice: once through SqlDateSanad, and again
                    ' here.
                    If ChkMoeinCoding.Checked Then
                        SqlGroupCoding = SqlGroupCoding.Replace("define_coding.Idmoein", "Idmoein")
                    End If
                    If ChkTafsil.Checked Then
                        ' The opening half has no coding condition of its own. This outer copy is
                        ' what limits the opening amounts to the chosen group, kol, moein or
                        ' tafsil.
                        SqlGroupCoding = SqlGroupCoding.Replace("FloatTafsilRef", "IdTafsil")
                    End If
                    ' max(dd.idgroup) is the group's own Idgroup, because Idgroup is one of the
                    ' grouping columns. The final filter ignores BedPrv and BesPrv, so a kol that
                    ' has only opening amounts is left out.
                    StrPrintName = "DECLARE @Prv INT SET @Prv = " & DatePrv & " SELECT * ,MandehBed = CASE WHEN ((BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv)) <= 0 THEN 0 ELSE ((BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv)) END ,MandehBes = CASE WHEN ((BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv)) <= 0 THEN 0 ELSE ((BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv)) END FROM ( SELECT ( ( SELECT nam FROM define_coding WHERE idgroup = max(dd.idgroup) AND idkol = dd.idkol AND Idmoein = 0 ) ) AS nam ,( SELECT refrence FROM define_coding WHERE idgroup = max(dd.idgroup) AND idkol = dd.idkol AND Idmoein = 0 ) AS refrence ,SUM(BedPrim) AS BedPrim ,SUM(BesPrim) AS BesPrim ,SUM(BedPrv) AS BedPrv ,SUM(BesPrv) AS BesPrv ,SUM(BedMon) AS BedMon ,SUM(BesMon) AS BesMon FROM ( SELECT * ,BedPrim = CASE WHEN stat = 0  AND StatusOnBalanceSheet = 0 THEN bed ELSE 0 END ,BesPrim = CASE WHEN stat = 0  AND StatusOnBalanceSheet = 0 THEN bes ELSE 0 END ,BedMon = CASE WHEN stat = 0  AND StatusOnBalanceSheet <> 0 THEN bed ELSE 0 END ,BesMon = CASE WHEN stat = 0  AND StatusOnBalanceSheet <> 0 THEN bes ELSE 0 END ,BedPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bed ELSE 0 END ELSE 0 END ,BesPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bes ELSE 0 END ELSE 0 END FROM ( SELECT stat = 0 ,bed ,Bes ,define_coding.Idgroup ,define_coding.idkol,define_coding.Idmoein ,FloatTafsilRef AS Idtafsil,IdManualSanad ,StatusOnBalanceSheet ,ListsanadDouble.d_date FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.FloatMoeinRef " & SqlDateSanad & "  UNION ALL SELECT stat = 1 ,bed AS BedPrv ,Bes ,define_coding.Idgroup ,define_coding.idkol,define_coding.Idmoein,FloatTafsilRef AS Idtafsil ,IdManualSanad ,StatusOnBalanceSheet ,ListsanadDouble.d_date FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.FloatMoeinRef WHERE  StatusOnBalanceSheet <> 0 " & date1 & " ) AS d " & SqlGroupCoding & " ) AS dd GROUP BY Idgroup ,idkol ) AS ddd WHERE ( ddd.BedMon > 0 OR ddd.BesMon > 0 OR BedPrim > 0 OR BesPrim > 0 ) and ddd.nam is not null"

                End If
            ElseIf CmbSarFasl.Text = CmbSarFasl.Items(2) Then 'معین
                ' Each line is one FloatMoeinRef with its FloatMoeinName, and Idgroup and idKol
                ' are grouping columns too. A NULL FloatMoeinName gives a NULL nam, and the row is
                ' dropped.
                If RBtTaraz4.Checked = True Then
                    ' FloatMoeinRef is cast to nvarchar and exposed as Idmoein so the column has
                    ' text type. The display name comes straight from FloatMoeinName, with no
                    ' lookup in define_coding.
                    StrPrintName = "SELECT * FROM ( SELECT * ,MandehBed = CASE WHEN (BedMon - BesMon) <= 0 THEN 0 ELSE (BedMon - BesMon) END ,MandehBes = CASE WHEN (BesMon - BedMon) <= 0 THEN 0 ELSE (BesMon - BedMon) END ,( FloatMoeinName ) AS nam FROM ( SELECT Idgroup ,idKol ,cast(FloatMoeinRef as nvarchar(max)) as Idmoein ,FloatMoeinName ,SUM(bed) AS BedMon ,SUM(bes) AS BesMon FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.FloatMoeinRef " & SqlDateSanad & " GROUP BY Idgroup ,idKol ,FloatMoeinRef ,FloatMoeinName ) AS d ) AS dd WHERE ( dd.BedMon > 0 OR dd.BesMon > 0 ) AND dd.nam IS NOT NULL"
                ElseIf RBtTaraz6.Checked Then
                    ' The rewrites match the column names of d, where Idmoein is unqualified and
                    ' FloatTafsilRef appears as Idtafsil.
                    If ChkMoeinCoding.Checked Then
                        SqlGroupCoding = SqlGroupCoding.Replace("define_coding.Idmoein", "Idmoein")
                    End If
                    If ChkTafsil.Checked Then
                        SqlGroupCoding = SqlGroupCoding.Replace("FloatTafsilRef", "IdTafsil")
                    End If

                    ' Lines are grouped by Idmoein, FloatMoeinName and FloatMoeinRef. The name and
                    ' reference come straight from FloatMoeinName and FloatMoeinRef, with no
                    ' scalar lookup that could fail on duplicate header rows.
                    StrPrintName = "DECLARE @Prv INT SET @Prv = " & DatePrv & " SELECT * ,MandehBed = CASE WHEN ((BedMon + BedPrv) - (BesMon + BesPrv)) <= 0 THEN 0 ELSE ((BedMon + BedPrv) - (BesMon + BesPrv)) END ,MandehBes = CASE WHEN ((BesMon + Besprv) - (BedMon + BedPrv)) <= 0 THEN 0 ELSE ((BesMon + Besprv) - (BedMon + BedPrv)) END FROM ( SELECT ((FloatMoeinName)) AS nam ,(FloatMoeinRef ) AS refrence ,SUM(BedPrv) AS BedPrv ,SUM(BesPrv) AS BesPrv ,SUM(BedMon) AS BedMon ,SUM(BesMon) AS BesMon FROM ( SELECT * ,BedMon = CASE WHEN stat = 0 THEN bed ELSE 0 END ,BesMon = CASE WHEN stat = 0 THEN bes ELSE 0 END ,BedPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bed ELSE 0 END ELSE 0 END ,BesPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bes ELSE 0 END ELSE 0 END FROM ( SELECT stat = 0 ,bed ,Bes ,define_coding.Idgroup ,define_coding.idKol ,define_coding.Idmoein ,FloatTafsilRef AS Idtafsil ,IdManualSanad ,StatusOnBalanceSheet ,ListsanadDouble.d_date ,FloatMoeinName ,FloatMoeinRef FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.FloatMoeinRef " & SqlDateSanad & " UNION ALL SELECT stat = 1 ,bed AS BedPrv ,Bes ,define_coding.Idgroup ,define_coding.idKol ,define_coding.Idmoein ,FloatTafsilRef AS Idtafsil ,IdManualSanad ,StatusOnBalanceSheet ,ListsanadDouble.d_date ,FloatMoeinName ,FloatMoeinRef FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.FloatMoeinRef " & date1 & " ) AS d WHERE StatusOnBalanceSheet <> 0 " & SqlGroupCoding & " ) AS dd GROUP BY Idmoein ,FloatMoeinName ,FloatMoeinRef ) AS ddd WHERE ( ddd.BedMon > 0 OR ddd.BesMon > 0 OR ddd.BedPrv > 0 OR ddd.BesPrv > 0 ) AND ddd.nam IS NOT NULL"

                ElseIf RBtTaraz8.Checked Then
                    ' These are the same rewrites for the 8-column layout. Here the filter, still
                    ' starting with where, is applied to d after UNION ALL has joined both halves.
                    If ChkMoeinCoding.Checked Then
                        SqlGroupCoding = SqlGroupCoding.Replace("define_coding.Idmoein", "Idmoein")
                    End If
                    If ChkTafsil.Checked Then
                        SqlGroupCoding = SqlGroupCoding.Replace("FloatTafsilRef", "IdTafsil")
                    End If

                    ' The name comes from the define_coding row for the moein with idtafsil = 0.
                    ' refrence is read from the kol header row with Idmoein = 0, so every moein
                    ' line under one kol shows the same refrence. Lines are grouped by group, kol
                    ' and Idmoein only.
                    StrPrintName = "DECLARE @Prv INT SET @Prv = " & DatePrv & " SELECT * ,MandehBed = CASE WHEN ((BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv)) <= 0 THEN 0 ELSE ((BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv)) END ,MandehBes = CASE WHEN ((BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv)) <= 0 THEN 0 ELSE ((BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv)) END FROM ( SELECT ( ( SELECT nam FROM define_coding WHERE idgroup = dd.idgroup AND idkol = dd.idkol AND Idmoein = dd.Idmoein AND idtafsil = 0 ) ) AS nam ,( SELECT refrence FROM define_coding WHERE idgroup = dd.idgroup AND idkol = dd.idkol AND Idmoein = 0 ) AS refrence ,SUM(BedPrim) AS BedPrim ,SUM(BesPrim) AS BesPrim ,SUM(BedPrv) AS BedPrv ,SUM(BesPrv) AS BesPrv ,SUM(BedMon) AS BedMon ,SUM(BesMon) AS BesMon FROM ( SELECT * ,BedPrim = CASE WHEN stat = 0  AND StatusOnBalanceSheet = 0 THEN bed ELSE 0 END ,BesPrim = CASE WHEN stat = 0  AND StatusOnBalanceSheet = 0 THEN bes ELSE 0 END ,BedMon = CASE WHEN stat = 0  AND StatusOnBalanceSheet <> 0 THEN bed ELSE 0 END ,BesMon = CASE WHEN stat = 0  AND StatusOnBalanceSheet <> 0 THEN bes ELSE 0 END ,BedPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bed ELSE 0 END ELSE 0 END ,BesPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bes ELSE 0 END ELSE 0 END FROM ( SELECT stat = 0 ,bed ,Bes ,define_coding.Idgroup ,define_coding.idkol ,define_coding.Idmoein,FloatTafsilRef AS Idtafsil ,IdManualSanad ,StatusOnBalanceSheet ,ListsanadDouble.d_date FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.FloatMoeinRef " & SqlDateSanad & " UNION ALL SELECT stat = 1 ,bed AS BedPrv ,Bes ,define_coding.Idgroup ,define_coding.idkol ,define_coding.Idmoein,FloatTafsilRef AS Idtafsil ,IdManualSanad ,StatusOnBalanceSheet ,ListsanadDouble.d_date FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.FloatMoeinRef WHERE  StatusOnBalanceSheet <> 0 " & date1 & " ) AS d " & SqlGroupCoding & " ) AS dd GROUP BY idkol ,Idgroup ,Idmoein ) AS ddd WHERE ( ddd.BedMon > 0 OR ddd.BesMon > 0 OR BedPrim > 0 OR BesPrim > 0 ) and ddd.nam is not null"
                End If

            ElseIf CmbSarFasl.Text = CmbSarFasl.Items(3) Then 'تفصیل
                ' The tafsil name comes from FloatTafsilName on the posting line. Lines are
                ' grouped by FloatTafsilRef and that name, so one tafsil used under several moein
                ' accounts sums into a single line.
                If RBtTaraz4.Checked = True Then
                    ' The inner join to Define_FloatingCoding keeps only lines whose
                    ' FloatTafsilRef has a matching floating code. Lines without one are left out
                    ' of this report.
                    StrPrintName = "SELECT * FROM ( SELECT * ,MandehBed = CASE WHEN (BedMon - BesMon) <= 0 THEN 0 ELSE (BedMon - BesMon) END ,MandehBes = CASE WHEN (BesMon - BedMon) <= 0 THEN 0 ELSE (BesMon - BedMon) END ,TafsilName AS nam FROM ( SELECT cast(FloatTafsilRef as Nvarchar(max)) as IdTafsil ,SUM(bed) AS BedMon ,SUM(bes) AS BesMon ,FloatTafsilName as TafsilName FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN Define_FloatingCoding on Define_FloatingCoding.FloatingCoding=ItemSanadDouble.FloatTafsilRef INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.FloatMoeinRef " & SqlDateSanad & " GROUP BY FloatTafsilRef ,FloatTafsilName ) AS d ) AS dd WHERE ( dd.BedMon > 0 OR dd.BesMon > 0 ) AND dd.nam IS NOT NULL"

                ElseIf RBtTaraz6.Checked Then
                    ' In the 6-column tafsil layout, lines are grouped by IdTafsil and
                    ' FloatTafsilName only. The moein name and reference enter through max(), so
                    ' when the tafsil name is '' the fallback name is the highest FloatMoeinName
                    ' among the merged rows.
                    If ChkMoeinCoding.Checked Then
                        SqlGroupCoding = SqlGroupCoding.Replace("define_coding.Idmoein", "Idmoein")
                    End If
                    If ChkTafsil.Checked Then
                        SqlGroupCoding = SqlGroupCoding.Replace("FloatTafsilRef", "IdTafsil")
                    End If

                    ' When FloatTafsilName is '' the name falls back to the moein name, and when
                    ' idtafsil is NULL the reference falls back to FloatMoeinRef. A NULL
                    ' FloatTafsilName fails the = '' test and stays NULL, so "nam IS NOT NULL"
                    ' drops that row.
                    StrPrintName = "DECLARE @Prv INT SET @Prv = " & DatePrv & " SELECT * ,MandehBed = CASE WHEN ((BedMon + BedPrv) - (BesMon + BesPrv)) <= 0 THEN 0 ELSE ((BedMon + BedPrv) - (BesMon + BesPrv)) END ,MandehBes = CASE WHEN ((BesMon + Besprv) - (BedMon + BedPrv)) <= 0 THEN 0 ELSE ((BesMon + Besprv) - (BedMon + BedPrv)) END FROM ( SELECT ( CASE WHEN FloatTafsilName = '' THEN max(FloatMoeinName) ELSE FloatTafsilName END ) AS nam ,( CASE WHEN idtafsil IS NULL THEN max(FloatMoeinRef) ELSE idtafsil END ) AS refrence ,SUM(BedPrv) AS BedPrv ,SUM(BesPrv) AS BesPrv ,SUM(BedMon) AS BedMon ,SUM(BesMon) AS BesMon FROM ( SELECT * ,BedMon = CASE WHEN stat = 0 THEN bed ELSE 0 END ,BesMon = CASE WHEN stat = 0 THEN bes ELSE 0 END ,BedPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bed ELSE 0 END ELSE 0 END ,BesPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bes ELSE 0 END ELSE 0 END FROM ( SELECT stat = 0 ,bed ,Bes ,define_coding.Idgroup ,define_coding.idKol ,define_coding.Idmoein ,FloatTafsilRef AS idtafsil ,IdManualSanad ,StatusOnBalanceSheet ,ListsanadDouble.d_date ,FloatTafsilName ,FloatMoeinName ,FloatMoeinRef FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.FloatMoeinRef " & SqlDateSanad & " UNION ALL SELECT stat = 1 ,bed AS BedPrv ,Bes ,define_coding.Idgroup ,define_coding.idKol ,define_coding.Idmoein ,FloatTafsilRef AS idtafsil ,IdManualSanad ,StatusOnBalanceSheet ,ListsanadDouble.d_date ,FloatTafsilName ,FloatMoeinName ,FloatMoeinRef FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.FloatMoeinRef " & date1 & " ) AS d WHERE StatusOnBalanceSheet <> 0 " & SqlGroupCoding & " ) AS dd GROUP BY IdTafsil ,FloatTafsilName ) AS ddd WHERE ( ddd.BedMon > 0 OR ddd.BesMon > 0 OR ddd.BedPrv > 0 OR ddd.BesPrv > 0 ) AND ddd.nam IS NOT NULL"
                ElseIf RBtTaraz8.Checked Then
                    ' The 8-column tafsil layout uses the same grouping and fallbacks as the
                    ' 6-column one, and refrence is returned as nvarchar(max) text.
                    If ChkMoeinCoding.Checked Then
                        SqlGroupCoding = SqlGroupCoding.Replace("define_coding.Idmoein", "Idmoein")
                    End If
                    If ChkTafsil.Checked Then
                        SqlGroupCoding = SqlGroupCoding.Replace("FloatTafsilRef", "IdTafsil")
                    End If

                    ' Here, rows with StatusOnBalanceSheet = 0 feed BedPrim and BesPrim. A tafsil
                    ' used only on such lines still appears in this layout, while the 6-column
                    ' layout drops it.
                    StrPrintName = "DECLARE @Prv INT SET @Prv = " & DatePrv & " SELECT * ,MandehBed = CASE WHEN ((BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv)) <= 0 THEN 0 ELSE ((BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv)) END ,MandehBes = CASE WHEN ((BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv)) <= 0 THEN 0 ELSE ((BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv)) END FROM ( SELECT case when FloatTafsilName='' then max(floatmoeinname) else FloatTafsilName end AS nam ,cast((case when idtafsil is null then max(floatmoeinref) else idtafsil end ) as nvarchar(max)) AS refrence ,SUM(BedPrim) AS BedPrim ,SUM(BesPrim) AS BesPrim ,SUM(BedPrv) AS BedPrv ,SUM(BesPrv) AS BesPrv ,SUM(BedMon) AS BedMon ,SUM(BesMon) AS BesMon FROM ( SELECT * ,BedPrim = CASE WHEN stat = 0 AND StatusOnBalanceSheet = 0 THEN bed ELSE 0 END ,BesPrim = CASE WHEN stat = 0 AND StatusOnBalanceSheet = 0 THEN bes ELSE 0 END ,BedMon = CASE WHEN stat = 0 AND StatusOnBalanceSheet <> 0 THEN bed ELSE 0 END ,BesMon = CASE WHEN stat = 0 AND StatusOnBalanceSheet <> 0 THEN bes ELSE 0 END ,BedPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bed ELSE 0 END ELSE 0 END ,BesPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bes ELSE 0 END ELSE 0 END FROM ( SELECT stat = 0 ,bed ,Bes ,define_coding.Idgroup ,define_coding.idkol ,define_coding.Idmoein ,FloatTafsilRef as idtafsil ,IdManualSanad ,StatusOnBalanceSheet ,ListsanadDouble.d_date ,FloatTafsilName ,floatmoeinname ,floatmoeinref FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.FloatMoeinRef " & SqlDateSanad & " UNION ALL SELECT stat = 1 ,bed AS BedPrv ,Bes ,define_coding.Idgroup ,define_coding.idkol ,define_coding.Idmoein ,FloatTafsilRef as idtafsil ,IdManualSanad ,StatusOnBalanceSheet ,ListsanadDouble.d_date ,FloatTafsilName ,floatmoeinname ,floatmoeinref FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.FloatMoeinRef WHERE StatusOnBalanceSheet <> 0 " & date1 & " ) AS d " & SqlGroupCoding & " ) AS dd GROUP BY IdTafsil ,FloatTafsilName ) AS ddd WHERE ( ddd.BedMon > 0 OR ddd.BesMon > 0 OR BedPrim > 0 OR BesPrim > 0 ) AND ddd.nam IS NOT NULL"
                End If
            ElseIf CmbSarFasl.Text = CmbSarFasl.Items(4) Then 'کد تغریق
                ' A missing kol header row makes the name subquery NULL. Under SQL Server's
                ' default setting, the + then turns the whole name NULL, and "dd.nam IS NOT NULL"
                ' drops the row.
                If RBtTaraz4.Checked = True Then
                    ' The name is built as kol name + "/" + moein name. Rows are kept apart per
                    ' FloatMoeinRef even under the same Idmoein.
                    StrPrintName = "SELECT * FROM ( SELECT * ,MandehBed = CASE WHEN (BedMon - BesMon) <= 0 THEN 0 ELSE (BedMon - BesMon) END ,MandehBes = CASE WHEN (BesMon - BedMon) <= 0 THEN 0 ELSE (BesMon - BedMon) END ,( ( SELECT nam FROM Define_Coding WHERE Idgroup = d.Idgroup AND idKol = d.IdKol AND Idmoein = 0 ) + '/' + ( FloatMoeinName ) ) AS nam FROM ( SELECT define_coding.Idgroup ,define_coding.idKol ,define_coding.Idmoein ,SUM(bed) AS BedMon ,SUM(bes) AS BesMon ,FloatMoeinName ,FloatMoeinRef FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.FloatMoeinRef " & SqlDateSanad & " GROUP BY Idgroup ,idKol ,define_coding.Idmoein ,FloatMoeinRef ,FloatMoeinName ) AS d ) AS dd WHERE ( dd.BedMon > 0 OR dd.BesMon > 0 ) AND dd.nam IS NOT NULL"
                ElseIf RBtTaraz6.Checked = True Then
                    ' In the 6-column layout for this level, lines are grouped down to
                    ' FloatMoeinRef and FloatMoeinName, and refrence is FloatMoeinRef. Two
                    ' references under the same Idmoein therefore give two lines.
                    If ChkMoeinCoding.Checked Then
                        SqlGroupCoding = SqlGroupCoding.Replace("define_coding.Idmoein", "Idmoein")
                    End If
                    If ChkTafsil.Checked Then
                        SqlGroupCoding = SqlGroupCoding.Replace("FloatTafsilRef", "IdTafsil")
                    End If
                    StrPrintName = "DECLARE @Prv INT SET @Prv = " & DatePrv & " SELECT * ,MandehBed = CASE WHEN ((BedMon + BedPrv) - (BesMon + BesPrv)) <= 0 THEN 0 ELSE ((BedMon + BedPrv) - (BesMon + BesPrv)) END ,MandehBes = CASE WHEN ((BesMon + Besprv) - (BedMon + BedPrv)) <= 0 THEN 0 ELSE ((BesMon + Besprv) - (BedMon + BedPrv)) END FROM ( SELECT ( ( SELECT nam FROM define_coding WHERE idgroup = dd.idgroup AND idkol = dd.idKol AND Idmoein = 0 ) + '/' + ( FloatMoeinName ) ) AS nam ,( FloatMoeinRef ) AS refrence ,SUM(BedPrv) AS BedPrv ,SUM(BesPrv) AS BesPrv ,SUM(BedMon) AS BedMon ,SUM(BesMon) AS BesMon FROM ( SELECT * ,BedMon = CASE WHEN stat = 0 THEN bed ELSE 0 END ,BesMon = CASE WHEN stat = 0 THEN bes ELSE 0 END ,BedPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bed ELSE 0 END ELSE 0 END ,BesPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bes ELSE 0 END ELSE 0 END FROM ( SELECT stat = 0 ,bed ,Bes ,define_coding.Idgroup ,define_coding.idKol ,define_coding.Idmoein ,FloatTafsilRef AS Idtafsil ,IdManualSanad ,StatusOnBalanceSheet ,ListsanadDouble.d_date ,FloatMoeinName ,FloatMoeinRef FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.FloatMoeinRef " & SqlDateSanad & " UNION ALL SELECT stat = 1 ,bed AS BedPrv ,Bes ,define_coding.Idgroup ,define_coding.idKol ,define_coding.Idmoein ,FloatTafsilRef AS Idtafsil ,IdManualSanad ,StatusOnBalanceSheet ,ListsanadDouble.d_date ,FloatMoeinName ,FloatMoeinRef FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.FloatMoeinRef " & date1 & " ) AS d WHERE StatusOnBalanceSheet <> 0 " & SqlGroupCoding & " ) AS dd GROUP BY Idgroup ,idkol ,Idmoein ,FloatMoeinName ,FloatMoeinRef ) AS ddd WHERE ( ddd.BedMon > 0 OR ddd.BesMon > 0 OR ddd.BedPrv > 0 OR ddd.BesPrv > 0 ) AND ddd.nam IS NOT NULL"
                ElseIf RBtTaraz8.Checked = True Then
                    ' The 8-column layout for this level groups by idkol, Idgroup and Idmoein
                    ' only, so postings under the same Idmoein but with a different FloatMoeinRef
                    ' share one line. Its name takes the moein part from define_coding (idtafsil =
                    ' 0) instead of FloatMoeinName, and refrence comes from the kol header row.
                    If ChkMoeinCoding.Checked Then
                        SqlGroupCoding = SqlGroupCoding.Replace("define_coding.Idmoein", "Idmoein")
                    End If
                    If ChkTafsil.Checked Then
                        SqlGroupCoding = SqlGroupCoding.Replace("FloatTafsilRef", "IdTafsil")
                    End If
                    StrPrintName = "DECLARE @Prv INT SET @Prv = " & DatePrv & " SELECT * ,MandehBed = CASE WHEN ((BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv)) <= 0 THEN 0 ELSE ((BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv)) END ,MandehBes = CASE WHEN ((BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv)) <= 0 THEN 0 ELSE ((BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv)) END FROM ( SELECT ( ( SELECT nam FROM define_coding WHERE idgroup = dd.idgroup AND idkol = dd.idkol AND Idmoein = 0 ) + '/' + ( SELECT nam FROM define_coding WHERE idgroup = dd.idgroup AND idkol = dd.idkol AND Idmoein = dd.Idmoein AND idtafsil = 0 ) ) AS nam ,( SELECT refrence FROM define_coding WHERE idgroup = dd.idgroup AND idkol = dd.idkol AND Idmoein = 0 ) AS refrence ,SUM(BedPrim) AS BedPrim ,SUM(BesPrim) AS BesPrim ,SUM(BedPrv) AS BedPrv ,SUM(BesPrv) AS BesPrv ,SUM(BedMon) AS BedMon ,SUM(BesMon) AS BesMon FROM ( SELECT * ,BedPrim = CASE WHEN stat = 0  AND StatusOnBalanceSheet = 0 THEN bed ELSE 0 END ,BesPrim = CASE WHEN stat = 0  AND StatusOnBalanceSheet = 0 THEN bes ELSE 0 END ,BedMon = CASE WHEN stat = 0  AND StatusOnBalanceSheet <> 0 THEN bed ELSE 0 END ,BesMon = CASE WHEN stat = 0  AND StatusOnBalanceSheet <> 0 THEN bes ELSE 0 END ,BedPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bed ELSE 0 END ELSE 0 END ,BesPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bes ELSE 0 END ELSE 0 END FROM ( SELECT stat = 0 ,bed ,Bes ,define_coding.Idgroup ,define_coding.idkol ,define_coding.Idmoein,FloatTafsilRef AS Idtafsil ,IdManualSanad ,StatusOnBalanceSheet ,ListsanadDouble.d_date FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.FloatMoeinRef " & SqlDateSanad & " UNION ALL SELECT stat = 1 ,bed AS BedPrv ,Bes ,define_coding.Idgroup ,define_coding.idkol ,define_coding.Idmoein,FloatTafsilRef AS Idtafsil ,IdManualSanad ,StatusOnBalanceSheet ,ListsanadDouble.d_date FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.FloatMoeinRef WHERE  StatusOnBalanceSheet <> 0 " & date1 & " ) AS d " & SqlGroupCoding & " ) AS dd GROUP BY idkol ,Idgroup ,Idmoein ) AS ddd WHERE ( ddd.BedMon > 0 OR ddd.BesMon > 0 OR BedPrim > 0 OR BesPrim > 0 ) and ddd.nam is not null"

                End If
            ElseIf CmbSarFasl.Text = CmbSarFasl.Items(5) Then 'کد تفصیل
                If RBtTaraz4.Checked = True Then
                    ' The name is built as moein name + " / " + tafsil name, and the tafsil part
                    ' is left out when its name is ''. max(FloatMoeinName) is needed because
                    ' FloatMoeinName is not in the GROUP BY.
                    StrPrintName = "SELECT * FROM ( SELECT * ,MandehBed = CASE WHEN (BedMon - BesMon) <= 0 THEN 0 ELSE (BedMon - BesMon) END ,MandehBes = CASE WHEN (BesMon - BedMon) <= 0 THEN 0 ELSE (BesMon - BedMon) END ,( FloatMoeinName + CASE WHEN TafsilName = '' THEN '' ELSE ' / ' + TafsilName END ) AS nam ,cast((IdTafsils) AS NVARCHAR(max)) AS IdTafsil FROM ( SELECT define_coding.Idgroup ,define_coding.idKol ,define_coding.Idmoein ,cast(FloatTafsilRef AS NVARCHAR(max)) AS IdTafsils ,SUM(bed) AS BedMon ,SUM(bes) AS BesMon ,FloatTafsilName AS TafsilName ,max(FloatMoeinName) AS FloatMoeinName FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.FloatMoeinRef " & SqlDateSanad & " GROUP BY Idgroup ,IdKol ,define_coding.idmoein ,FloatTafsilRef ,FloatTafsilName ) AS d ) AS dd WHERE ( dd.BedMon > 0 OR dd.BesMon > 0 ) AND dd.nam IS NOT NULL"
                ElseIf RBtTaraz6.Checked Then
                    ' In the 6-column layout, a NULL idtafsil makes refrence fall back to
                    ' FloatMoeinRef. FloatMoeinRef is a grouping column, so the fallback is the
                    ' line's own moein reference.
                    If ChkMoeinCoding.Checked Then
                        SqlGroupCoding = SqlGroupCoding.Replace("define_coding.Idmoein", "Idmoein")
                    End If
                    If ChkTafsil.Checked Then
                        SqlGroupCoding = SqlGroupCoding.Replace("FloatTafsilRef", "IdTafsil")
                    End If

                    ' Grouping by FloatMoeinRef as well as IdTafsil keeps the same tafsil under
                    ' different moein accounts on separate lines.
                    StrPrintName = "DECLARE @Prv INT SET @Prv = " & DatePrv & " SELECT * ,MandehBed = CASE WHEN ((BedMon + BedPrv) - (BesMon + BesPrv)) <= 0 THEN 0 ELSE ((BedMon + BedPrv) - (BesMon + BesPrv)) END ,MandehBes = CASE WHEN ((BesMon + Besprv) - (BedMon + BedPrv)) <= 0 THEN 0 ELSE ((BesMon + Besprv) - (BedMon + BedPrv)) END FROM ( SELECT max(FloatMoeinName)+ (case when FloatTafsilName='' then '' else ' / '+FloatTafsilName end) AS nam ,(case when idtafsil is null then (FloatMoeinRef) else idtafsil end) AS refrence ,SUM(BedPrv) AS BedPrv ,SUM(BesPrv) AS BesPrv ,SUM(BedMon) AS BedMon ,SUM(BesMon) AS BesMon FROM ( SELECT * ,BedMon = CASE WHEN stat = 0 THEN bed ELSE 0 END ,BesMon = CASE WHEN stat = 0 THEN bes ELSE 0 END ,BedPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bed ELSE 0 END ELSE 0 END ,BesPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bes ELSE 0 END ELSE 0 END FROM ( SELECT stat = 0 ,bed ,Bes ,define_coding.Idgroup ,define_coding.idKol ,define_coding.Idmoein ,FloatTafsilRef AS idtafsil ,IdManualSanad ,StatusOnBalanceSheet ,ListsanadDouble.d_date ,FloatTafsilName ,FloatMoeinName ,FloatMoeinRef FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.FloatMoeinRef " & SqlDateSanad & " UNION ALL SELECT stat = 1 ,bed AS BedPrv ,Bes ,define_coding.Idgroup ,define_coding.idKol ,define_coding.Idmoein ,FloatTafsilRef AS idtafsil ,IdManualSanad ,StatusOnBalanceSheet ,ListsanadDouble.d_date ,FloatTafsilName ,FloatMoeinName ,FloatMoeinRef FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.FloatMoeinRef " & date1 & " ) AS d WHERE StatusOnBalanceSheet <> 0 " & SqlGroupCoding & " ) AS dd GROUP BY FloatMoeinRef,IdTafsil ,FloatTafsilName ) AS ddd WHERE ( ddd.BedMon > 0 OR ddd.BesMon > 0 OR ddd.BedPrv > 0 OR ddd.BesPrv > 0 ) AND ddd.nam IS NOT NULL"
                ElseIf RBtTaraz8.Checked Then
                    ' The 8-column layout uses the same name rule as the 6-column one, and
                    ' refrence is cast to nvarchar(max). Grouping by floatmoeinref, IdTafsil and
                    ' FloatTafsilName keeps each tafsil under each moein reference on its own
                    ' line.
                    If ChkMoeinCoding.Checked Then
                        SqlGroupCoding = SqlGroupCoding.Replace("define_coding.Idmoein", "Idmoein")
                    End If
                    If ChkTafsil.Checked Then
                        SqlGroupCoding = SqlGroupCoding.Replace("FloatTafsilRef", "IdTafsil")
                    End If

                    StrPrintName = "DECLARE @Prv INT SET @Prv = " & DatePrv & " SELECT * ,MandehBed = CASE WHEN ((BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv)) <= 0 THEN 0 ELSE ((BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv)) END ,MandehBes = CASE WHEN ((BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv)) <= 0 THEN 0 ELSE ((BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv)) END FROM ( SELECT max(floatmoeinname) + (case when FloatTafsilName='' then '' else ' / '+FloatTafsilName end ) AS nam ,cast((case when idtafsil is null then (floatmoeinref) else idtafsil end ) as nvarchar(max)) AS refrence ,SUM(BedPrim) AS BedPrim ,SUM(BesPrim) AS BesPrim ,SUM(BedPrv) AS BedPrv ,SUM(BesPrv) AS BesPrv ,SUM(BedMon) AS BedMon ,SUM(BesMon) AS BesMon FROM ( SELECT * ,BedPrim = CASE WHEN stat = 0 AND StatusOnBalanceSheet = 0 THEN bed ELSE 0 END ,BesPrim = CASE WHEN stat = 0 AND StatusOnBalanceSheet = 0 THEN bes ELSE 0 END ,BedMon = CASE WHEN stat = 0 AND StatusOnBalanceSheet <> 0 THEN bed ELSE 0 END ,BesMon = CASE WHEN stat = 0 AND StatusOnBalanceSheet <> 0 THEN bes ELSE 0 END ,BedPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bed ELSE 0 END ELSE 0 END ,BesPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bes ELSE 0 END ELSE 0 END FROM ( SELECT stat = 0 ,bed ,Bes ,define_coding.Idgroup ,define_coding.idkol ,define_coding.Idmoein ,FloatTafsilRef as idtafsil ,IdManualSanad ,StatusOnBalanceSheet ,ListsanadDouble.d_date ,FloatTafsilName ,floatmoeinname ,floatmoeinref FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.FloatMoeinRef " & SqlDateSanad & " UNION ALL SELECT stat = 1 ,bed AS BedPrv ,Bes ,define_coding.Idgroup ,define_coding.idkol ,define_coding.Idmoein ,FloatTafsilRef as idtafsil ,IdManualSanad ,StatusOnBalanceSheet ,ListsanadDouble.d_date ,FloatTafsilName ,floatmoeinname ,floatmoeinref FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.FloatMoeinRef WHERE StatusOnBalanceSheet <> 0 " & date1 & " ) AS d " & SqlGroupCoding & " ) AS dd GROUP BY floatmoeinref,IdTafsil ,FloatTafsilName ) AS ddd WHERE ( ddd.BedMon > 0 OR ddd.BesMon > 0 OR BedPrim > 0 OR BesPrim > 0 ) AND ddd.nam IS NOT NULL"


                End If
            ElseIf CmbSarFasl.Text = CmbSarFasl.Items(6) Then 'تفصیل کل معین

                If RBtTaraz4.Checked = True Then
                    ' The order is the reverse of the previous level: the tafsil name comes first,
                    ' and the moein name stands alone when the tafsil name is ''.
                    StrPrintName = "SELECT * FROM ( SELECT * ,MandehBed = CASE WHEN (BedMon - BesMon) <= 0 THEN 0 ELSE (BedMon - BesMon) END ,MandehBes = CASE WHEN (BesMon - BedMon) <= 0 THEN 0 ELSE (BesMon - BedMon) END ,( TafsilName + CASE WHEN TafsilName = '' THEN FloatMoeinName ELSE ' / ' + FloatMoeinName END ) AS nam ,cast(( IdTafsils ) AS NVARCHAR(max)) AS IdTafsil FROM ( SELECT define_coding.Idgroup ,define_coding.idKol ,define_coding.Idmoein ,cast(FloatTafsilRef AS NVARCHAR(max)) AS IdTafsils ,SUM(bed) AS BedMon ,SUM(bes) AS BesMon ,FloatTafsilName AS TafsilName ,max(FloatMoeinName) AS FloatMoeinName FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.FloatMoeinRef " & SqlDateSanad & " GROUP BY Idgroup ,IdKol ,define_coding.idmoein ,FloatTafsilRef ,FloatTafsilName ) AS d ) AS dd WHERE ( dd.BedMon > 0 OR dd.BesMon > 0 ) AND dd.nam IS NOT NULL"
                ElseIf RBtTaraz6.Checked = True Then
                    ' In the 6-column layout, the empty test moves to the moein name. The tafsil
                    ' name is always written first, and " / " plus the moein name follow unless
                    ' max(FloatMoeinName) is ''. Example: tafsil '' with moein M gives " / M", and
                    ' tafsil T with moein '' gives "T".
                    If ChkMoeinCoding.Checked Then
                        SqlGroupCoding = SqlGroupCoding.Replace("define_coding.Idmoein", "Idmoein")
                    End If
                    If ChkTafsil.Checked Then
                        SqlGroupCoding = SqlGroupCoding.Replace("FloatTafsilRef", "IdTafsil")
                    End If
                    StrPrintName = "DECLARE @Prv INT SET @Prv = " & DatePrv & " SELECT * ,MandehBed = CASE WHEN ((BedMon + BedPrv) - (BesMon + BesPrv)) <= 0 THEN 0 ELSE ((BedMon + BedPrv) - (BesMon + BesPrv)) END ,MandehBes = CASE WHEN ((BesMon + Besprv) - (BedMon + BedPrv)) <= 0 THEN 0 ELSE ((BesMon + Besprv) - (BedMon + BedPrv)) END FROM ( SELECT FloatTafsilName + (case when max(FloatMoeinName)='' then '' else ' / '+max(FloatMoeinName) end) AS nam ,(case when idtafsil is null then (FloatMoeinRef) else idtafsil end) AS refrence ,SUM(BedPrv) AS BedPrv ,SUM(BesPrv) AS BesPrv ,SUM(BedMon) AS BedMon ,SUM(BesMon) AS BesMon FROM ( SELECT * ,BedMon = CASE WHEN stat = 0 THEN bed ELSE 0 END ,BesMon = CASE WHEN stat = 0 THEN bes ELSE 0 END ,BedPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bed ELSE 0 END ELSE 0 END ,BesPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bes ELSE 0 END ELSE 0 END FROM ( SELECT stat = 0 ,bed ,Bes ,define_coding.Idgroup ,define_coding.idKol ,define_coding.Idmoein ,FloatTafsilRef AS idtafsil ,IdManualSanad ,StatusOnBalanceSheet ,ListsanadDouble.d_date ,FloatTafsilName ,FloatMoeinName ,FloatMoeinRef FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.FloatMoeinRef " & SqlDateSanad & " UNION ALL SELECT stat = 1 ,bed AS BedPrv ,Bes ,define_coding.Idgroup ,define_coding.idKol ,define_coding.Idmoein ,FloatTafsilRef AS idtafsil ,IdManualSanad ,StatusOnBalanceSheet ,ListsanadDouble.d_date ,FloatTafsilName ,FloatMoeinName ,FloatMoeinRef FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.FloatMoeinRef " & date1 & " ) AS d WHERE StatusOnBalanceSheet <> 0 " & SqlGroupCoding & " ) AS dd GROUP BY FloatMoeinRef,IdTafsil ,FloatTafsilName ) AS ddd WHERE ( ddd.BedMon > 0 OR ddd.BesMon > 0 OR ddd.BedPrv > 0 OR ddd.BesPrv > 0 ) AND ddd.nam IS NOT NULL"
                ElseIf RBtTaraz8.Checked Then
                    ' The 8-column layout returns to the 4-column rule: a tafsil name of '' gives
                    ' the moein name alone, and otherwise the name is "tafsil / moein". Example: T
                    ' and M give "T / M", and '' and M give "M".
                    If ChkMoeinCoding.Checked Then
                        SqlGroupCoding = SqlGroupCoding.Replace("define_coding.Idmoein", "Idmoein")
                    End If
                    If ChkTafsil.Checked Then
                        SqlGroupCoding = SqlGroupCoding.Replace("FloatTafsilRef", "IdTafsil")
                    End If

                    StrPrintName = "DECLARE @Prv INT SET @Prv = " & DatePrv & " SELECT * ,MandehBed = CASE WHEN ((BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv)) <= 0 THEN 0 ELSE ((BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv)) END ,MandehBes = CASE WHEN ((BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv)) <= 0 THEN 0 ELSE ((BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv)) END FROM ( SELECT (case when FloatTafsilName='' then max(floatmoeinname) else FloatTafsilName +' / '  +  max(floatmoeinname) end) AS nam ,cast((case when idtafsil is null then (floatmoeinref) else idtafsil end ) as nvarchar(max)) AS refrence ,SUM(BedPrim) AS BedPrim ,SUM(BesPrim) AS BesPrim ,SUM(BedPrv) AS BedPrv ,SUM(BesPrv) AS BesPrv ,SUM(BedMon) AS BedMon ,SUM(BesMon) AS BesMon FROM ( SELECT * ,BedPrim = CASE WHEN stat = 0 AND StatusOnBalanceSheet = 0 THEN bed ELSE 0 END ,BesPrim = CASE WHEN stat = 0 AND StatusOnBalanceSheet = 0 THEN bes ELSE 0 END ,BedMon = CASE WHEN stat = 0 AND StatusOnBalanceSheet <> 0 THEN bed ELSE 0 END ,BesMon = CASE WHEN stat = 0 AND StatusOnBalanceSheet <> 0 THEN bes ELSE 0 END ,BedPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bed ELSE 0 END ELSE 0 END ,BesPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bes ELSE 0 END ELSE 0 END FROM ( SELECT stat = 0 ,bed ,Bes ,define_coding.Idgroup ,define_coding.idkol ,define_coding.Idmoein ,FloatTafsilRef as idtafsil ,IdManualSanad ,StatusOnBalanceSheet ,ListsanadDouble.d_date ,FloatTafsilName ,floatmoeinname ,floatmoeinref FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.FloatMoeinRef " & SqlDateSanad & " UNION ALL SELECT stat = 1 ,bed AS BedPrv ,Bes ,define_coding.Idgroup ,define_coding.idkol ,define_coding.Idmoein ,FloatTafsilRef as idtafsil ,IdManualSanad ,StatusOnBalanceSheet ,ListsanadDouble.d_date ,FloatTafsilName ,floatmoeinname ,floatmoeinref FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.FloatMoeinRef WHERE StatusOnBalanceSheet <> 0 " & date1 & " ) AS d " & SqlGroupCoding & " ) AS dd GROUP BY floatmoeinref,IdTafsil ,FloatTafsilName ) AS ddd WHERE ( ddd.BedMon > 0 OR ddd.BesMon > 0 OR BedPrim > 0 OR BesPrim > 0 ) AND ddd.nam IS NOT NULL"

                End If
            ElseIf CmbSarFasl.Text = CmbSarFasl.Items(7) Then 'کد تقصیل کل معین
                If RBtTaraz4.Checked = True Then
                    ' The name is joined with +. Under SQL Server's default
                    ' CONCAT_NULL_YIELDS_NULL setting, one missing part makes the whole name NULL,
                    ' and the final filter then removes the row.
                    StrPrintName = "SELECT * FROM ( SELECT * ,MandehBed = CASE WHEN (BedMon - BesMon) <= 0 THEN 0 ELSE (BedMon - BesMon) END ,MandehBes = CASE WHEN (BesMon - BedMon) <= 0 THEN 0 ELSE (BesMon - BedMon) END ,( ( SELECT nam FROM Define_Coding WHERE Idgroup = d.Idgroup AND idKol = d.IdKol AND Idmoein = 0 ) + '/' + ( FloatMoeinName ) + ( CASE WHEN FloatTafsilName = '' THEN '' ELSE '/' + FloatTafsilName END ) ) AS nam ,cast((IdTafsils ) AS NVARCHAR(max)) AS IdTafsil FROM ( SELECT define_coding.Idgroup ,define_coding.idKol ,define_coding.Idmoein ,FloatMoeinName ,FloatTafsilRef AS IdTafsils ,SUM(bed) AS BedMon ,SUM(bes) AS BesMon ,FloatTafsilName FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.FloatMoeinRef " & SqlDateSanad & " GROUP BY Idgroup ,IdKol ,define_coding.idmoein ,FloatMoeinName ,FloatTafsilRef ,FloatTafsilName ) AS d ) AS dd WHERE ( dd.BedMon > 0 OR dd.BesMon > 0 ) AND dd.nam IS NOT NULL"
                ElseIf RBtTaraz6.Checked = True Then
                    ' This 6-column layout builds the full name kol header / moein / tafsil. It
                    ' groups by group, kol, Idmoein, FloatMoeinRef, FloatMoeinName, IdTafsil and
                    ' FloatTafsilName, so any difference in those gives a separate line. Example:
                    ' kol K, moein M and tafsil T give "K/M/T", and tafsil '' gives "K/M".
                    If ChkMoeinCoding.Checked Then
                        SqlGroupCoding = SqlGroupCoding.Replace("define_coding.Idmoein", "Idmoein")
                    End If
                    If ChkTafsil.Checked Then
                        SqlGroupCoding = SqlGroupCoding.Replace("FloatTafsilRef", "IdTafsil")
                    End If

                    StrPrintName = "DECLARE @Prv INT SET @Prv = " & DatePrv & " SELECT * ,MandehBed = CASE WHEN ((BedMon + BedPrv) - (BesMon + BesPrv)) <= 0 THEN 0 ELSE ((BedMon + BedPrv) - (BesMon + BesPrv)) END ,MandehBes = CASE WHEN ((BesMon + Besprv) - (BedMon + BedPrv)) <= 0 THEN 0 ELSE ((BesMon + Besprv) - (BedMon + BedPrv)) END FROM ( SELECT ( ( SELECT nam FROM define_coding WHERE idgroup = dd.idgroup AND idkol = dd.idKol AND Idmoein = 0 ) + '/' + ( FloatMoeinName ) + ( CASE WHEN FloatTafsilName = '' THEN '' ELSE '/' + FloatTafsilName END ) ) AS nam ,( CASE WHEN idtafsil IS NULL THEN ( FloatMoeinRef ) ELSE idtafsil END ) AS refrence ,SUM(BedPrv) AS BedPrv ,SUM(BesPrv) AS BesPrv ,SUM(BedMon) AS BedMon ,SUM(BesMon) AS BesMon FROM ( SELECT * ,BedMon = CASE WHEN stat = 0 THEN bed ELSE 0 END ,BesMon = CASE WHEN stat = 0 THEN bes ELSE 0 END ,BedPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bed ELSE 0 END ELSE 0 END ,BesPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bes ELSE 0 END ELSE 0 END FROM ( SELECT stat = 0 ,bed ,Bes ,define_coding.Idgroup ,define_coding.idKol ,define_coding.Idmoein ,FloatTafsilRef AS idtafsil ,IdManualSanad ,StatusOnBalanceSheet ,ListsanadDouble.d_date ,FloatTafsilName ,FloatMoeinName ,FloatMoeinRef FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.FloatMoeinRef " & SqlDateSanad & " UNION ALL SELECT stat = 1 ,bed AS BedPrv ,Bes ,define_coding.Idgroup ,define_coding.idKol ,define_coding.Idmoein ,FloatTafsilRef AS idtafsil ,IdManualSanad ,StatusOnBalanceSheet ,ListsanadDouble.d_date ,FloatTafsilName ,FloatMoeinName ,FloatMoeinRef FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.FloatMoeinRef " & date1 & " ) AS d WHERE StatusOnBalanceSheet <> 0 " & SqlGroupCoding & " ) AS dd GROUP BY Idgroup ,idkol ,Idmoein ,FloatMoeinRef ,FloatMoeinName ,IdTafsil ,FloatTafsilName ) AS ddd WHERE ( ddd.BedMon > 0 OR ddd.BesMon > 0 OR ddd.BedPrv > 0 OR ddd.BesPrv > 0 ) AND ddd.nam IS NOT NULL"
                ElseIf RBtTaraz8.Checked Then
                    ' This is the 8-column layout for Items(7). The ChkTafsil rewrite here looks
                    ' for define_coding.IdTafsil, so a tafsil condition keeps the name
                    ' FloatTafsilRef. That name still resolves, because d selects FloatTafsilRef
                    ' as a column of its own beside the IdTafsil alias.
                    If ChkMoeinCoding.Checked Then
                        SqlGroupCoding = SqlGroupCoding.Replace("define_coding.Idmoein", "Idmoein")
                    End If
                    If ChkTafsil.Checked Then
                        SqlGroupCoding = SqlGroupCoding.Replace("define_coding.IdTafsil", "IdTafsil")
                    End If
                    ' The centre filter is also appended to SqlGroupCoding, which is applied on d,
                    ' so it limits the opening rows as well as the current ones. With no coding
                    ' filter it opens that WHERE itself.
                    If StrSQLcenter <> "" Then
                        ' Example: SqlGroupCoding " where IdGroup=1" with a tafsil-level centre
                        ' fragment gives " where IdGroup=1 and FloatTafsilRef in(select distinct
                        ' FloatingCoding from Define_FloatingCoding where FloatGroupCode =...)".
                        ' Only the upper-case WHERE is replaced, so the subquery keeps its own
                        ' where.
                        Dim Strr As String = If(SqlGroupCoding = "", StrSQLcenter, StrSQLcenter.Replace("WHERE", "and"))
                        SqlGroupCoding &= Strr

                    End If

                    ' The name joins the kol header name, max(floatmoeinname) and the tafsil name.
                    ' The kol lookup still has to find one row with Idmoein = 0, or the name turns
                    ' NULL and the line is dropped.
                    StrPrintName = "DECLARE @Prv INT SET @Prv = " & DatePrv & " SELECT * ,MandehBed = CASE WHEN ((BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv)) <= 0 THEN 0 ELSE ((BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv)) END ,MandehBes = CASE WHEN ((BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv)) <= 0 THEN 0 ELSE ((BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv)) END FROM ( SELECT ( ( SELECT nam FROM define_coding WHERE idgroup = dd.idgroup AND idkol = dd.idkol AND Idmoein = 0 ) + '/' + max(floatmoeinname) +(case when FloatTafsilName='' then '' else '/' + FloatTafsilName end) ) AS nam ,cast((case when IdTafsil is null then FloatMoeinRef else IdTafsil end) as nvarchar(max)) AS refrence ,SUM(BedPrim) AS BedPrim ,SUM(BesPrim) AS BesPrim ,SUM(BedPrv) AS BedPrv ,SUM(BesPrv) AS BesPrv ,SUM(BedMon) AS BedMon ,SUM(BesMon) AS BesMon FROM ( SELECT * ,BedPrim = CASE WHEN stat = 0 AND StatusOnBalanceSheet = 0 THEN bed ELSE 0 END ,BesPrim = CASE WHEN stat = 0 AND StatusOnBalanceSheet = 0 THEN bes ELSE 0 END ,BedMon = CASE WHEN stat = 0 AND StatusOnBalanceSheet <> 0 THEN bed ELSE 0 END ,BesMon = CASE WHEN stat = 0 AND StatusOnBalanceSheet <> 0 THEN bes ELSE 0 END ,BedPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bed ELSE 0 END ELSE 0 END ,BesPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bes ELSE 0 END ELSE 0 END FROM ( SELECT stat = 0 ,bed ,Bes ,define_coding.Idgroup ,define_coding.idkol ,define_coding.Idmoein ,FloatTafsilRef as IdTafsil ,IdManualSanad ,StatusOnBalanceSheet ,ListsanadDouble.d_date ,FloatTafsilName ,floatmoeinname ,FloatTafsilRef ,FloatMoeinRef FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.FloatMoeinRef " & SqlDateSanad & " UNION ALL SELECT stat = 1 ,bed AS BedPrv ,Bes ,define_coding.Idgroup ,define_coding.idkol ,define_coding.Idmoein ,FloatTafsilRef as IdTafsil ,IdManualSanad ,StatusOnBalanceSheet ,ListsanadDouble.d_date ,FloatTafsilName ,floatmoeinname ,FloatTafsilRef ,FloatMoeinRef FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.FloatMoeinRef WHERE StatusOnBalanceSheet <> 0 " & date1 & " ) AS d " & SqlGroupCoding & " ) AS dd GROUP BY idkol ,Idgroup ,Idmoein ,IdTafsil ,FloatTafsilName ,FloatTafsilRef ,FloatMoeinRef ) AS ddd WHERE ( ddd.BedMon > 0 OR ddd.BesMon > 0 OR BedPrim > 0 OR BesPrim > 0 ) AND ddd.nam IS NOT NULL"


                End If
            ElseIf CmbSarFasl.Text = CmbSarFasl.Items(8) Then
                If RBtTaraz4.Checked = True Then
                    ' The name carries all four levels: group / kol / moein / tafsil. Each header
                    ' lookup has to find its row, or the whole name becomes NULL.
                    StrPrintName = "SELECT * FROM ( SELECT * ,MandehBed = CASE WHEN (BedMon - BesMon) <= 0 THEN 0 ELSE (BedMon - BesMon) END ,MandehBes = CASE WHEN (BesMon - BedMon) <= 0 THEN 0 ELSE (BesMon - BedMon) END ,( ( SELECT nam FROM Define_Coding WHERE Idgroup = d.Idgroup AND idKol = 0 ) + ' / ' + ( SELECT nam FROM Define_Coding WHERE Idgroup = d.Idgroup AND idKol = d.IdKol AND Idmoein = 0 ) + '/' + ( FloatMoeinName ) + ( CASE WHEN FloatTafsilName = '' THEN '' ELSE '/' + FloatTafsilName END ) ) AS nam ,cast(( IdTafsils ) AS NVARCHAR(max)) AS IdTafsil FROM ( SELECT define_coding.Idgroup ,define_coding.idKol ,define_coding.Idmoein ,FloatMoeinName ,FloatTafsilRef AS IdTafsils ,SUM(bed) AS BedMon ,SUM(bes) AS BesMon ,FloatTafsilName FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.FloatMoeinRef " & SqlDateSanad & " GROUP BY Idgroup ,IdKol ,define_coding.idmoein ,FloatMoeinName ,FloatTafsilRef ,FloatTafsilName ) AS d ) AS dd WHERE ( dd.BedMon > 0 OR dd.BesMon > 0 ) AND dd.nam IS NOT NULL"
                ElseIf RBtTaraz6.Checked Then
                    ' This 6-column layout for Items(8) uses the same grouping as the Items(7)
                    ' one, with the group header name (idKol = 0) added in front of the name.
                    If ChkMoeinCoding.Checked Then
                        SqlGroupCoding = SqlGroupCoding.Replace("define_coding.Idmoein", "Idmoein")
                    End If
                    If ChkTafsil.Checked Then
                        SqlGroupCoding = SqlGroupCoding.Replace("FloatTafsilRef", "IdTafsil")
                    End If
                    StrPrintName = "DECLARE @Prv INT SET @Prv = " & DatePrv & " SELECT * ,MandehBed = CASE WHEN ((BedMon + BedPrv) - (BesMon + BesPrv)) <= 0 THEN 0 ELSE ((BedMon + BedPrv) - (BesMon + BesPrv)) END ,MandehBes = CASE WHEN ((BesMon + Besprv) - (BedMon + BedPrv)) <= 0 THEN 0 ELSE ((BesMon + Besprv) - (BedMon + BedPrv)) END FROM ( SELECT ( ( SELECT nam FROM Define_Coding WHERE Idgroup = dd.Idgroup AND idKol = 0 ) + ' / ' + ( SELECT nam FROM define_coding WHERE idgroup = dd.idgroup AND idkol = dd.idKol AND Idmoein = 0 ) + '/' + ( FloatMoeinName ) + ( CASE WHEN FloatTafsilName = '' THEN '' ELSE '/' + FloatTafsilName END ) ) AS nam ,( CASE WHEN idtafsil IS NULL THEN ( FloatMoeinRef ) ELSE idtafsil END ) AS refrence ,SUM(BedPrv) AS BedPrv ,SUM(BesPrv) AS BesPrv ,SUM(BedMon) AS BedMon ,SUM(BesMon) AS BesMon FROM ( SELECT * ,BedMon = CASE WHEN stat = 0 THEN bed ELSE 0 END ,BesMon = CASE WHEN stat = 0 THEN bes ELSE 0 END ,BedPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bed ELSE 0 END ELSE 0 END ,BesPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bes ELSE 0 END ELSE 0 END FROM ( SELECT stat = 0 ,bed ,Bes ,define_coding.Idgroup ,define_coding.idKol ,define_coding.Idmoein ,FloatTafsilRef AS idtafsil ,IdManualSanad ,StatusOnBalanceSheet ,ListsanadDouble.d_date ,FloatTafsilName ,FloatMoeinName ,FloatMoeinRef FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.FloatMoeinRef " & SqlDateSanad & " UNION ALL SELECT stat = 1 ,bed AS BedPrv ,Bes ,define_coding.Idgroup ,define_coding.idKol ,define_coding.Idmoein ,FloatTafsilRef AS idtafsil ,IdManualSanad ,StatusOnBalanceSheet ,ListsanadDouble.d_date ,FloatTafsilName ,FloatMoeinName ,FloatMoeinRef FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.FloatMoeinRef " & date1 & " ) AS d WHERE StatusOnBalanceSheet <> 0 " & SqlGroupCoding & " ) AS dd GROUP BY Idgroup ,idkol ,Idmoein ,FloatMoeinRef ,FloatMoeinName ,IdTafsil ,FloatTafsilName ) AS ddd WHERE ( ddd.BedMon > 0 OR ddd.BesMon > 0 OR ddd.BedPrv > 0 OR ddd.BesPrv > 0 ) AND ddd.nam IS NOT NULL"
                ElseIf RBtTaraz8.Checked Then
                    ' This is the 8-column layout for Items(8). Unless an earlier item has the
                    ' same text, no centre branch above matches Items(8), so StrSQLcenter is empty
                    ' here and the append below adds nothing.
                    If ChkMoeinCoding.Checked Then
                        SqlGroupCoding = SqlGroupCoding.Replace("define_coding.Idmoein", "Idmoein")
                    End If
                    If ChkTafsil.Checked Then
                        SqlGroupCoding = SqlGroupCoding.Replace("define_coding.IdTafsil", "IdTafsil")
                    End If
                    ' As for the previous level, the centre filter also limits the opening rows.
                    If StrSQLcenter <> "" Then
                        Dim Strr As String = If(SqlGroupCoding = "", StrSQLcenter, StrSQLcenter.Replace("WHERE", "and"))
                        SqlGroupCoding &= Strr
                    End If
                    ' The name has four parts: the group header, the kol header,
                    ' max(floatmoeinname), and the tafsil name when it is not ''. Example: G, K, M
                    ' and T give "G / K/M/T".
                    StrPrintName = "DECLARE @Prv INT SET @Prv = " & DatePrv & " SELECT * ,MandehBed = CASE WHEN ((BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv)) <= 0 THEN 0 ELSE ((BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv)) END ,MandehBes = CASE WHEN ((BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv)) <= 0 THEN 0 ELSE ((BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv)) END FROM ( SELECT (  ( SELECT nam FROM Define_Coding WHERE Idgroup = dd.Idgroup AND idKol =0 ) +' / ' +( SELECT nam FROM define_coding WHERE idgroup = dd.idgroup AND idkol = dd.idkol AND Idmoein = 0 ) + '/' + max(floatmoeinname) +(case when FloatTafsilName='' then '' else '/' + FloatTafsilName end) ) AS nam ,cast((case when IdTafsil is null then FloatMoeinRef else IdTafsil end) as nvarchar(max)) AS refrence ,SUM(BedPrim) AS BedPrim ,SUM(BesPrim) AS BesPrim ,SUM(BedPrv) AS BedPrv ,SUM(BesPrv) AS BesPrv ,SUM(BedMon) AS BedMon ,SUM(BesMon) AS BesMon FROM ( SELECT * ,BedPrim = CASE WHEN stat = 0 AND StatusOnBalanceSheet = 0 THEN bed ELSE 0 END ,BesPrim = CASE WHEN stat = 0 AND StatusOnBalanceSheet = 0 THEN bes ELSE 0 END ,BedMon = CASE WHEN stat = 0 AND StatusOnBalanceSheet <> 0 THEN bed ELSE 0 END ,BesMon = CASE WHEN stat = 0 AND StatusOnBalanceSheet <> 0 THEN bes ELSE 0 END ,BedPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bed ELSE 0 END ELSE 0 END ,BesPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bes ELSE 0 END ELSE 0 END FROM ( SELECT stat = 0 ,bed ,Bes ,define_coding.Idgroup ,define_coding.idkol ,define_coding.Idmoein ,FloatTafsilRef as IdTafsil ,IdManualSanad ,StatusOnBalanceSheet ,ListsanadDouble.d_date ,FloatTafsilName ,floatmoeinname ,FloatTafsilRef ,FloatMoeinRef FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.FloatMoeinRef " & SqlDateSanad & " UNION ALL SELECT stat = 1 ,bed AS BedPrv ,Bes ,define_coding.Idgroup ,define_coding.idkol ,define_coding.Idmoein ,FloatTafsilRef as IdTafsil ,IdManualSanad ,StatusOnBalanceSheet ,ListsanadDouble.d_date ,FloatTafsilName ,floatmoeinname ,FloatTafsilRef ,FloatMoeinRef FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.FloatMoeinRef WHERE StatusOnBalanceSheet <> 0 " & date1 & " ) AS d " & SqlGroupCoding & " ) AS dd GROUP BY idkol ,Idgroup ,Idmoein ,IdTafsil ,FloatTafsilName ,FloatTafsilRef ,FloatMoeinRef ) AS ddd WHERE ( ddd.BedMon > 0 OR ddd.BesMon > 0 OR BedPrim > 0 OR BesPrim > 0 ) AND ddd.nam IS NOT NULL"


                End If
            End If

            ' The header is set before the print form opens. The nested If falls back to
            ' RBtTaraz8.Text whenever neither of the other two buttons is checked.
            PublicFunction.HeaderTextTarazDouble = "گزارش دفاتر   " & CmbSarFasl.Text & "   " & _
                                                  If(RBtTaraz4.Checked = True, RBtTaraz4.Text, _
                                                   If(RBtTaraz6.Checked = True, RBtTaraz6.Text, RBtTaraz8.Text))

            ' Each key goes with the matching query shape built above, 4, 6 or 8 columns. A key
            ' and its query have to change together.
            If RBtTaraz4.Checked = True Then
                ' StrPrint is still empty at this point, so the 4-column layout gets
                ' DOUBLEDAFTARKOL.
                If StrPrint = "" Then
                    StrPrint = "DOUBLEDAFTARKOL"
                End If
            ElseIf RBtTaraz6.Checked = True Then
                ' The 6- and 8-column keys are set unconditionally, unlike the 4-column one, which
                ' is set only while StrPrint is empty.
                StrPrint = "TARAZ8DOBL6"
            ElseIf RBtTaraz8.Checked = True Then
                ' If none of the three buttons is checked, StrPrint stays empty here and no query
                ' was built above, while the header text above still ends with RBtTaraz8.Text.
                StrPrint = "TARAZ8DOBL8"
            End If

            ' ShowDialog is modal, so the code below, including the log entry, runs only after the
            ' viewer is closed. Using disposes the form afterwards.
            Using F As New FrmPrint
                ' PrintSQl gets the finished text as one string. For the 6- and 8-column layouts,
                ' it begins with the DECLARE of @Prv.
                F.PrintSQl = StrPrintName
                F.CHoose = StrPrint
                ' IIf evaluates both branches every time. The date texts are passed through
                ' unescaped because they are not part of the SQL.
                F.Str1 = IIf(ChkAzDate.Checked = True, FarsiDateaz.ThisText, "")
                ' Str1 carries the from-date text and State the to-date text, each empty when its
                ' box is unticked. They are read from the date controls even when ChkDate is
                ' unticked and no date filter was applied.
                F.State = IIf(ChkTaDate.Checked = True, FarsiDateta.ThisText, "")
                F.ShowDialog()
            End Using


            ' The action is logged only when the report was built and shown without an exception.
            PublicFunction.TraceUser(PublicFunction.Id_User, PublicFunction.GetDate(0), Date.Now.ToLongTimeString, "دفتر کل", "تهیه گزارش", "", "")
            ' Me.Enabled is set back to True here, after the viewer has closed and the log entry
            ' has been written.
            Me.Enabled = True
        Catch ex As Exception
            ' Every failure in this handler ends here, including parse errors from SqlNumber and
            ' SQL errors raised while the print form runs.
            PublicFunction.GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDaftarKol", "BtnSave_Click")
        End Try
    End Sub

    ''' <summary>
    ''' NumberStyles.Integer accepts only surrounding white space and a leading sign. "2.5",
    ''' "1,000", an empty box and text all throw FormatException, and values beyond the Decimal
    ''' range throw OverflowException. Either exception ends in the Catch below. Example: " -042 "
    ''' comes back as "-42", written with invariant digits, so only a plain numeric literal reaches
    ''' the SQL text.
    ''' </summary>
    Private Shared Function SqlNumber(text As String) As String
        ' Because the text is parsed as an integer, the result carries no decimal point and no
        ' group separator, only digits and an optional leading minus. Example: "+15" gives "15".
        Return Decimal.Parse(text, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Doubling each quote keeps the value inside its N'...' literal. Example: O'Neil becomes
    ''' O''Neil. Nothing gives "", which yields the literal N''.
    ''' </summary>
    Private Shared Function SqlText(text As String) As String
        If text Is Nothing Then Return ""
        ' Only apostrophes change. Every other character passes through unchanged. Example: a''b
        ' becomes a''''b, with each quote doubled on its own.
        Return text.Replace("'", "''")
    End Function
End Class
