' Builds a SQL Server ledger or balance query from this form's filter controls and hands it to a
' modal FrmPrint window, along with a report identifier and the chosen dates. The click handler
' first turns the coding, date and document-number controls into string fragments. It merges them
' into one clause for the current-period rows and prepares an optional before-the-from-date bound
' that only the balance reports use. The CmbSarFasl entry then fixes the coding level and how row
' names are built, and the RBtTaraz4, RBtTaraz6 or RBtTaraz8 radio fixes the shape: a running
' balance, totals with previous-period columns, or totals with further columns split off by IdList
' and StatusOnBalanceSheet. The header text is stored in PublicFunction.HeaderTextTarazDouble
' before the window opens, the user action is traced after it closes, and any exception is passed
' to PublicFunction.GetError.
Partial Public Class FrmNewDaftarKol
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Produces the whole report in one click. Every filter string is a local rebuilt from the
    ''' controls on each call, so no filter text carries over from an earlier click. Two independent
    ''' selectors pick the query text. The CmbSarFasl entry is matched in turn against Items(0)
    ''' through Items(7) and sets the coding level and naming. The RBtTaraz4/6/8 radio sets the
    ''' report shape. If no entry or radio matches, Query keeps its empty value and that empty text
    ''' is what the print form receives.
    ''' </summary>
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click

        ' Any exception is caught below, whether from number conversion, string building, a
        ' missing combo entry, the print form or the trace call. The report is then not shown, or
        ' not traced, and the error goes to PublicFunction.GetError.
        Try

            ' Each branch below assigns the complete T-SQL batch to Query in one go; nothing is
            ' ever appended to it afterwards.
            Dim Query As String = ""
            ' Only the group-level running-ledger branch sets ReportId early. The block after the
            ' query selection fills it in for every other case, keyed on the radio alone.
            Dim ReportId As String = ""
            ' CheckDouble collects up to three parts: date range, document-number range and coding
            ' filter. It is spliced after the joins of every current-period SELECT, so it is the
            ' only filter those rows get.
            Dim CheckDouble As String = ""
            ' whereKol is built with a leading " where " and is later rewritten to start with "
            ' and " wherever it has to continue a clause that another fragment already opened.
            Dim whereKol As String = ""

            ' The coding filter applies only when ChkDouble is ticked. The levels nest: a finer
            ' level is used only when every coarser one is ticked too, so the branches test the
            ' cumulative prefixes group, group+kol, group+kol+moein and all four. Any other
            ' combination, for example kol ticked without group, matches no branch and leaves
            ' whereKol empty, so no coding filter is applied.
            If ChkDouble.Checked = True Then
                If ChkGroupCoding.Checked = True And ChkKolCoding.Checked = True And ChkMoeinCoding.Checked = True And ChkTafsil.Checked = True Then
                    ' Val reads the leading number of the text and ignores the rest, so "12ab"
                    ' gives 12 and an empty box gives 0. CLng then rounds half to even, so 12.5
                    ' becomes 12 and 13.5 becomes 14. Text beyond the Long range raises an
                    ' OverflowException, which ends in the Catch block. The group id comes from
                    ' TxtIdGroupDouble. The moein and tafsil columns carry the define_coding
                    ' prefix, and later branches strip it when the filter is placed outside the
                    ' joins.
                    whereKol = " where IdGroup=" & CLng(Val(TxtIdGroupDouble.Text)) & " and IdKol=" & CLng(Val(TxtIdkol.Text)) & " and define_coding.Idmoein=" & CLng(Val(TxtIdmoein.Text)) & " and define_coding.IdTafsil=" & CLng(Val(Me.TxtTafsilId.Text)) & ""
                ElseIf ChkGroupCoding.Checked = True And ChkKolCoding.Checked = True And ChkMoeinCoding.Checked = True And ChkTafsil.Checked = False Then
                    ' Group, kol and moein only: the tafsil id is left out because its box is
                    ' clear, while the moein term keeps its table prefix.
                    whereKol = " where IdGroup=" & CLng(Val(TxtIdGroupDouble.Text)) & " and IdKol=" & CLng(Val(TxtIdkol.Text)) & " and define_coding.Idmoein=" & CLng(Val(TxtIdmoein.Text)) & ""
                ElseIf ChkGroupCoding.Checked = True And ChkKolCoding.Checked = True And ChkMoeinCoding.Checked = False Then
                    ' Once moein is clear, the tafsil box is not tested at all, so group and kol
                    ' alone filter the rows.
                    whereKol = " where IdGroup=" & CLng(Val(TxtIdGroupDouble.Text)) & " and IdKol=" & CLng(Val(TxtIdkol.Text)) & ""
                ElseIf ChkGroupCoding.Checked = True And ChkKolCoding.Checked = False And ChkMoeinCoding.Checked = False Then
                    ' Group alone, with both kol and moein clear; the tafsil box is again not
                    ' consulted.
                    whereKol = " where IdGroup=" & CLng(Val(TxtIdGroupDouble.Text)) & ""
                End If
            End If

            Dim WhereCheck As String = ""
            ' The date filter is built only when ChkDate is ticked. If neither the from box nor
            ' the to box is ticked, no branch matches and WhereCheck stays empty, leaving the
            ' current rows unbounded in time.
            If ChkDate.Checked = True Then
                ' With merged documents the range is tested on ListMergeSanad.D_Date, otherwise on
                ' ListsanadDouble.D_Date. The choice must agree with MergedJoin below, because
                ' ListMergeSanad is only joined into the query when ChkMergedSanad is ticked.
                If ChkMergedSanad.Checked Then
                    If ChkAzDate.Checked = True And ChkTaDate.Checked = True Then
                        ' Both bounds are inclusive. The dates go into the SQL as Unicode string
                        ' literals with every single quote doubled, so a quote typed into the date
                        ' text stays inside the literal and does not end it. The to-bound is
                        ' written first, which does not change the result.
                        WhereCheck = " where ListMergeSanad.D_Date<=N'" & Replace(FarsiDateta.ThisText, "'", "''") & "' and ListMergeSanad.D_Date>=N'" & Replace(FarsiDateaz.ThisText, "'", "''") & "'"
                    ElseIf ChkAzDate.Checked = True And ChkTaDate.Checked = False Then
                        ' From-bound only, so every date on or after the from text is kept.
                        WhereCheck = " where  ListMergeSanad.D_Date>=N'" & Replace(FarsiDateaz.ThisText, "'", "''") & "'"
                    ElseIf ChkAzDate.Checked = False And ChkTaDate.Checked = True Then
                        ' To-bound only, so every date up to and including the to text is kept.
                        WhereCheck = " where ListMergeSanad.D_Date<=N'" & Replace(FarsiDateta.ThisText, "'", "''") & "'"
                    End If
                Else
                    If ChkAzDate.Checked = True And ChkTaDate.Checked = True Then
                        ' The same three cases tested on the document's own date, used whenever
                        ' merged documents are not shown.
                        WhereCheck = " where ListsanadDouble.D_Date<=N'" & Replace(FarsiDateta.ThisText, "'", "''") & "' and ListsanadDouble.D_Date>=N'" & Replace(FarsiDateaz.ThisText, "'", "''") & "'"
                    ElseIf ChkAzDate.Checked = True And ChkTaDate.Checked = False Then
                        WhereCheck = " where  ListsanadDouble.D_Date>=N'" & Replace(FarsiDateaz.ThisText, "'", "''") & "'"
                    ElseIf ChkAzDate.Checked = False And ChkTaDate.Checked = True Then
                        WhereCheck = " where ListsanadDouble.D_Date<=N'" & Replace(FarsiDateta.ThisText, "'", "''") & "'"
                    End If
                End If
            End If

            Dim WhereCheck2 As String = ""

            ' The document-number filter always tests ListsanadDouble.IdManualSanad, with or
            ' without merged documents. A bound counts only when its box is ticked and its text is
            ' not blank. If both boxes are ticked but the to text is blank, none of the three
            ' branches match and no number filter is applied at all. For example, from "5" with
            ' the to box ticked but empty yields an empty WhereCheck2, not a lower bound of 5.
            If ChkMahdodiatsanad.Checked Then
                If ChkAzSanad.Checked = True And TxtAzSanad.Text <> "" And ChkTaSanad.Checked = True And TxtTaSanad.Text <> "" Then
                    ' Both bounds are inclusive and go through CLng(Val(...)): "10" to "20"
                    ' selects numbers 10 through 20, and a non-numeric box reads as 0.
                    WhereCheck2 = " where " & "ListsanadDouble.IdManualSanad >=" & CLng(Val(TxtAzSanad.Text)) & " and ListsanadDouble.IdManualSanad <= " & CLng(Val(TxtTaSanad.Text)) & ""
                ElseIf ChkAzSanad.Checked = True And TxtAzSanad.Text <> "" And ChkTaSanad.Checked = False Then
                    ' Lower bound only; the to box's text is ignored because that box is unticked.
                    WhereCheck2 = " where  " & "ListsanadDouble.IdManualSanad >=" & CLng(Val(TxtAzSanad.Text)) & ""
                ElseIf ChkAzSanad.Checked = False And ChkTaSanad.Checked = True And TxtTaSanad.Text <> "" Then
                    ' Upper bound only. If the from box is ticked but its text is blank, this
                    ' branch fails as well, so the to bound is dropped too.
                    WhereCheck2 = " where " & "ListsanadDouble.IdManualSanad <=" & CLng(Val(TxtTaSanad.Text)) & ""
                End If
            End If

            ' Combines the date and number fragments. If both are empty, CheckDouble stays empty
            ' here and only the coding part below can restrict the current-period rows.
            If WhereCheck <> "" And WhereCheck2 <> "" Then
                ' The first fragment keeps its "where" and the second becomes a continuation.
                ' String.Replace is case-sensitive and replaces every lowercase "where".
                ' WhereCheck2 holds it once, at the start, so " where
                ' ListsanadDouble.IdManualSanad >=5" becomes " and ListsanadDouble.IdManualSanad
                ' >=5" behind the date condition.
                WhereCheck2 = WhereCheck2.Replace("where", "and")
                CheckDouble = WhereCheck & WhereCheck2
            ElseIf WhereCheck <> "" And WhereCheck2 = "" Then
                CheckDouble = WhereCheck
            ElseIf WhereCheck = "" And WhereCheck2 <> "" Then
                CheckDouble = WhereCheck2
            End If

            ' The coding terms always come last in CheckDouble, rewritten to begin with " and ",
            ' so they continue the clause opened by the date or number fragment.
            If whereKol <> "" Then
                ' Only this copy is rewritten. whereKol itself keeps its leading "where" at this
                ' point, which the Taraz8 queries rely on when they place it directly after a
                ' derived table.
                Dim whereKolHesab As String = whereKol.Replace("where", "and")
                CheckDouble = CheckDouble & whereKolHesab
            End If

            ' PreviousYear and IsPrevious drive the previous-period columns of the Taraz6 and
            ' Taraz8 reports. IsPrevious becomes the SQL variable @Prv. When @Prv is 0, every
            ' BedPrv and BesPrv value is forced to 0, so the rows the second UNION branch still
            ' fetches add nothing to the totals.
            Dim PreviousYear As String = ""
            Dim IsPrevious As Integer = 0

            ' For Taraz6, whereKol is switched to its " and " form here because the finer-level
            ' Taraz6 queries append it after an existing WHERE on the derived table.
            If (RBtTaraz6.Checked = True) Then
                whereKol = whereKol.Replace("where", "and")
                ' Only a ticked from-date opens a previous period. With a to-date alone there is
                ' no lower edge, so IsPrevious stays 0 and the previous columns come out as zero.
                If ChkDate.Checked = True Then
                    If ChkAzDate.Checked = True Then
                        ' Previous-period rows are those strictly before the from-date, always
                        ' measured on ListsanadDouble.d_date even when merged documents are shown.
                        ' The text starts with AND because the Taraz6 queries append it straight
                        ' after the ON condition of the last INNER JOIN. On an inner join a
                        ' condition there filters rows just as a WHERE would.
                        PreviousYear = " AND ListsanadDouble.d_date < N'" & Replace(FarsiDateaz.ThisText, "'", "''") & "'"
                        IsPrevious = 1
                    End If
                End If
            ElseIf (RBtTaraz8.Checked = True) Then
                If ChkDate.Checked = True Then
                    If ChkAzDate.Checked = True Then
                        ' The same bound for Taraz8. There it follows an explicit WHERE in the
                        ' previous-period branch rather than an ON clause. whereKol is not
                        ' rewritten on this path because the Taraz8 queries need its leading
                        ' "where".
                        PreviousYear = " AND ListsanadDouble.d_date < N'" & Replace(FarsiDateaz.ThisText, "'", "''") & "'"
                        IsPrevious = 1
                    End If
                End If
            End If

            Dim StatesSql As Integer = 0
            ' MergedJoin, ManySanadColums and DateSanad are spliced into the queries so the same
            ' SQL text serves both modes. Their defaults are a single space, the document's own
            ' number and the document's own date.
            Dim MergedJoin As String = " "
            Dim ManySanadColums As String = " ListsanadDouble.IdManualSanad "
            Dim DateSanad As String = " ListsanadDouble.d_date"
            If ChkMergedSanad.Checked Then
                ' Each line item is linked through ItemMergeSanad, by its document number, to a
                ' merge record in ListMergeSanad. These are inner joins, so with the box ticked
                ' every item whose document has no merge entry drops out of the report.
                MergedJoin = " INNER JOIN ItemMergeSanad ON itemsanaddouble.IdListSanad = ItemMergeSanad.IdManualSanad INNER JOIN ListMergeSanad ON ItemMergeSanad.IdListMerge = ListMergeSanad.IdMerge "
                ' The queries append " AS IdList" to this text, so in merged mode the alias lands
                ' on IdMerge. IdList then holds the merge id, while IdManualSanad passes through
                ' under its own name. Tests such as IdList <> 1 in the balance queries therefore
                ' compare merge ids in this mode.
                ManySanadColums = " ListsanadDouble.IdManualSanad,IdMerge  "
                ' DateSanad is used by the group-level queries (at Taraz8 only in the first UNION
                ' branch) and by the kol and moein Taraz4 queries. The other queries name
                ' ListMergeSanad.D_Date or ListsanadDouble.d_date themselves.
                DateSanad = " ListMergeSanad.d_date"
            End If

            ' IIf evaluates every argument before it chooses, so all the nested Items(...) lookups
            ' and comparisons run on each click, whatever entry is selected.
            Dim GroupAlteryn As String = IIf(CmbSarFasl.Text = CmbSarFasl.Items(0) = True, " IdGroup " & IIf(CmbSarFasl.Text = CmbSarFasl.Items(1), ",IdKol " & IIf(ChkMoeinCoding.Checked = True, ",IdMoein " & IIf(ChkTafsil.Checked = True, ",IdTafsil ", ""), ""), ""), " ")
            ' Because of that eager evaluation, this expression always reads Items(0), Items(1)
            ' and Items(2). CmbSarFasl must therefore hold at least three entries, or an
            ' ArgumentOutOfRangeException goes to the Catch block before any query is built.
            Dim GroupAlteryn2 As String = IIf(CmbSarFasl.Text = CmbSarFasl.Items(0) = True, " Idgroup = d.Idgroup " & IIf(CmbSarFasl.Text = CmbSarFasl.Items(1), " AND IdKol = d.IdKOl " & IIf(CmbSarFasl.Text = CmbSarFasl.Items(2), " AND IdMoein = d.IdMoein " & IIf(ChkTafsil.Checked = True, " AND IdTafsil = d.IdTafsil ", " AND IdTafsil =0 "), " AND IdMoein =0 "), " AND IdKol = 0 "), " AND IdGroup = 0 ")

            ' Items(0) is the group level. Each query here names rows from the Define_Coding row
            ' with the same Idgroup and idKol 0. Such a scalar subquery raises an error if a group
            ' has more than one such row, and yields NULL if it has none; the final nam IS NOT
            ' NULL test then removes the row. Text that matches none of Items(0) to Items(7)
            ' leaves Query empty.
            If CmbSarFasl.Text = CmbSarFasl.Items(0) Then
                ' At group level Taraz4 lists single articles with a running balance instead of
                ' totals. In merged mode rows are numbered by merge date, merge id, larger debit
                ' first, then item id, and the outer ORDER BY repeats that. Otherwise rows are
                ' numbered by document number then item id. The Nam column shows ArticleDesc, or
                ' SanadDesc when the article text is empty or NULL.
                If RBtTaraz4.Checked = True Then
                    ' Reading from the inside out: d yields each article's debit, credit, date, id
                    ' and descriptions, plus st = 0 as a constant partition key. The next layer
                    ' numbers the rows and adds mons = bed - bes. The next keeps rows that have an
                    ' amount and a group name, and adds RealMande as the sum of mons over all
                    ' preceding rows. For example, mons of 100, -30 and -100 give RealMande 100,
                    ' 70 and -30. Mandeh is then 100, 70 and 30, and the state column takes the
                    ' positive, positive and negative labels.
                    Query = "SELECT IdList AS IdsanadArticle ,D_Date AS DateArticle ,( CASE WHEN ArticleDesc = '' OR ArticleDesc IS NULL THEN SanadDesc ELSE ArticleDesc END ) AS Nam " & _
                        ",Refrence ,isnull(turning, '') AS turning ,BedMon ,BesMon " & _
                        ",RealMoeinState = CASE WHEN RealMande < 0 THEN N'بس' WHEN RealMande = 0 THEN N'بی' ELSE N'بد' END ,abs(RealMande) AS Mandeh " & _
                        "FROM ( SELECT * ,RealMande = sum(mons) OVER ( PARTITION BY st ORDER BY rownumber ROWS UNBOUNDED PRECEDING ) " & _
                        "FROM ( SELECT * ,( SELECT nam FROM Define_Coding WHERE Idgroup = d.Idgroup AND idKol = 0 ) AS nam " & _
                        ",( SELECT refrence FROM Define_Coding WHERE Idgroup = d.Idgroup AND idKol = 0 ) AS Refrence " & _
                        ",mons = (bedmon - besmon) ,ROW_NUMBER() OVER ( " & (If(ChkMergedSanad.Checked, " ORDER BY d_date,IdList,bedmon desc,IdItem ", " " & vbTab & "ORDER BY IdList ,IdItem ")) & " ) AS RowNumber " & _
                        "FROM ( SELECT define_coding.Idgroup ,(bed) AS BedMon ,(bes) AS BesMon ," & DateSanad & " ," & ManySanadColums & " AS IdList " & _
                        ",ItemSanadDouble.ArticleDesc ,ItemSanadDouble.Id AS IdItem ,ListsanadDouble.turning ,ListsanadDouble.SanadDesc ,St = 0 " & _
                        "FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " & MergedJoin & CheckDouble & _
                        " ) AS d ) AS dd WHERE ( dd.BedMon > 0 OR dd.BesMon > 0 ) AND dd.nam IS NOT NULL ) AS LisSanasd " & (If(ChkMergedSanad.Checked, " ORDER BY d_date,IdList,bedmon desc,IdItem ", " ")) & ""
                    ' This layout identifier is also the Taraz4 default assigned further down, so
                    ' every Taraz4 level prints with the same identifier.
                    ReportId = "DOUBLEDAFTARKOLCIRCULATION"


                ElseIf RBtTaraz6.Checked = True Then


                    ' In the outer WHERE that follows the derived table d, the define_coding alias
                    ' is no longer in scope, and d exposes the ids under their plain names, so the
                    ' prefixes are removed. Only the moein and tafsil terms ever carry the prefix,
                    ' hence these two checks; the group and kol terms were written without one.
                    ' When ChkDouble is clear, whereKol is empty and the replacement changes
                    ' nothing.
                    If ChkMoeinCoding.Checked Then
                        whereKol = whereKol.Replace("define_coding.Idmoein", "Idmoein")
                    End If

                    If ChkTafsil.Checked Then
                        whereKol = whereKol.Replace("define_coding.IdTafsil", "IdTafsil")
                    End If

                    ' Builds totals with previous-period columns. The innermost UNION ALL stacks
                    ' the filtered current rows (stat = 0, CheckDouble) on the rows before the
                    ' from-date (stat = 1, PreviousYear). A UNION takes its column names from its
                    ' first SELECT, so the BedPrv alias in the second branch is dropped and the
                    ' column stays bed. The next layer routes each amount by stat into the Mon or
                    ' Prv columns, with Prv zeroed unless @Prv = 1. Rows with IdList 1 or
                    ' StatusOnBalanceSheet 0 are excluded before the grouping by Idgroup.
                    Query = "DECLARE @Prv INT SET @Prv = " & IsPrevious & _
                        " SELECT * ,MandehBed = CASE WHEN ((BedMon + BedPrv) - (BesMon + BesPrv)) <= 0 THEN 0 ELSE ((BedMon + BedPrv) - (BesMon + BesPrv)) END " & _
                        ",MandehBes = CASE WHEN ((BesMon + Besprv) - (BedMon + BedPrv)) <= 0 THEN 0 ELSE ((BesMon + Besprv) - (BedMon + BedPrv)) END " & _
                        "FROM ( SELECT ( SELECT nam FROM define_coding WHERE idgroup = dd.idgroup AND idkol = 0 ) AS nam " & _
                        ",( SELECT refrence FROM define_coding WHERE idgroup = dd.idgroup AND idkol = 0 ) AS refrence " & _
                        ",SUM(BedPrv) AS BedPrv ,SUM(BesPrv) AS BesPrv ,SUM(BedMon) AS BedMon ,SUM(BesMon) AS BesMon " & _
                        "FROM ( SELECT * ,BedMon = CASE WHEN stat = 0 THEN bed ELSE 0 END ,BesMon = CASE WHEN stat = 0 THEN bes ELSE 0 END " & _
                        ",BedPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bed ELSE 0 END ELSE 0 END ,BesPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bes ELSE 0 END ELSE 0 END " & _
                        "FROM ( SELECT stat = 0 ,bed ,Bes ,define_coding.Idgroup ," & ManySanadColums & " AS IdList ,StatusOnBalanceSheet ," & DateSanad & _
                        " FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " & MergedJoin & CheckDouble & _
                        " UNION ALL SELECT stat = 1 ,bed AS BedPrv ,Bes ,define_coding.Idgroup ," & ManySanadColums & " AS IdList ,StatusOnBalanceSheet ," & DateSanad & _
                        " FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " & MergedJoin & PreviousYear & _
                        ") AS d WHERE IdList <> 1 AND StatusOnBalanceSheet <> 0 ) AS dd GROUP BY Idgroup " & _
                        ") AS ddd WHERE ( ddd.BedMon > 0 OR ddd.BesMon > 0 OR ddd.BedPrv > 0 OR ddd.BesPrv > 0 ) and ddd.nam is not null"

                ElseIf RBtTaraz8.Checked = True Then
                    ' In the kol-level and finer Taraz8 queries, whereKol still starts with
                    ' "where" and sits directly after ") AS d". Stripping the prefix is what lets
                    ' it name d's columns there.
                    If ChkMoeinCoding.Checked Then
                        whereKol = whereKol.Replace("define_coding.Idmoein", "Idmoein")
                    End If

                    If ChkTafsil.Checked Then
                        whereKol = whereKol.Replace("define_coding.IdTafsil", "IdTafsil")
                    End If

                    ' Adds Prim columns to the Taraz6 shape. Current rows with IdList 1 and
                    ' StatusOnBalanceSheet 0 go to BedPrim/BesPrim. Those with IdList not 1 and a
                    ' nonzero status go to BedMon/BesMon, and the two mixed cases go to neither.
                    ' For example, a Prim debit of 1000, a Mon debit of 200 and a Mon credit of
                    ' 500 with no previous amounts give 1200 - 500 = 700 as MandehBed and 0 as
                    ' MandehBes. The final filter tests only the Mon and Prim columns, so a group
                    ' with previous amounts alone is dropped.
                    Query = "DECLARE @Prv INT SET @Prv = " & IsPrevious & _
                        " SELECT * ,MandehBed = CASE WHEN ((BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv)) <= 0 THEN 0 ELSE ((BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv)) END " & _
                        ",MandehBes = CASE WHEN ((BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv)) <= 0 THEN 0 ELSE ((BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv)) END " & _
                        "FROM ( SELECT ( SELECT nam FROM define_coding WHERE idgroup = dd.idgroup AND idkol = 0 ) AS nam " & _
                        ",( SELECT refrence FROM define_coding WHERE idgroup = dd.idgroup AND idkol = 0 ) AS refrence " & _
                        ",SUM(BedPrim) AS BedPrim ,SUM(BesPrim) AS BesPrim ,SUM(BedPrv) AS BedPrv ,SUM(BesPrv) AS BesPrv ,SUM(BedMon) AS BedMon ,SUM(BesMon) AS BesMon " & _
                        "FROM ( SELECT * ,BedPrim = CASE WHEN stat = 0 AND IdList = 1 AND StatusOnBalanceSheet = 0 THEN bed ELSE 0 END " & _
                        ",BesPrim = CASE WHEN stat = 0 AND IdList = 1 AND StatusOnBalanceSheet = 0 THEN bes ELSE 0 END " & _
                        ",BedMon = CASE WHEN stat = 0 AND IdList <> 1 AND StatusOnBalanceSheet <> 0 THEN bed ELSE 0 END " & _
                        ",BesMon = CASE WHEN stat = 0 AND IdList <> 1 AND StatusOnBalanceSheet <> 0 THEN bes ELSE 0 END " & _
                        ",BedPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bed ELSE 0 END ELSE 0 END ,BesPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bes ELSE 0 END ELSE 0 END " & _
                        "FROM ( SELECT stat = 0 ,bed ,Bes ,define_coding.Idgroup ," & ManySanadColums & " AS IdList ,StatusOnBalanceSheet ," & DateSanad & _
                        " FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " & MergedJoin & CheckDouble & _
                        " UNION ALL SELECT stat = 1 ,bed AS BedPrv ,Bes ,define_coding.Idgroup ," & ManySanadColums & " AS IdList ,StatusOnBalanceSheet ,ListsanadDouble.d_date" & _
                        " FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " & MergedJoin & _
                        " WHERE ListsanadDouble.Idmanualsanad <> 1 AND StatusOnBalanceSheet <> 0 " & PreviousYear & _
                        " ) AS d ) AS dd GROUP BY Idgroup " & _
                        ") AS ddd WHERE ( ddd.BedMon > 0 OR ddd.BesMon > 0 OR BedPrim > 0 OR BesPrim > 0 ) AND ddd.nam IS NOT NULL"
                End If

            ElseIf CmbSarFasl.Text = CmbSarFasl.Items(1) Then
                ' At kol level Taraz4 totals the articles per date and kol: d groups by date,
                ' group and kol, each row's mons is its debit total minus its credit total, and
                ' RealMande restarts for every kol. MandehBed and MandehBes split each row's own
                ' net into one side; 300 debit and 120 credit give 180 and 0. In merged mode rows
                ' are numbered by merge date with the larger debit first.
                If RBtTaraz4.Checked = True Then
                    ' ISNULL turns a missing kol name into an empty string, so at this level the
                    ' nam IS NOT NULL test keeps rows whose kol has no coding row. The reference
                    ' lookup is not wrapped and can still come back NULL.
                    Query = "SELECT * ,RealMoeinState = CASE WHEN RealMande < 0 THEN N'بس' WHEN RealMande = 0 THEN N'بی' ELSE N'بد' END ,abs(RealMande) AS Mandeh " & _
                        "FROM ( SELECT * ,MandehBed = CASE WHEN (BedMon - BesMon) <= 0 THEN 0 ELSE (BedMon - BesMon) END " & _
                        ",MandehBes = CASE WHEN (BesMon - BedMon) <= 0 THEN 0 ELSE (BesMon - BedMon) END " & _
                        ",ISNULL(( ( SELECT nam FROM Define_Coding WHERE Idgroup = d.Idgroup AND idKol = d.IdKol AND Idmoein = 0 ) ), '') AS nam " & _
                        ",Refrence = ( SELECT Refrence FROM Define_Coding WHERE Idgroup = d.Idgroup AND idKol = d.IdKol AND Idmoein = 0 ) " & _
                        ",RealMande = sum(mons) OVER ( PARTITION BY Idgroup ,idKol ORDER BY rownumber ROWS UNBOUNDED PRECEDING ) " & _
                        "FROM ( SELECT define_coding.Idgroup ,define_coding.idKol ,SUM(bed) AS BedMon ,SUM(bes) AS BesMon ," & DateSanad & " AS DateArticle " & _
                        ",ROW_NUMBER() OVER ( " & (If(ChkMergedSanad.Checked, " ORDER BY ListMergeSanad.d_date,SUM(bed) desc ", " " & vbTab & "ORDER BY Idgroup ,idKol ")) & " ) AS RowNumber " & _
                        ",mons = SUM(bed) - SUM(bes)" & _
                        " FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " & MergedJoin & CheckDouble & _
                        " GROUP BY " & DateSanad & " ,Idgroup ,idkol ) AS d ) AS dd " & _
                        "WHERE ( dd.BedMon > 0 OR dd.BesMon > 0 ) AND dd.nam IS NOT NULL " & (If(ChkMergedSanad.Checked, " ORDER BY DateArticle,BedMon desc ", " " & vbTab & " "))

                ElseIf RBtTaraz6.Checked = True Then


                    If ChkMoeinCoding.Checked Then
                        whereKol = whereKol.Replace("define_coding.Idmoein", "Idmoein")
                    End If

                    If ChkTafsil.Checked Then
                        whereKol = whereKol.Replace("define_coding.IdTafsil", "IdTafsil")
                    End If


                    ' Here whereKol follows the IdList and status test in the " and " form set
                    ' earlier on the Taraz6 path. Because it sits outside the UNION, it filters
                    ' previous-period rows too, while the coding terms inside CheckDouble reach
                    ' only current rows. The clamp works like this: BedMon 500, BesMon 200, BedPrv
                    ' 100 and BesPrv 0 give 600 - 200 = 400, so MandehBed is 400 and MandehBes is
                    ' 0. Reversed amounts give 0 and 400, and an exact balance gives 0 and 0.
                    Query = "DECLARE @Prv INT SET @Prv = " & IsPrevious & _
                        " SELECT * ,MandehBed = CASE WHEN ((BedMon + BedPrv) - (BesMon + BesPrv)) <= 0 THEN 0 ELSE ((BedMon + BedPrv) - (BesMon + BesPrv)) END " & _
                        ",MandehBes = CASE WHEN ((BesMon + Besprv) - (BedMon + BedPrv)) <= 0 THEN 0 ELSE ((BesMon + Besprv) - (BedMon + BedPrv)) END " & _
                        "FROM ( SELECT ( ( SELECT nam FROM define_coding WHERE idgroup = dd.idgroup AND idkol = dd.idKol AND Idmoein = 0 ) ) AS nam " & _
                        ",( SELECT refrence FROM define_coding WHERE idgroup = dd.idgroup AND idkol = dd.idKol AND Idmoein = 0 ) AS refrence " & _
                        ",SUM(BedPrv) AS BedPrv ,SUM(BesPrv) AS BesPrv ,SUM(BedMon) AS BedMon ,SUM(BesMon) AS BesMon " & _
                        "FROM ( SELECT * ,BedMon = CASE WHEN stat = 0 THEN bed ELSE 0 END ,BesMon = CASE WHEN stat = 0 THEN bes ELSE 0 END " & _
                        ",BedPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bed ELSE 0 END ELSE 0 END ,BesPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bes ELSE 0 END ELSE 0 END " & _
                        "FROM ( SELECT stat = 0 ,bed ,Bes ,define_coding.Idgroup ,define_coding.idKol,define_coding.Idmoein,define_coding.Idtafsil ," & ManySanadColums & " AS IdList ,StatusOnBalanceSheet ,ListsanadDouble.d_date" & _
                        " FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " & MergedJoin & CheckDouble & _
                        " UNION ALL SELECT stat = 1 ,bed AS BedPrv ,Bes ,define_coding.Idgroup ,define_coding.idKol,define_coding.Idmoein,define_coding.Idtafsil ," & ManySanadColums & " AS IdList ,StatusOnBalanceSheet ,ListsanadDouble.d_date" & _
                        " FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " & MergedJoin & PreviousYear & _
                        " ) AS d WHERE IdList <> 1 AND StatusOnBalanceSheet <> 0 " & whereKol & _
                        " ) AS dd GROUP BY Idgroup ,idkol " & _
                        ") AS ddd WHERE ( ddd.BedMon > 0 OR ddd.BesMon > 0 OR ddd.BedPrv > 0 OR ddd.BesPrv > 0 ) and ddd.nam is not null"

                ElseIf RBtTaraz8.Checked = True Then
                    If ChkMoeinCoding.Checked Then
                        whereKol = whereKol.Replace("define_coding.Idmoein", "Idmoein")
                    End If

                    If ChkTafsil.Checked Then
                        whereKol = whereKol.Replace("define_coding.IdTafsil", "IdTafsil")
                    End If

                    ' At kol level Taraz8 groups by idkol alone. The name lookup uses
                    ' max(dd.idgroup) as the group id, and the reference comes from the group's
                    ' own row (idkol = 0), not from the kol row.
                    Query = "DECLARE @Prv INT SET @Prv = " & IsPrevious & _
                        " SELECT * ,MandehBed = CASE WHEN ((BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv)) <= 0 THEN 0 ELSE ((BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv)) END " & _
                        ",MandehBes = CASE WHEN ((BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv)) <= 0 THEN 0 ELSE ((BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv)) END " & _
                        "FROM ( SELECT ( ( SELECT nam FROM define_coding WHERE idgroup = max(dd.idgroup) AND idkol = dd.idkol AND Idmoein = 0 ) ) AS nam " & _
                        ",( SELECT refrence FROM define_coding WHERE idgroup = max(dd.idgroup) AND idkol = 0 ) AS refrence " & _
                        ",SUM(BedPrim) AS BedPrim ,SUM(BesPrim) AS BesPrim ,SUM(BedPrv) AS BedPrv ,SUM(BesPrv) AS BesPrv ,SUM(BedMon) AS BedMon ,SUM(BesMon) AS BesMon " & _
                        "FROM ( SELECT * ,BedPrim = CASE WHEN stat = 0 AND IdList = 1 AND StatusOnBalanceSheet = 0 THEN bed ELSE 0 END " & _
                        ",BesPrim = CASE WHEN stat = 0 AND Idlist = 1 AND StatusOnBalanceSheet = 0 THEN bes ELSE 0 END " & _
                        ",BedMon = CASE WHEN stat = 0 AND IdList <> 1 AND StatusOnBalanceSheet <> 0 THEN bed ELSE 0 END " & _
                        ",BesMon = CASE WHEN stat = 0 AND IdList <> 1 AND StatusOnBalanceSheet <> 0 THEN bes ELSE 0 END " & _
                        ",BedPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bed ELSE 0 END ELSE 0 END ,BesPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bes ELSE 0 END ELSE 0 END " & _
                        "FROM ( SELECT stat = 0 ,bed ,Bes ,define_coding.Idgroup ,define_coding.idkol ,define_coding.Idmoein ,define_coding.Idtafsil ," & ManySanadColums & " AS IdList ,StatusOnBalanceSheet ,ListsanadDouble.d_date" & _
                        " FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " & MergedJoin & CheckDouble & _
                        " UNION ALL SELECT stat = 1 ,bed AS BedPrv ,Bes ,define_coding.Idgroup ,define_coding.idkol ,define_coding.Idmoein ,define_coding.Idtafsil ," & ManySanadColums & " AS IdList ,StatusOnBalanceSheet ,ListsanadDouble.d_date" & _
                        " FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " & MergedJoin & _
                        " WHERE ListsanadDouble.IdManualSanad <> 1 AND StatusOnBalanceSheet <> 0 " & PreviousYear & _
                        " ) AS d " & whereKol & _
                        " ) AS dd GROUP BY idkol " & _
                        ") AS ddd WHERE ( ddd.BedMon > 0 OR ddd.BesMon > 0 OR BedPrim > 0 OR BesPrim > 0 ) AND ddd.nam IS NOT NULL"
                End If

            ElseIf CmbSarFasl.Text = CmbSarFasl.Items(2) Then
                ' Moein level: d groups by date, group, kol and moein, the running balance
                ' restarts for each moein, and both name and reference come from the moein's row
                ' (IdTafsil = 0). Without merged documents, rows are numbered by the three ids
                ' only.
                If RBtTaraz4.Checked = True Then
                    Query = "SELECT * ,RealMoeinState = CASE WHEN RealMande < 0 THEN N'بس' WHEN RealMande = 0 THEN N'بی' ELSE N'بد' END ,abs(RealMande) AS Mandeh " & _
                        "FROM ( SELECT * ,MandehBed = CASE WHEN (BedMon - BesMon) <= 0 THEN 0 ELSE (BedMon - BesMon) END " & _
                        ",MandehBes = CASE WHEN (BesMon - BedMon) <= 0 THEN 0 ELSE (BesMon - BedMon) END " & _
                        ",( ( SELECT nam FROM Define_Coding WHERE Idgroup = d.Idgroup AND idKol = d.IdKol AND Idmoein = d.Idmoein AND IdTafsil = 0 ) ) AS nam " & _
                        ",Refrence = ( SELECT Refrence FROM Define_Coding WHERE Idgroup = d.Idgroup AND idKol = d.IdKol AND Idmoein = d.Idmoein AND IdTafsil = 0 ) " & _
                        ",RealMande = sum(mons) OVER ( PARTITION BY Idgroup ,idKol ,Idmoein ORDER BY rownumber ROWS UNBOUNDED PRECEDING ) " & _
                        "FROM ( SELECT define_coding.Idgroup ,define_coding.idKol ,define_coding.Idmoein ,SUM(bed) AS BedMon ,SUM(bes) AS BesMon ," & DateSanad & " AS DateArticle " & _
                        ",ROW_NUMBER() OVER ( " & (If(ChkMergedSanad.Checked, " ORDER BY ListMergeSanad.d_date,SUM(bed) desc ", " ORDER BY Idgroup ,idKol ,define_coding.Idmoein ")) & " ) AS RowNumber " & _
                        ",mons = SUM(bed) - SUM(bes)" & _
                        " FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " & MergedJoin & CheckDouble & _
                        " GROUP BY " & DateSanad & " ,Idgroup ,idKol ,define_coding.Idmoein ) AS d ) AS dd " & _
                        "WHERE ( dd.BedMon > 0 OR dd.BesMon > 0 ) AND dd.nam IS NOT NULL " & (If(ChkMergedSanad.Checked, " " & vbTab & "ORDER BY DateArticle,BedMon desc ", "  "))


                ElseIf RBtTaraz6.Checked = True Then
                    If ChkMoeinCoding.Checked Then
                        whereKol = whereKol.Replace("define_coding.Idmoein", "Idmoein")
                    End If

                    If ChkTafsil.Checked Then
                        whereKol = whereKol.Replace("define_coding.IdTafsil", "IdTafsil")
                    End If

                    ' Groups per moein. The name lookup matches the kol row (Idmoein = 0) while
                    ' the reference matches the moein's own row (IdTafsil = 0), so the two output
                    ' columns come from different coding rows.
                    Query = "DECLARE @Prv INT SET @Prv = " & IsPrevious & _
                        " SELECT * ,MandehBed = CASE WHEN ((BedMon + BedPrv) - (BesMon + BesPrv)) <= 0 THEN 0 ELSE ((BedMon + BedPrv) - (BesMon + BesPrv)) END " & _
                        ",MandehBes = CASE WHEN ((BesMon + Besprv) - (BedMon + BedPrv)) <= 0 THEN 0 ELSE ((BesMon + Besprv) - (BedMon + BedPrv)) END " & _
                        "FROM ( SELECT ( ( SELECT nam FROM define_coding WHERE idgroup = dd.idgroup AND idkol = dd.idKol AND Idmoein = 0 ) ) AS nam " & _
                        ",( SELECT refrence FROM define_coding WHERE idgroup = dd.idgroup AND idkol = dd.idKol AND Idmoein = dd.Idmoein AND IdTafsil = 0 ) AS refrence " & _
                        ",SUM(BedPrv) AS BedPrv ,SUM(BesPrv) AS BesPrv ,SUM(BedMon) AS BedMon ,SUM(BesMon) AS BesMon " & _
                        "FROM ( SELECT * ,BedMon = CASE WHEN stat = 0 THEN bed ELSE 0 END ,BesMon = CASE WHEN stat = 0 THEN bes ELSE 0 END " & _
                        ",BedPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bed ELSE 0 END ELSE 0 END ,BesPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bes ELSE 0 END ELSE 0 END " & _
                        "FROM ( SELECT stat = 0 ,bed ,Bes ,define_coding.Idgroup ,define_coding.idKol ,define_coding.Idmoein,define_coding.Idtafsil ," & ManySanadColums & " AS IdList ,StatusOnBalanceSheet ,ListsanadDouble.d_date" & _
                        " FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " & MergedJoin & CheckDouble & _
                        " UNION ALL SELECT stat = 1 ,bed AS BedPrv ,Bes ,define_coding.Idgroup ,define_coding.idKol ,define_coding.Idmoein,define_coding.Idtafsil ," & ManySanadColums & " AS IdList ,StatusOnBalanceSheet ,ListsanadDouble.d_date" & _
                        " FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " & MergedJoin & PreviousYear & _
                        " ) AS d WHERE IdList <> 1 AND StatusOnBalanceSheet <> 0 " & whereKol & _
                        " ) AS dd GROUP BY Idgroup ,idkol ,Idmoein " & _
                        ") AS ddd WHERE ( ddd.BedMon > 0 OR ddd.BesMon > 0 OR ddd.BedPrv > 0 OR ddd.BesPrv > 0 ) and ddd.nam is not null"

                ElseIf RBtTaraz8.Checked = True Then
                    If ChkMoeinCoding.Checked Then
                        whereKol = whereKol.Replace("define_coding.Idmoein", "Idmoein")
                    End If

                    If ChkTafsil.Checked Then
                        whereKol = whereKol.Replace("define_coding.IdTafsil", "IdTafsil")
                    End If

                    ' Here the name comes from the moein row (idtafsil = 0) and the reference from
                    ' the kol row (Idmoein = 0). The GROUP BY lists kol first, which does not
                    ' change which rows are grouped together.
                    Query = "DECLARE @Prv INT SET @Prv = " & IsPrevious & _
                        " SELECT * ,MandehBed = CASE WHEN ((BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv)) <= 0 THEN 0 ELSE ((BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv)) END " & _
                        ",MandehBes = CASE WHEN ((BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv)) <= 0 THEN 0 ELSE ((BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv)) END " & _
                        "FROM ( SELECT ( ( SELECT nam FROM define_coding WHERE idgroup = dd.idgroup AND idkol = dd.idkol AND Idmoein = dd.Idmoein AND idtafsil = 0 ) ) AS nam " & _
                        ",( SELECT refrence FROM define_coding WHERE idgroup = dd.idgroup AND idkol = dd.idkol AND Idmoein = 0 ) AS refrence " & _
                        ",SUM(BedPrim) AS BedPrim ,SUM(BesPrim) AS BesPrim ,SUM(BedPrv) AS BedPrv ,SUM(BesPrv) AS BesPrv ,SUM(BedMon) AS BedMon ,SUM(BesMon) AS BesMon " & _
                        "FROM ( SELECT * ,BedPrim = CASE WHEN stat = 0 AND IdList = 1 AND StatusOnBalanceSheet = 0 THEN bed ELSE 0 END " & _
                        ",BesPrim = CASE WHEN stat = 0 AND IdList = 1 AND StatusOnBalanceSheet = 0 THEN bes ELSE 0 END " & _
                        ",BedMon = CASE WHEN stat = 0 AND IdList <> 1 AND StatusOnBalanceSheet <> 0 THEN bed ELSE 0 END " & _
                        ",BesMon = CASE WHEN stat = 0 AND IdList <> 1 AND StatusOnBalanceSheet <> 0 THEN bes ELSE 0 END " & _
                        ",BedPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bed ELSE 0 END ELSE 0 END ,BesPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bes ELSE 0 END ELSE 0 END " & _
                        "FROM ( SELECT stat = 0 ,bed ,Bes ,define_coding.Idgroup ,define_coding.idkol ,define_coding.Idmoein ,define_coding.Idtafsil ," & ManySanadColums & " AS IdList ,StatusOnBalanceSheet ,ListsanadDouble.d_date" & _
                        " FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " & MergedJoin & CheckDouble & _
                        " UNION ALL SELECT stat = 1 ,bed AS BedPrv ,Bes ,define_coding.Idgroup ,define_coding.idkol ,define_coding.Idmoein ,define_coding.Idtafsil ," & ManySanadColums & " AS IdList ,StatusOnBalanceSheet ,ListsanadDouble.d_date" & _
                        " FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " & MergedJoin & _
                        " WHERE ListsanadDouble.IdManualSanad <> 1 AND StatusOnBalanceSheet <> 0 " & PreviousYear & _
                        " ) AS d " & whereKol & _
                        " ) AS dd GROUP BY idkol ,Idgroup ,Idmoein " & _
                        ") AS ddd WHERE ( ddd.BedMon > 0 OR ddd.BesMon > 0 OR BedPrim > 0 OR BesPrim > 0 ) AND ddd.nam IS NOT NULL"
                End If

            ElseIf CmbSarFasl.Text = CmbSarFasl.Items(3) Then

                ' Tafsil level: grouping and running balance are per tafsil, and name and
                ' reference both come from the exact tafsil row. Only in merged mode is the merge
                ' date added to the grouping and returned as DateArticle. Without merged documents
                ' each tafsil therefore yields one row for the whole range, and its RealMande
                ' equals its own net.
                If RBtTaraz4.Checked = True Then
                    Query = "SELECT * ,RealMoeinState = CASE WHEN RealMande < 0 THEN N'بس' WHEN RealMande = 0 THEN N'بی' ELSE N'بد' END ,abs(RealMande) AS Mandeh " & _
                        "FROM ( SELECT * ,MandehBed = CASE WHEN (BedMon - BesMon) <= 0 THEN 0 ELSE (BedMon - BesMon) END " & _
                        ",MandehBes = CASE WHEN (BesMon - BedMon) <= 0 THEN 0 ELSE (BesMon - BedMon) END " & _
                        ",( ( SELECT nam FROM Define_Coding WHERE Idgroup = d.Idgroup AND idKol = d.IdKol AND Idmoein = d.Idmoein AND IdTafsil = d.IdTafsil ) ) AS nam " & _
                        ",( ( SELECT refrence FROM Define_Coding WHERE Idgroup = d.Idgroup AND idKol = d.IdKol AND Idmoein = d.Idmoein AND IdTafsil = d.IdTafsil ) ) AS Refrence " & _
                        ",RealMande = sum(mons) OVER ( PARTITION BY Idgroup ,idKol ,Idmoein ,IdTafsil ORDER BY rownumber ROWS UNBOUNDED PRECEDING ) " & _
                        "FROM ( SELECT define_coding.Idgroup ,define_coding.idKol ,define_coding.Idmoein ,define_coding.IdTafsil ,SUM(bed) AS BedMon ,SUM(bes) AS BesMon " & _
                        ",ROW_NUMBER() OVER ( " & (If(ChkMergedSanad.Checked, " ORDER BY ListMergeSanad.D_Date,SUM(bed) desc ", " ORDER BY Idgroup ,idKol ,define_coding.Idmoein ,define_coding.IdTafsil ")) & " ) AS RowNumber " & _
                        ",mons = SUM(bed) - SUM(bes) " & (If(ChkMergedSanad.Checked, " ,ListMergeSanad.D_Date As DateArticle ", "")) & _
                        " FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " & MergedJoin & CheckDouble & _
                        " GROUP BY " & (If(ChkMergedSanad.Checked, " ListMergeSanad.D_Date,", "")) & "Idgroup ,IdKol ,define_coding.idmoein ,define_coding.IdTafsil ) AS d ) AS dd " & _
                        "WHERE ( dd.BedMon > 0 OR dd.BesMon > 0 ) AND dd.nam IS NOT NULL " & (If(ChkMergedSanad.Checked, " ORDER BY DateArticle,BedMon desc ", ""))

                ElseIf RBtTaraz6.Checked = True Then

                    If ChkMoeinCoding.Checked Then
                        whereKol = whereKol.Replace("define_coding.Idmoein", "Idmoein")
                    End If

                    If ChkTafsil.Checked Then
                        whereKol = whereKol.Replace("define_coding.IdTafsil", "IdTafsil")
                    End If


                    ' The Taraz6 shape grouped down to tafsil, with name and reference from the
                    ' tafsil's own row. A tafsil with no coding row gets a NULL name and is
                    ' removed by the last filter.
                    Query = "DECLARE @Prv INT SET @Prv = " & IsPrevious & _
                        " SELECT * ,MandehBed = CASE WHEN ((BedMon + BedPrv) - (BesMon + BesPrv)) <= 0 THEN 0 ELSE ((BedMon + BedPrv) - (BesMon + BesPrv)) END " & _
                        ",MandehBes = CASE WHEN ((BesMon + Besprv) - (BedMon + BedPrv)) <= 0 THEN 0 ELSE ((BesMon + Besprv) - (BedMon + BedPrv)) END " & _
                        "FROM ( SELECT ( ( SELECT nam FROM define_coding WHERE idgroup = dd.idgroup AND idkol = dd.idKol AND Idmoein = dd.Idmoein AND IdTafsil = dd.IdTafsil ) ) AS nam " & _
                        ",( SELECT refrence FROM define_coding WHERE idgroup = dd.idgroup AND idkol = dd.idKol AND Idmoein = dd.Idmoein AND IdTafsil = dd.IdTafsil ) AS refrence " & _
                        ",SUM(BedPrv) AS BedPrv ,SUM(BesPrv) AS BesPrv ,SUM(BedMon) AS BedMon ,SUM(BesMon) AS BesMon " & _
                        "FROM ( SELECT * ,BedMon = CASE WHEN stat = 0 THEN bed ELSE 0 END ,BesMon = CASE WHEN stat = 0 THEN bes ELSE 0 END " & _
                        ",BedPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bed ELSE 0 END ELSE 0 END ,BesPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bes ELSE 0 END ELSE 0 END " & _
                        "FROM ( SELECT stat = 0 ,bed ,Bes ,define_coding.Idgroup ,define_coding.idKol ,define_coding.Idmoein ,define_coding.IdTafsil ," & ManySanadColums & " AS IdList ,StatusOnBalanceSheet ,ListsanadDouble.d_date" & _
                        " FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " & MergedJoin & CheckDouble & _
                        " UNION ALL SELECT stat = 1 ,bed AS BedPrv ,Bes ,define_coding.Idgroup ,define_coding.idKol ,define_coding.Idmoein ,define_coding.IdTafsil ," & ManySanadColums & " AS IdList ,StatusOnBalanceSheet ,ListsanadDouble.d_date" & _
                        " FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " & MergedJoin & PreviousYear & _
                        " ) AS d WHERE IdList <> 1 AND StatusOnBalanceSheet <> 0 " & whereKol & _
                        " ) AS dd GROUP BY Idgroup ,idkol ,Idmoein ,IdTafsil " & _
                        ") AS ddd WHERE ( ddd.BedMon > 0 OR ddd.BesMon > 0 OR ddd.BedPrv > 0 OR ddd.BesPrv > 0 ) and ddd.nam is not null"

                ElseIf RBtTaraz8.Checked = True Then
                    If ChkMoeinCoding.Checked Then
                        whereKol = whereKol.Replace("define_coding.Idmoein", "Idmoein")
                    End If

                    If ChkTafsil.Checked Then
                        whereKol = whereKol.Replace("define_coding.IdTafsil", "IdTafsil")
                    End If

                    ' Taraz8 at tafsil level. Once stripped of prefixes, whereKol can name
                    ' IdTafsil because d selects define_coding.IdTafsil under that plain name.
                    Query = "DECLARE @Prv INT SET @Prv = " & IsPrevious & _
                        " SELECT * ,MandehBed = CASE WHEN ((BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv)) <= 0 THEN 0 ELSE ((BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv)) END " & _
                        ",MandehBes = CASE WHEN ((BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv)) <= 0 THEN 0 ELSE ((BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv)) END " & _
                        "FROM ( SELECT ( ( SELECT nam FROM define_coding WHERE idgroup = dd.idgroup AND idkol = dd.idkol AND Idmoein = dd.Idmoein AND idtafsil = dd.IdTafsil ) ) AS nam " & _
                        ",( SELECT refrence FROM define_coding WHERE idgroup = dd.idgroup AND idkol = dd.idkol AND Idmoein = dd.Idmoein AND IdTafsil = dd.IdTafsil ) AS refrence " & _
                        ",SUM(BedPrim) AS BedPrim ,SUM(BesPrim) AS BesPrim ,SUM(BedPrv) AS BedPrv ,SUM(BesPrv) AS BesPrv ,SUM(BedMon) AS BedMon ,SUM(BesMon) AS BesMon " & _
                        "FROM ( SELECT * ,BedPrim = CASE WHEN stat = 0 AND idlist = 1 AND StatusOnBalanceSheet = 0 THEN bed ELSE 0 END " & _
                        ",BesPrim = CASE WHEN stat = 0 AND Idlist = 1 AND StatusOnBalanceSheet = 0 THEN bes ELSE 0 END " & _
                        ",BedMon = CASE WHEN stat = 0 AND IdList <> 1 AND StatusOnBalanceSheet <> 0 THEN bed ELSE 0 END " & _
                        ",BesMon = CASE WHEN stat = 0 AND IdList <> 1 AND StatusOnBalanceSheet <> 0 THEN bes ELSE 0 END " & _
                        ",BedPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bed ELSE 0 END ELSE 0 END ,BesPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bes ELSE 0 END ELSE 0 END " & _
                        "FROM ( SELECT stat = 0 ,bed ,Bes ,define_coding.Idgroup ,define_coding.idkol ,define_coding.Idmoein ,define_coding.IdTafsil ," & ManySanadColums & " AS IdList ,StatusOnBalanceSheet ,ListsanadDouble.d_date" & _
                        " FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " & MergedJoin & CheckDouble & _
                        " UNION ALL SELECT stat = 1 ,bed AS BedPrv ,Bes ,define_coding.Idgroup ,define_coding.idkol ,define_coding.Idmoein ,define_coding.IdTafsil ," & ManySanadColums & " AS IdList ,StatusOnBalanceSheet ,ListsanadDouble.d_date" & _
                        " FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " & MergedJoin & _
                        " WHERE ListsanadDouble.IdManualSanad <> 1 AND StatusOnBalanceSheet <> 0 " & PreviousYear & _
                        " ) AS d " & whereKol & _
                        " ) AS dd GROUP BY idkol ,Idgroup ,Idmoein ,IdTafsil " & _
                        ") AS ddd WHERE ( ddd.BedMon > 0 OR ddd.BesMon > 0 OR BedPrim > 0 OR BesPrim > 0 ) AND ddd.nam IS NOT NULL"
                End If

            ElseIf CmbSarFasl.Text = CmbSarFasl.Items(4) Then

                ' Items(4) shows the kol name and the moein name joined by "/". Under SQL Server's
                ' default null handling, '+' yields NULL when either lookup finds nothing, and
                ' such rows fail the nam IS NOT NULL test. This query and the other composite-name
                ' Taraz4 queries return no reference column. d groups down to tafsil but selects
                ' only up to moein, so one moein can appear on several rows while the running
                ' balance runs across the whole kol.
                If RBtTaraz4.Checked = True Then
                    Query = "SELECT * ,RealMoeinState = CASE WHEN RealMande < 0 THEN N'بس' WHEN RealMande = 0 THEN N'بی' ELSE N'بد' END ,abs(RealMande) AS Mandeh " & _
                        "FROM ( SELECT * ,MandehBed = CASE WHEN (BedMon - BesMon) <= 0 THEN 0 ELSE (BedMon - BesMon) END " & _
                        ",MandehBes = CASE WHEN (BesMon - BedMon) <= 0 THEN 0 ELSE (BesMon - BedMon) END " & _
                        ",( ( SELECT nam FROM Define_Coding WHERE Idgroup = d.Idgroup AND idKol = d.IdKol AND Idmoein = 0 ) + '/' + ( SELECT nam FROM Define_Coding WHERE Idgroup = d.Idgroup AND idKol = d.IdKol AND Idmoein = d.Idmoein AND IdTafsil = 0 ) ) AS nam " & _
                        ",RealMande = sum(mons) OVER ( PARTITION BY Idgroup ,idKol ORDER BY rownumber ROWS UNBOUNDED PRECEDING ) " & _
                        "FROM ( SELECT define_coding.Idgroup ,define_coding.idKol ,define_coding.Idmoein ,SUM(bed) AS BedMon ,SUM(bes) AS BesMon " & _
                        ",ROW_NUMBER() OVER ( " & (If(ChkMergedSanad.Checked, " ORDER BY ListMergeSanad.D_Date,SUM(bed) desc ", " ORDER BY Idgroup ,idKol ,define_coding.Idmoein ,define_coding.IdTafsil ")) & " ) AS RowNumber " & _
                        ",mons = SUM(bed) - SUM(bes) " & (If(ChkMergedSanad.Checked, " ,ListMergeSanad.D_Date As DateArticle ", "")) & _
                        " FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " & MergedJoin & CheckDouble & _
                        " GROUP BY " & (If(ChkMergedSanad.Checked, " ListMergeSanad.D_Date,", "")) & "Idgroup ,idKol ,define_coding.Idmoein,define_coding.IdTafsil ) AS d ) AS dd " & _
                        "WHERE ( dd.BedMon > 0 OR dd.BesMon > 0 ) AND dd.nam IS NOT NULL " & (If(ChkMergedSanad.Checked, " ORDER BY DateArticle,BedMon desc ", ""))

                ElseIf RBtTaraz6.Checked = True Then
                    If ChkMoeinCoding.Checked Then
                        whereKol = whereKol.Replace("define_coding.Idmoein", "Idmoein")
                    End If

                    If ChkTafsil.Checked Then
                        whereKol = whereKol.Replace("define_coding.IdTafsil", "IdTafsil")
                    End If
                    ' Kol/moein composite name grouped per moein, with the reference taken from
                    ' the moein row (IdTafsil = 0).
                    Query = "DECLARE @Prv INT SET @Prv = " & IsPrevious & _
                        " SELECT * ,MandehBed = CASE WHEN ((BedMon + BedPrv) - (BesMon + BesPrv)) <= 0 THEN 0 ELSE ((BedMon + BedPrv) - (BesMon + BesPrv)) END " & _
                        ",MandehBes = CASE WHEN ((BesMon + Besprv) - (BedMon + BedPrv)) <= 0 THEN 0 ELSE ((BesMon + Besprv) - (BedMon + BedPrv)) END " & _
                        "FROM ( SELECT ( ( SELECT nam FROM define_coding WHERE idgroup = dd.idgroup AND idkol = dd.idKol AND Idmoein = 0 ) + '/' + ( SELECT nam FROM define_coding WHERE idgroup = dd.idgroup AND idkol = dd.idKol AND Idmoein = dd.Idmoein AND IdTafsil = 0 ) ) AS nam " & _
                        ",( SELECT refrence FROM define_coding WHERE idgroup = dd.idgroup AND idkol = dd.idKol AND Idmoein = dd.Idmoein AND IdTafsil = 0 ) AS refrence " & _
                        ",SUM(BedPrv) AS BedPrv ,SUM(BesPrv) AS BesPrv ,SUM(BedMon) AS BedMon ,SUM(BesMon) AS BesMon " & _
                        "FROM ( SELECT * ,BedMon = CASE WHEN stat = 0 THEN bed ELSE 0 END ,BesMon = CASE WHEN stat = 0 THEN bes ELSE 0 END " & _
                        ",BedPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bed ELSE 0 END ELSE 0 END ,BesPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bes ELSE 0 END ELSE 0 END " & _
                        "FROM ( SELECT stat = 0 ,bed ,Bes ,define_coding.Idgroup ,define_coding.idKol ,define_coding.Idmoein,define_coding.IdTafsil ," & ManySanadColums & " AS IdList ,StatusOnBalanceSheet ,ListsanadDouble.d_date" & _
                        " FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " & MergedJoin & CheckDouble & _
                        " UNION ALL SELECT stat = 1 ,bed AS BedPrv ,Bes ,define_coding.Idgroup ,define_coding.idKol ,define_coding.Idmoein,define_coding.IdTafsil ," & ManySanadColums & " AS IdList ,StatusOnBalanceSheet ,ListsanadDouble.d_date" & _
                        " FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " & MergedJoin & PreviousYear & _
                        " ) AS d WHERE IdList <> 1 AND StatusOnBalanceSheet <> 0 " & whereKol & _
                        " ) AS dd GROUP BY Idgroup ,idkol ,Idmoein " & _
                        ") AS ddd WHERE ( ddd.BedMon > 0 OR ddd.BesMon > 0 OR ddd.BedPrv > 0 OR ddd.BesPrv > 0 ) and ddd.nam is not null"

                ElseIf RBtTaraz8.Checked = True Then
                    If ChkMoeinCoding.Checked Then
                        whereKol = whereKol.Replace("define_coding.Idmoein", "Idmoein")
                    End If

                    If ChkTafsil.Checked Then
                        whereKol = whereKol.Replace("define_coding.IdTafsil", "IdTafsil")
                    End If
                    ' The same composite name for Taraz8, but here the reference comes from the
                    ' kol row (Idmoein = 0).
                    Query = "DECLARE @Prv INT SET @Prv = " & IsPrevious & _
                        " SELECT * ,MandehBed = CASE WHEN ((BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv)) <= 0 THEN 0 ELSE ((BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv)) END " & _
                        ",MandehBes = CASE WHEN ((BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv)) <= 0 THEN 0 ELSE ((BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv)) END " & _
                        "FROM ( SELECT ( ( SELECT nam FROM define_coding WHERE idgroup = dd.idgroup AND idkol = dd.idkol AND Idmoein = 0 ) + '/' + ( SELECT nam FROM define_coding WHERE idgroup = dd.idgroup AND idkol = dd.idkol AND Idmoein = dd.Idmoein AND idtafsil = 0 ) ) AS nam " & _
                        ",( SELECT refrence FROM define_coding WHERE idgroup = dd.idgroup AND idkol = dd.idkol AND Idmoein = 0 ) AS refrence " & _
                        ",SUM(BedPrim) AS BedPrim ,SUM(BesPrim) AS BesPrim ,SUM(BedPrv) AS BedPrv ,SUM(BesPrv) AS BesPrv ,SUM(BedMon) AS BedMon ,SUM(BesMon) AS BesMon " & _
                        "FROM ( SELECT * ,BedPrim = CASE WHEN stat = 0 AND IdList = 1 AND StatusOnBalanceSheet = 0 THEN bed ELSE 0 END " & _
                        ",BesPrim = CASE WHEN stat = 0 AND IdList = 1 AND StatusOnBalanceSheet = 0 THEN bes ELSE 0 END " & _
                        ",BedMon = CASE WHEN stat = 0 AND IdList <> 1 AND StatusOnBalanceSheet <> 0 THEN bed ELSE 0 END " & _
                        ",BesMon = CASE WHEN stat = 0 AND IdList <> 1 AND StatusOnBalanceSheet <> 0 THEN bes ELSE 0 END " & _
                        ",BedPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bed ELSE 0 END ELSE 0 END ,BesPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bes ELSE 0 END ELSE 0 END " & _
                        "FROM ( SELECT stat = 0 ,bed ,Bes ,define_coding.Idgroup ,define_coding.idkol ,define_coding.Idmoein ,define_coding.Idtafsil ," & ManySanadColums & " AS IdList ,StatusOnBalanceSheet ,ListsanadDouble.d_date" & _
                        " FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " & MergedJoin & CheckDouble & _
                        " UNION ALL SELECT stat = 1 ,bed AS BedPrv ,Bes ,define_coding.Idgroup ,define_coding.idkol ,define_coding.Idmoein ,define_coding.Idtafsil ," & ManySanadColums & " AS IdList ,StatusOnBalanceSheet ,ListsanadDouble.d_date" & _
                        " FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " & MergedJoin & _
                        " WHERE ListsanadDouble.IdManualSanad <> 1 AND StatusOnBalanceSheet <> 0 " & PreviousYear & _
                        " ) AS d " & whereKol & _
                        " ) AS dd GROUP BY idkol ,Idgroup ,Idmoein " & _
                        ") AS ddd WHERE ( ddd.BedMon > 0 OR ddd.BesMon > 0 OR BedPrim > 0 OR BesPrim > 0 ) AND ddd.nam IS NOT NULL"
                End If

            ElseIf CmbSarFasl.Text = CmbSarFasl.Items(5) Then


                ' Items(5) names rows as moein/tafsil and, unlike Items(4), both groups and
                ' partitions the running balance per tafsil. As at Items(3), the merge date is
                ' grouped and returned as DateArticle only in merged mode.
                If RBtTaraz4.Checked = True Then
                    Query = "SELECT * ,RealMoeinState = CASE WHEN RealMande < 0 THEN N'بس' WHEN RealMande = 0 THEN N'بی' ELSE N'بد' END ,abs(RealMande) AS Mandeh ,abs(RealMande) AS Mandeh " & _
                          "FROM ( SELECT * ,MandehBed = CASE WHEN (BedMon - BesMon) <= 0 THEN 0 ELSE (BedMon - BesMon) END " & _
                          ",MandehBes = CASE WHEN (BesMon - BedMon) <= 0 THEN 0 ELSE (BesMon - BedMon) END " & _
                          ",( ( SELECT nam FROM Define_Coding WHERE Idgroup = d.Idgroup AND idKol = d.IdKol AND Idmoein = d.Idmoein AND IdTafsil = 0 ) + '/' + ( SELECT nam FROM Define_Coding WHERE Idgroup = d.Idgroup AND idKol = d.IdKol AND Idmoein = d.Idmoein AND IdTafsil = d.IdTafsil ) ) AS nam " & _
                          ",RealMande = sum(mons) OVER ( PARTITION BY Idgroup ,idKol ,Idmoein ,IdTafsil ORDER BY rownumber ROWS UNBOUNDED PRECEDING ) " & _
                          "FROM ( SELECT define_coding.Idgroup ,define_coding.idKol ,define_coding.Idmoein ,define_coding.IdTafsil ,SUM(bed) AS BedMon ,SUM(bes) AS BesMon " & _
                          ",ROW_NUMBER() OVER ( " & (If(ChkMergedSanad.Checked, " ORDER BY ListMergeSanad.D_Date,SUM(bed) desc ", " ORDER BY Idgroup ,idKol ,define_coding.idmoein ,define_coding.IdTafsil ")) & " ) AS RowNumber " & _
                          ",mons = SUM(bed) - SUM(bes) " & (If(ChkMergedSanad.Checked, ",ListMergeSanad.D_Date As DateArticle", " ")) & _
                          " FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " & MergedJoin & CheckDouble & _
                          " GROUP BY " & (If(ChkMergedSanad.Checked, "ListMergeSanad.D_Date,", " ")) & "Idgroup ,IdKol ,define_coding.idmoein ,define_coding.IdTafsil ) AS d ) AS dd " & _
                          "WHERE ( dd.BedMon > 0 OR dd.BesMon > 0 ) AND dd.nam IS NOT NULL " & (If(ChkMergedSanad.Checked, " ORDER BY DateArticle,BedMon desc ", " "))

                ElseIf RBtTaraz6.Checked = True Then
                    If ChkMoeinCoding.Checked Then
                        whereKol = whereKol.Replace("define_coding.Idmoein", "Idmoein")
                    End If

                    If ChkTafsil.Checked Then
                        whereKol = whereKol.Replace("define_coding.IdTafsil", "IdTafsil")
                    End If
                    ' Moein/tafsil composite for Taraz6, grouped per tafsil, with the reference
                    ' from the tafsil row.
                    Query = "DECLARE @Prv INT SET @Prv = " & IsPrevious & _
                        " SELECT * ,MandehBed = CASE WHEN ((BedMon + BedPrv) - (BesMon + BesPrv)) <= 0 THEN 0 ELSE ((BedMon + BedPrv) - (BesMon + BesPrv)) END " & _
                        ",MandehBes = CASE WHEN ((BesMon + Besprv) - (BedMon + BedPrv)) <= 0 THEN 0 ELSE ((BesMon + Besprv) - (BedMon + BedPrv)) END " & _
                        "FROM ( SELECT ( ( SELECT nam FROM define_coding WHERE idgroup = dd.idgroup AND idkol = dd.idKol AND Idmoein = dd.Idmoein AND IdTafsil = 0 ) + '/' + ( SELECT nam FROM define_coding WHERE idgroup = dd.idgroup AND idkol = dd.idKol AND Idmoein = dd.Idmoein AND IdTafsil = dd.IdTafsil ) ) AS nam " & _
                        ",( SELECT refrence FROM define_coding WHERE idgroup = dd.idgroup AND idkol = dd.idKol AND Idmoein = dd.Idmoein AND IdTafsil = dd.IdTafsil ) AS refrence " & _
                        ",SUM(BedPrv) AS BedPrv ,SUM(BesPrv) AS BesPrv ,SUM(BedMon) AS BedMon ,SUM(BesMon) AS BesMon " & _
                        "FROM ( SELECT * ,BedMon = CASE WHEN stat = 0 THEN bed ELSE 0 END ,BesMon = CASE WHEN stat = 0 THEN bes ELSE 0 END " & _
                        ",BedPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bed ELSE 0 END ELSE 0 END ,BesPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bes ELSE 0 END ELSE 0 END " & _
                        "FROM ( SELECT stat = 0 ,bed ,Bes ,define_coding.Idgroup ,define_coding.idKol ,define_coding.Idmoein ,define_coding.IdTafsil ," & ManySanadColums & " AS IdList ,StatusOnBalanceSheet ,ListsanadDouble.d_date" & _
                        " FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " & MergedJoin & CheckDouble & _
                        " UNION ALL SELECT stat = 1 ,bed AS BedPrv ,Bes ,define_coding.Idgroup ,define_coding.idKol ,define_coding.Idmoein ,define_coding.IdTafsil ," & ManySanadColums & " AS IdList ,StatusOnBalanceSheet ,ListsanadDouble.d_date" & _
                        " FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " & MergedJoin & PreviousYear & _
                        " ) AS d WHERE IdList <> 1 AND StatusOnBalanceSheet <> 0 " & whereKol & _
                        " ) AS dd GROUP BY Idgroup ,idkol ,Idmoein ,IdTafsil " & _
                        ") AS ddd WHERE ( ddd.BedMon > 0 OR ddd.BesMon > 0 OR ddd.BedPrv > 0 OR ddd.BesPrv > 0 ) and ddd.nam is not null"

                ElseIf RBtTaraz8.Checked = True Then
                    If ChkMoeinCoding.Checked Then
                        whereKol = whereKol.Replace("define_coding.Idmoein", "Idmoein")
                    End If

                    If ChkTafsil.Checked Then
                        whereKol = whereKol.Replace("define_coding.IdTafsil", "IdTafsil")
                    End If
                    ' Moein/tafsil composite for Taraz8. whereKol comes straight after ") AS d"
                    ' and so still carries its leading where.
                    Query = "DECLARE @Prv INT SET @Prv = " & IsPrevious & _
                        " SELECT * ,MandehBed = CASE WHEN ((BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv)) <= 0 THEN 0 ELSE ((BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv)) END " & _
                        ",MandehBes = CASE WHEN ((BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv)) <= 0 THEN 0 ELSE ((BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv)) END " & _
                        "FROM ( SELECT ( ( SELECT nam FROM define_coding WHERE idgroup = dd.idgroup AND idkol = dd.idkol AND Idmoein = dd.Idmoein AND idtafsil = 0 ) + '/' + ( SELECT nam FROM define_coding WHERE idgroup = dd.idgroup AND idkol = dd.idkol AND Idmoein = dd.Idmoein AND idtafsil = dd.IdTafsil ) ) AS nam " & _
                        ",( SELECT refrence FROM define_coding WHERE idgroup = dd.idgroup AND idkol = dd.idkol AND Idmoein = dd.Idmoein AND IdTafsil = dd.IdTafsil ) AS refrence " & _
                        ",SUM(BedPrim) AS BedPrim ,SUM(BesPrim) AS BesPrim ,SUM(BedPrv) AS BedPrv ,SUM(BesPrv) AS BesPrv ,SUM(BedMon) AS BedMon ,SUM(BesMon) AS BesMon " & _
                        "FROM ( SELECT * ,BedPrim = CASE WHEN stat = 0 AND IdList = 1 AND StatusOnBalanceSheet = 0 THEN bed ELSE 0 END " & _
                        ",BesPrim = CASE WHEN stat = 0 AND IdList = 1 AND StatusOnBalanceSheet = 0 THEN bes ELSE 0 END " & _
                        ",BedMon = CASE WHEN stat = 0 AND IdList <> 1 AND StatusOnBalanceSheet <> 0 THEN bed ELSE 0 END " & _
                        ",BesMon = CASE WHEN stat = 0 AND IdList <> 1 AND StatusOnBalanceSheet <> 0 THEN bes ELSE 0 END " & _
                        ",BedPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bed ELSE 0 END ELSE 0 END ,BesPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bes ELSE 0 END ELSE 0 END " & _
                        "FROM ( SELECT stat = 0 ,bed ,Bes ,define_coding.Idgroup ,define_coding.idkol ,define_coding.Idmoein ,define_coding.IdTafsil ," & ManySanadColums & " AS IdList ,StatusOnBalanceSheet ,ListsanadDouble.d_date" & _
                        " FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " & MergedJoin & CheckDouble & _
                        " UNION ALL SELECT stat = 1 ,bed AS BedPrv ,Bes ,define_coding.Idgroup ,define_coding.idkol ,define_coding.Idmoein ,define_coding.IdTafsil ," & ManySanadColums & " AS IdList ,StatusOnBalanceSheet ,ListsanadDouble.d_date" & _
                        " FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " & MergedJoin & _
                        " WHERE ListsanadDouble.IdManualSanad <> 1 AND StatusOnBalanceSheet <> 0 " & PreviousYear & _
                        " ) AS d " & whereKol & _
                        " ) AS dd GROUP BY idkol ,Idgroup ,Idmoein ,IdTafsil " & _
                        ") AS ddd WHERE ( ddd.BedMon > 0 OR ddd.BesMon > 0 OR BedPrim > 0 OR BesPrim > 0 ) AND ddd.nam IS NOT NULL"
                End If
            ElseIf CmbSarFasl.Text = CmbSarFasl.Items(6) Then
                If RBtTaraz4.Checked = True Then

                    ' Items(6) reverses the composite: the tafsil name comes first, then the moein
                    ' name, with grouping and running balance per tafsil.
                    Query = "SELECT * ,RealMoeinState = CASE WHEN RealMande < 0 THEN N'بس' WHEN RealMande = 0 THEN N'بی' ELSE N'بد' END ,abs(RealMande) AS Mandeh " & _
                        "FROM ( SELECT * ,MandehBed = CASE WHEN (BedMon - BesMon) <= 0 THEN 0 ELSE (BedMon - BesMon) END " & _
                        ",MandehBes = CASE WHEN (BesMon - BedMon) <= 0 THEN 0 ELSE (BesMon - BedMon) END " & _
                        ",( ( SELECT nam FROM Define_Coding WHERE Idgroup = d.Idgroup AND idKol = d.IdKol AND Idmoein = d.Idmoein AND IdTafsil = d.IdTafsil ) + '/' + ( SELECT nam FROM Define_Coding WHERE Idgroup = d.Idgroup AND idKol = d.IdKol AND Idmoein = d.Idmoein AND IdTafsil = 0 ) ) AS nam " & _
                        ",RealMande = sum(mons) OVER ( PARTITION BY Idgroup ,idKol ,Idmoein ,IdTafsil ORDER BY rownumber ROWS UNBOUNDED PRECEDING ) " & _
                        "FROM ( SELECT define_coding.Idgroup ,define_coding.idKol ,define_coding.Idmoein ,define_coding.IdTafsil ,SUM(bed) AS BedMon ,SUM(bes) AS BesMon " & _
                        ",ROW_NUMBER() OVER ( " & (If(ChkMergedSanad.Checked, " ORDER BY ListMergeSanad.D_Date,SUM(bed) desc ", " " & vbTab & "ORDER BY Idgroup ,idKol ,define_coding.Idmoein ,define_coding.IdTafsil ")) & " ) AS RowNumber " & _
                        ",mons = SUM(bed) - SUM(bes) " & (If(ChkMergedSanad.Checked, " ,ListMergeSanad.D_Date As DateArticle ", " ")) & _
                        " FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " & MergedJoin & CheckDouble & _
                        " GROUP BY " & (If(ChkMergedSanad.Checked, "  ListMergeSanad.D_Date, ", " ")) & "Idgroup ,IdKol ,define_coding.idmoein ,define_coding.IdTafsil ) AS d ) AS dd " & _
                        "WHERE ( dd.BedMon > 0 OR dd.BesMon > 0 ) AND dd.nam IS NOT NULL " & (If(ChkMergedSanad.Checked, "  ORDER BY DateArticle,BedMon desc ", " "))


                ElseIf RBtTaraz6.Checked = True Then
                    If ChkMoeinCoding.Checked Then
                        whereKol = whereKol.Replace("define_coding.Idmoein", "Idmoein")
                    End If

                    If ChkTafsil.Checked Then
                        whereKol = whereKol.Replace("define_coding.IdTafsil", "IdTafsil")
                    End If

                    ' The tafsil/moein composite for Taraz6; a missing name on either side makes
                    ' the whole name NULL and drops the row.
                    Query = "DECLARE @Prv INT SET @Prv = " & IsPrevious & _
                        " SELECT * ,MandehBed = CASE WHEN ((BedMon + BedPrv) - (BesMon + BesPrv)) <= 0 THEN 0 ELSE ((BedMon + BedPrv) - (BesMon + BesPrv)) END " & _
                        ",MandehBes = CASE WHEN ((BesMon + Besprv) - (BedMon + BedPrv)) <= 0 THEN 0 ELSE ((BesMon + Besprv) - (BedMon + BedPrv)) END " & _
                        "FROM ( SELECT ( ( SELECT nam FROM define_coding WHERE idgroup = dd.idgroup AND idkol = dd.idKol AND Idmoein = dd.Idmoein AND IdTafsil = dd.IdTafsil ) + '/' + ( SELECT nam FROM define_coding WHERE idgroup = dd.idgroup AND idkol = dd.idKol AND Idmoein = dd.Idmoein AND IdTafsil = 0 ) ) AS nam " & _
                        ",( SELECT refrence FROM define_coding WHERE idgroup = dd.idgroup AND idkol = dd.idKol AND Idmoein = dd.Idmoein AND IdTafsil = dd.IdTafsil ) AS refrence " & _
                        ",SUM(BedPrv) AS BedPrv ,SUM(BesPrv) AS BesPrv ,SUM(BedMon) AS BedMon ,SUM(BesMon) AS BesMon " & _
                        "FROM ( SELECT * ,BedMon = CASE WHEN stat = 0 THEN bed ELSE 0 END ,BesMon = CASE WHEN stat = 0 THEN bes ELSE 0 END " & _
                        ",BedPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bed ELSE 0 END ELSE 0 END ,BesPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bes ELSE 0 END ELSE 0 END " & _
                        "FROM ( SELECT stat = 0 ,bed ,Bes ,define_coding.Idgroup ,define_coding.idKol ,define_coding.Idmoein ,define_coding.IdTafsil ," & ManySanadColums & " AS IdList ,StatusOnBalanceSheet ,ListsanadDouble.d_date" & _
                        " FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " & MergedJoin & CheckDouble & _
                        " UNION ALL SELECT stat = 1 ,bed AS BedPrv ,Bes ,define_coding.Idgroup ,define_coding.idKol ,define_coding.Idmoein ,define_coding.IdTafsil ," & ManySanadColums & " AS IdList ,StatusOnBalanceSheet ,ListsanadDouble.d_date" & _
                        " FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " & MergedJoin & PreviousYear & _
                        " ) AS d WHERE IdList <> 1 AND StatusOnBalanceSheet <> 0 " & whereKol & _
                        " ) AS dd GROUP BY Idgroup ,idkol ,Idmoein ,IdTafsil " & _
                        ") AS ddd WHERE ( ddd.BedMon > 0 OR ddd.BesMon > 0 OR ddd.BedPrv > 0 OR ddd.BesPrv > 0 ) and ddd.nam is not null"

                ElseIf RBtTaraz8.Checked = True Then
                    If ChkMoeinCoding.Checked Then
                        whereKol = whereKol.Replace("define_coding.Idmoein", "Idmoein")
                    End If

                    If ChkTafsil.Checked Then
                        whereKol = whereKol.Replace("define_coding.IdTafsil", "IdTafsil")
                    End If

                    ' The tafsil/moein composite for Taraz8, with the reference from the tafsil
                    ' row.
                    Query = "DECLARE @Prv INT SET @Prv = " & IsPrevious & _
                        " SELECT * ,MandehBed = CASE WHEN ((BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv)) <= 0 THEN 0 ELSE ((BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv)) END " & _
                        ",MandehBes = CASE WHEN ((BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv)) <= 0 THEN 0 ELSE ((BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv)) END " & _
                        "FROM ( SELECT ( ( SELECT nam FROM define_coding WHERE idgroup = dd.idgroup AND idkol = dd.idkol AND Idmoein = dd.Idmoein AND idtafsil = dd.IdTafsil ) + '/' + ( SELECT nam FROM define_coding WHERE idgroup = dd.idgroup AND idkol = dd.idkol AND Idmoein = dd.Idmoein AND idtafsil = 0 ) ) AS nam " & _
                        ",( SELECT refrence FROM define_coding WHERE idgroup = dd.idgroup AND idkol = dd.idkol AND Idmoein = dd.Idmoein AND IdTafsil = dd.IdTafsil ) AS refrence " & _
                        ",SUM(BedPrim) AS BedPrim ,SUM(BesPrim) AS BesPrim ,SUM(BedPrv) AS BedPrv ,SUM(BesPrv) AS BesPrv ,SUM(BedMon) AS BedMon ,SUM(BesMon) AS BesMon " & _
                        "FROM ( SELECT * ,BedPrim = CASE WHEN stat = 0 AND IdList = 1 AND StatusOnBalanceSheet = 0 THEN bed ELSE 0 END " & _
                        ",BesPrim = CASE WHEN stat = 0 AND IdList = 1 AND StatusOnBalanceSheet = 0 THEN bes ELSE 0 END " & _
                        ",BedMon = CASE WHEN stat = 0 AND IdList <> 1 AND StatusOnBalanceSheet <> 0 THEN bed ELSE 0 END " & _
                        ",BesMon = CASE WHEN stat = 0 AND IdList <> 1 AND StatusOnBalanceSheet <> 0 THEN bes ELSE 0 END " & _
                        ",BedPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bed ELSE 0 END ELSE 0 END ,BesPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bes ELSE 0 END ELSE 0 END " & _
                        "FROM ( SELECT stat = 0 ,bed ,Bes ,define_coding.Idgroup ,define_coding.idkol ,define_coding.Idmoein ,define_coding.IdTafsil ," & ManySanadColums & " AS IdList ,StatusOnBalanceSheet ,ListsanadDouble.d_date" & _
                        " FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " & MergedJoin & CheckDouble & _
                        " UNION ALL SELECT stat = 1 ,bed AS BedPrv ,Bes ,define_coding.Idgroup ,define_coding.idkol ,define_coding.Idmoein ,define_coding.IdTafsil ," & ManySanadColums & " AS IdList ,StatusOnBalanceSheet ,ListsanadDouble.d_date" & _
                        " FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " & MergedJoin & _
                        " WHERE ListsanadDouble.IdManualSanad <> 1 AND StatusOnBalanceSheet <> 0 " & PreviousYear & _
                        " ) AS d " & whereKol & _
                        " ) AS dd GROUP BY idkol ,Idgroup ,Idmoein ,IdTafsil " & _
                        ") AS ddd WHERE ( ddd.BedMon > 0 OR ddd.BesMon > 0 OR BedPrim > 0 OR BesPrim > 0 ) AND ddd.nam IS NOT NULL"
                End If
            ElseIf CmbSarFasl.Text = CmbSarFasl.Items(7) Then
                If RBtTaraz4.Checked = True Then
                    ' Items(7) joins three names, kol/moein/tafsil. A missing coding row at any of
                    ' the three levels makes the whole name NULL and removes the row. Grouping and
                    ' running balance are per tafsil.
                    Query = "SELECT * ,RealMoeinState = CASE WHEN RealMande < 0 THEN N'بس' WHEN RealMande = 0 THEN N'بی' ELSE N'بد' END ,abs(RealMande) AS Mandeh " & _
                     "FROM ( SELECT * ,MandehBed = CASE WHEN (BedMon - BesMon) <= 0 THEN 0 ELSE (BedMon - BesMon) END " & _
                     ",MandehBes = CASE WHEN (BesMon - BedMon) <= 0 THEN 0 ELSE (BesMon - BedMon) END " & _
                        ",( ( SELECT nam FROM Define_Coding WHERE Idgroup = d.Idgroup AND idKol = d.IdKol AND Idmoein = 0 ) + '/' + ( SELECT nam FROM Define_Coding WHERE Idgroup = d.Idgroup AND idKol = d.IdKol AND Idmoein = d.Idmoein AND IdTafsil = 0 ) + '/' + ( SELECT nam FROM Define_Coding WHERE Idgroup = d.Idgroup AND idKol = d.IdKol AND Idmoein = d.Idmoein AND IdTafsil = d.IdTafsil ) ) AS nam " & _
                        ",RealMande = sum(mons) OVER ( PARTITION BY Idgroup ,idKol ,Idmoein ,IdTafsil ORDER BY rownumber ROWS UNBOUNDED PRECEDING ) " & _
                        "FROM ( SELECT define_coding.Idgroup ,define_coding.idKol ,define_coding.Idmoein ,define_coding.IdTafsil ,SUM(bed) AS BedMon ,SUM(bes) AS BesMon " & _
                        ",ROW_NUMBER() OVER ( " & (If(ChkMergedSanad.Checked, " ORDER BY ListMergeSanad.D_Date,SUM(bed) desc ", " ORDER BY Idgroup ,idKol ,define_coding.idmoein ,define_coding.IdTafsil ")) & " ) AS RowNumber " & _
                        ",mons = SUM(bed) - SUM(bes) " & (If(ChkMergedSanad.Checked, " " & vbTab & ",ListMergeSanad.D_Date As DateArticle ", " ")) & _
                        " FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " & MergedJoin & CheckDouble & _
                        " GROUP BY " & (If(ChkMergedSanad.Checked, " ListMergeSanad.D_Date, ", " ")) & "Idgroup ,IdKol ,define_coding.idmoein ,define_coding.IdTafsil ) AS d ) AS dd " & _
                        "WHERE ( dd.BedMon > 0 OR dd.BesMon > 0 ) AND dd.nam IS NOT NULL " & (If(ChkMergedSanad.Checked, " " & vbTab & "ORDER BY DateArticle,BedMon desc ", " ")) & ""



                ElseIf RBtTaraz6.Checked = True Then

                    If ChkMoeinCoding.Checked Then
                        whereKol = whereKol.Replace("define_coding.Idmoein", "Idmoein")
                    End If

                    If ChkTafsil.Checked Then
                        whereKol = whereKol.Replace("define_coding.IdTafsil", "IdTafsil")
                    End If

                    ' The three-level name for Taraz6, with the reference from the tafsil row and
                    ' grouping down to tafsil.
                    Query = "DECLARE @Prv INT SET @Prv = " & IsPrevious & _
                        " SELECT * ,MandehBed = CASE WHEN ((BedMon + BedPrv) - (BesMon + BesPrv)) <= 0 THEN 0 ELSE ((BedMon + BedPrv) - (BesMon + BesPrv)) END " & _
                        ",MandehBes = CASE WHEN ((BesMon + Besprv) - (BedMon + BedPrv)) <= 0 THEN 0 ELSE ((BesMon + Besprv) - (BedMon + BedPrv)) END " & _
                        "FROM ( SELECT ( ( SELECT nam FROM define_coding WHERE idgroup = dd.idgroup AND idkol = dd.idKol AND Idmoein = 0 ) + '/' + ( SELECT nam FROM define_coding WHERE idgroup = dd.idgroup AND idkol = dd.idKol AND Idmoein = dd.Idmoein AND IdTafsil = 0 ) + '/' + ( SELECT nam FROM define_coding WHERE idgroup = dd.idgroup AND idkol = dd.idKol AND Idmoein = dd.Idmoein AND IdTafsil = dd.IdTafsil ) ) AS nam " & _
                        ",( SELECT refrence FROM define_coding WHERE idgroup = dd.idgroup AND idkol = dd.idKol AND Idmoein = dd.Idmoein AND IdTafsil = dd.IdTafsil ) AS refrence " & _
                        ",SUM(BedPrv) AS BedPrv ,SUM(BesPrv) AS BesPrv ,SUM(BedMon) AS BedMon ,SUM(BesMon) AS BesMon " & _
                        "FROM ( SELECT * ,BedMon = CASE WHEN stat = 0 THEN bed ELSE 0 END ,BesMon = CASE WHEN stat = 0 THEN bes ELSE 0 END " & _
                        ",BedPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bed ELSE 0 END ELSE 0 END ,BesPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bes ELSE 0 END ELSE 0 END " & _
                        "FROM ( SELECT stat = 0 ,bed ,Bes ,define_coding.Idgroup ,define_coding.idKol ,define_coding.Idmoein ,define_coding.IdTafsil ," & ManySanadColums & " AS IdList ,StatusOnBalanceSheet ,ListsanadDouble.d_date" & _
                        " FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " & MergedJoin & CheckDouble & _
                        " UNION ALL SELECT stat = 1 ,bed AS BedPrv ,Bes ,define_coding.Idgroup ,define_coding.idKol ,define_coding.Idmoein ,define_coding.IdTafsil ," & ManySanadColums & " AS IdList ,StatusOnBalanceSheet ,ListsanadDouble.d_date" & _
                        " FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " & MergedJoin & PreviousYear & _
                        " ) AS d WHERE IdList <> 1 AND StatusOnBalanceSheet <> 0 " & whereKol & _
                        " ) AS dd GROUP BY Idgroup ,idkol ,Idmoein ,IdTafsil " & _
                        ") AS ddd WHERE ( ddd.BedMon > 0 OR ddd.BesMon > 0 OR ddd.BedPrv > 0 OR ddd.BesPrv > 0 ) and ddd.nam is not null"

                ElseIf RBtTaraz8.Checked = True Then
                    If ChkMoeinCoding.Checked Then
                        whereKol = whereKol.Replace("define_coding.Idmoein", "Idmoein")
                    End If

                    If ChkTafsil.Checked Then
                        whereKol = whereKol.Replace("define_coding.IdTafsil", "IdTafsil")
                    End If

                    ' The three-level name for Taraz8, following the same Prim, Mon and Prv
                    ' routing as the other Taraz8 queries.
                    Query = "DECLARE @Prv INT SET @Prv = " & IsPrevious & _
                        " SELECT * ,MandehBed = CASE WHEN ((BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv)) <= 0 THEN 0 ELSE ((BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv)) END " & _
                        ",MandehBes = CASE WHEN ((BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv)) <= 0 THEN 0 ELSE ((BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv)) END " & _
                        "FROM ( SELECT ( ( SELECT nam FROM define_coding WHERE idgroup = dd.idgroup AND idkol = dd.idkol AND Idmoein = 0 ) + '/' + ( SELECT nam FROM define_coding WHERE idgroup = dd.idgroup AND idkol = dd.idkol AND Idmoein = dd.Idmoein AND idtafsil = 0 ) + '/' + ( SELECT nam FROM define_coding WHERE idgroup = dd.idgroup AND idkol = dd.idkol AND Idmoein = dd.Idmoein AND idtafsil = dd.IdTafsil ) ) AS nam " & _
                        ",( SELECT refrence FROM define_coding WHERE idgroup = dd.idgroup AND idkol = dd.idkol AND Idmoein = dd.Idmoein AND IdTafsil = dd.IdTafsil ) AS refrence " & _
                        ",SUM(BedPrim) AS BedPrim ,SUM(BesPrim) AS BesPrim ,SUM(BedPrv) AS BedPrv ,SUM(BesPrv) AS BesPrv ,SUM(BedMon) AS BedMon ,SUM(BesMon) AS BesMon " & _
                        "FROM ( SELECT * ,BedPrim = CASE WHEN stat = 0 AND IdList = 1 AND StatusOnBalanceSheet = 0 THEN bed ELSE 0 END " & _
                        ",BesPrim = CASE WHEN stat = 0 AND IdList = 1 AND StatusOnBalanceSheet = 0 THEN bes ELSE 0 END " & _
                        ",BedMon = CASE WHEN stat = 0 AND IdList <> 1 AND StatusOnBalanceSheet <> 0 THEN bed ELSE 0 END " & _
                        ",BesMon = CASE WHEN stat = 0 AND IdList <> 1 AND StatusOnBalanceSheet <> 0 THEN bes ELSE 0 END " & _
                        ",BedPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bed ELSE 0 END ELSE 0 END ,BesPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bes ELSE 0 END ELSE 0 END " & _
                        "FROM ( SELECT stat = 0 ,bed ,Bes ,define_coding.Idgroup ,define_coding.idkol ,define_coding.Idmoein ,define_coding.IdTafsil ," & ManySanadColums & " AS IdList ,StatusOnBalanceSheet ,ListsanadDouble.d_date" & _
                        " FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " & MergedJoin & CheckDouble & _
                        " UNION ALL SELECT stat = 1 ,bed AS BedPrv ,Bes ,define_coding.Idgroup ,define_coding.idkol ,define_coding.Idmoein ,define_coding.IdTafsil ," & ManySanadColums & " AS IdList ,StatusOnBalanceSheet ,ListsanadDouble.d_date" & _
                        " FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " & MergedJoin & _
                        " WHERE ListsanadDouble.IdManualSanad <> 1 AND StatusOnBalanceSheet <> 0 " & PreviousYear & _
                        " ) AS d " & whereKol & _
                        " ) AS dd GROUP BY idkol ,Idgroup ,Idmoein ,IdTafsil " & _
                        ") AS ddd WHERE ( ddd.BedMon > 0 OR ddd.BesMon > 0 OR BedPrim > 0 OR BesPrim > 0 ) AND ddd.nam IS NOT NULL"
                End If
            End If

            ' The header is published through PublicFunction.HeaderTextTarazDouble before the
            ' dialog opens, so it is in place while the print form is shown. It joins a fixed
            ' label, the combo text and the text of the checked radio, and falls back to
            ' RBtTaraz8's text when neither of the other two radios is checked.
            PublicFunction.HeaderTextTarazDouble = "گزارش دفاتر " & "  " & CmbSarFasl.Text & "   " & (If(RBtTaraz4.Checked = True, RBtTaraz4.Text, If(RBtTaraz6.Checked, RBtTaraz6.Text, RBtTaraz8.Text)))

            ' Picks the layout identifier by radio. For Taraz4 the default fills in only when the
            ' group-level branch has not set it, and either way the value is the same. If no radio
            ' is checked, ReportId stays empty.
            If RBtTaraz4.Checked = True Then
                If ReportId = "" Then ReportId = "DOUBLEDAFTARKOLCIRCULATION"
            ElseIf RBtTaraz6.Checked = True Then
                ReportId = "TARAZ8DOBL6"
            ElseIf RBtTaraz8.Checked = True Then
                ReportId = "TARAZ8DOBL8"
            End If

            ' The print form receives the SQL text together with the layout identifier. Str1
            ' carries the from-date text and State the to-date text, each empty when its box is
            ' unticked. The Using block disposes the form once ShowDialog returns.
            Using dgb As FrmPrint = New FrmPrint
                dgb.PrintSQl = Query
                dgb.CHoose = ReportId
                dgb.Str1 = CStr(If(ChkAzDate.Checked = True, FarsiDateaz.ThisText, ""))
                dgb.State = CStr(If(ChkTaDate.Checked = True, FarsiDateta.ThisText, ""))
                ' ShowDialog blocks this handler until the print window closes, so the trace entry
                ' below is written only afterwards.
                dgb.ShowDialog()
            End Using

            ' Recorded only when everything above succeeded, because an exception jumps straight
            ' to the Catch block. The entry carries the user id, PublicFunction.GetDate(0), the
            ' current time as a long time string and two fixed labels.
            PublicFunction.TraceUser(PublicFunction.Id_User, PublicFunction.GetDate(0), Date.Now.ToLongTimeString, "دفتر کل", "تهیه گزارش", "", "")

            ' Leaves the form enabled after a successful run; the Catch path does not change
            ' Enabled.
            Me.Enabled = True

        Catch ex As Exception
            ' Reports the message and stack trace under the identifiers "FrmDaftarKol" and
            ' "BtnSave_Click". The exception is not rethrown, so the click simply ends without a
            ' report.
            PublicFunction.GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmDaftarKol", "BtnSave_Click")
        End Try

    End Sub

End Class
