Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Imports Janus.Windows
Imports Janus.Windows.GridEX

Partial Public Class FrmPilotTaraz
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Builds one SQL batch for the account level chosen in CmbSarFasl (eight levels) and the
    ''' column count chosen by the radio buttons (four, six or eight). It hands that batch to
    ''' FrmPrint with a report name and the date texts, then logs the action. The query is not run
    ''' here; the text is only passed on as PrintSQl.
    ''' </summary>
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        ' Everything, including the modal preview, runs inside this Try; any exception goes to the
        ' Catch below and the handler returns normally.
        Try

            ' SqlStrMain is the combined filter for the period rows, SqlStr is the final batch and
            ' Str is the date part. The queries append these pieces directly, so an empty string
            ' simply adds nothing.
            Dim SqlStrMain As String = ""
            ' Each level block below assigns this at most once, and the text is never executed in
            ' this method.
            Dim SqlStr As String = ""
            Dim Str As String = ""

            ' Date filter on ListsanadDouble.D_Date, inclusive at each bound that is ticked. The
            ' dates go in as N'...' Unicode literals after SqlText doubles any quote. With ChkDate
            ' ticked but neither bound ticked, Str stays empty and no date filter is applied.
            If ChkDate.Checked Then
                ' Example: from text A and to text B give " where ListsanadDouble.D_Date<=N'B' and
                ' ListsanadDouble.D_Date>=N'A'". And evaluates both check boxes, and the three
                ' branches cover every ticked combination, so only the all-unticked case falls
                ' through.
                If ChkAzDate.Checked And ChkTaDate.Checked Then
                    ' Both bounds set. If the start text is later than the end text, no period
                    ' rows match and only prior-period amounts can appear.
                    Str = " where ListsanadDouble.D_Date<=N'" + SqlText(FarsiDateta.ThisText) + "' and ListsanadDouble.D_Date>=N'" + SqlText(FarsiDateaz.ThisText) + "'"
                ElseIf ChkAzDate.Checked And ChkTaDate.Checked = False Then
                    ' Start bound only: every posting on or after the start date is a period row.
                    ' In the six- and eight-column forms the block below also sets StrPrv and Prv
                    ' = 1 from this same start text, so earlier postings become prior-period
                    ' amounts.
                    Str = " where  ListsanadDouble.D_Date>=N'" + SqlText(FarsiDateaz.ThisText) + "'"
                ElseIf ChkAzDate.Checked = False And ChkTaDate.Checked Then
                    ' End bound only: Prv stays 0 in every form, so the six- and eight-column
                    ' reports show zero prior columns. Their balance is then just the period sums
                    ' up to the end date.
                    Str = " where ListsanadDouble.D_Date<=N'" + SqlText(FarsiDateta.ThisText) + "'"
                End If
            End If

            Dim SAnadStr As String = ""
            ' Document-number range on ListsanadDouble.IdManualSanad, the same key the posting
            ' lines join on. A bound is used only when its box is ticked and its text box is not
            ' empty. If both boxes are ticked but either text is empty, none of the three branches
            ' matches and no number filter is applied at all. Val reads the leading number in the
            ' text and gives 0 when there is none, so "12abc" filters on 12 and "abc" on 0.
            ' ToString with the invariant culture writes a dot as the decimal separator whatever
            ' the machine culture, so the number stays a valid SQL literal.
            If ChkMahdodiatsanad.Checked Then
                ' Val ignores blanks and stops at the first other non-digit, so "1 500" reads as
                ' 1500 and "1,500" as 1. Example: 100 and 250 give " where
                ' ListsanadDouble.IdManualSanad >=100 and ListsanadDouble.IdManualSanad <= 250"; a
                ' from value above the to value matches no document.
                If ChkAzSanad.Checked And TxtAzSanad.Text <> "" And _
                   ChkTaSanad.Checked And TxtTaSanad.Text <> "" Then
                    ' The numbers are written unquoted, so IdManualSanad is compared as a number
                    ' and not as text.
                    SAnadStr = " where ListsanadDouble.IdManualSanad >=" + Val(TxtAzSanad.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) + " and ListsanadDouble.IdManualSanad <= " + Val(TxtTaSanad.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) + ""

                ElseIf ChkAzSanad.Checked And TxtAzSanad.Text <> "" And _
                       ChkTaSanad.Checked = False Then
                    SAnadStr = " where  ListsanadDouble.IdManualSanad >=" + Val(TxtAzSanad.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) + ""

                ElseIf ChkAzSanad.Checked = False And
                   ChkTaSanad.Checked And TxtTaSanad.Text <> "" Then
                    SAnadStr = " where ListsanadDouble.IdManualSanad <=" + Val(TxtTaSanad.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) + ""
                End If
            End If

            ' Both filter strings begin with where, so when both are present the second one's
            ' where becomes and, giving one clause: " where A and B" followed by " and C". Replace
            ' is case-sensitive, and SAnadStr holds a single lowercase where, so only that word
            ' changes. With neither filter, SqlStrMain stays empty and the period rows are limited
            ' only by the join conditions.
            If Str <> "" And SAnadStr <> "" Then
                SAnadStr = SAnadStr.Replace("where", "and")
                ' SqlStrMain is appended right after JoinSTr, in the period branch (stat = 0) of
                ' each six- and eight-column query and in the single branch of each four-column
                ' one. It never reaches the prior branch, so the document-number range limits only
                ' the period sums, and prior amounts cover every document number.
                SqlStrMain = Str + SAnadStr
            ElseIf Str <> "" And SAnadStr = "" Then
                SqlStrMain = Str
            ElseIf Str = "" And SAnadStr <> "" Then
                ' On this path Prv is always 0, because a ticked start date would have made Str
                ' non-empty. The six- and eight-column reports therefore show zero prior columns,
                ' and period rows are limited by document number alone.
                SqlStrMain = SAnadStr

            End If

            Dim GroupStr As String = ""
            If GroupStr <> "" Then
                Dim KolStr1 As String = ""
                KolStr1 = GroupStr.Replace("where", "and")
                SqlStrMain += KolStr1
            End If
            ' StrPrv and Prv are set together, and only in the six- and eight-column forms when
            ' both ChkDate and ChkAzDate are ticked; the four-column queries use neither. StrPrv
            ' starts with AND, so it must follow a WHERE or an ON condition. In some queries it
            ' comes right after JoinSTr and extends the define_coding ON condition; for an inner
            ' join that filters rows the same way a WHERE would. Its limit is strictly before the
            ' start date, while the period filter uses >= that date, so the two row sets do not
            ' overlap. Prv becomes @Prv in the batch. When it is 0, the prior branch still reads
            ' rows, without any date limit, but every prior amount is forced to zero.
            Dim StrPrv As String = ""
            ' Goes into the batch as text: Prv 1 becomes " SET @Prv = 1", which the CASE
            ' expressions then read as an int.
            Dim Prv As Integer = 0
            ' Only the six- and eight-column forms have a prior branch, so the four-column case
            ' sets nothing here.
            If RBtTaraz6.Checked Then
                GroupStr = GroupStr.Replace("where", "and")
                If ChkDate.Checked Then
                    If ChkAzDate.Checked Then
                        ' Example: start text S gives " AND ListsanadDouble.d_date < N'S'", built
                        ' from the same text as the period filter's >= bound.
                        StrPrv = " AND ListsanadDouble.d_date < N'" + SqlText(FarsiDateaz.ThisText) + "'"
                        Prv = 1
                    End If
                End If
            ElseIf RBtTaraz8.Checked Then
                ' Same rule as the six-column case, but kept as a separate copy, so any change to
                ' the prior-period limit must be made in both places.
                If ChkDate.Checked Then
                    If ChkAzDate.Checked Then
                        StrPrv = " AND ListsanadDouble.d_date < N'" + SqlText(FarsiDateaz.ThisText) + "'"
                        Prv = 1
                    End If
                End If
            End If
            ' JoinSTr picks which ItemSanadDouble column is matched to define_coding.refrence:
            ' floatmoeinref when hasNewFloatingCoding is set, Refrence otherwise. It is an INNER
            ' JOIN, so a posting with no matching define_coding row never reaches any sum. The
            ' string ends with the ON condition, so whatever is appended after it in a query
            ' (SqlStrMain, StrPrv or a WHERE) attaches directly to that condition.
            Dim JoinSTr As String = ""
            ' JoinSTr goes into every query text below, twice in the six- and eight-column ones
            ' (once per UNION ALL branch), so this one flag decides the join for all of them.
            If hasNewFloatingCoding Then
                ' Floating mode: the coding row is found through the posting's floating moein
                ' reference. Idgroup, idKol and Idmoein in the queries come from that row, while
                ' at Items(3) and later the detail part comes from the posting's own FloatTafsil
                ' columns.
                JoinSTr = " INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.floatmoeinref "
            Else
                ' Without floating coding, the posting's Refrence picks the define_coding row, and
                ' all four of its codes, IdTafsil included, drive the grouping at the detail
                ' levels.
                JoinSTr = " INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence "
            End If
            ' The query is chosen by where the combo text sits among Items(0) to Items(7), so
            ' reordering or relabeling the items changes which query a level runs. If the text
            ' matches none of them, or no column-count radio button is checked, SqlStr stays empty
            ' and FrmPrint receives an empty PrintSQl.
            If CmbSarFasl.Text = CmbSarFasl.Items(0) Then
                ' In each level block exactly one of the three radio buttons picks the query. The
                ' four-column queries have no @Prv and no prior-period columns.
                If RBtTaraz4.Checked Then
                    ' Four-column form at the Items(0) level, one row per Idgroup. BedMon and
                    ' BesMon are the sums of bed and bes over the filtered postings, and the net
                    ' goes to one side only. Example: BedMon 700 and BesMon 250 give MandehBed 450
                    ' and MandehBes 0; equal sums give 0 on both sides. The name comes from the
                    ' define_coding row with idKol = 0. With no such row, nam is null and the
                    ' group is dropped. Each such scalar lookup must find at most one row, or SQL
                    ' Server raises an error and the Catch reports it. Groups with neither sum
                    ' above zero are dropped too. Casting Idgroup to int sorts the codes as
                    ' numbers, so 2 comes before 10, and every Idgroup must convert to int.
                    SqlStr = "select * from(SELECT * " & _
                                           ",MandehBed = CASE " & _
                                                    "WHEN (BedMon - BesMon) <= 0 " & _
                                                        "THEN 0 " & _
                                                    "ELSE (BedMon - BesMon) " & _
                                                    "END " & _
                                           ",MandehBes = CASE" & _
                                                    " WHEN (BesMon - BedMon) <= 0" & _
                                                        " THEN 0" & _
                                                    " ELSE (BesMon - BedMon)" & _
                                                    " END" & _
                                           ",( SELECT nam" & _
                                                    " FROM Define_Coding" & _
                                                    " WHERE Idgroup = d.Idgroup" & _
                                                        " AND idKol = 0 )" & _
                                                    " AS nam" & _
                                                " FROM ( SELECT define_coding.Idgroup" & _
                                                        " ,SUM(bed) AS BedMon" & _
                                                        " ,SUM(bes) AS BesMon" & _
                                                    " FROM ListsanadDouble" & _
                                                    " INNER JOIN ItemSanadDouble" & _
                                                        " ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad and SanadState>0 " & JoinSTr & SqlStrMain & _
                                                    " GROUP BY define_coding.Idgroup" & _
                                                    " ) AS d" & _
                                                 ") as dd" & _
                                           " WHERE ( dd.BedMon > 0" & _
                                                        " OR dd.BesMon > 0" & _
                                                        " )  and dd.nam is not null" & _
                                          " order by cast(Idgroup as int)"
                ElseIf RBtTaraz6.Checked Then
                    ' Six-column form at the Items(0) level. Inner d stacks two row sets with
                    ' UNION ALL. Rows with stat = 0 take the date and document-number filters in
                    ' SqlStrMain. Rows with stat = 1 take only StrPrv, the before-start-date
                    ' limit. In a UNION ALL the column names come from the first SELECT, so the
                    ' alias bed AS BedPrv in the second branch is ignored and that column is still
                    ' called bed. Layer dd then splits the amounts: stat = 0 goes to BedMon and
                    ' BesMon, and stat = 1 goes to BedPrv and BesPrv only when @Prv = 1, otherwise
                    ' to zero. When a start date is set, period rows have D_Date at or after it
                    ' and prior rows strictly before it, so no posting lands in both pairs.
                    ' Example: BedPrv 300, BesPrv 100, BedMon 500 and BesMon 900 give 800 against
                    ' 1000, so MandehBed is 0 and MandehBes is 200.
                    SqlStr = " DECLARE @Prv INT" & _
                             " SET @Prv = " & Prv & _
                             " SELECT *" & _
                                        " ,MandehBed = CASE" & _
                                            " WHEN ((BedMon + BedPrv) - (BesMon + BesPrv)) <= 0" & _
                                                " THEN 0" & _
                                            " ELSE ((BedMon + BedPrv) - (BesMon + BesPrv))" & _
                                            " END" & _
                                    " ,MandehBes = CASE" & _
                                            " WHEN ((BesMon + Besprv) - (BedMon + BedPrv)) <= 0" & _
                                                " THEN 0" & _
                                            " ELSE ((BesMon + Besprv) - (BedMon + BedPrv))" & _
                                            " END" & _
                                " FROM (" & _
                                        " SELECT ( SELECT nam" & _
                                                " FROM define_coding" & _
                                                " WHERE idgroup = dd.idgroup" & _
                                                        " AND idkol = 0 ) AS nam" & _
                                                " ,( SELECT refrence" & _
                                                    " FROM define_coding" & _
                                                    " WHERE idgroup = dd.idgroup" & _
                                                        " AND idkol = 0 ) AS refrence" & _
                                                " ,SUM(BedPrv) AS BedPrv" & _
                                                " ,SUM(BesPrv) AS BesPrv" & _
                                                " ,SUM(BedMon) AS BedMon" & _
                                                " ,SUM(BesMon) AS BesMon" & _
                                                " FROM (" & _
                                                    " SELECT *" & _
                                                        " ,BedMon = CASE WHEN stat = 0 THEN bed ELSE 0 END" & _
                                                        " ,BesMon = CASE WHEN stat = 0 THEN bes ELSE 0 END" & _
                                                        " ,BedPrv = CASE" & _
                                                            " WHEN @Prv = 1" & _
                                                                " THEN CASE" & _
                                                                        " WHEN stat = 1" & _
                                                                            " THEN Bed" & _
                                                                        " ELSE 0" & _
                                                                        " END" & _
                                                            " ELSE 0" & _
                                                            " END" & _
                                                        " ,BesPrv = CASE" & _
                                                            " WHEN @Prv = 1" & _
                                                                " THEN CASE" & _
                                                                        " WHEN stat = 1" & _
                                                                            " THEN Bes" & _
                                                                        " ELSE 0" & _
                                                                        " END" & _
                                                            " ELSE 0" & _
                                                            " END" & _
                                                        " FROM (" & _
                                                            " SELECT stat = 0" & _
                                                                " ,bed" & _
                                                                " ,Bes" & _
                                                                " ,define_coding.Idgroup" & _
                                                                " ,IdManualSanad" & _
                                                                " ,StatusOnBalanceSheet" & _
                                                                " ,ListsanadDouble.d_date" & _
                                                            " FROM ListsanadDouble" & _
                                                            " INNER JOIN ItemSanadDouble" & _
                                                                " ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad and SanadState>0 " & JoinSTr & SqlStrMain & _
                                                        " UNION ALL" & _
                                                        " SELECT stat = 1" & _
                                                                " ,bed AS BedPrv" & _
                                                                " ,Bes" & _
                                                                " ,define_coding.Idgroup" & _
                                                                " ,IdManualSanad" & _
                                                                " ,StatusOnBalanceSheet" & _
                                                                " ,ListsanadDouble.d_date" & _
                                                            " FROM ListsanadDouble" & _
                                                            " INNER JOIN ItemSanadDouble" & _
                                                                " ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad and SanadState>0 " & JoinSTr & StrPrv & ")" & _
                                                    " AS d" & _
                                                    " WHERE  StatusOnBalanceSheet <> 0" & _
                                                    " ) AS dd" & _
                                                " GROUP BY Idgroup" & _
                                            " )" & _
                                            " AS ddd" & _
                                    " WHERE (" & _
                                        " ddd.BedMon > 0" & _
                                            " OR ddd.BesMon > 0" & _
                                            " OR ddd.BedPrv > 0" & _
                                            " OR ddd.BesPrv > 0" & _
                                        " ) and ddd.nam is not null " & _
                                  " order by cast(refrence as bigint)"
                ElseIf RBtTaraz8.Checked Then
                    ' Eight-column form at the Items(0) level. Period rows are split by
                    ' StatusOnBalanceSheet: rows with 0 feed BedPrim and BesPrim, and rows with
                    ' any other value feed BedMon and BesMon. The stat = 1 branch has its own
                    ' WHERE StatusOnBalanceSheet <> 0, and StrPrv, which begins with AND, extends
                    ' that WHERE. The balance adds all three pairs. Example: BedPrim 1000, BedMon
                    ' 200, BesMon 500, BesPrv 100 and the rest 0 give 1200 against 600, so
                    ' MandehBed is 600 and MandehBes is 0. The final filter tests only the Mon and
                    ' Prim sums, so a group whose only amounts are prior-period ones is left out
                    ' of this form.
                    SqlStr = " DECLARE @Prv INT" & _
                             " SET @Prv = " & Prv & _
                             " SELECT *" & _
                                        " ,MandehBed = CASE" & _
                                            " WHEN ((BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv)) <= 0" & _
                                                " THEN 0" & _
                                            " ELSE ((BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv))" & _
                                            " END" & _
                                    " ,MandehBes = CASE" & _
                                            " WHEN ((BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv)) <= 0" & _
                                                " THEN 0" & _
                                            " ELSE ((BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv))" & _
                                            " END" & _
                                " FROM (" & _
                                        " SELECT ( SELECT nam" & _
                                                " FROM define_coding" & _
                                                " WHERE idgroup = dd.idgroup" & _
                                                        " AND idkol = 0 ) AS nam" & _
                                                " ,( SELECT refrence" & _
                                                    " FROM define_coding" & _
                                                    " WHERE idgroup = dd.idgroup" & _
                                                        " AND idkol = 0 ) AS refrence" & _
                                                " ,SUM(BedPrim) AS BedPrim" & _
                                                " ,SUM(BesPrim) AS BesPrim" & _
                                                " ,SUM(BedPrv) AS BedPrv" & _
                                                " ,SUM(BesPrv) AS BesPrv" & _
                                                " ,SUM(BedMon) AS BedMon" & _
                                                " ,SUM(BesMon) AS BesMon" & _
                                                " FROM (" & _
                                                    " SELECT *" & _
                                                        " ,BedPrim = CASE WHEN stat = 0 AND  StatusOnBalanceSheet = 0 THEN bed ELSE 0 END" & _
                                                        " ,BesPrim = CASE WHEN stat = 0  AND StatusOnBalanceSheet = 0 THEN bes ELSE 0 END" & _
                                                        " ,BedMon = CASE WHEN stat = 0  AND StatusOnBalanceSheet <> 0 THEN bed ELSE 0 END" & _
                                                        " ,BesMon = CASE WHEN stat = 0  AND StatusOnBalanceSheet <> 0 THEN bes ELSE 0 END" & _
                                                        " ,BedPrv = CASE" & _
                                                            " WHEN @Prv = 1" & _
                                                                " THEN CASE" & _
                                                                        " WHEN stat = 1" & _
                                                                            " THEN Bed" & _
                                                                        " ELSE 0" & _
                                                                        " END" & _
                                                            " ELSE 0" & _
                                                            " END" & _
                                                        " ,BesPrv = CASE" & _
                                                            " WHEN @Prv = 1" & _
                                                                " THEN CASE" & _
                                                                        " WHEN stat = 1" & _
                                                                            " THEN Bes" & _
                                                                        " ELSE 0" & _
                                                                        " END" & _
                                                            " ELSE 0" & _
                                                            " END" & _
                                                        " FROM (" & _
                                                            " SELECT stat = 0" & _
                                                                " ,bed" & _
                                                                " ,Bes" & _
                                                                " ,define_coding.Idgroup" & _
                                                                " ,IdManualSanad" & _
                                                                " ,StatusOnBalanceSheet" & _
                                                                " ,ListsanadDouble.d_date" & _
                                                            " FROM ListsanadDouble" & _
                                                            " INNER JOIN ItemSanadDouble" & _
                                                                " ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad and SanadState>0 " & JoinSTr & SqlStrMain & _
                                                        " UNION ALL" & _
                                                        " SELECT stat = 1" & _
                                                                " ,bed AS BedPrv" & _
                                                                " ,Bes" & _
                                                                " ,define_coding.Idgroup" & _
                                                                " ,IdManualSanad" & _
                                                                " ,StatusOnBalanceSheet" & _
                                                                " ,ListsanadDouble.d_date" & _
                                                            " FROM ListsanadDouble" & _
                                                            " INNER JOIN ItemSanadDouble" & _
                                                                " ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad and SanadState>0 " & JoinSTr & " WHERE  StatusOnBalanceSheet <> 0" & StrPrv & " ) AS d" & _
                                                     ") AS dd" & _
                                                " GROUP BY Idgroup" & _
                                            " )" & _
                                            " AS ddd" & _
                                    " WHERE (" & _
                                        " ddd.BedMon > 0" & _
                                            " OR ddd.BesMon > 0" & _
                                            " OR BedPrim > 0" & _
                                            " OR BesPrim > 0" & _
                                    " ) and ddd.nam is not null " & _
                            " order by cast(refrence as bigint)"
                End If

            ElseIf CmbSarFasl.Text = CmbSarFasl.Items(1) Then
                ' Items(1) level: groups by Idgroup and idKol. The name, and in the six- and
                ' eight-column forms the refrence, come from the row with Idmoein = 0. Only the
                ' four-column form wraps the name in ISNULL; the other two use the bare lookup. So
                ' a group without a name row shows with an empty name in the four-column report
                ' but is dropped from the six- and eight-column ones.
                If RBtTaraz4.Checked Then
                    ' Level Items(1), grouped by Idgroup and idKol and named from the row with
                    ' Idmoein = 0. ISNULL turns a missing name into '', so nam is never null here
                    ' and the nam is not null test drops nothing. A group without a name row still
                    ' appears, with an empty name. Sorting casts both codes to int.
                    SqlStr = "select * from(SELECT * " & _
                                           ",MandehBed = CASE " & _
                                                    "WHEN (BedMon - BesMon) <= 0 " & _
                                                        "THEN 0 " & _
                                                    "ELSE (BedMon - BesMon) " & _
                                                    "END " & _
                                           ",MandehBes = CASE" & _
                                                    " WHEN (BesMon - BedMon) <= 0" & _
                                                        " THEN 0" & _
                                                    " ELSE (BesMon - BedMon)" & _
                                                    " END" & _
                                           ",ISNULL(( ( SELECT nam" & _
                                                    " FROM Define_Coding" & _
                                                    " WHERE Idgroup = d.Idgroup" & _
                                                        " AND idKol = d.IdKol" & _
                                                        " AND Idmoein = 0 ) ) , ''" & _
                                                    " ) AS nam" & _
                                                " FROM ( SELECT define_coding.Idgroup" & _
                                                        " ,define_coding.idKol" & _
                                                        " ,SUM(bed) AS BedMon" & _
                                                        " ,SUM(bes) AS BesMon" & _
                                                    " FROM ListsanadDouble" & _
                                                    " INNER JOIN ItemSanadDouble" & _
                                                        " ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad and SanadState>0  " & JoinSTr & SqlStrMain &
                                                    "  GROUP BY Idgroup" & _
                                                        " ,idkol" & _
                                                    " ) AS d" & _
                                                 ") as dd" & _
                                           " WHERE ( dd.BedMon > 0" & _
                                                        " OR dd.BesMon > 0" & _
                                                        " )  and dd.nam is not null 	" & _
                                          "order by cast(idgroup as int),cast(idkol as int)"
                ElseIf RBtTaraz6.Checked Then
                    ' Six-column form at the Items(1) level, grouped by Idgroup and idkol. The
                    ' StatusOnBalanceSheet <> 0 test is applied on d, so it covers both branches.
                    ' Both branches list Idgroup, idKol and Idmoein in the same positions, as
                    ' UNION ALL requires.
                    SqlStr = " DECLARE @Prv INT" & _
                             " SET @Prv = " & Prv & _
                             " SELECT *" & _
                                    " ,MandehBed = CASE" & _
                                        " WHEN ((BedMon + BedPrv) - (BesMon + BesPrv)) <= 0" & _
                                            " THEN 0" & _
                                        " ELSE ((BedMon + BedPrv) - (BesMon + BesPrv))" & _
                                        " END" & _
                                    " ,MandehBes = CASE" & _
                                        " WHEN ((BesMon + Besprv) - (BedMon + BedPrv)) <= 0" & _
                                            " THEN 0" & _
                                        " ELSE ((BesMon + Besprv) - (BedMon + BedPrv))" & _
                                        " END" & _
                                    " FROM (" & _
                                        " SELECT ( ( SELECT nam" & _
                                                " FROM define_coding" & _
                                                " WHERE idgroup = dd.idgroup" & _
                                                    " AND idkol = dd.idKol" & _
                                                    " AND Idmoein = 0 ) ) AS nam" & _
                                                " ,( SELECT refrence" & _
                                                " FROM define_coding" & _
                                                " WHERE idgroup = dd.idgroup" & _
                                                    " AND idkol = dd.idKol" & _
                                                    " AND Idmoein = 0 ) AS refrence" & _
                                            " ,SUM(BedPrv) AS BedPrv" & _
                                            " ,SUM(BesPrv) AS BesPrv" & _
                                            " ,SUM(BedMon) AS BedMon" & _
                                            " ,SUM(BesMon) AS BesMon" & _
                                            " FROM (" & _
                                            " SELECT *" & _
                                                " ,BedMon = CASE WHEN stat = 0 THEN bed ELSE 0 END" & _
                                                " ,BesMon = CASE WHEN stat = 0 THEN bes ELSE 0 END" & _
                                                " ,BedPrv = CASE" & _
                                                    " WHEN @Prv = 1" & _
                                                        " THEN CASE" & _
                                                            " WHEN stat = 1" & _
                                                                " THEN Bed" & _
                                                            " ELSE 0" & _
                                                            " END" & _
                                                    " ELSE 0" & _
                                                    " END" & _
                                                " ,BesPrv = CASE" & _
                                                    " WHEN @Prv = 1" & _
                                                        " THEN CASE" & _
                                                            " WHEN stat = 1" & _
                                                                " THEN Bes" & _
                                                            " ELSE 0" & _
                                                            " END" & _
                                                    " ELSE 0" & _
                                                    " END" & _
                                                " FROM (" & _
                                                    " SELECT stat = 0" & _
                                                        " ,bed" & _
                                                        " ,Bes" & _
                                                        " ,define_coding.Idgroup" & _
                                                        " ,define_coding.idKol,define_coding.Idmoein" & _
                                                        " ,IdManualSanad" & _
                                                        " ,StatusOnBalanceSheet" & _
                                                        " ,ListsanadDouble.d_date" & _
                                                    " FROM ListsanadDouble" & _
                                                    " INNER JOIN ItemSanadDouble" & _
                                                        " ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad and SanadState>0 " & JoinSTr & SqlStrMain & _
                                                    " UNION ALL" & _
                                                    " SELECT stat = 1" & _
                                                        " ,bed AS BedPrv" & _
                                                        " ,Bes" & _
                                                        " ,define_coding.Idgroup" & _
                                                        " ,define_coding.idKol,define_coding.Idmoein" & _
                                                        " ,IdManualSanad" & _
                                                        " ,StatusOnBalanceSheet" & _
                                                        " ,ListsanadDouble.d_date FROM ListsanadDouble" & _
                                                    " INNER JOIN ItemSanadDouble" & _
                                                    " ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad and SanadState>0 " & JoinSTr & StrPrv & " ) AS d WHERE  StatusOnBalanceSheet <> 0 " & GroupStr & " ) AS dd" & _
                                            " GROUP BY Idgroup" & _
                                                " ,idkol" & _
                                            " )" & _
                                            " AS ddd" & _
                                    " WHERE (" & _
                                        " ddd.BedMon > 0" & _
                                            " OR ddd.BesMon > 0" & _
                                            " OR ddd.BedPrv > 0" & _
                                            " OR ddd.BesPrv > 0" & _
                                    " ) and ddd.nam is not null 	" & _
                              "order by cast(refrence  as bigint)"
                ElseIf RBtTaraz8.Checked Then
                    ' Eight-column form at the Items(1) level. It uses the same split of period
                    ' rows into Prim and Mon by StatusOnBalanceSheet as the other eight-column
                    ' queries, with prior rows limited to StatusOnBalanceSheet <> 0 plus StrPrv.
                    SqlStr = " DECLARE @Prv INT" & _
                             " SET @Prv = " & Prv & _
                             " SELECT *" & _
                                    " ,MandehBed = CASE" & _
                                        " WHEN ((BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv)) <= 0" & _
                                            " THEN 0" & _
                                        " ELSE ((BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv))" & _
                                        " END" & _
                                    " ,MandehBes = CASE" & _
                                        " WHEN ((BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv)) <= 0" & _
                                            " THEN 0" & _
                                        " ELSE ((BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv))" & _
                                        " END" & _
                                    " FROM (" & _
                                        " SELECT ( ( SELECT nam" & _
                                                " FROM define_coding" & _
                                                " WHERE idgroup = dd.idgroup" & _
                                                    " AND idkol = dd.idkol" & _
                                                    " AND Idmoein = 0 ) ) AS nam" & _
                                                " ,( SELECT refrence" & _
                                                " FROM define_coding" & _
                                                " WHERE idgroup = dd.idgroup" & _
                                                    " AND idkol = dd.idkol" & _
                                                    " AND Idmoein = 0 ) AS refrence" & _
                                                " ,SUM(BedPrim) AS BedPrim" & _
                                                " ,SUM(BesPrim) AS BesPrim" & _
                                                " ,SUM(BedPrv) AS BedPrv" & _
                                                " ,SUM(BesPrv) AS BesPrv" & _
                                                " ,SUM(BedMon) AS BedMon" & _
                                                " ,SUM(BesMon) AS BesMon" & _
                                            " FROM (" & _
                                            " SELECT *" & _
                                                " ,BedPrim = CASE WHEN stat = 0  AND StatusOnBalanceSheet = 0 THEN bed ELSE 0 END" & _
                                                " ,BesPrim = CASE WHEN stat = 0  AND StatusOnBalanceSheet = 0 THEN bes ELSE 0 END" & _
                                                " ,BedMon = CASE WHEN stat = 0  AND StatusOnBalanceSheet <> 0 THEN bed ELSE 0 END" & _
                                                " ,BesMon = CASE WHEN stat = 0  AND StatusOnBalanceSheet <> 0 THEN bes ELSE 0 END" & _
                                                " ,BedPrv = CASE" & _
                                                " WHEN @Prv = 1" & _
                                                    " THEN CASE" & _
                                                            " WHEN stat = 1" & _
                                                                " THEN Bed" & _
                                                            " ELSE 0" & _
                                                            " END" & _
                                                " ELSE 0" & _
                                                " END" & _
                                                " ,BesPrv = CASE" & _
                                                    " WHEN @Prv = 1" & _
                                                        " THEN CASE" & _
                                                                " WHEN stat = 1" & _
                                                                    " THEN Bes" & _
                                                                " ELSE 0" & _
                                                            " END" & _
                                                    " ELSE 0" & _
                                                " END" & _
                                                " FROM (" & _
                                                    " SELECT stat = 0" & _
                                                        " ,bed" & _
                                                        " ,Bes" & _
                                                        " ,define_coding.Idgroup" & _
                                                        " ,define_coding.idkol,define_coding.Idmoein" & _
                                                        " ,IdManualSanad" & _
                                                        " ,StatusOnBalanceSheet" & _
                                                        " ,ListsanadDouble.d_date" & _
                                                    " FROM ListsanadDouble" & _
                                                    " INNER JOIN ItemSanadDouble" & _
                                                        " ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad and SanadState>0 " & JoinSTr & SqlStrMain & _
                                                    " UNION ALL" & _
                                                    " SELECT stat = 1" & _
                                                        " ,bed AS BedPrv" & _
                                                        " ,Bes" & _
                                                        " ,define_coding.Idgroup" & _
                                                        " ,define_coding.idkol,define_coding.Idmoein" & _
                                                        " ,IdManualSanad" & _
                                                        " ,StatusOnBalanceSheet" & _
                                                        " ,ListsanadDouble.d_date" & _
                                                    " FROM ListsanadDouble" & _
                                                    " INNER JOIN ItemSanadDouble" & _
                                                        " ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad and SanadState>0 " & JoinSTr & " WHERE  StatusOnBalanceSheet <> 0 " & StrPrv & " ) AS d " & GroupStr & " ) AS dd" & _
                                                " GROUP BY Idgroup" & _
                                                    " ,idkol" & _
                                            " )" & _
                                            " AS ddd" & _
                                    " WHERE (" & _
                                    " ddd.BedMon > 0" & _
                                        " OR ddd.BesMon > 0" & _
                                        " OR BedPrim > 0" & _
                                        " OR BesPrim > 0" & _
                                    " ) and ddd.nam is not null " & _
                            "order by cast(refrence as bigint)"
                End If
            ElseIf CmbSarFasl.Text = CmbSarFasl.Items(2) Then
                ' Items(2) level: groups by Idgroup, idKol and Idmoein, taking name and refrence
                ' from the row with IdTafsil = 0. The four-column form sorts by the three codes
                ' cast to int; the six- and eight-column forms sort on refrence as returned. If
                ' refrence is a text column, that order goes character by character, so 100 sorts
                ' before 99. The eight-column GROUP BY lists the codes in a different order, which
                ' gives the same groups.
                If RBtTaraz4.Checked Then
                    ' Level Items(2), grouped by Idgroup, idKol and Idmoein and named from the row
                    ' with IdTafsil = 0. There is no ISNULL here, so a group with no such row is
                    ' dropped by the nam is not null test. Sorting casts the three codes to int.
                    SqlStr = "select * from(SELECT * " & _
                                           ",MandehBed = CASE " & _
                                                    "WHEN (BedMon - BesMon) <= 0 " & _
                                                        "THEN 0 " & _
                                                    "ELSE (BedMon - BesMon) " & _
                                                    "END " & _
                                           ",MandehBes = CASE" & _
                                                    " WHEN (BesMon - BedMon) <= 0" & _
                                                        " THEN 0" & _
                                                    " ELSE (BesMon - BedMon)" & _
                                                    " END" & _
                                           ",(( SELECT nam" & _
                                                    " FROM Define_Coding" & _
                                                    " WHERE Idgroup = d.Idgroup" & _
                                                        " AND idKol = d.IdKol" & _
                                                        " AND Idmoein = d.Idmoein" & _
                                                        " AND IdTafsil = 0 ) ) " & _
                                                    " AS nam" & _
                                                " FROM ( SELECT define_coding.Idgroup" & _
                                                        " ,define_coding.idKol" & _
                                                        " ,define_coding.Idmoein" & _
                                                        " ,SUM(bed) AS BedMon" & _
                                                        " ,SUM(bes) AS BesMon" & _
                                                    " FROM ListsanadDouble" & _
                                                    " INNER JOIN ItemSanadDouble" & _
                                                        " ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad and SanadState>0 " & JoinSTr & SqlStrMain &
                                                    "  GROUP BY Idgroup" & _
                                                        " ,idKol" & _
                                                        " ,define_coding.Idmoein" & _
                                                    " ) AS d" & _
                                                 ") as dd" & _
                                           " WHERE ( dd.BedMon > 0" & _
                                                        " OR dd.BesMon > 0" & _
                                                        " )  and dd.nam is not null " & _
                                          "order by cast(Idgroup as int),cast(idKol as int),cast(Idmoein  as int)"
                ElseIf RBtTaraz6.Checked Then
                    ' Six-column form at the Items(2) level, grouped by Idgroup, idkol and
                    ' Idmoein. StatusOnBalanceSheet <> 0 is tested on d, so it covers both
                    ' branches. Rows are sorted by refrence as returned, without a cast.
                    SqlStr = " DECLARE @Prv INT" & _
                             " SET @Prv = " & Prv & _
                             " SELECT *" & _
                                    " ,MandehBed = CASE" & _
                                        " WHEN ((BedMon + BedPrv) - (BesMon + BesPrv)) <= 0" & _
                                            " THEN 0" & _
                                        " ELSE ((BedMon + BedPrv) - (BesMon + BesPrv))" & _
                                        " END" & _
                                    " ,MandehBes = CASE" & _
                                        " WHEN ((BesMon + Besprv) - (BedMon + BedPrv)) <= 0" & _
                                            " THEN 0" & _
                                        " ELSE ((BesMon + Besprv) - (BedMon + BedPrv))" & _
                                        " END" & _
                                    " FROM ( SELECT ( ( SELECT nam" & _
                                            " FROM define_coding" & _
                                            " WHERE idgroup = dd.idgroup" & _
                                                " AND idkol = dd.idKol" & _
                                                " AND Idmoein = dd.Idmoein" & _
                                                " AND IdTafsil = 0 ) ) AS nam" & _
                                            " ,( SELECT refrence" & _
                                            " FROM define_coding" & _
                                            " WHERE idgroup = dd.idgroup" & _
                                                " AND idkol = dd.idKol" & _
                                                " AND Idmoein = dd.Idmoein" & _
                                                " AND IdTafsil = 0 ) AS refrence" & _
                                            " ,SUM(BedPrv) AS BedPrv" & _
                                            " ,SUM(BesPrv) AS BesPrv" & _
                                            " ,SUM(BedMon) AS BedMon" & _
                                            " ,SUM(BesMon) AS BesMon" & _
                                    " FROM (" & _
                                        " SELECT *" & _
                                            " ,BedMon = CASE WHEN stat = 0 THEN bed ELSE 0 END" & _
                                            " ,BesMon = CASE WHEN stat = 0 THEN bes ELSE 0 END" & _
                                            " ,BedPrv = CASE" & _
                                                " WHEN @Prv = 1" & _
                                                    " THEN CASE" & _
                                                            " WHEN stat = 1" & _
                                                                " THEN Bed" & _
                                                            " ELSE 0" & _
                                                            " END" & _
                                                " ELSE 0" & _
                                                " END" & _
                                            " ,BesPrv = CASE" & _
                                                " WHEN @Prv = 1" & _
                                                    " THEN CASE" & _
                                                            " WHEN stat = 1" & _
                                                                " THEN Bes" & _
                                                            " ELSE 0" & _
                                                            " END" & _
                                                " ELSE 0" & _
                                                " END" & _
                                        " FROM (" & _
                                            " SELECT stat = 0" & _
                                                " ,bed" & _
                                                " ,Bes" & _
                                                " ,define_coding.Idgroup" & _
                                                " ,define_coding.idKol" & _
                                                " ,define_coding.Idmoein" & _
                                                " ,IdManualSanad" & _
                                                " ,StatusOnBalanceSheet" & _
                                                " ,ListsanadDouble.d_date" & _
                                            " FROM ListsanadDouble" & _
                                            " INNER JOIN ItemSanadDouble" & _
                                                " ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad and SanadState>0 " & JoinSTr & SqlStrMain & _
                                            " UNION ALL" & _
                                            " SELECT stat = 1" & _
                                                " ,bed AS BedPrv" & _
                                                " ,Bes" & _
                                                " ,define_coding.Idgroup" & _
                                                " ,define_coding.idKol" & _
                                                " ,define_coding.Idmoein" & _
                                                " ,IdManualSanad" & _
                                                " ,StatusOnBalanceSheet" & _
                                                " ,ListsanadDouble.d_date" & _
                                            " FROM ListsanadDouble" & _
                                            " INNER JOIN ItemSanadDouble" & _
                                                " ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad and SanadState>0 " & JoinSTr & StrPrv & " ) AS d" & _
                                        " WHERE  StatusOnBalanceSheet <> 0" & _
                                            " " & GroupStr & " )" & _
                                    " AS dd" & _
                                    " GROUP BY Idgroup" & _
                                        " ,idkol" & _
                                        " ,Idmoein" & _
                                    " )" & _
                                " AS ddd" & _
                                " WHERE (" & _
                                    " ddd.BedMon > 0" & _
                                    " OR ddd.BesMon > 0" & _
                                    " OR ddd.BedPrv > 0" & _
                                    " OR ddd.BesPrv > 0" & _
                                " ) and ddd.nam is not null" & _
                                " order by refrence "
                ElseIf RBtTaraz8.Checked Then
                    ' Eight-column form at the Items(2) level, named from the IdTafsil = 0 row and
                    ' sorted by refrence as returned. Prior rows carry StatusOnBalanceSheet <> 0
                    ' plus StrPrv.
                    SqlStr = " DECLARE @Prv INT" & _
                             " SET @Prv = " & Prv & _
                             " SELECT *" & _
                                    " ,MandehBed = CASE" & _
                                        " WHEN ((BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv)) <= 0" & _
                                            " THEN 0" & _
                                        " ELSE ((BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv))" & _
                                        " END" & _
                                    " ,MandehBes = CASE" & _
                                        " WHEN ((BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv)) <= 0" & _
                                            " THEN 0" & _
                                        " ELSE ((BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv))" & _
                                        " END" & _
                                    " FROM (" & _
                                        " SELECT ( ( SELECT nam" & _
                                            " FROM define_coding" & _
                                            " WHERE idgroup = dd.idgroup" & _
                                                " AND idkol = dd.idkol" & _
                                                " AND Idmoein = dd.Idmoein" & _
                                                " AND idtafsil = 0 ) ) AS nam" & _
                                            " ,( SELECT refrence" & _
                                            " FROM define_coding" & _
                                            " WHERE idgroup = dd.idgroup" & _
                                                " AND idkol = dd.idKol" & _
                                                " AND Idmoein = dd.Idmoein" & _
                                                " AND IdTafsil = 0 ) AS refrence" & _
                                        " ,SUM(BedPrim) AS BedPrim" & _
                                        " ,SUM(BesPrim) AS BesPrim" & _
                                        " ,SUM(BedPrv) AS BedPrv" & _
                                        " ,SUM(BesPrv) AS BesPrv" & _
                                        " ,SUM(BedMon) AS BedMon" & _
                                        " ,SUM(BesMon) AS BesMon" & _
                                    " FROM (" & _
                                    " SELECT *" & _
                                        " ,BedPrim = CASE WHEN stat = 0  AND StatusOnBalanceSheet = 0 THEN bed ELSE 0 END" & _
                                        " ,BesPrim = CASE WHEN stat = 0  AND StatusOnBalanceSheet = 0 THEN bes ELSE 0 END" & _
                                        " ,BedMon = CASE WHEN stat = 0  AND StatusOnBalanceSheet <> 0 THEN bed ELSE 0 END" & _
                                        " ,BesMon = CASE WHEN stat = 0  AND StatusOnBalanceSheet <> 0 THEN bes ELSE 0 END" & _
                                        " ,BedPrv = CASE" & _
                                        " WHEN @Prv = 1" & _
                                            " THEN CASE" & _
                                                    " WHEN stat = 1" & _
                                                        " THEN Bed" & _
                                                    " ELSE 0" & _
                                                    " END" & _
                                        " ELSE 0" & _
                                        " END" & _
                                        " ,BesPrv = CASE" & _
                                            " WHEN @Prv = 1" & _
                                                " THEN CASE" & _
                                                        " WHEN stat = 1" & _
                                                            " THEN Bes" & _
                                                        " ELSE 0" & _
                                                        " END" & _
                                                " ELSE 0" & _
                                            " END" & _
                                        " FROM (" & _
                                            " SELECT stat = 0" & _
                                                " ,bed" & _
                                                " ,Bes" & _
                                                " ,define_coding.Idgroup" & _
                                                " ,define_coding.idkol" & _
                                                " ,define_coding.Idmoein" & _
                                                " ,IdManualSanad" & _
                                                " ,StatusOnBalanceSheet" & _
                                                " ,ListsanadDouble.d_date" & _
                                            " FROM ListsanadDouble" & _
                                            " INNER JOIN ItemSanadDouble" & _
                                                " ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad and SanadState>0 " & JoinSTr & SqlStrMain & _
                                            " UNION ALL" & _
                                            " SELECT stat = 1" & _
                                                " ,bed AS BedPrv" & _
                                                " ,Bes" & _
                                                " ,define_coding.Idgroup" & _
                                                " ,define_coding.idkol" & _
                                                " ,define_coding.Idmoein" & _
                                                " ,IdManualSanad" & _
                                                " ,StatusOnBalanceSheet" & _
                                                " ,ListsanadDouble.d_date" & _
                                            " FROM ListsanadDouble" & _
                                            " INNER JOIN ItemSanadDouble" & _
                                                " ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad and SanadState>0 " & JoinSTr & "WHERE  StatusOnBalanceSheet <> 0" & StrPrv & " ) AS d " & GroupStr & " ) AS dd" & _
                                        " GROUP BY idkol" & _
                                            " ,Idgroup" & _
                                            " ,Idmoein" & _
                                        " )" & _
                                        " AS ddd" & _
                                " WHERE (" & _
                                " ddd.BedMon > 0" & _
                                    " OR ddd.BesMon > 0" & _
                                    " OR BedPrim > 0" & _
                                    " OR BesPrim > 0" & _
                                    " ) and ddd.nam is not null " & _
                              "order by refrence "
                End If
            ElseIf CmbSarFasl.Text = CmbSarFasl.Items(3) Then
                ' Items(3) level: the only level where floating coding replaces the code grouping
                ' in all three forms, which then group by FloatTafsilRef and FloatTafsilName
                ' alone. Postings sharing those two values are summed into one row even when their
                ' define_coding rows have different Idgroup, idKol or Idmoein. Without floating
                ' coding, all four codes form the group, and name and refrence come from the row
                ' matching all four.
                If RBtTaraz4.Checked Then
                    ' Level Items(3), the most detailed one. With
                    ' PublicFunction.hasNewFloatingCoding off, groups are the four codes and the
                    ' name is the define_coding row matching all four. With it on, groups are
                    ' ItemSanadDouble.FloatTafsilRef and FloatTafsilName. IdTafsil is then
                    ' FloatTafsilRef, or the largest FloatMoeinRef in the group when
                    ' FloatTafsilRef is null. The name is FloatTafsilName, or the largest
                    ' FloatMoeinName when the name is ''. A null FloatTafsilName is not '', so it
                    ' stays null and the row is dropped. GROUP BY puts every null FloatTafsilRef
                    ' with the same name into one group. In this mode no ORDER BY is added, so SQL
                    ' Server returns the rows in no set order. IIf evaluates both arguments and
                    ' returns Object; both are plain strings here, and & turns the result back
                    ' into text.
                    SqlStr = "select * from(SELECT * " & _
                                           ",MandehBed = CASE " & _
                                                    "WHEN (BedMon - BesMon) <= 0 " & _
                                                        "THEN 0 " & _
                                                    "ELSE (BedMon - BesMon) " & _
                                                    "END " & _
                                           ",MandehBes = CASE" & _
                                                    " WHEN (BesMon - BedMon) <= 0" & _
                                                        " THEN 0" & _
                                                    " ELSE (BesMon - BedMon)" & _
                                                    " END" & _
                                           ",(" & IIf(PublicFunction.hasNewFloatingCoding, "FloatTafsilName", " ( SELECT nam" & _
                                                    " FROM Define_Coding" & _
                                                    " WHERE Idgroup = d.Idgroup" & _
                                                        " AND idKol = d.IdKol" & _
                                                        " AND Idmoein = d.Idmoein" & _
                                                        " AND IdTafsil = d.IdTafsil ) ") & _
                                                    " ) AS nam" & _
                                             " FROM ( SELECT   " & IIf(PublicFunction.hasNewFloatingCoding, "cast((case when FloatTafsilRef is null then max(FloatMoeinRef) else FloatTafsilRef end) as nvarchar(max)) as IdTafsil", "define_coding.Idgroup" & _
                                                        " ,define_coding.idKol" & _
                                                        " ,define_coding.Idmoein" & _
                                                        ",define_coding.IdTafsil") & _
                                                        " ,SUM(bed) AS BedMon" & _
                                                        " ,SUM(bes) AS BesMon" &
                                                        IIf(PublicFunction.hasNewFloatingCoding, ",(case when FloatTafsilName = '' then max(FloatMoeinName) else FloatTafsilName end ) as FloatTafsilName", "") & _
                                                    " FROM ListsanadDouble" & _
                                                    " INNER JOIN ItemSanadDouble" & _
                                                        " ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad and SanadState>0 " & JoinSTr & SqlStrMain & _
                                                    "  GROUP BY  " & IIf(PublicFunction.hasNewFloatingCoding, "ItemSanadDouble.FloatTafsilRef ,FloatTafsilName", "Idgroup" & _
                                                        " ,IdKol" & _
                                                        " ,define_coding.idmoein" & _
                                                        ",define_coding.IdTafsil") & _
                                                    " ) AS d" & _
                                                 ") as dd" & _
                                           " WHERE ( dd.BedMon > 0" & _
                                                        " OR dd.BesMon > 0" & _
                                                        " )  and dd.nam is not null " & _
                                          IIf(PublicFunction.hasNewFloatingCoding, "", "order by cast(idgroup as int),cast(idKol as int),cast(Idmoein as int),cast(IdTafsil as int) ")
                ElseIf RBtTaraz6.Checked Then
                    ' Six-column form at the Items(3) level. Under floating coding, both UNION ALL
                    ' branches add FloatTafsilName, FloatTafsilRef, FloatMoeinRef and
                    ' FloatMoeinName in the same order, because UNION ALL matches columns by
                    ' position and both branches must have the same count. The group key is then
                    ' FloatTafsilRef and FloatTafsilName. The name falls back to the largest
                    ' FloatMoeinName when FloatTafsilName is '', and refrence falls back to the
                    ' largest FloatMoeinRef when FloatTafsilRef is null. Without floating coding,
                    ' both come from the define_coding row matching all four codes.
                    ' StatusOnBalanceSheet <> 0 is tested on d, so it applies to both branches.
                    ' Rows are sorted by refrence as returned, without a cast.
                    SqlStr = " DECLARE @Prv INT" & _
                             " SET @Prv = " & Prv & _
                             " SELECT *" & _
                                    " ,MandehBed = CASE" & _
                                        " WHEN ((BedMon + BedPrv) - (BesMon + BesPrv)) <= 0" & _
                                            " THEN 0" & _
                                        " ELSE ((BedMon + BedPrv) - (BesMon + BesPrv))" & _
                                        " END" & _
                                    " ,MandehBes = CASE" & _
                                        " WHEN ((BesMon + Besprv) - (BedMon + BedPrv)) <= 0" & _
                                            " THEN 0" & _
                                        " ELSE ((BesMon + Besprv) - (BedMon + BedPrv))" & _
                                        " END" & _
                                " FROM (" & _
                                    " SELECT ( " & IIf(PublicFunction.hasNewFloatingCoding, " (case when FloatTafsilName='' then max(FloatMoeinName) else FloatTafsilName end ) ", " ( SELECT nam" & _
                                            " FROM define_coding" & _
                                            " WHERE idgroup = dd.idgroup" & _
                                                " AND idkol = dd.idKol" & _
                                                " AND Idmoein = dd.Idmoein" & _
                                                " AND IdTafsil = dd.IdTafsil ) ") & _
                                            " ) AS nam" & _
                                        " ,( " & IIf(PublicFunction.hasNewFloatingCoding, " (case when FloatTafsilRef is null then max(FloatMoeinRef) else FloatTafsilRef end) ", " SELECT refrence" & _
                                            " FROM define_coding" & _
                                            " WHERE idgroup = dd.idgroup" & _
                                                " AND idkol = dd.idKol" & _
                                                " AND Idmoein = dd.Idmoein" & _
                                                " AND IdTafsil = dd.IdTafsil ") & _
                                            " ) AS refrence" & _
                                        " ,SUM(BedPrv) AS BedPrv" & _
                                        " ,SUM(BesPrv) AS BesPrv" & _
                                        " ,SUM(BedMon) AS BedMon" & _
                                        " ,SUM(BesMon) AS BesMon" & _
                                  " FROM (" & _
                                        " SELECT *" & _
                                            " ,BedMon = CASE WHEN stat = 0 THEN bed ELSE 0 END" & _
                                            " ,BesMon = CASE WHEN stat = 0 THEN bes ELSE 0 END" & _
                                            " ,BedPrv = CASE" & _
                                                " WHEN @Prv = 1" & _
                                                    " THEN CASE" & _
                                                            " WHEN stat = 1" & _
                                                                " THEN Bed" & _
                                                            " ELSE 0" & _
                                                            " END" & _
                                                " ELSE 0" & _
                                                " END" & _
                                            " ,BesPrv = CASE" & _
                                                " WHEN @Prv = 1" & _
                                                    " THEN CASE" & _
                                                            " WHEN stat = 1" & _
                                                                " THEN Bes" & _
                                                            " ELSE 0" & _
                                                            " END" & _
                                                " ELSE 0" & _
                                                " END" & _
                                    " FROM (" & _
                                        " SELECT stat = 0" & _
                                            " ,bed" & _
                                            " ,Bes" & _
                                            " ,define_coding.Idgroup" & _
                                            " ,define_coding.idKol" & _
                                            " ,define_coding.Idmoein " & IIf(PublicFunction.hasNewFloatingCoding, " ,cast(FloatTafsilRef as nvarchar(max)) as IdTafsil ", " ,define_coding.IdTafsil ") & _
                                            " ,IdManualSanad" & _
                                            " ,StatusOnBalanceSheet" & _
                                            " ,ListsanadDouble.d_date" &
                                            IIf(PublicFunction.hasNewFloatingCoding, " ,FloatTafsilName ,FloatTafsilRef,FloatMoeinRef,FloatMoeinName  ", " ") & _
                                        " FROM ListsanadDouble" & _
                                        " INNER JOIN ItemSanadDouble" & _
                                            " ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad and SanadState>0 " & JoinSTr & SqlStrMain & _
                                        " UNION ALL" & _
                                        " SELECT stat = 1" & _
                                            " , bed As BedPrv , Bes, define_coding.Idgroup, define_coding.idKol, define_coding.Idmoein " & IIf(PublicFunction.hasNewFloatingCoding, " , cast(FloatTafsilRef as nvarchar(max)) as IdTafsil ", " , define_coding.IdTafsil ") & _
                                            " , IdManualSanad, StatusOnBalanceSheet, ListsanadDouble.d_date " &
                                        IIf(PublicFunction.hasNewFloatingCoding, " ,FloatTafsilName ,FloatTafsilRef,FloatMoeinRef,FloatMoeinName  ", "  ") & _
                                        " FROM ListsanadDouble" & _
                                        " INNER JOIN ItemSanadDouble" & _
                                            " ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad and SanadState>0 " & JoinSTr & StrPrv & ")" & _
                                    " AS d" & _
                                    " WHERE StatusOnBalanceSheet <> 0" & _
                                        " " & GroupStr & " )" & _
                                " AS dd" & _
                                " GROUP BY " & IIf(PublicFunction.hasNewFloatingCoding, " FloatTafsilRef ,FloatTafsilName ", " Idgroup" & _
                                    " ,idkol" & _
                                    " ,Idmoein" & _
                                    ",IdTafsil ") & _
                                " )" & _
                                " AS ddd" & _
                                " WHERE (" & _
                                    " ddd.BedMon > 0" & _
                                    " OR ddd.BesMon > 0" & _
                                    " OR ddd.BedPrv > 0" & _
                                    " OR ddd.BesPrv > 0" & _
                                    " ) AND ddd.nam IS NOT NULL " & _
                             " ORDER BY refrence"
                ElseIf RBtTaraz8.Checked Then
                    ' Eight-column form at the Items(3) level, with the same floating and
                    ' non-floating choice of name and refrence as the six-column form. Here the
                    ' extra floating columns are listed as FloatTafsilName, FloatTafsilRef,
                    ' FloatMoeinName, FloatMoeinRef in both branches. Any change to one branch's
                    ' list must be made to the other in the same order. Prim and Mon are split by
                    ' StatusOnBalanceSheet on the period rows; the prior rows carry
                    ' StatusOnBalanceSheet <> 0 plus StrPrv.
                    SqlStr = " DECLARE @Prv INT" & _
                             " SET @Prv = " & Prv & _
                             " SELECT *" & _
                                    " ,MandehBed = CASE" & _
                                        " WHEN ((BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv)) <= 0" & _
                                            " THEN 0" & _
                                        " ELSE ((BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv))" & _
                                        " END" & _
                                " ,MandehBes = CASE" & _
                                        " WHEN ((BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv)) <= 0" & _
                                            " THEN 0" & _
                                        " ELSE ((BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv))" & _
                                        " END" & _
                                    " FROM (" & _
                                        " SELECT ( " & IIf(PublicFunction.hasNewFloatingCoding, "(case when FloatTafsilName='' then max(FloatMoeinName) else FloatTafsilName end )", " ( SELECT nam" & _
                                        " FROM define_coding" & _
                                        " WHERE idgroup = dd.idgroup" & _
                                        " AND idkol = dd.idkol" & _
                                        " AND Idmoein = dd.Idmoein" & _
                                        " AND idtafsil = dd.IdTafsil ) ") & _
                                        " ) AS nam" & _
                                    " ,(  " & IIf(PublicFunction.hasNewFloatingCoding, " (case when FloatTafsilRef is null then max(FloatMoeinRef) else FloatTafsilRef end) ", " SELECT refrence" & _
                                    " FROM define_coding" & _
                                    " WHERE idgroup = dd.idgroup" & _
                                    " AND idkol = dd.idKol" & _
                                    " AND Idmoein = dd.Idmoein" & _
                                    " AND IdTafsil = dd.IdTafsil ") & _
                                    " ) AS refrence" & _
                                      " ,SUM(BedPrim) AS BedPrim" & _
                                      " ,SUM(BesPrim) AS BesPrim" & _
                                      " ,SUM(BedPrv) AS BedPrv" & _
                                      " ,SUM(BesPrv) AS BesPrv" & _
                                      " ,SUM(BedMon) AS BedMon" & _
                                      " ,SUM(BesMon) AS BesMon" & _
                                    " FROM (" & _
                                        " SELECT *" & _
                                            " ,BedPrim = CASE WHEN stat = 0  AND StatusOnBalanceSheet = 0 THEN bed ELSE 0 END" & _
                                            " ,BesPrim = CASE WHEN stat = 0  AND StatusOnBalanceSheet = 0 THEN bes ELSE 0 END" & _
                                            " ,BedMon = CASE WHEN stat = 0  AND StatusOnBalanceSheet <> 0 THEN bed ELSE 0 END" & _
                                            " ,BesMon = CASE WHEN stat = 0  AND StatusOnBalanceSheet <> 0 THEN bes ELSE 0 END" & _
                                            " ,BedPrv = CASE" & _
                                            " WHEN @Prv = 1" & _
                                                " THEN CASE" & _
                                                        " WHEN stat = 1" & _
                                                            " THEN Bed" & _
                                                        " ELSE 0" & _
                                                        " END" & _
                                            " ELSE 0" & _
                                            " END" & _
                                            " ,BesPrv = CASE" & _
                                                " WHEN @Prv = 1" & _
                                                    " THEN CASE" & _
                                                            " WHEN stat = 1" & _
                                                                " THEN Bes" & _
                                                            " ELSE 0" & _
                                                        " END" & _
                                                " ELSE 0" & _
                                            " END" & _
                                        " FROM (" & _
                                            " SELECT stat = 0" & _
                                                " ,bed" & _
                                                " ,Bes" & _
                                                " ,define_coding.Idgroup" & _
                                                " ,define_coding.idkol" & _
                                                " ,define_coding.Idmoein " & IIf(PublicFunction.hasNewFloatingCoding, ",cast(FloatTafsilRef as nvarchar(max)) as IdTafsil", ",define_coding.IdTafsil") & _
                                                " ,IdManualSanad" & _
                                                " ,StatusOnBalanceSheet" & _
                                                " ,ListsanadDouble.d_date" &
                                                IIf(PublicFunction.hasNewFloatingCoding, " ,FloatTafsilName ,FloatTafsilRef,FloatMoeinName ,FloatMoeinRef  ", " ") & _
                                            " FROM ListsanadDouble" & _
                                            " INNER JOIN ItemSanadDouble" & _
                                                " ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad   and SanadState>0 " & JoinSTr & SqlStrMain & _
                                            " UNION ALL" & _
                                            " SELECT stat = 1" & _
                                                " ,bed AS BedPrv" & _
                                                " ,Bes" & _
                                                " ,define_coding.Idgroup" & _
                                                " ,define_coding.idkol" & _
                                                " ,define_coding.Idmoein" & IIf(PublicFunction.hasNewFloatingCoding, ",cast(FloatTafsilRef as nvarchar(max)) as IdTafsil", ",define_coding.IdTafsil") & _
                                                " ,IdManualSanad" & _
                                                " ,StatusOnBalanceSheet" & _
                                                " ,ListsanadDouble.d_date" &
                                                IIf(PublicFunction.hasNewFloatingCoding, " ,FloatTafsilName ,FloatTafsilRef,FloatMoeinName ,FloatMoeinRef  ", " ") & _
                                            " FROM ListsanadDouble" & _
                                            " INNER JOIN ItemSanadDouble" & _
                                                " ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad and SanadState>0 " & JoinSTr & " WHERE  StatusOnBalanceSheet <> 0" & StrPrv & " ) AS d " & GroupStr & " ) AS dd" & _
                                    " GROUP BY " & IIf(PublicFunction.hasNewFloatingCoding, "FloatTafsilRef ,FloatTafsilName", " idkol" & _
                                        " ,Idgroup" & _
                                        " ,Idmoein,IdTafsil") & _
                                    " )" & _
                                 " AS ddd" & _
                                    " WHERE (" & _
                                        " ddd.BedMon > 0" & _
                                        " OR ddd.BesMon > 0" & _
                                        " OR BedPrim > 0" & _
                                        " OR BesPrim > 0" & _
                                        " ) and ddd.nam is not null " & _
                            " order by refrence "
                End If
            ElseIf CmbSarFasl.Text = CmbSarFasl.Items(4) Then
                ' Items(4) level: same groups as Items(2), but with the two-part name. The
                ' refrence source differs by form. The six-column query reads it from the
                ' Idmoein-level row, the eight-column one from the idKol-level row. So in the
                ' eight-column report every group under one idKol shares a refrence, and the ORDER
                ' BY leaves their order among themselves unset.
                If RBtTaraz4.Checked Then
                    ' Level Items(4), grouped by Idgroup, idKol and Idmoein. nam joins two names
                    ' with '/': the idKol-level name (Idmoein = 0) and the Idmoein-level name
                    ' (IdTafsil = 0). With SQL Server's default null concatenation, a missing name
                    ' on either side makes nam null, and the group is dropped by the nam is not
                    ' null test. Sorting casts the three codes to int.
                    SqlStr = "select * from(SELECT * " & _
                                           ",MandehBed = CASE " & _
                                                    "WHEN (BedMon - BesMon) <= 0 " & _
                                                        "THEN 0 " & _
                                                    "ELSE (BedMon - BesMon) " & _
                                                    "END " & _
                                           ",MandehBes = CASE" & _
                                                    " WHEN (BesMon - BedMon) <= 0" & _
                                                        " THEN 0" & _
                                                    " ELSE (BesMon - BedMon)" & _
                                                    " END" & _
                                           ",( ( SELECT nam" & _
                                                    " FROM Define_Coding" & _
                                                    " WHERE Idgroup = d.Idgroup" & _
                                                        " AND idKol = d.IdKol" & _
                                                        " AND Idmoein = 0 )" & _
                                                    " + '/'" & _
                                                    " + ( SELECT nam" & _
                                                    " FROM Define_Coding" & _
                                                    " WHERE Idgroup = d.Idgroup" & _
                                                        " AND idKol = d.IdKol" & _
                                                        " AND Idmoein = d.Idmoein" & _
                                                        " AND IdTafsil = 0 )" & _
                                                    " ) AS nam" & _
                                                " FROM ( SELECT define_coding.Idgroup" & _
                                                        " ,define_coding.idKol" & _
                                                        " ,define_coding.Idmoein" & _
                                                        " ,SUM(bed) AS BedMon" & _
                                                        " ,SUM(bes) AS BesMon" & _
                                                    " FROM ListsanadDouble" & _
                                                    " INNER JOIN ItemSanadDouble" & _
                                                        " ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad and SanadState>0 " & JoinSTr & SqlStrMain & _
                                                    " GROUP BY Idgroup" & _
                                                        " ,idKol" & _
                                                        " ,define_coding.Idmoein" & _
                                                    " ) AS d" & _
                                                 ") as dd" & _
                                           " WHERE ( dd.BedMon > 0" & _
                                                        " OR dd.BesMon > 0" & _
                                                        " )  and dd.nam is not null " & _
                                        "order by cast(idgroup as int), cast(idKol as int), cast(Idmoein as int)"
                ElseIf RBtTaraz6.Checked Then
                    ' Six-column form at the Items(4) level. nam is the idKol-level name, '/',
                    ' then the Idmoein-level name. refrence is taken from the Idmoein-level row
                    ' (IdTafsil = 0). StatusOnBalanceSheet <> 0 is tested on d for both branches.
                    ' Sorting casts refrence to bigint, so it must be numeric.
                    SqlStr = " DECLARE @Prv INT" & _
                             " SET @Prv = " & Prv & _
                             " SELECT *" & _
                                    " ,MandehBed = CASE" & _
                                        " WHEN ((BedMon + BedPrv) - (BesMon + BesPrv)) <= 0" & _
                                            " THEN 0" & _
                                        " ELSE ((BedMon + BedPrv) - (BesMon + BesPrv))" & _
                                        " END" & _
                                    " ,MandehBes = CASE" & _
                                        " WHEN ((BesMon + Besprv) - (BedMon + BedPrv)) <= 0" & _
                                            " THEN 0" & _
                                        " ELSE ((BesMon + Besprv) - (BedMon + BedPrv))" & _
                                        " END" & _
                                    " FROM (" & _
                                        " SELECT ( ( SELECT nam" & _
                                            " FROM define_coding" & _
                                            " WHERE idgroup = dd.idgroup" & _
                                            " AND idkol = dd.idKol" & _
                                            " AND Idmoein = 0 )" & _
                                            " + '/'" & _
                                            " + ( SELECT nam" & _
                                            " FROM define_coding" & _
                                            " WHERE idgroup = dd.idgroup" & _
                                            " AND idkol = dd.idKol" & _
                                            " AND Idmoein = dd.Idmoein" & _
                                            " AND IdTafsil = 0 )" & _
                                        " ) AS nam" & _
                                        " ,( SELECT refrence" & _
                                            " FROM define_coding" & _
                                            " WHERE idgroup = dd.idgroup" & _
                                            " AND idkol = dd.idKol" & _
                                            " AND Idmoein = dd.Idmoein" & _
                                            " AND IdTafsil = 0 ) AS refrence" & _
                                        " ,SUM(BedPrv) AS BedPrv" & _
                                        " ,SUM(BesPrv) AS BesPrv" & _
                                        " ,SUM(BedMon) AS BedMon" & _
                                        " ,SUM(BesMon) AS BesMon" & _
                                    " FROM (" & _
                                        " SELECT *" & _
                                            " ,BedMon = CASE WHEN stat = 0 THEN bed ELSE 0 END" & _
                                            " ,BesMon = CASE WHEN stat = 0 THEN bes ELSE 0 END" & _
                                            " ,BedPrv = CASE" & _
                                                " WHEN @Prv = 1" & _
                                                    " THEN CASE" & _
                                                            " WHEN stat = 1" & _
                                                            " THEN Bed" & _
                                                            " ELSE 0" & _
                                                            " END" & _
                                                " ELSE 0" & _
                                                " END" & _
                                            " ,BesPrv = CASE" & _
                                                " WHEN @Prv = 1" & _
                                                    " THEN CASE" & _
                                                        " WHEN stat = 1" & _
                                                            " THEN Bes" & _
                                                        " ELSE 0" & _
                                                        " END" & _
                                                " ELSE 0" & _
                                                " END" & _
                                        " FROM (" & _
                                            " SELECT stat = 0" & _
                                                " ,bed" & _
                                                " ,Bes" & _
                                                " ,define_coding.Idgroup" & _
                                                " ,define_coding.idKol" & _
                                                " ,define_coding.Idmoein" & _
                                                " ,IdManualSanad" & _
                                                " ,StatusOnBalanceSheet" & _
                                                " ,ListsanadDouble.d_date" & _
                                            " FROM ListsanadDouble" & _
                                            " INNER JOIN ItemSanadDouble" & _
                                                " ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad and SanadState>0 " & JoinSTr & SqlStrMain & _
                                            " UNION ALL" & _
                                            " SELECT stat = 1" & _
                                                " ,bed AS BedPrv" & _
                                                " ,Bes" & _
                                                " ,define_coding.Idgroup" & _
                                                " ,define_coding.idKol" & _
                                                " ,define_coding.Idmoein" & _
                                                " ,IdManualSanad" & _
                                                " ,StatusOnBalanceSheet" & _
                                                " ,ListsanadDouble.d_date" & _
                                            " FROM ListsanadDouble" & _
                                            " INNER JOIN ItemSanadDouble" & _
                                                " ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad and SanadState>0 " & JoinSTr & StrPrv & " ) AS d" & _
                                        " WHERE  StatusOnBalanceSheet <> 0 " & GroupStr & " )" & _
                                    " AS dd" & _
                                    " GROUP BY Idgroup" & _
                                        " ,idkol" & _
                                        " ,Idmoein" & _
                                    " )" & _
                                " AS ddd" & _
                                " WHERE (" & _
                                    " ddd.BedMon > 0" & _
                                    " OR ddd.BesMon > 0" & _
                                    " OR ddd.BedPrv > 0" & _
                                    " OR ddd.BesPrv > 0" & _
                                " ) and ddd.nam is not null Order by cast(refrence as bigint)"
                ElseIf RBtTaraz8.Checked Then
                    ' Eight-column form at the Items(4) level. nam is the same two-part name, and
                    ' refrence is taken from the idKol-level row (Idmoein = 0). Period rows split
                    ' into Prim and Mon by StatusOnBalanceSheet; prior rows carry
                    ' StatusOnBalanceSheet <> 0 plus StrPrv. Sorting casts refrence to bigint.
                    SqlStr = " DECLARE @Prv INT" & _
                             " SET @Prv = " & Prv & _
                             " SELECT *" & _
                                    " ,MandehBed = CASE" & _
                                        " WHEN ((BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv)) <= 0" & _
                                            " THEN 0" & _
                                        " ELSE ((BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv))" & _
                                        " END" & _
                                " ,MandehBes = CASE" & _
                                        " WHEN ((BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv)) <= 0" & _
                                            " THEN 0" & _
                                        " ELSE ((BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv))" & _
                                        " END" & _
                                    " FROM (" & _
                                        " SELECT ( ( SELECT nam" & _
                                            " FROM define_coding" & _
                                            " WHERE idgroup = dd.idgroup" & _
                                                " AND idkol = dd.idkol" & _
                                                " AND Idmoein = 0 )" & _
                                            " + '/'" & _
                                            " + ( SELECT nam" & _
                                            " FROM define_coding" & _
                                            " WHERE idgroup = dd.idgroup" & _
                                                " AND idkol = dd.idkol" & _
                                                " AND Idmoein = dd.Idmoein" & _
                                                " AND idtafsil = 0 )" & _
                                            " ) AS nam" & _
                                        " ,( SELECT refrence" & _
                                            " FROM define_coding" & _
                                            " WHERE idgroup = dd.idgroup" & _
                                                " AND idkol = dd.idKol" & _
                                                " AND Idmoein = 0 ) AS refrence" & _
                                        " ,SUM(BedPrim) AS BedPrim" & _
                                        " ,SUM(BesPrim) AS BesPrim" & _
                                        " ,SUM(BedPrv) AS BedPrv" & _
                                        " ,SUM(BesPrv) AS BesPrv" & _
                                        " ,SUM(BedMon) AS BedMon" & _
                                        " ,SUM(BesMon) AS BesMon" & _
                                    " FROM (" & _
                                        " SELECT *" & _
                                            " ,BedPrim = CASE WHEN stat = 0  AND StatusOnBalanceSheet = 0 THEN bed ELSE 0 END" & _
                                            " ,BesPrim = CASE WHEN stat = 0  AND StatusOnBalanceSheet = 0 THEN bes ELSE 0 END" & _
                                            " ,BedMon = CASE WHEN stat = 0  AND StatusOnBalanceSheet <> 0 THEN bed ELSE 0 END" & _
                                            " ,BesMon = CASE WHEN stat = 0  AND StatusOnBalanceSheet <> 0 THEN bes ELSE 0 END" & _
                                            " ,BedPrv = CASE" & _
                                                " WHEN @Prv = 1" & _
                                                        " THEN CASE" & _
                                                            " WHEN stat = 1" & _
                                                            " THEN Bed" & _
                                                            " ELSE 0" & _
                                                            " END" & _
                                                " ELSE 0" & _
                                                " END" & _
                                            " ,BesPrv = CASE" & _
                                                " WHEN @Prv = 1" & _
                                                    " THEN CASE" & _
                                                            " WHEN stat = 1" & _
                                                            " THEN Bes" & _
                                                        " ELSE 0" & _
                                                        " END" & _
                                                " ELSE 0" & _
                                                " END" & _
                                        " FROM (" & _
                                            " SELECT stat = 0" & _
                                                " ,bed" & _
                                                " ,Bes" & _
                                                " ,define_coding.Idgroup" & _
                                                " ,define_coding.idkol" & _
                                                " ,define_coding.Idmoein" & _
                                                " ,IdManualSanad" & _
                                                " ,StatusOnBalanceSheet" & _
                                                " ,ListsanadDouble.d_date" & _
                                            " FROM ListsanadDouble" & _
                                            " INNER JOIN ItemSanadDouble" & _
                                                " ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad and SanadState>0  " & JoinSTr & SqlStrMain &
                                            " UNION ALL" & _
                                            " SELECT stat = 1" & _
                                                " ,bed AS BedPrv" & _
                                                " ,Bes" & _
                                                " ,define_coding.Idgroup" & _
                                                " ,define_coding.idkol" & _
                                                " ,define_coding.Idmoein" & _
                                                " ,IdManualSanad" & _
                                                " ,StatusOnBalanceSheet" & _
                                                " ,ListsanadDouble.d_date" & _
                                            " FROM ListsanadDouble" & _
                                            " INNER JOIN ItemSanadDouble" & _
                                                " ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad and SanadState>0 " & JoinSTr & " WHERE  StatusOnBalanceSheet <> 0" & StrPrv & " ) AS d " & GroupStr & " ) AS dd" & _
                                    " GROUP BY idkol" & _
                                        " ,Idgroup" & _
                                        " ,Idmoein" & _
                                    " )" & _
                                " AS ddd" & _
                                " WHERE (" & _
                                    " ddd.BedMon > 0" & _
                                    " OR ddd.BesMon > 0" & _
                                    " OR BedPrim > 0" & _
                                    " OR BesPrim > 0" & _
                                " ) and ddd.nam is not null  Order by cast(refrence as bigint) "
                End If
            ElseIf CmbSarFasl.Text = CmbSarFasl.Items(5) Then
                ' Items(5) level: the three codes plus the detail part. Example: moein name M and
                ' detail name T give M/T. Under floating coding, unlike Items(3), Idgroup, idKol
                ' and Idmoein stay in the GROUP BY, so one FloatTafsilRef used under two moein
                ' rows gives two rows. In the six- and eight-column forms refrence is
                ' FloatTafsilRef with no fallback, so a null FloatTafsilRef gives a null refrence,
                ' which SQL Server sorts first in ascending order.
                If RBtTaraz4.Checked Then
                    ' Level Items(5). nam is the Idmoein-level name (IdTafsil = 0), a '/', then
                    ' the detail name. The detail name is FloatTafsilName under floating coding,
                    ' otherwise the define_coding row matching all four codes. Under floating
                    ' coding, FloatTafsilRef is cast to nvarchar(max) and exposed as IdTafsil.
                    ' FloatTafsilName is carried in d and listed in GROUP BY so it can be selected
                    ' without an aggregate. With SQL Server's default null concatenation, a
                    ' missing part on either side of '/' makes nam null and the row is dropped.
                    ' Sorting casts IdTafsil to int, so every non-null IdTafsil must be numeric
                    ' text or the conversion raises an error.
                    SqlStr = "select * from(SELECT * " & _
                                           ",MandehBed = CASE " & _
                                                    "WHEN (BedMon - BesMon) <= 0 " & _
                                                        "THEN 0 " & _
                                                    "ELSE (BedMon - BesMon) " & _
                                                    "END " & _
                                           ",MandehBes = CASE" & _
                                                    " WHEN (BesMon - BedMon) <= 0" & _
                                                        " THEN 0" & _
                                                    " ELSE (BesMon - BedMon)" & _
                                                    " END" & _
                                           ",( ( SELECT nam" & _
                                                    " FROM Define_Coding" & _
                                                    " WHERE Idgroup = d.Idgroup" & _
                                                        " AND idKol = d.IdKol" & _
                                                        " AND Idmoein = d.Idmoein" & _
                                                        " AND IdTafsil = 0 )" & _
                                                    " + '/'" & _
                                                    " + (" & IIf(PublicFunction.hasNewFloatingCoding, "FloatTafsilName", " SELECT nam" & _
                                                    " FROM Define_Coding" & _
                                                    " WHERE Idgroup = d.Idgroup" & _
                                                        " AND idKol = d.IdKol" & _
                                                        " AND Idmoein = d.Idmoein" & _
                                                        " AND IdTafsil = d.IdTafsil ") & _
                                                    " ) )" & _
                                                    " AS nam" & _
                                                " FROM ( SELECT define_coding.Idgroup" & _
                                                        " ,define_coding.idKol" & _
                                                        " ,define_coding.Idmoein" & IIf(PublicFunction.hasNewFloatingCoding, ",cast(FloatTafsilRef as nvarchar(max)) as IdTafsil", ",define_coding.IdTafsil") & _
                                                        " ,SUM(bed) AS BedMon" & _
                                                        " ,SUM(bes) AS BesMon" &
                                                        IIf(PublicFunction.hasNewFloatingCoding, ",FloatTafsilName", "") & _
                                                    " FROM ListsanadDouble" & _
                                                    " INNER JOIN ItemSanadDouble" & _
                                                        " ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad and SanadState>0 " & JoinSTr & SqlStrMain &
                                                    " GROUP BY Idgroup" & _
                                                        " ,IdKol" & _
                                                        " ,define_coding.idmoein " & IIf(PublicFunction.hasNewFloatingCoding, ",ItemSanadDouble.FloatTafsilRef ,FloatTafsilName", ",define_coding.IdTafsil") & _
                                                    " ) AS d" & _
                                                 ") as dd" & _
                                           " WHERE ( dd.BedMon > 0" & _
                                                        " OR dd.BesMon > 0" & _
                                                        " )  and dd.nam is not null " & _
                                          "Order by cast(idgroup as int),cast(idKol as int),cast(idmoein as int),cast(IdTafsil as int)"
                ElseIf RBtTaraz6.Checked Then
                    ' Six-column form at the Items(5) level. refrence is FloatTafsilRef under
                    ' floating coding, otherwise the refrence of the row matching all four codes.
                    ' Sorting casts it to bigint, so every refrence must be numeric. Under
                    ' floating coding, the two floating columns are added to both branches in the
                    ' same order, and FloatTafsilRef and FloatTafsilName join the GROUP BY so they
                    ' can be selected as they are.
                    SqlStr = " DECLARE @Prv INT" & _
                             " SET @Prv = " & Prv & _
                             " SELECT *" & _
                                    " ,MandehBed = CASE" & _
                                        " WHEN ((BedMon + BedPrv) - (BesMon + BesPrv)) <= 0" & _
                                            " THEN 0" & _
                                        " ELSE ((BedMon + BedPrv) - (BesMon + BesPrv))" & _
                                        " END" & _
                                    " ,MandehBes = CASE" & _
                                        " WHEN ((BesMon + Besprv) - (BedMon + BedPrv)) <= 0" & _
                                            " THEN 0" & _
                                        " ELSE ((BesMon + Besprv) - (BedMon + BedPrv))" & _
                                        " END" & _
                                    " FROM (" & _
                                        " SELECT ( ( SELECT nam" & _
                                    " FROM define_coding" & _
                                    " WHERE idgroup = dd.idgroup" & _
                                        " AND idkol = dd.idKol" & _
                                        " AND Idmoein = dd.Idmoein" & _
                                        " AND IdTafsil = 0 )" & _
                                    " + '/'" & _
                                    " + ( " & IIf(PublicFunction.hasNewFloatingCoding, "FloatTafsilName", "  SELECT nam" & _
                                    " FROM define_coding" & _
                                    " WHERE idgroup = dd.idgroup" & _
                                        " AND idkol = dd.idKol" & _
                                        " AND Idmoein = dd.Idmoein" & _
                                        " AND IdTafsil = dd.IdTafsil ") & _
                                    " ) ) AS nam" & _
                                        " ,(  " & IIf(PublicFunction.hasNewFloatingCoding, " FloatTafsilRef ", " SELECT refrence" & _
                                            " FROM define_coding" & _
                                            " WHERE idgroup = dd.idgroup" & _
                                                " AND idkol = dd.idKol" & _
                                                " AND Idmoein = dd.Idmoein" & _
                                                " AND IdTafsil = dd.IdTafsil ") & _
                                    ") AS refrence" & _
                                        " ,SUM(BedPrv) AS BedPrv" & _
                                        " ,SUM(BesPrv) AS BesPrv" & _
                                        " ,SUM(BedMon) AS BedMon" & _
                                        " ,SUM(BesMon) AS BesMon" & _
                                    " FROM (" & _
                                        " SELECT *" & _
                                            " ,BedMon = CASE WHEN stat = 0 THEN bed ELSE 0 END" & _
                                            " ,BesMon = CASE WHEN stat = 0 THEN bes ELSE 0 END" & _
                                            " ,BedPrv = CASE" & _
                                                " WHEN @Prv = 1" & _
                                                    " THEN CASE" & _
                                                            " WHEN stat = 1" & _
                                                                " THEN Bed" & _
                                                            " ELSE 0" & _
                                                            " END" & _
                                    " ELSE 0" & _
                                        " END" & _
                                        " ,BesPrv = CASE" & _
                                            " WHEN @Prv = 1" & _
                                                " THEN CASE" & _
                                                        " WHEN stat = 1" & _
                                                            " THEN Bes" & _
                                                        " ELSE 0" & _
                                                        " END" & _
                                                " ELSE 0" & _
                                                " END" & _
                                         " FROM (" & _
                                            " SELECT stat = 0" & _
                                            " ,bed" & _
                                            " ,Bes" & _
                                            " ,define_coding.Idgroup" & _
                                            " ,define_coding.idKol" & _
                                            " ,define_coding.Idmoein " & IIf(PublicFunction.hasNewFloatingCoding, ",cast(FloatTafsilRef as nvarchar(max)) as IdTafsil", ",define_coding.IdTafsil") & _
                                            " ,IdManualSanad" & _
                                            " ,StatusOnBalanceSheet" & _
                                            " ,ListsanadDouble.d_date" & _
                                            IIf(PublicFunction.hasNewFloatingCoding, " ,FloatTafsilName,FloatTafsilRef  ", " ") & _
                                        " FROM ListsanadDouble" & _
                                        " INNER JOIN ItemSanadDouble" & _
                                            " ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad and SanadState>0 " & JoinSTr & SqlStrMain & _
                                    " UNION ALL" & _
                                    " SELECT stat = 1" & _
                                        " ,bed AS BedPrv" & _
                                        " ,Bes" & _
                                        " ,define_coding.Idgroup" & _
                                        " ,define_coding.idKol" & _
                                        " ,define_coding.Idmoein " & IIf(PublicFunction.hasNewFloatingCoding, ",cast(FloatTafsilRef as nvarchar(max)) as IdTafsil", ",define_coding.IdTafsil") & _
                                        " ,IdManualSanad" & _
                                        " ,StatusOnBalanceSheet" & _
                                        " ,ListsanadDouble.d_date" & _
                                        IIf(PublicFunction.hasNewFloatingCoding, " ,FloatTafsilName ,FloatTafsilRef  ", " ") & _
                                    " FROM ListsanadDouble" & _
                                    " INNER JOIN ItemSanadDouble" & _
                                        " ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad and SanadState>0 " & JoinSTr & StrPrv & " ) AS d" & _
                                " WHERE  StatusOnBalanceSheet <> 0 " & GroupStr & " )" & _
                                " AS dd" & _
                                " GROUP BY Idgroup" & _
                                " ,idkol" & _
                                " ,Idmoein" & IIf(PublicFunction.hasNewFloatingCoding, ",FloatTafsilRef ,FloatTafsilName", ",IdTafsil") & _
                                " )" & _
                                " AS ddd" & _
                                " WHERE (" & _
                                    " ddd.BedMon > 0" & _
                                    " OR ddd.BesMon > 0" & _
                                    " OR ddd.BedPrv > 0" & _
                                    " OR ddd.BesPrv > 0" & _
                                    " ) and ddd.nam is not null Order by cast(refrence as bigint)  "
                ElseIf RBtTaraz8.Checked Then
                    ' Eight-column form at the Items(5) level. refrence and nam are built as in
                    ' the six-column form, and sorting casts refrence to bigint. Period rows split
                    ' into Prim and Mon by StatusOnBalanceSheet; prior rows carry
                    ' StatusOnBalanceSheet <> 0 plus StrPrv.
                    SqlStr = " DECLARE @Prv INT" & _
                             " SET @Prv = " & Prv & _
                             " SELECT *" & _
                                    " ,MandehBed = CASE" & _
                                        " WHEN ((BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv)) <= 0" & _
                                            " THEN 0" & _
                                        " ELSE ((BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv))" & _
                                        " END" & _
                                    " ,MandehBes = CASE" & _
                                        " WHEN ((BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv)) <= 0" & _
                                            " THEN 0" & _
                                        " ELSE ((BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv))" & _
                                        " END" & _
                                    " FROM (" & _
                                        " SELECT ( ( SELECT nam" & _
                                            " FROM define_coding" & _
                                            " WHERE idgroup = dd.idgroup" & _
                                            " AND idkol = dd.idkol" & _
                                            " AND Idmoein = dd.Idmoein" & _
                                            " AND idtafsil = 0 )" & _
                                        " + '/'" & _
                                        " + ( " & IIf(PublicFunction.hasNewFloatingCoding, "FloatTafsilName", "  SELECT nam" & _
                                            " FROM define_coding" & _
                                            " WHERE idgroup = dd.idgroup" & _
                                            " AND idkol = dd.idkol" & _
                                            " AND Idmoein = dd.Idmoein" & _
                                            " AND idtafsil = dd.IdTafsil ") & _
                                        " )  )" & _
                                        " AS nam" & _
                                        " ,(  " & IIf(PublicFunction.hasNewFloatingCoding, " FloatTafsilRef ", " SELECT refrence" & _
                                            " FROM define_coding" & _
                                            " WHERE idgroup = dd.idgroup" & _
                                            " AND idkol = dd.idKol" & _
                                            " AND Idmoein = dd.Idmoein" & _
                                            " AND IdTafsil = dd.IdTafsil ") & _
                                    " ) AS refrence" & _
                                      " ,SUM(BedPrim) AS BedPrim" & _
                                      " ,SUM(BesPrim) AS BesPrim" & _
                                      " ,SUM(BedPrv) AS BedPrv" & _
                                      " ,SUM(BesPrv) AS BesPrv" & _
                                      " ,SUM(BedMon) AS BedMon" & _
                                      " ,SUM(BesMon) AS BesMon" & _
                                    " FROM (" & _
                                        " SELECT *" & _
                                            " ,BedPrim = CASE WHEN stat = 0  AND StatusOnBalanceSheet = 0 THEN bed ELSE 0 END" & _
                                            " ,BesPrim = CASE WHEN stat = 0 AND  StatusOnBalanceSheet = 0 THEN bes ELSE 0 END" & _
                                            " ,BedMon = CASE WHEN stat = 0  AND StatusOnBalanceSheet <> 0 THEN bed ELSE 0 END" & _
                                            " ,BesMon = CASE WHEN stat = 0  AND StatusOnBalanceSheet <> 0 THEN bes ELSE 0 END" & _
                                            " ,BedPrv = CASE" & _
                                            " WHEN @Prv = 1" & _
                                                " THEN CASE" & _
                                                        " WHEN stat = 1" & _
                                                            " THEN Bed" & _
                                                        " ELSE 0" & _
                                                        " END" & _
                                            " ELSE 0" & _
                                            " END" & _
                                            " ,BesPrv = CASE" & _
                                                " WHEN @Prv = 1" & _
                                                    " THEN CASE" & _
                                                            " WHEN stat = 1" & _
                                                                " THEN Bes" & _
                                                            " ELSE 0" & _
                                                        " END" & _
                                                " ELSE 0" & _
                                            " END" & _
                                        " FROM (" & _
                                            " SELECT stat = 0" & _
                                                " ,bed" & _
                                                " ,Bes" & _
                                                " ,define_coding.Idgroup" & _
                                                " ,define_coding.idkol" & _
                                                " ,define_coding.Idmoein " & IIf(PublicFunction.hasNewFloatingCoding, ",cast(FloatTafsilRef as nvarchar(max)) as IdTafsil", ",define_coding.IdTafsil") & _
                                                " ,IdManualSanad" & _
                                                " ,StatusOnBalanceSheet" & _
                                                " ,ListsanadDouble.d_date" & _
                                                IIf(PublicFunction.hasNewFloatingCoding, " ,FloatTafsilName,FloatTafsilRef  ", " ") & _
                                            " FROM ListsanadDouble" & _
                                            " INNER JOIN ItemSanadDouble" & _
                                                " ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad and SanadState>0 " & JoinSTr & SqlStrMain & _
                                            " UNION ALL" & _
                                            " SELECT stat = 1" & _
                                                " ,bed AS BedPrv" & _
                                                " ,Bes" & _
                                                " ,define_coding.Idgroup" & _
                                                " ,define_coding.idkol" & _
                                                " ,define_coding.Idmoein " & IIf(PublicFunction.hasNewFloatingCoding, ",cast(FloatTafsilRef as nvarchar(max)) as IdTafsil", ",define_coding.IdTafsil") & _
                                                " ,IdManualSanad" & _
                                                " ,StatusOnBalanceSheet" & _
                                                " ,ListsanadDouble.d_date" & _
                                                IIf(PublicFunction.hasNewFloatingCoding, " ,FloatTafsilName,FloatTafsilRef  ", " ") & _
                                            " FROM ListsanadDouble" & _
                                            " INNER JOIN ItemSanadDouble" & _
                                                " ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad and SanadState>0 " & JoinSTr & " WHERE  StatusOnBalanceSheet <> 0" & StrPrv & " ) AS d " & GroupStr & " ) AS dd" & _
                                    " GROUP BY idkol" & _
                                        " ,Idgroup" & _
                                        " ,Idmoein " & IIf(PublicFunction.hasNewFloatingCoding, ",FloatTafsilRef ,FloatTafsilName", ",IdTafsil") & _
                                    " )" & _
                                    " AS ddd" & _
                                    " WHERE (" & _
                                                " ddd.BedMon > 0" & _
                                                " OR ddd.BesMon > 0" & _
                                                " OR BedPrim > 0" & _
                                                " OR BesPrim > 0" & _
                                                " ) and ddd.nam is not null  	 Order by cast(refrence as bigint) "
                End If
            ElseIf CmbSarFasl.Text = CmbSarFasl.Items(6) Then
                ' Items(6) level: same groups and refrence rule as Items(5); only the name order
                ' changes. With moein name M and detail name T, Items(5) shows M/T and this level
                ' shows T/M.
                If RBtTaraz4.Checked Then
                    ' Level Items(6). It uses the same groups as Items(5), but the name order is
                    ' reversed: the detail name (FloatTafsilName under floating coding) comes
                    ' first, then '/', then the Idmoein-level name. A null on either side leaves
                    ' nam null and drops the row. Sorting casts all four codes to int, including
                    ' IdTafsil, which under floating coding is FloatTafsilRef as text.
                    SqlStr = "select * from(SELECT * " & _
                                           ",MandehBed = CASE " & _
                                                    "WHEN (BedMon - BesMon) <= 0 " & _
                                                        "THEN 0 " & _
                                                    "ELSE (BedMon - BesMon) " & _
                                                    "END " & _
                                           ",MandehBes = CASE" & _
                                                    " WHEN (BesMon - BedMon) <= 0" & _
                                                        " THEN 0" & _
                                                    " ELSE (BesMon - BedMon)" & _
                                                    " END" & _
                                           ",(( (" & IIf(PublicFunction.hasNewFloatingCoding, "FloatTafsilName", " SELECT nam" & _
                                                    " FROM Define_Coding" & _
                                                    " WHERE Idgroup = d.Idgroup" & _
                                                        " AND idKol = d.IdKol" & _
                                                        " AND Idmoein = d.Idmoein" & _
                                                        " AND IdTafsil = d.IdTafsil") & _
                                                    " )  )" & _
                                                    " + '/'" & _
                                                    " + ( SELECT nam" & _
                                                    " FROM Define_Coding" & _
                                                    " WHERE Idgroup = d.Idgroup" & _
                                                        " AND idKol = d.IdKol" & _
                                                        " AND Idmoein = d.Idmoein" & _
                                                        " AND IdTafsil = 0 )" & _
                                                    " ) AS nam" & _
                                                " FROM ( SELECT define_coding.Idgroup" & _
                                                        " ,define_coding.idKol" & _
                                                        " ,define_coding.Idmoein" & IIf(PublicFunction.hasNewFloatingCoding, ",cast(FloatTafsilRef as nvarchar(max)) as IdTafsil", ",define_coding.IdTafsil") & _
                                                        " ,SUM(bed) AS BedMon" & _
                                                        " ,SUM(bes) AS BesMon" &
                                                        IIf(PublicFunction.hasNewFloatingCoding, ",FloatTafsilName", "") & _
                                                    " FROM ListsanadDouble" & _
                                                    " INNER JOIN ItemSanadDouble" & _
                                                        " ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad and SanadState>0 " & JoinSTr & SqlStrMain & _
                                                    " GROUP BY Idgroup" & _
                                                        " ,IdKol" & _
                                                        " ,define_coding.idmoein " & IIf(PublicFunction.hasNewFloatingCoding, ",ItemSanadDouble.FloatTafsilRef ,FloatTafsilName", ",define_coding.IdTafsil") & _
                                                    " ) AS d" & _
                                                 ") as dd" & _
                                           " WHERE ( dd.BedMon > 0" & _
                                                        " OR dd.BesMon > 0" & _
                                                        " )  and dd.nam is not null " & _
                                          "Order by cast(Idgroup as int),cast(idKol  as int),cast(Idmoein  as int),cast(IdTafsil   as int)"
                ElseIf RBtTaraz6.Checked Then
                    ' Six-column form at the Items(6) level: detail name first, then the
                    ' Idmoein-level name. refrence is FloatTafsilRef or the four-code row's
                    ' refrence, cast to bigint for sorting.
                    SqlStr = " DECLARE @Prv INT" & _
                             " SET @Prv = " & Prv & _
                             " SELECT *" & _
                                    " ,MandehBed = CASE" & _
                                        " WHEN ((BedMon + BedPrv) - (BesMon + BesPrv)) <= 0" & _
                                            " THEN 0" & _
                                        " ELSE ((BedMon + BedPrv) - (BesMon + BesPrv))" & _
                                        " END" & _
                                    " ,MandehBes = CASE" & _
                                        " WHEN ((BesMon + Besprv) - (BedMon + BedPrv)) <= 0" & _
                                            " THEN 0" & _
                                        " ELSE ((BesMon + Besprv) - (BedMon + BedPrv))" & _
                                        " END" & _
                                    " FROM (" & _
                                        " SELECT ( ( " & IIf(PublicFunction.hasNewFloatingCoding, "FloatTafsilName", " SELECT nam" & _
                                        " FROM define_coding" & _
                                            " WHERE idgroup = dd.idgroup" & _
                                            " AND idkol = dd.idKol" & _
                                            " AND Idmoein = dd.Idmoein" & _
                                            " AND IdTafsil = dd.IdTafsil") & _
                                        "   )" & _
                                        " + '/'" & _
                                        " + ( SELECT nam" & _
                                            " FROM define_coding" & _
                                            " WHERE idgroup = dd.idgroup" & _
                                            " AND idkol = dd.idKol" & _
                                            " AND Idmoein = dd.Idmoein" & _
                                            " AND IdTafsil = 0 )" & _
                                        " ) AS nam" & _
                                        " ,( " & IIf(PublicFunction.hasNewFloatingCoding, " FloatTafsilRef ", " SELECT refrence" & _
                                        " FROM define_coding" & _
                                        " WHERE idgroup = dd.idgroup" & _
                                            " AND idkol = dd.idKol" & _
                                            " AND Idmoein = dd.Idmoein" & _
                                            " AND IdTafsil = dd.IdTafsil ") & _
                                        " ) AS refrence" & _
                                        " ,SUM(BedPrv) AS BedPrv" & _
                                        " ,SUM(BesPrv) AS BesPrv" & _
                                        " ,SUM(BedMon) AS BedMon" & _
                                    " ,SUM(BesMon) AS BesMon" & _
                                  " FROM (" & _
                                    " SELECT *" & _
                                        " ,BedMon = CASE WHEN stat = 0 THEN bed ELSE 0 END" & _
                                        " ,BesMon = CASE WHEN stat = 0 THEN bes ELSE 0 END" & _
                                        " ,BedPrv = CASE" & _
                                            " WHEN @Prv = 1" & _
                                                " THEN CASE" & _
                                                        " WHEN stat = 1" & _
                                                        " THEN Bed" & _
                                                        " ELSE 0" & _
                                                        " END" & _
                                                " ELSE 0" & _
                                                " END" & _
                                        " ,BesPrv = CASE" & _
                                            " WHEN @Prv = 1" & _
                                                " THEN CASE" & _
                                                    " WHEN stat = 1" & _
                                                        " THEN Bes" & _
                                                        " ELSE 0" & _
                                                    " END" & _
                                                " ELSE 0" & _
                                            " END" & _
                                        " FROM (" & _
                                            " SELECT stat = 0" & _
                                                " ,bed" & _
                                                " ,Bes" & _
                                                " ,define_coding.Idgroup" & _
                                                " ,define_coding.idKol" & _
                                                " ,define_coding.Idmoein" & IIf(PublicFunction.hasNewFloatingCoding, ",cast(FloatTafsilRef as nvarchar(max)) as IdTafsil", ",define_coding.IdTafsil") & _
                                                " ,IdManualSanad" & _
                                                " ,StatusOnBalanceSheet" & _
                                                " ,ListsanadDouble.d_date" & _
                                                IIf(PublicFunction.hasNewFloatingCoding, " ,FloatTafsilName,FloatTafsilRef  ", " ") & _
                                            " FROM ListsanadDouble" & _
                                            " INNER JOIN ItemSanadDouble" & _
                                                " ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad and SanadState>0 " & JoinSTr & SqlStrMain & _
                                        " UNION ALL" & _
                                        " SELECT stat = 1" & _
                                            " ,bed AS BedPrv" & _
                                            " ,Bes" & _
                                            " ,define_coding.Idgroup" & _
                                            " ,define_coding.idKol" & _
                                            " ,define_coding.Idmoein" & IIf(PublicFunction.hasNewFloatingCoding, ",cast(FloatTafsilRef as nvarchar(max)) as IdTafsil", ",define_coding.IdTafsil") & _
                                            " ,IdManualSanad" & _
                                            " ,StatusOnBalanceSheet" & _
                                            " ,ListsanadDouble.d_date" & _
                                            IIf(PublicFunction.hasNewFloatingCoding, " ,FloatTafsilName,FloatTafsilRef  ", " ") & _
                                        " FROM ListsanadDouble" & _
                                        " INNER JOIN ItemSanadDouble" & _
                                            " ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad and SanadState>0 " & JoinSTr & StrPrv & " ) AS d" & _
                                    " WHERE  StatusOnBalanceSheet <> 0 " & GroupStr & " )" & _
                                    " AS dd" & _
                                    " GROUP BY Idgroup" & _
                                        " ,idkol" & _
                                        " ,Idmoein" & IIf(PublicFunction.hasNewFloatingCoding, ",FloatTafsilRef ,FloatTafsilName", ",IdTafsil") & _
                                    " )" & _
                                    " AS ddd" & _
                                " WHERE (" & _
                                    " ddd.BedMon > 0" & _
                                    " OR ddd.BesMon > 0" & _
                                    " OR ddd.BedPrv > 0" & _
                                    " OR ddd.BesPrv > 0" & _
                                " ) and ddd.nam is not null Order by cast(refrence as bigint) "
                ElseIf RBtTaraz8.Checked Then
                    ' Eight-column form at the Items(6) level, with the name and refrence built as
                    ' in the six-column form. StrPrv follows the prior branch's WHERE
                    ' StatusOnBalanceSheet <> 0.
                    SqlStr = " DECLARE @Prv INT" & _
                             " SET @Prv = " & Prv & _
                             " SELECT *" & _
                                    " ,MandehBed = CASE" & _
                                        " WHEN ((BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv)) <= 0" & _
                                            " THEN 0" & _
                                        " ELSE ((BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv))" & _
                                        " END" & _
                                    " ,MandehBes = CASE" & _
                                        " WHEN ((BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv)) <= 0" & _
                                            " THEN 0" & _
                                        " ELSE ((BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv))" & _
                                        " END" & _
                                    " FROM (" & _
                                        " SELECT ( ( " & IIf(PublicFunction.hasNewFloatingCoding, "FloatTafsilName", " SELECT nam" & _
                                        " FROM define_coding" & _
                                                " WHERE idgroup = dd.idgroup" & _
                                                " AND idkol = dd.idkol" & _
                                                " AND Idmoein = dd.Idmoein" & _
                                                " AND idtafsil = dd.IdTafsil") & _
                                        "  )" & _
                                        " + '/'" & _
                                        " + ( SELECT nam" & _
                                            " FROM define_coding" & _
                                            " WHERE idgroup = dd.idgroup" & _
                                            " AND idkol = dd.idkol" & _
                                            " AND Idmoein = dd.Idmoein" & _
                                            " AND idtafsil = 0 )" & _
                                        " ) AS nam" & _
                                        " ,(  " & IIf(PublicFunction.hasNewFloatingCoding, " FloatTafsilRef ", " SELECT refrence" & _
                                        " FROM define_coding" & _
                                            " WHERE idgroup = dd.idgroup" & _
                                            " AND idkol = dd.idKol" & _
                                            " AND Idmoein = dd.Idmoein" & _
                                            " AND IdTafsil = dd.IdTafsil ") & _
                                        " ) AS refrence" & _
                                        " ,SUM(BedPrim) AS BedPrim" & _
                                        " ,SUM(BesPrim) AS BesPrim" & _
                                        " ,SUM(BedPrv) AS BedPrv" & _
                                        " ,SUM(BesPrv) AS BesPrv" & _
                                        " ,SUM(BedMon) AS BedMon" & _
                                        " ,SUM(BesMon) AS BesMon" & _
                                    " FROM (" & _
                                        " SELECT *" & _
                                            " ,BedPrim = CASE WHEN stat = 0  AND StatusOnBalanceSheet = 0 THEN bed ELSE 0 END" & _
                                            " ,BesPrim = CASE WHEN stat = 0 AND  StatusOnBalanceSheet = 0 THEN bes ELSE 0 END" & _
                                            " ,BedMon = CASE WHEN stat = 0  AND StatusOnBalanceSheet <> 0 THEN bed ELSE 0 END" & _
                                            " ,BesMon = CASE WHEN stat = 0  AND StatusOnBalanceSheet <> 0 THEN bes ELSE 0 END" & _
                                            " ,BedPrv = CASE" & _
                                        " WHEN @Prv = 1" & _
                                            " THEN CASE" & _
                                                    " WHEN stat = 1" & _
                                                        " THEN Bed" & _
                                                        " ELSE 0" & _
                                                        " END" & _
                                            " ELSE 0" & _
                                            " END" & _
                                        " ,BesPrv = CASE" & _
                                            " WHEN @Prv = 1" & _
                                                " THEN CASE" & _
                                                        " WHEN stat = 1" & _
                                                            " THEN Bes" & _
                                                        " ELSE 0" & _
                                                        " END" & _
                                                " ELSE 0" & _
                                                " END" & _
                                    " FROM (" & _
                                        " SELECT stat = 0" & _
                                        " ,bed" & _
                                        " ,Bes" & _
                                        " ,define_coding.Idgroup" & _
                                        " ,define_coding.idkol" & _
                                        " ,define_coding.Idmoein" & IIf(PublicFunction.hasNewFloatingCoding, ",cast(FloatTafsilRef as nvarchar(max)) as IdTafsil", ",define_coding.IdTafsil") & _
                                        " ,IdManualSanad" & _
                                        " ,StatusOnBalanceSheet" & _
                                        " ,ListsanadDouble.d_date" & _
                                        IIf(PublicFunction.hasNewFloatingCoding, " ,FloatTafsilName,FloatTafsilRef  ", " ") & _
                                    " FROM ListsanadDouble" & _
                                    " INNER JOIN ItemSanadDouble" & _
                                        " ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad and SanadState>0 " & JoinSTr & SqlStrMain & _
                                " UNION ALL" & _
                                " SELECT stat = 1" & _
                                    " ,bed AS BedPrv" & _
                                    " ,Bes" & _
                                    " ,define_coding.Idgroup" & _
                                    " ,define_coding.idkol" & _
                                    " ,define_coding.Idmoein" & IIf(PublicFunction.hasNewFloatingCoding, ",cast(FloatTafsilRef as nvarchar(max)) as IdTafsil", ",define_coding.IdTafsil") & _
                                    " ,IdManualSanad" & _
                                    " ,StatusOnBalanceSheet" & _
                                    " ,ListsanadDouble.d_date" & _
                                    IIf(PublicFunction.hasNewFloatingCoding, " ,FloatTafsilName,FloatTafsilRef  ", " ") & _
                                " FROM ListsanadDouble" & _
                                " INNER JOIN ItemSanadDouble" & _
                                    " ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad and SanadState>0 " & JoinSTr & " WHERE  StatusOnBalanceSheet <> 0" & StrPrv & " ) AS d " & GroupStr & " ) AS dd" & _
                                " GROUP BY idkol" & _
                                    " ,Idgroup" & _
                                    " ,Idmoein" & IIf(PublicFunction.hasNewFloatingCoding, ",FloatTafsilRef ,FloatTafsilName", ",IdTafsil") & _
                                " )" & _
                                " AS ddd" & _
                                " WHERE (" & _
                                    " ddd.BedMon > 0" & _
                                    " OR ddd.BesMon > 0" & _
                                    " OR BedPrim > 0" & _
                                    " OR BesPrim > 0" & _
                                    " ) and ddd.nam is not null   Order by cast(refrence  as bigint)"
                End If
            ElseIf CmbSarFasl.Text = CmbSarFasl.Items(7) Then
                ' Items(7) level: same groups as Items(5) and Items(6), with a three-part name.
                ' Example: kol name K, moein name M and detail name T give K/M/T. The four-column
                ' form looks up K with Idmoein = 0 and IdTafsil = 0, while the six- and
                ' eight-column forms test Idmoein = 0 alone.
                If RBtTaraz4.Checked Then
                    ' Level Items(7). nam has three parts joined by '/': the idKol-level name
                    ' (Idmoein = 0 and IdTafsil = 0), the Idmoein-level name, then the detail name
                    ' (FloatTafsilName under floating coding). A missing part at any level leaves
                    ' nam null and drops the row. Sorting casts all four codes to int.
                    SqlStr = "SELECT * FROM (" & _
                        " SELECT *" & _
                        ",MandehBed = CASE" & _
                            " WHEN (BedMon - BesMon) <= 0" & _
                                " THEN 0" & _
                            " ELSE (BedMon - BesMon)" & _
                            " END" & _
                        ",MandehBes = CASE" & _
                            " WHEN (BesMon - BedMon) <= 0" & _
                                " THEN 0" & _
                            " ELSE (BesMon - BedMon)" & _
                            " END" & _
                        ",( ( SELECT nam" & _
                            " FROM Define_Coding" & _
                            " WHERE Idgroup = d.Idgroup" & _
                                " AND idKol = d.IdKol" & _
                                " AND Idmoein =0" & _
                                " AND IdTafsil = 0" & _
                            " )" & _
                        " + '/'" & _
                        " + ( SELECT nam" & _
                            " FROM Define_Coding" & _
                            " WHERE Idgroup = d.Idgroup" & _
                                " AND idKol = d.IdKol" & _
                                " AND Idmoein = d.Idmoein" & _
                                " AND IdTafsil = 0 )" & _
                        " + '/'" & _
                        " + ( " & IIf(PublicFunction.hasNewFloatingCoding, " FloatTafsilName ", " SELECT nam" & _
                            " FROM Define_Coding" & _
                            " WHERE Idgroup = d.Idgroup" & _
                                " AND idKol = d.IdKol" & _
                                " AND Idmoein = d.Idmoein" & _
                                " AND IdTafsil = d.IdTafsil ") & _
                        " ) ) AS nam" & _
                        " FROM ( SELECT define_coding.Idgroup" & _
                            " ,define_coding.idKol" & _
                            " ,define_coding.Idmoein" & IIf(PublicFunction.hasNewFloatingCoding, " ,cast(FloatTafsilRef AS NVARCHAR(max)) AS IdTafsil ", " ,define_coding.IdTafsil ") & _
                            " ,SUM(bed) AS BedMon" & _
                            " ,SUM(bes) AS BesMon " & _
                             IIf(PublicFunction.hasNewFloatingCoding, " ,FloatTafsilName ", "") & _
                        " FROM ListsanadDouble" & _
                        " INNER JOIN ItemSanadDouble" & _
                            " ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad and SanadState>0 " & JoinSTr & SqlStrMain & _
                        " GROUP BY Idgroup" & _
                            " ,IdKol" & _
                        " ,define_coding.idmoein " & IIf(PublicFunction.hasNewFloatingCoding, " ,ItemSanadDouble.FloatTafsilRef ,FloatTafsilName ", " ,define_coding.IdTafsil ") & _
                        " ) AS d" & _
                        " ) AS dd" & _
                        " WHERE ( dd.BedMon > 0" & _
                            " OR dd.BesMon > 0" & _
                            " )" & _
                            " AND dd.nam IS NOT NULL" & _
                        " ORDER BY cast(idgroup AS INT)" & _
                        " ,cast(idKol AS INT)" & _
                        " ,cast(Idmoein AS INT)" & _
                            " ,cast(IdTafsil AS INT)"
                ElseIf RBtTaraz6.Checked Then
                    ' Six-column form at the Items(7) level. The first name part is looked up with
                    ' Idmoein = 0 only. refrence is FloatTafsilRef under floating coding,
                    ' otherwise the four-code row's refrence, and it is cast to bigint for
                    ' sorting.
                    SqlStr = " DECLARE @Prv INT" & _
                             " SET @Prv = " & Prv & _
                             " SELECT *" & _
                                    " ,MandehBed = CASE" & _
                                        " WHEN ((BedMon + BedPrv) - (BesMon + BesPrv)) <= 0" & _
                                            " THEN 0" & _
                                        " ELSE ((BedMon + BedPrv) - (BesMon + BesPrv))" & _
                                        " END" & _
                                    " ,MandehBes = CASE" & _
                                        " WHEN ((BesMon + Besprv) - (BedMon + BedPrv)) <= 0" & _
                                            " THEN 0" & _
                                        " ELSE ((BesMon + Besprv) - (BedMon + BedPrv))" & _
                                        " END" & _
                                    " FROM (" & _
                                        " SELECT ( ( SELECT nam" & _
                                            " FROM define_coding" & _
                                            " WHERE idgroup = dd.idgroup" & _
                                            " AND idkol = dd.idKol" & _
                                            " AND Idmoein = 0 )" & _
                                            " + '/'" & _
                                            " + ( SELECT nam" & _
                                            " FROM define_coding" & _
                                            " WHERE idgroup = dd.idgroup" & _
                                            " AND idkol = dd.idKol" & _
                                            " AND Idmoein = dd.Idmoein" & _
                                            " AND IdTafsil = 0 )" & _
                                            " + '/'" & _
                                            " + (" & IIf(PublicFunction.hasNewFloatingCoding, "FloatTafsilName", "  SELECT nam" & _
                                            " FROM define_coding" & _
                                            " WHERE idgroup = dd.idgroup" & _
                                            " AND idkol = dd.idKol" & _
                                            " AND Idmoein = dd.Idmoein" & _
                                            " AND IdTafsil = dd.IdTafsil ") & _
                                            " )  )" & _
                                        " AS nam" & _
                                        " ,(" & IIf(PublicFunction.hasNewFloatingCoding, " FloatTafsilRef ", " SELECT refrence" & _
                                            " FROM define_coding" & _
                                            " WHERE idgroup = dd.idgroup" & _
                                            " AND idkol = dd.idKol" & _
                                            " AND Idmoein = dd.Idmoein" & _
                                            " AND IdTafsil = dd.IdTafsil ") & _
                                        " ) AS refrence" & _
                                        " ,SUM(BedPrv) AS BedPrv" & _
                                        " ,SUM(BesPrv) AS BesPrv" & _
                                        " ,SUM(BedMon) AS BedMon" & _
                                        " ,SUM(BesMon) AS BesMon" & _
                                    " FROM (" & _
                                        " SELECT *" & _
                                            " ,BedMon = CASE WHEN stat = 0 THEN bed ELSE 0 END" & _
                                            " ,BesMon = CASE WHEN stat = 0 THEN bes ELSE 0 END" & _
                                            " ,BedPrv = CASE" & _
                                                " WHEN @Prv = 1" & _
                                                    " THEN CASE" & _
                                                            " WHEN stat = 1" & _
                                                                " THEN Bed" & _
                                                            " ELSE 0" & _
                                                            " END" & _
                                                " ELSE 0" & _
                                                " END" & _
                                            " ,BesPrv = CASE" & _
                                                " WHEN @Prv = 1" & _
                                                    " THEN CASE" & _
                                                            " WHEN stat = 1" & _
                                                                " THEN Bes" & _
                                                            " ELSE 0" & _
                                                            " END" & _
                                                " ELSE 0" & _
                                                " END" & _
                                        " FROM (" & _
                                            " SELECT stat = 0" & _
                                                " ,bed" & _
                                                " ,Bes" & _
                                                " ,define_coding.Idgroup" & _
                                                " ,define_coding.idKol" & _
                                                " ,define_coding.Idmoein" & IIf(PublicFunction.hasNewFloatingCoding, ",cast(FloatTafsilRef as nvarchar(max)) as IdTafsil", ",define_coding.IdTafsil") & _
                                                " ,IdManualSanad" & _
                                                " ,StatusOnBalanceSheet" & _
                                                " ,ListsanadDouble.d_date" & _
                                                IIf(PublicFunction.hasNewFloatingCoding, " ,FloatTafsilName,FloatTafsilRef  ", " ") & _
                                            " FROM ListsanadDouble" & _
                                            " INNER JOIN ItemSanadDouble" & _
                                                " ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad  and SanadState>0 " & JoinSTr & SqlStrMain & _
                                        " UNION ALL" & _
                                        " SELECT stat = 1" & _
                                            " ,bed AS BedPrv" & _
                                            " ,Bes" & _
                                            " ,define_coding.Idgroup" & _
                                            " ,define_coding.idKol" & _
                                            " ,define_coding.Idmoein" & IIf(PublicFunction.hasNewFloatingCoding, ",cast(FloatTafsilRef as nvarchar(max)) as IdTafsil", ",define_coding.IdTafsil") & _
                                            " ,IdManualSanad" & _
                                            " ,StatusOnBalanceSheet" & _
                                            " ,ListsanadDouble.d_date" & _
                                            IIf(PublicFunction.hasNewFloatingCoding, " ,FloatTafsilName,FloatTafsilRef  ", " ") & _
                                        " FROM ListsanadDouble" & _
                                        " INNER JOIN ItemSanadDouble" & _
                                            " ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad  and SanadState>0 " & JoinSTr & StrPrv & " ) AS d" & _
                                    " WHERE  StatusOnBalanceSheet <> 0 " & GroupStr & " )" & _
                                    " AS dd" & _
                                    " GROUP BY Idgroup" & _
                                        " ,idkol" & _
                                        " ,Idmoein" & IIf(PublicFunction.hasNewFloatingCoding, ",FloatTafsilRef ,FloatTafsilName", ",IdTafsil") & _
                                    " )" & _
                                    " AS ddd" & _
                                " WHERE (" & _
                                    " ddd.BedMon > 0" & _
                                    " OR ddd.BesMon > 0" & _
                                    " OR ddd.BedPrv > 0" & _
                                    " OR ddd.BesPrv > 0" & _
                                " ) and ddd.nam is not null   Order by cast(refrence  as bigint)"
                ElseIf RBtTaraz8.Checked Then
                    ' Eight-column form at the Items(7) level, with the three-part name and the
                    ' same refrence rule as the six-column form. Prim and Mon are split by
                    ' StatusOnBalanceSheet on the period rows.
                    SqlStr = " DECLARE @Prv INT" & _
                             " SET @Prv = " & Prv & _
                             " SELECT *" & _
                                    " ,MandehBed = CASE" & _
                                        " WHEN ((BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv)) <= 0" & _
                                            " THEN 0" & _
                                        " ELSE ((BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv))" & _
                                        " END" & _
                                    " ,MandehBes = CASE" & _
                                        " WHEN ((BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv)) <= 0" & _
                                            " THEN 0" & _
                                        " ELSE ((BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv))" & _
                                        " END" & _
                                    " FROM (" & _
                                        " SELECT ( ( SELECT nam" & _
                                            " FROM define_coding" & _
                                            " WHERE idgroup = dd.idgroup" & _
                                            " AND idkol = dd.idkol" & _
                                            " AND Idmoein = 0 )" & _
                                            " + '/'" & _
                                            " + ( SELECT nam" & _
                                            " FROM define_coding" & _
                                            " WHERE idgroup = dd.idgroup" & _
                                            " AND idkol = dd.idkol" & _
                                            " AND Idmoein = dd.Idmoein" & _
                                            " AND idtafsil = 0 )" & _
                                            " + '/'" & _
                                            " + ( " & IIf(PublicFunction.hasNewFloatingCoding, "FloatTafsilName", " SELECT nam" & _
                                                " FROM define_coding" & _
                                                " WHERE idgroup = dd.idgroup" & _
                                                " AND idkol = dd.idkol" & _
                                                " AND Idmoein = dd.Idmoein" & _
                                                " AND idtafsil = dd.IdTafsil ") & _
                                                " )  )" & _
                                        " AS nam" & _
                                        " ,(" & IIf(PublicFunction.hasNewFloatingCoding, " FloatTafsilRef ", " SELECT refrence" & _
                                            " FROM define_coding" & _
                                            " WHERE idgroup = dd.idgroup" & _
                                            " AND idkol = dd.idKol" & _
                                            " AND Idmoein = dd.Idmoein" & _
                                            " AND IdTafsil = dd.IdTafsil ") & _
                                        ") AS refrence" & _
                                        " ,SUM(BedPrim) AS BedPrim" & _
                                        " ,SUM(BesPrim) AS BesPrim" & _
                                        " ,SUM(BedPrv) AS BedPrv" & _
                                        " ,SUM(BesPrv) AS BesPrv" & _
                                        " ,SUM(BedMon) AS BedMon" & _
                                        " ,SUM(BesMon) AS BesMon" & _
                                    " FROM (" & _
                                        " SELECT *" & _
                                            " ,BedPrim = CASE WHEN stat = 0  AND StatusOnBalanceSheet = 0 THEN bed ELSE 0 END" & _
                                            " ,BesPrim = CASE WHEN stat = 0  AND StatusOnBalanceSheet = 0 THEN bes ELSE 0 END" & _
                                            " ,BedMon = CASE WHEN stat = 0  AND StatusOnBalanceSheet <> 0 THEN bed ELSE 0 END" & _
                                            " ,BesMon = CASE WHEN stat = 0  AND StatusOnBalanceSheet <> 0 THEN bes ELSE 0 END" & _
                                            " ,BedPrv = CASE" & _
                                                " WHEN @Prv = 1" & _
                                                    " THEN CASE" & _
                                                        " WHEN stat = 1" & _
                                                            " THEN Bed" & _
                                                        " ELSE 0" & _
                                                        " END" & _
                                                " ELSE 0" & _
                                                " END" & _
                                            " ,BesPrv = CASE" & _
                                                " WHEN @Prv = 1" & _
                                                    " THEN CASE" & _
                                                        " WHEN stat = 1" & _
                                                            " THEN Bes" & _
                                                        " ELSE 0" & _
                                                        " END" & _
                                                " ELSE 0" & _
                                                " END" & _
                                        " FROM (" & _
                                            " SELECT stat = 0" & _
                                                " ,bed" & _
                                                " ,Bes" & _
                                                " ,define_coding.Idgroup" & _
                                                " ,define_coding.idkol" & _
                                                " ,define_coding.Idmoein" & IIf(PublicFunction.hasNewFloatingCoding, ",cast(FloatTafsilRef as nvarchar(max)) as IdTafsil", ",define_coding.IdTafsil") & _
                                                " ,IdManualSanad" & _
                                                " ,StatusOnBalanceSheet" & _
                                                " ,ListsanadDouble.d_date" &
                                                IIf(PublicFunction.hasNewFloatingCoding, " ,FloatTafsilName,FloatTafsilRef  ", " ") & _
                                            " FROM ListsanadDouble" & _
                                            " INNER JOIN ItemSanadDouble" & _
                                                " ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad and SanadState>0 " & JoinSTr & SqlStrMain & _
                                            " UNION ALL" & _
                                            " SELECT stat = 1" & _
                                                " ,bed AS BedPrv" & _
                                                " ,Bes" & _
                                                " ,define_coding.Idgroup" & _
                                                " ,define_coding.idkol" & _
                                                " ,define_coding.Idmoein" & IIf(PublicFunction.hasNewFloatingCoding, ",cast(FloatTafsilRef as nvarchar(max)) as IdTafsil", ",define_coding.IdTafsil") & _
                                                " ,IdManualSanad" & _
                                                " ,StatusOnBalanceSheet" & _
                                                " ,ListsanadDouble.d_date" & _
                                                IIf(PublicFunction.hasNewFloatingCoding, " ,FloatTafsilName,FloatTafsilRef  ", " ") & _
                                            " FROM ListsanadDouble" & _
                                            " INNER JOIN ItemSanadDouble" & _
                                                " ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad and SanadState>0 " & JoinSTr & " WHERE  StatusOnBalanceSheet <> 0" & StrPrv & " ) AS d " & GroupStr & " ) AS dd" & _
                                    " GROUP BY idkol" & _
                                        " ,Idgroup" & _
                                        " ,Idmoein" & IIf(PublicFunction.hasNewFloatingCoding, ",FloatTafsilRef ,FloatTafsilName", ",IdTafsil") & _
                                    " )" & _
                                    " AS ddd" & _
                                    " WHERE (" & _
                                                " ddd.BedMon > 0" & _
                                                " OR ddd.BesMon > 0" & _
                                                " OR BedPrim > 0" & _
                                                " OR BesPrim > 0" & _
                                                " ) and ddd.nam is not null   Order by cast(refrence  as bigint) "
                End If
            End If
            ' The header joins the fixed title, the level text and the caption of the checked
            ' column-count button. If neither the four- nor the six-column button is checked, the
            ' eight-column caption is used.
            HeaderTextTarazDouble = "تراز آزمایشی   " & CmbSarFasl.Text & "   " & If(RBtTaraz4.Checked, RBtTaraz4.Text, If(RBtTaraz6.Checked, RBtTaraz6.Text, RBtTaraz8.Text))
            ' Report layout name passed to FrmPrint as CHoose, one per column count; it stays
            ' empty if no button is checked.
            Dim nshareslct2 As String = ""
            ' Same priority as the header: four, then six, then eight.
            If RBtTaraz4.Checked = True Then
                nshareslct2 = "DOUBLEDAFTARKOL"
            ElseIf RBtTaraz6.Checked = True Then
                nshareslct2 = "TARAZ8DOBL6"
            ElseIf RBtTaraz8.Checked = True Then
                nshareslct2 = "TARAZ8DOBL8"
            End If

            ' Str1 and State take the start and end date texts only when ChkDate and the matching
            ' bound box are ticked, as the query does. ShowDialog blocks until the preview closes,
            ' and Using disposes the form afterwards.
            Using frm As New FrmPrint
                ' FrmPrint receives the raw control text, not the quote-doubled SqlText form that
                ' went into the SQL.
                frm.Str1 = IIf(ChkDate.Checked And ChkAzDate.Checked, FarsiDateaz.ThisText, "")
                ' Example: with only ChkTaDate ticked, Str1 is empty and State holds the end text,
                ' which matches a query with an end bound and no prior columns.
                frm.State = IIf(ChkDate.Checked And ChkTaDate.Checked, FarsiDateta.ThisText, "")
                ' For the six- and eight-column forms the text starts with DECLARE and SET before
                ' the SELECT, so it is a multi-statement batch rather than a single query.
                frm.PrintSQl = SqlStr
                ' The layout name follows the column count. The six- and eight-column results
                ' carry nam, refrence, BedPrv, BesPrv, BedMon, BesMon, MandehBed and MandehBes,
                ' and the eight-column ones add BedPrim and BesPrim.
                frm.CHoose = nshareslct2
                frm.ShowDialog()
            End Using

            ' Runs only after the preview closes and only when nothing above has thrown. An
            ' exception skips both this log entry and the Enabled = True below.
            TraceUser(Id_User, GetDate(0), Date.Now.ToLongTimeString(), "دفتر کل", "تهیه گزارش", "", "")
            Enabled = True
        Catch ex As Exception
            ' Every error, whether from building the query or from the preview, ends here. It is
            ' passed to GetError with its message and stack trace and is not rethrown.
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmDaftarKol", "BtnSave_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Doubles every single quote so the value stays inside the N'...' literal it is pasted into.
    ''' For example, a'b becomes a''b. A Nothing value gives an empty string instead of raising an
    ''' error.
    ''' </summary>
    Private Shared Function SqlText(value As String) As String
        If value Is Nothing Then Return ""
        ' Only quotes change; all other characters, Unicode text included, pass through as they
        ' are, and the N prefix at the call sites keeps them as nvarchar.
        Return value.Replace("'", "''")
    End Function

End Class
