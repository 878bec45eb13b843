Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine


Partial Public Class FrmFloatingDaftarKol
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the SELECT text for the trial balance from the form's controls. CmbSarFasl picks the
    ''' account level the rows are grouped by, and RBtTaraz4, RBtTaraz6 or RBtTaraz8 picks the
    ''' column layout. The result is a String returned as Object. It is empty in three cases: the
    ''' combo text matches none of Items(0) to Items(7), none of the three radio buttons is checked,
    ''' or an exception is raised while building it. A caller cannot tell these cases apart by the
    ''' value alone.
    ''' </summary>
    Private Function GetQuery(ByVal TypeTaraz As Integer, ByVal selectedTypeCombo As Integer) As Object
        ' Every failure inside ends in the Catch and yields an empty string rather than an
        ' exception. This includes an out-of-range Items index, which happens when the combo holds
        ' fewer entries than the comparisons reach.
        Try

            '-------------------------------------------------------------

            Dim s As String = ""
            ' Sql gets a whole statement from exactly one level-and-layout branch below, or stays
            ' as initialised. The six- and eight-column statements start with DECLARE @Prv and SET
            ' @Prv before their SELECT. Whatever runs the returned text must therefore accept a
            ' small batch, not just a single SELECT. The integer CasePrv is written straight into
            ' the SET line, so the text carries @Prv as 0 or 1 and needs no parameter object.
            Dim Sql As String = ""
            ' where1 is the and-form of the account filter. Besides being appended to wheresearch,
            ' it is pasted directly after v in the previous-period part of the group-level
            ' six-column query. There it follows the ON condition of the last join and narrows the
            ' previous rows to the same account. Example: group 2 alone gives where " where
            ' IdGroup=2" and where1 " and IdGroup=2". where1 stays empty when ChkDouble is clear,
            ' so that query then adds nothing after v.
            Dim where1 As String = ""
            ' wheresearch gathers the filters for the rows of the selected period: date range,
            ' voucher range and account code. It is pasted right after the last INNER JOIN of the
            ' current-period part of each query. So it must start with where when a date or
            ' voucher term exists, and with and when it holds only the account filter.
            Dim wheresearch As String = ""

            ' v holds the condition for the previous-period rows of the six- and eight-column
            ' layouts, and where holds the account-code filter. where is rewritten in place
            ' further down, so its text depends on how far the method has run.
            Dim v As String = "", where As String = ""


            Dim CaseEnteringType As Integer = 0
            ' The account filter applies only when ChkDouble is checked. Only three checkbox
            ' combinations build it: group alone, group and kol, or group, kol and moein. Any
            ' other combination, such as kol without group, leaves where empty and applies no
            ' account filter.
            If ChkDouble.Checked Then
                ' Each branch starts where with lowercase where, and the later Replace calls that
                ' turn it into and match that exact spelling. The first test needs all three
                ' boxes, and each later branch needs the deeper boxes clear, so at most one branch
                ' runs. Example: group 1, kol 2 and moein 3 give " where IdGroup=1 and IdKol=2 and
                ' define_coding.Idmoein=3". Val drops surrounding spaces, so a group box holding "
                ' 1 " still gives IdGroup=1.
                If ChkGroupCoding.Checked And ChkKolCoding.Checked And ChkMoeinCoding.Checked Then
                    ' Val reads the leading number of the text and gives 0 when there is none. So
                    ' 12abc becomes 12 and an empty box becomes 0, and what reaches the SQL text
                    ' is the formatted number, not the raw input. IdGroup and IdKol carry no table
                    ' prefix while Idmoein is qualified with define_coding. The Replace call that
                    ' drops the prefix further down matches that exact spelling.
                    where = " where " & "IdGroup=" & Val(TxtIdGroupDouble.Text) & " and IdKol=" & Val(TxtIdkol.Text) & " and define_coding.Idmoein=" & Val(TxtIdmoein.Text)
                    CaseEnteringType = 3
                ElseIf ChkGroupCoding.Checked And ChkKolCoding.Checked And ChkMoeinCoding.Checked = False Then
                    ' Group and kol only. Example: TxtIdGroupDouble 4 and TxtIdkol 7 give " where
                    ' IdGroup=4 and IdKol=7". Neither column carries a table name, so the same
                    ' text reads correctly inside the joins through wheresearch and also after the
                    ' derived tables d or dd. Because no moein term is present, the Replace that
                    ' strips define_coding from the moein column changes nothing in this text.
                    where = " where " & "IdGroup=" & Val(TxtIdGroupDouble.Text) & " and IdKol=" & Val(TxtIdkol.Text)
                    CaseEnteringType = 2
                ElseIf ChkGroupCoding.Checked And ChkKolCoding.Checked = False And ChkMoeinCoding.Checked = False Then
                    CaseEnteringType = 1
                    ' Group only, the widest account filter. Example: a group box holding 05 gives
                    ' " where IdGroup=5", because Val reads the number and the concatenation
                    ' writes the formatted value without the leading zero. TxtIdkol and TxtIdmoein
                    ' are not read in this branch, so any text left in them has no effect once
                    ' their checkboxes are clear.
                    where = " where " & "IdGroup=" & Val(TxtIdGroupDouble.Text)

                End If

            End If
            ' '----------------TAnzimi BASED ON Date--------------------

            Dim whereDate As String = ""

            ' Date filter, inclusive at both ends. When ChkDate is checked but neither bound box
            ' is, whereDate stays empty and no date limit applies to the current rows.
            If ChkDate.Checked Then
                ' Both bounds apply. The to-date comparison is written first, but both are joined
                ' by and, so their order has no effect on the rows selected. Unlike the voucher
                ' filter below, no branch here tests whether the date text is empty; each ThisText
                ' value is used as it stands. The from-date used here is the same one that later
                ' bounds the previous-period rows, so both filters move together when it changes.
                If ChkAzDate.Checked And ChkTaDate.Checked Then
                    ' Single quotes in the date text are doubled so the value cannot end the N''
                    ' literal early; the N prefix makes it a Unicode literal. A from-date later
                    ' than the to-date gives an empty result, not an error.
                    whereDate = " where " & "ListsanadDouble.D_Date<=N'" & Replace(FarsiDateta.ThisText, "'", "''") & "' and ListsanadDouble.D_Date>=N'" & Replace(FarsiDateaz.ThisText, "'", "''") & "'"
                ElseIf ChkAzDate.Checked And ChkTaDate.Checked = False Then
                    ' From-date only. The same from-date also bounds the previous-period rows, as
                    ' their upper limit with <, so current and previous rows never share a row.
                    whereDate = " where " & " " & "ListsanadDouble.D_Date>=N'" & Replace(FarsiDateaz.ThisText, "'", "''") & "'"
                ElseIf ChkAzDate.Checked = False And ChkTaDate.Checked Then
                    ' To-date only. The current rows then run from the earliest voucher up to this
                    ' date, and with no from-date there are no separate previous-period rows to
                    ' report. In the six- and eight-column layouts every amount therefore lands in
                    ' the current or opening columns. BedPrv and BesPrv come out as 0 for every
                    ' account.
                    whereDate = " where " & "ListsanadDouble.D_Date<=N'" & Replace(FarsiDateta.ThisText, "'", "''") & "'"
                End If
            End If

            ' '-----------------------------------------------------

            Dim whereNumberSanad As String = ""
            ' Voucher number filter on IdManualSanad, inclusive at both ends.
            If (ChkMahdodiatsanad.Checked) Then
                ' A bound counts only when its checkbox is checked and its text box is not empty.
                ' If both boxes are checked but one text is empty, none of the three branches
                ' matches and no voucher filter is applied at all. Example: from 10 with the to
                ' box checked and empty gives no limit, not a lower limit of 10.
                If ChkAzSanad.Checked And TxtAzSanad.Text <> "" And ChkTaSanad.Checked And TxtTaSanad.Text <> "" Then
                    ' Val turns non-numeric text into 0. So a to-number typed as letters gives
                    ' IdManualSanad <= 0, and with a positive from-number the range returns
                    ' nothing.
                    whereNumberSanad = " where " & "ListsanadDouble.IdManualSanad >=" & Val(TxtAzSanad.Text) & " and ListsanadDouble.IdManualSanad <= " & Val(TxtTaSanad.Text) & ""
                ElseIf ChkAzSanad.Checked And TxtAzSanad.Text <> "" And ChkTaSanad.Checked = False Then
                    ' From-number only. Example: TxtAzSanad 25 gives " where
                    ' ListsanadDouble.IdManualSanad >=25"; the extra blank does not change the
                    ' SQL. This branch never reads TxtTaSanad, so any text left in the to box is
                    ' ignored once its checkbox is clear. Because IdManualSanad is also the join
                    ' key to ItemSanadDouble.IdListSanad, this range limits which voucher headers
                    ' contribute their line items.
                    whereNumberSanad = " where " & " " & "ListsanadDouble.IdManualSanad >=" & Val(TxtAzSanad.Text) & ""
                ElseIf ChkAzSanad.Checked = False And ChkTaSanad.Checked And TxtTaSanad.Text <> "" Then
                    ' Upper bound only. This branch needs the from checkbox unchecked, so a
                    ' checked from box with empty text leaves no voucher filter at all.
                    whereNumberSanad = " where " & "ListsanadDouble.IdManualSanad <=" & Val(TxtTaSanad.Text) & ""

                End If
            End If

            ' ''----------------------------------------------------
            '-------------------------------------------------
            wheresearch = ""
            ' The date and voucher parts each start with their own where, and only one of them may
            ' keep it. When both exist, the voucher part is turned into and and appended after the
            ' date part. When both are empty, wheresearch stays empty and the current rows are
            ' limited only by the account filter, if any.
            If whereDate <> "" And whereNumberSanad <> "" Then

                ' Replace is case-sensitive. The voucher string contains the lowercase word where
                ' only once, at its start, so exactly that word changes and only one WHERE keyword
                ' remains in the combined text.
                whereNumberSanad = whereNumberSanad.Replace("where", "and")

                ' whereDate supplies the only WHERE keyword; the result reads like where date
                ' bounds and IdManualSanad >= 10 and IdManualSanad <= 20.
                wheresearch = whereDate & whereNumberSanad
            Else
                ' Only the date part exists, so it keeps its own leading where, and that becomes
                ' the single WHERE keyword of the current-period part. If an account filter
                ' follows, it is added after it as an and-clause. Example: a from-date with group
                ' 3 gives the date bound followed by " and IdGroup=3".
                If whereDate <> "" And whereNumberSanad = "" Then
                    ' whereDate is copied as it is, with no Replace, because nothing precedes it
                    ' that already opened a WHERE clause.
                    wheresearch = whereDate
                Else
                    ' Only the voucher part exists, so it keeps its leading where. Example: from
                    ' 10 to 20 gives " where ListsanadDouble.IdManualSanad >=10 and
                    ' ListsanadDouble.IdManualSanad <= 20". When neither part exists, none of
                    ' these branches assigns, and wheresearch keeps the empty value set just
                    ' before this block.
                    If whereDate = "" And whereNumberSanad <> "" Then
                        wheresearch = whereNumberSanad
                    End If
                End If
            End If
            '-------------------------------------------------
            If where <> "" Then
                ' The account filter always comes after the date and voucher parts, so it is
                ' rewritten to start with and. When there is no date or voucher filter,
                ' wheresearch becomes just this and-clause. It then lands right after ON
                ' define_coding.refrence = ItemSanadDouble.Refrence and extends that join
                ' condition. On an INNER JOIN this keeps the same rows a WHERE would.
                where1 = where.Replace("where", "and")
                ' Replace returns a new string, so where itself still starts with where at this
                ' point. The layout branches below rely on that.
                wheresearch = wheresearch & where1
            End If
            ' Every level from Items(2) to Items(7) pastes where only after the derived table d,
            ' outside the joins. There define_coding is out of scope, so the prefix is dropped and
            ' the moein condition binds to the Idmoein column of d. IdGroup and IdKol need no
            ' change because they were written without a table prefix. where1 was taken above, so
            ' wheresearch keeps the prefix. Items(0) does not use where; Items(1) keeps it as it is.
            If CmbSarFasl.Text <> CmbSarFasl.Items(1) Then where = where.Replace("define_coding.Idmoein", "Idmoein")


            '----------------TAnzimi BASED ON Taraz--------------------


            '-----------------------------------------------------

            v = ""

            '---------------- More 6 Moa----------------------
            Dim CasePrv As Integer = 0
            ' Previous-period condition for the six-column layout. It is set only when a from-date
            ' is given, because previous amounts are those dated before it. A to-date alone leaves
            ' v empty and CasePrv 0.
            If RBtTaraz6.Checked Then
                ' The six-column queries append where after their own WHERE StatusOnBalanceSheet
                ' <> 0, so its leading where must become and there. The eight-column queries keep
                ' the leading where, because they append it straight after the derived table alias
                ' d, where it opens a new WHERE clause. This Replace therefore belongs only in the
                ' six-column branch. It runs after where1 was taken from the unchanged text, so
                ' wheresearch is not affected.
                where = where.Replace("where", "and")
                ' The from-date counts here only when ChkDate is also checked. That is the same
                ' gate that controls whereDate. So the current rows and the previous rows either
                ' both use the from-date or neither does. Without this outer test, a checked
                ' ChkAzDate under a cleared ChkDate would split the periods while the current rows
                ' stayed unfiltered by date. Every row before the from-date would then be counted
                ' as both current and previous.
                If ChkDate.Checked Then
                    ' The to-date plays no part in v. The previous rows are bounded only above by
                    ' the from-date, so they reach back to the earliest voucher in the table.
                    ' Their voucher numbers are not limited either, so a voucher range narrows
                    ' only the current columns.
                    If ChkAzDate.Checked Then
                        ' The leading AND lets v follow either an ON clause (six columns) or WHERE
                        ' StatusOnBalanceSheet <> 0 (eight columns). Both insertion points already
                        ' hold a condition. Strict < keeps the from-date itself out of the
                        ' previous rows, because the current rows take it with >=. Example: with
                        ' from-date D, a row dated D counts once as current, and a row dated
                        ' before D counts once as previous, never both. The previous rows take no
                        ' voucher-number limit; only this date bound and, in the eight-column
                        ' layout, StatusOnBalanceSheet restrict them.
                        v = " AND ListsanadDouble.d_date < N'" & Replace(FarsiDateaz.ThisText, "'", "''") & "'"
                        ' CasePrv becomes @Prv inside the SQL text. While it is 0, the
                        ' previous-period branch of each UNION ALL still runs with no date limit
                        ' at all, so it returns every row a second time. Only the @Prv CASE keeps
                        ' those rows out of BedPrv and BesPrv, and BedMon and BesMon only take
                        ' stat = 0 rows. Without this gate every amount would be counted twice.
                        ' Example: one line of 500 debit with no from-date gives a stat = 0 row
                        ' and a stat = 1 row; with @Prv 0 the totals are BedMon 500 and BedPrv 0,
                        ' not 1000.
                        CasePrv = 1
                    End If
                End If

            ElseIf RBtTaraz8.Checked Then
                '--------------------------
                If ChkDate.Checked Then
                    ' The eight-column layout uses the same previous-period rule but leaves where
                    ' untouched. Its queries place where after AS d, where it must open a new
                    ' WHERE clause.
                    If ChkAzDate.Checked Then
                        ' The text is identical to the six-column v, so a change to the
                        ' previous-period date rule has to be made in both branches. In the
                        ' eight-column queries v follows WHERE StatusOnBalanceSheet <> 0 inside
                        ' the stat = 1 part, so its leading AND joins that condition. Example:
                        ' from-date D gives previous rows with StatusOnBalanceSheet not 0 and
                        ' d_date before D.
                        v = " AND ListsanadDouble.d_date < N'" & Replace(FarsiDateaz.ThisText, "'", "''") & "'"
                        ' With @Prv 1 the stat = 1 rows feed BedPrv and BesPrv. Example: a
                        ' previous line of 700 credit adds 700 to BesPrv. The same line never
                        ' enters BesMon or BesPrim, because both need stat = 0. If the from-date
                        ' box were unchecked, CasePrv would stay 0 and that 700 would vanish from
                        ' every column.
                        CasePrv = 1
                    End If
                End If
                '-------------------------------------------
            End If
            Dim CasePrim As Integer = 0
            '-----------------------------------------------
            If CmbSarFasl.Text = CmbSarFasl.Items(0) Then

                ' This chain handles the group level, keyed by Idgroup alone. The four-column
                ' query sums bed and bes of the filtered rows per group. The six- and eight-column
                ' queries below build a UNION ALL of two row sets. Rows with stat = 0 pass
                ' wheresearch and feed the current columns. Rows with stat = 1 pass only v and
                ' feed BedPrv and BesPrv, and only when @Prv is 1. UNION ALL is needed rather than
                ' UNION: two voucher lines with the same voucher, account, amounts and date are
                ' identical rows, and UNION would keep only one of them. The six-column query then
                ' drops every row whose StatusOnBalanceSheet is 0, from both sets. The
                ' eight-column query keeps such current rows as BedPrim and BesPrim, puts the rest
                ' in BedMon and BesMon, and filters StatusOnBalanceSheet <> 0 inside its
                ' previous-period branch.
                If RBtTaraz4.Checked Then

                    ' MandehBed and MandehBes split the net amount into two columns that never go
                    ' below zero. Example: BedMon 1500 and BesMon 400 give MandehBed 1100 and
                    ' MandehBes 0; equal sums make both 0. The name comes from the define_coding
                    ' row of the group whose idKol is 0. As a scalar subquery it must match at
                    ' most one row or the whole query fails, and it gives NULL when no row
                    ' matches. The outer WHERE drops groups whose debit and credit sums are both
                    ' zero or less.
                    Sql = "SELECT * " & vbCrLf &
                                         ",MandehBed = CASE WHEN (BedMon - BesMon) <= 0 THEN 0 ELSE (BedMon - BesMon) END " & vbCrLf &
                                         ",MandehBes = CASE WHEN (BesMon - BedMon) <= 0 THEN 0 ELSE (BesMon - BedMon) END " & vbCrLf &
                                         ",( SELECT nam FROM Define_Coding WHERE Idgroup = d.Idgroup AND idKol = 0 ) AS nam FROM ( SELECT define_coding.Idgroup ,SUM(bed) AS BedMon " & vbCrLf &
                                         ",SUM(bes) AS BesMon FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad " & vbCrLf &
                                         "INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " & wheresearch & " GROUP BY define_coding.Idgroup ) " & vbCrLf &
                                         "AS d WHERE ( d.BedMon > 0 OR d.BesMon > 0 )"
                ElseIf RBtTaraz6.Checked Then

                    '------------------------------
                    Sql = "DECLARE @Prv INT " & vbCrLf &
                 "SET @Prv = " & CasePrv & vbCrLf &
                  "SELECT * " & vbCrLf &
                  ",MandehBed = CASE WHEN ((BedMon + BedPrv) - (BesMon + BesPrv)) <= 0 THEN 0 ELSE ((BedMon + BedPrv) - (BesMon + BesPrv)) END  " & vbCrLf &
                  ",MandehBes = CASE WHEN ((BesMon + Besprv) - (BedMon + BedPrv)) <= 0 THEN 0 ELSE ((BesMon + Besprv) - (BedMon + BedPrv)) END " & vbCrLf &
                  "FROM (SELECT  ( SELECT nam FROM define_coding WHERE idgroup = dd.idgroup AND idkol = 0 ) AS nam" & vbCrLf &
                  ",( SELECT refrence FROM define_coding WHERE idgroup = dd.idgroup AND idkol = 0 ) AS refrence" & vbCrLf &
                  ",SUM(BedPrv) AS BedPrv" &
                  ",SUM(BesPrv) AS BesPrv" &
                  ",SUM(BedMon) AS BedMon" &
                  ",SUM(BesMon) AS BesMon " & vbCrLf &
                  "FROM (SELECT * " & vbCrLf &
                "        ,BedMon = CASE WHEN stat = 0 THEN bed ELSE 0 END   " & vbCrLf &
                "        ,BesMon = CASE WHEN stat = 0 THEN bes ELSE 0 END " & vbCrLf &
                "        ,BedPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bed ELSE 0 END     ELSE 0 END    " & vbCrLf &
                "        ,BesPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bes ELSE 0 END     ELSE 0 END   " & vbCrLf &
                "        FROM(SELECT  stat = 0   " & vbCrLf &
                "        ,bed " & vbCrLf &
                "        ,Bes " & vbCrLf &
                "        ,define_coding.Idgroup " & vbCrLf &
                "        ,IdManualSanad " & vbCrLf &
                "        ,StatusOnBalanceSheet " & vbCrLf &
                "        ,ListsanadDouble.d_date" & vbCrLf &
                "        FROM " & vbCrLf &
                "        ListsanadDouble " & vbCrLf &
                "        INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad " & vbCrLf &
                "        INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " & wheresearch & vbCrLf &
                 "         UNION ALL " & vbCrLf &
                "         SELECT stat = 1  " & vbCrLf &
                "          ,bed AS BedPrv   " & vbCrLf &
                "          ,Bes  " & vbCrLf &
                "          ,define_coding.Idgroup  " & vbCrLf &
                "          ,IdManualSanad  " & vbCrLf &
                "          ,StatusOnBalanceSheet  " & vbCrLf &
                "          ,ListsanadDouble.d_date " & vbCrLf &
                "          FROM  " & vbCrLf &
                "          ListsanadDouble  " & vbCrLf &
                "         INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad  " & vbCrLf &
                "        INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " & v & where1 & ") AS d  " & vbCrLf &
                "        WHERE  " & vbCrLf &
                "         StatusOnBalanceSheet <> 0" & vbCrLf &
                "         ) " & vbCrLf &
                "         AS dd GROUP BY Idgroup " & vbCrLf &
                "         ) AS ddd " & vbCrLf &
                "WHERE (" & vbCrLf &
                "       ddd.BedMon > 0" & vbCrLf &
                "       OR ddd.BesMon > 0" & vbCrLf &
                "       OR ddd.BedPrv > 0" & vbCrLf &
                "       OR ddd.BesPrv > 0" & vbCrLf &
                "       )"
                ElseIf RBtTaraz8.Checked Then


                    '------------------------------------
                    Sql = "DECLARE @Prv INT " & vbCrLf &
                             "SET @Prv = " & CasePrv & vbCrLf &
                              "SELECT * " & vbCrLf &
                              ",MandehBed = CASE WHEN ((BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv)) <= 0 THEN 0 ELSE ((BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv)) END " & vbCrLf &
                              ",MandehBes = CASE WHEN ((BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv)) <= 0 THEN 0 ELSE ((BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv)) END" & vbCrLf &
                              "FROM (SELECT  ( SELECT nam FROM define_coding WHERE idgroup = dd.idgroup AND idkol = 0 ) AS nam" & vbCrLf &
                                           ",( SELECT refrence FROM define_coding WHERE idgroup = dd.idgroup AND idkol = 0 ) AS refrence" & vbCrLf &
                                           ",SUM(BedPrim) AS BedPrim" & vbCrLf &
                                           ",SUM(BesPrim) AS BesPrim" & vbCrLf &
                                           ",SUM(BedPrv) AS BedPrv" & vbCrLf &
                                           ",SUM(BesPrv) AS BesPrv" &
                                           ",SUM(BedMon) AS BedMon" &
                                           ",SUM(BesMon) AS BesMon" & vbCrLf &
            "        FROM (SELECT * " & vbCrLf &
            "        ,BedPrim = CASE WHEN stat = 0  AND StatusOnBalanceSheet = 0 THEN bed ELSE 0 END  " & vbCrLf &
            "        ,BesPrim = CASE WHEN stat = 0  AND StatusOnBalanceSheet = 0 THEN bes ELSE 0 END" & vbCrLf &
            "        ,BedMon = CASE WHEN stat = 0 AND  StatusOnBalanceSheet <> 0 THEN bed ELSE 0 END " & vbCrLf &
            "        ,BesMon = CASE WHEN stat = 0  AND StatusOnBalanceSheet <> 0 THEN bes ELSE 0 END " & vbCrLf &
             "        ,BedPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bed ELSE 0 END ELSE 0 END " & vbCrLf &
          "        ,BesPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bes ELSE 0 END ELSE 0 END  " & vbCrLf &
            "        FROM(SELECT  stat = 0  " & vbCrLf &
            "        ,bed" & vbCrLf &
            "        ,Bes" & vbCrLf &
            "        ,define_coding.Idgroup" & vbCrLf &
            "        ,IdManualSanad" & vbCrLf &
            "        ,StatusOnBalanceSheet" & vbCrLf &
            "        ,ListsanadDouble.d_date" & vbCrLf &
            "        FROM" & vbCrLf &
            "        ListsanadDouble" & vbCrLf &
            "        INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad" & vbCrLf &
            "        INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " & wheresearch & vbCrLf &
             "         UNION ALL" & vbCrLf &
           "        SELECT stat = 1" & vbCrLf &
            "          ,bed AS BedPrv" & vbCrLf &
             "          ,Bes" & vbCrLf &
            "          ,define_coding.Idgroup" & vbCrLf &
            "          ,IdManualSanad" & vbCrLf &
            "          ,StatusOnBalanceSheet" & vbCrLf &
            "          ,ListsanadDouble.d_date" & vbCrLf &
            "          FROM " & vbCrLf &
            "          ListsanadDouble " & vbCrLf &
            "          INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad " & vbCrLf &
            "          INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence" & vbCrLf &
            "          WHERE " & vbCrLf &
            "           StatusOnBalanceSheet <> 0 " & v & ") AS d " & vbCrLf &
            "          )" & vbCrLf &
            "          AS dd GROUP BY Idgroup" & vbCrLf &
            "          ) AS ddd" & vbCrLf &
            "WHERE (" & vbCrLf &
             "       ddd.BedMon > 0" & vbCrLf &
             "       OR ddd.BesMon > 0" & vbCrLf &
                     "       OR BedPrim > 0 " & vbCrLf &
           "       OR BesPrim > 0  " & vbCrLf &
             "       )"
                    '----------------------------------

                End If
                '-------------------------
            ElseIf CmbSarFasl.Text = CmbSarFasl.Items(1) Then


                ' Level keyed by group and kol. In the six-column query the account filter is
                ' appended after WHERE StatusOnBalanceSheet <> 0, so it narrows the previous rows
                ' as well as the current ones. The eight-column query groups by idgroup and idkol,
                ' and its lookups read idgroup through max(dd.idgroup).
                If RBtTaraz4.Checked Then

                    ' ISNULL turns a missing name into an empty string, so a kol without a name
                    ' row shows an empty name instead of NULL. The name row is the one with
                    ' Idmoein 0 under that group and kol. The blank text before wheresearch keeps
                    ' it after the last join, as at the group level.
                    Sql = "SELECT * " & vbCrLf &
                                         ",MandehBed = CASE WHEN (BedMon - BesMon) <= 0 THEN 0 ELSE (BedMon - BesMon) END " & vbCrLf &
                                         ",MandehBes = CASE WHEN (BesMon - BedMon) <= 0 THEN 0 ELSE (BesMon - BedMon) END " & vbCrLf &
                                         ",ISNULL(( ( SELECT nam FROM Define_Coding WHERE Idgroup = d.Idgroup AND idKol = d.IdKol AND Idmoein = 0 ) )" & "  " & ", '' ) AS nam FROM ( SELECT define_coding.Idgroup " & vbCrLf &
                                         ",define_coding.idKol" & vbCrLf &
                                         ",SUM(bed) AS BedMon " & vbCrLf &
                                         ",SUM(bes) AS BesMon FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad " & vbCrLf &
      "INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " & vbCrLf &
      " " & wheresearch & " " & " " & "GROUP BY Idgroup ,idkol ) " & vbCrLf &
            "AS d WHERE ( d.BedMon > 0 OR d.BesMon > 0 )"
                ElseIf RBtTaraz6.Checked Then

                    '------------------------------
                    Sql = "DECLARE @Prv INT " & vbCrLf &
                 "SET @Prv = " & CasePrv & vbCrLf &
                  "SELECT * " & vbCrLf &
                  ",MandehBed = CASE WHEN ((BedMon + BedPrv) - (BesMon + BesPrv)) <= 0 THEN 0 ELSE ((BedMon + BedPrv) - (BesMon + BesPrv)) END  " & vbCrLf &
                  ",MandehBes = CASE WHEN ((BesMon + Besprv) - (BedMon + BedPrv)) <= 0 THEN 0 ELSE ((BesMon + Besprv) - (BedMon + BedPrv)) END " & vbCrLf &
                  "FROM (SELECT  ( ( SELECT nam FROM define_coding WHERE idgroup = dd.idgroup AND idkol = dd.idKol AND Idmoein = 0 ) ) AS nam " & vbCrLf &
                  ",( SELECT refrence FROM define_coding WHERE idgroup = dd.idgroup AND idkol = dd.idKol AND Idmoein = 0 ) AS refrence" & vbCrLf &
                  ",SUM(BedPrv) AS BedPrv" &
                  ",SUM(BesPrv) AS BesPrv" &
                  ",SUM(BedMon) AS BedMon" &
                  ",SUM(BesMon) AS BesMon " & vbCrLf &
                  "FROM (SELECT * " & vbCrLf &
                "        ,BedMon = CASE WHEN stat = 0 THEN bed ELSE 0 END   " & vbCrLf &
                "        ,BesMon = CASE WHEN stat = 0 THEN bes ELSE 0 END " & vbCrLf &
                "        ,BedPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bed ELSE 0 END     ELSE 0 END    " & vbCrLf &
                "        ,BesPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bes ELSE 0 END     ELSE 0 END   " & vbCrLf &
                "        FROM(SELECT  stat = 0   " & vbCrLf &
                "        ,bed " & vbCrLf &
                "        ,Bes " & vbCrLf &
                "        ,define_coding.Idgroup " & vbCrLf &
                 "        ,define_coding.idKol" & vbCrLf &
                "        ,IdManualSanad " & vbCrLf &
                "        ,StatusOnBalanceSheet " & vbCrLf &
                "        ,ListsanadDouble.d_date" & vbCrLf &
                "        FROM " & vbCrLf &
                "        ListsanadDouble " & vbCrLf &
                "        INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad " & vbCrLf &
                "        INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " & wheresearch & vbCrLf &
                 "         UNION ALL " & vbCrLf &
                "         SELECT stat = 1  " & vbCrLf &
                "          ,bed AS BedPrv   " & vbCrLf &
                "          ,Bes  " & vbCrLf &
                "          ,define_coding.Idgroup  " & vbCrLf &
                "          ,define_coding.idKol" & vbCrLf &
                "          ,IdManualSanad  " & vbCrLf &
                "          ,StatusOnBalanceSheet  " & vbCrLf &
                "          ,ListsanadDouble.d_date " & vbCrLf &
                "          FROM  " & vbCrLf &
                "          ListsanadDouble  " & vbCrLf &
                "         INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad  " & vbCrLf &
                "        INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " & v & ") AS d  " & vbCrLf &
                "        WHERE  " & vbCrLf &
                "         StatusOnBalanceSheet <> 0 " & where & ") " & vbCrLf &
                "         AS dd GROUP BY Idgroup ,idkol" & vbCrLf &
                "         ) AS ddd " & vbCrLf &
                "WHERE (" & vbCrLf &
                "       ddd.BedMon > 0" & vbCrLf &
                "       OR ddd.BesMon > 0" & vbCrLf &
                "       OR ddd.BedPrv > 0" & vbCrLf &
                "       OR ddd.BesPrv > 0" & vbCrLf &
                "       )"
                ElseIf RBtTaraz8.Checked Then


                    '------------------------------------
                    Sql = "DECLARE @Prv INT " & vbCrLf &
                             "SET @Prv = " & CasePrv & vbCrLf &
                              "SELECT * " & vbCrLf &
                              ",MandehBed = CASE WHEN ((BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv)) <= 0 THEN 0 ELSE ((BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv)) END " & vbCrLf &
                              ",MandehBes = CASE WHEN ((BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv)) <= 0 THEN 0 ELSE ((BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv)) END" & vbCrLf &
                              "FROM (SELECT  ( ( SELECT nam FROM define_coding WHERE idgroup = max(dd.idgroup) AND idkol = dd.idkol AND Idmoein = 0 ) ) AS nam" & vbCrLf &
                                           ",( SELECT refrence FROM define_coding WHERE idgroup = max(dd.idgroup) AND idkol = dd.idkol AND Idmoein = 0 ) AS refrence" & vbCrLf &
                                           ",SUM(BedPrim) AS BedPrim" & vbCrLf &
                                           ",SUM(BesPrim) AS BesPrim" & vbCrLf &
                                           ",SUM(BedPrv) AS BedPrv" & vbCrLf &
                                           ",SUM(BesPrv) AS BesPrv" &
                                           ",SUM(BedMon) AS BedMon" &
                                           ",SUM(BesMon) AS BesMon" & vbCrLf &
            "        FROM (SELECT * " & vbCrLf &
            "        ,BedPrim = CASE WHEN stat = 0  AND StatusOnBalanceSheet = 0 THEN bed ELSE 0 END  " & vbCrLf &
            "        ,BesPrim = CASE WHEN stat = 0  AND StatusOnBalanceSheet = 0 THEN bes ELSE 0 END" & vbCrLf &
                     "        ,BedMon = CASE WHEN stat = 0  AND StatusOnBalanceSheet <> 0 THEN bed ELSE 0 END " & vbCrLf &
            "        ,BesMon = CASE WHEN stat = 0  AND StatusOnBalanceSheet <> 0 THEN bes ELSE 0 END " & vbCrLf &
             "        ,BedPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bed ELSE 0 END ELSE 0 END " & vbCrLf &
          "        ,BesPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bes ELSE 0 END ELSE 0 END  " & vbCrLf &
            "        FROM(SELECT  stat = 0  " & vbCrLf &
            "        ,bed" & vbCrLf &
            "        ,Bes" & vbCrLf &
            "        ,define_coding.Idgroup" & vbCrLf &
                     "        ,define_coding.idkol" & vbCrLf &
            "        ,IdManualSanad" & vbCrLf &
            "        ,StatusOnBalanceSheet" & vbCrLf &
            "        ,ListsanadDouble.d_date" & vbCrLf &
            "        FROM" & vbCrLf &
            "        ListsanadDouble" & vbCrLf &
            "        INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad" & vbCrLf &
            "        INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " & wheresearch & vbCrLf &
     "         UNION ALL" & vbCrLf &
            "        SELECT stat = 1" & vbCrLf &
            "          ,bed AS BedPrv" & vbCrLf &
     "          ,Bes" & vbCrLf &
            "          ,define_coding.Idgroup" & vbCrLf &
             "          ,define_coding.idkol" & vbCrLf &
            "          ,IdManualSanad" & vbCrLf &
            "          ,StatusOnBalanceSheet" & vbCrLf &
            "          ,ListsanadDouble.d_date" & vbCrLf &
            "          FROM " & vbCrLf &
            "          ListsanadDouble " & vbCrLf &
            "          INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad " & vbCrLf &
            "          INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence" & vbCrLf &
            "          WHERE " & vbCrLf &
            "           StatusOnBalanceSheet <> 0 " & v & ") AS d " & where & vbCrLf &
            "          )" & vbCrLf &
            "          AS dd GROUP BY Idgroup ,idkol" & vbCrLf &
            "          ) AS ddd" & vbCrLf &
            "WHERE (" & vbCrLf &
             "       ddd.BedMon > 0" & vbCrLf &
             "       OR ddd.BesMon > 0" & vbCrLf &
                     "       OR BedPrim > 0 " & vbCrLf &
           "       OR BesPrim > 0  " & vbCrLf &
             "       )"
                    '----------------------
                End If
            ElseIf CmbSarFasl.Text = CmbSarFasl.Items(2) Then


                ' Level keyed by group, kol and moein.
                If RBtTaraz4.Checked Then

                    ' Grouping key and name lookup both use group, kol and moein, so each output
                    ' row is one moein named from its own define_coding row whose IdTafsil is 0.
                    ' If no such row exists, nam is NULL, because this level has no ISNULL around
                    ' the lookup.
                    Sql = "SELECT * " & vbCrLf &
                                         ",MandehBed = CASE WHEN (BedMon - BesMon) <= 0 THEN 0 ELSE (BedMon - BesMon) END " & vbCrLf &
                                         ",MandehBes = CASE WHEN (BesMon - BedMon) <= 0 THEN 0 ELSE (BesMon - BedMon) END " & vbCrLf &
                                         ",(( SELECT nam FROM Define_Coding WHERE Idgroup = d.Idgroup AND idKol = d.IdKol AND Idmoein = d.Idmoein AND IdTafsil = 0 ) )" & "  " & " AS nam FROM ( SELECT define_coding.Idgroup " & vbCrLf &
                                         ",define_coding.idKol" & vbCrLf &
                                         ",define_coding.Idmoein" & vbCrLf &
                                         ",SUM(bed) AS BedMon " & vbCrLf &
                                         ",SUM(bes) AS BesMon FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad " & vbCrLf &
      "INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " & vbCrLf &
      " " & wheresearch & " " & " " & "GROUP BY Idgroup ,idKol ,define_coding.Idmoein ) " & vbCrLf &
            "AS d WHERE ( d.BedMon > 0 OR d.BesMon > 0 )"
                ElseIf RBtTaraz6.Checked Then

                    '------------------------------
                    Sql = "DECLARE @Prv INT " & vbCrLf &
                 "SET @Prv = " & CasePrv & vbCrLf &
                  "SELECT * " & vbCrLf &
                  ",MandehBed = CASE WHEN ((BedMon + BedPrv) - (BesMon + BesPrv)) <= 0 THEN 0 ELSE ((BedMon + BedPrv) - (BesMon + BesPrv)) END  " & vbCrLf &
                  ",MandehBes = CASE WHEN ((BesMon + Besprv) - (BedMon + BedPrv)) <= 0 THEN 0 ELSE ((BesMon + Besprv) - (BedMon + BedPrv)) END " & vbCrLf &
                  "FROM (SELECT  ( ( SELECT nam FROM define_coding WHERE idgroup = dd.idgroup AND idkol = dd.idKol AND Idmoein = dd.Idmoein AND IdTafsil = 0 ) ) AS nam " & vbCrLf &
                  ",( SELECT refrence FROM define_coding WHERE idgroup = dd.idgroup AND idkol = dd.idKol AND Idmoein = dd.Idmoein AND IdTafsil = 0 ) AS refrence" & vbCrLf &
                  ",SUM(BedPrv) AS BedPrv" &
                  ",SUM(BesPrv) AS BesPrv" &
                  ",SUM(BedMon) AS BedMon" &
                  ",SUM(BesMon) AS BesMon " & vbCrLf &
                  "FROM (SELECT * " & vbCrLf &
                "        ,BedMon = CASE WHEN stat = 0 THEN bed ELSE 0 END   " & vbCrLf &
                "        ,BesMon = CASE WHEN stat = 0 THEN bes ELSE 0 END " & vbCrLf &
                "        ,BedPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bed ELSE 0 END     ELSE 0 END    " & vbCrLf &
                "        ,BesPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bes ELSE 0 END     ELSE 0 END   " & vbCrLf &
                "        FROM(SELECT  stat = 0   " & vbCrLf &
                "        ,bed " & vbCrLf &
                "        ,Bes " & vbCrLf &
                "        ,define_coding.Idgroup " & vbCrLf &
                 "        ,define_coding.idKol" & vbCrLf &
      "        ,define_coding.Idmoein" & vbCrLf &
                "        ,IdManualSanad " & vbCrLf &
                "        ,StatusOnBalanceSheet " & vbCrLf &
                "        ,ListsanadDouble.d_date" & vbCrLf &
                "        FROM " & vbCrLf &
                "        ListsanadDouble " & vbCrLf &
                "        INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad " & vbCrLf &
                "        INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " & wheresearch & vbCrLf &
                 "         UNION ALL " & vbCrLf &
                "         SELECT stat = 1  " & vbCrLf &
                "          ,bed AS BedPrv   " & vbCrLf &
                "          ,Bes  " & vbCrLf &
                "          ,define_coding.Idgroup  " & vbCrLf &
                "          ,define_coding.idKol" & vbCrLf &
          "          ,define_coding.Idmoein" & vbCrLf &
                "          ,IdManualSanad  " & vbCrLf &
                "          ,StatusOnBalanceSheet  " & vbCrLf &
                "          ,ListsanadDouble.d_date " & vbCrLf &
                "          FROM  " & vbCrLf &
                "          ListsanadDouble  " & vbCrLf &
                "         INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad  " & vbCrLf &
                "        INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " & v & ") AS d  " & vbCrLf &
                "        WHERE  " & vbCrLf &
                "         StatusOnBalanceSheet <> 0 " & where & ") " & vbCrLf &
                "         AS dd GROUP BY Idgroup ,idkol ,Idmoein" & vbCrLf &
                "         ) AS ddd " & vbCrLf &
                "WHERE (" & vbCrLf &
                "       ddd.BedMon > 0" & vbCrLf &
                "       OR ddd.BesMon > 0" & vbCrLf &
                "       OR ddd.BedPrv > 0" & vbCrLf &
                "       OR ddd.BesPrv > 0" & vbCrLf &
                "       )"
                ElseIf RBtTaraz8.Checked Then


                    '------------------------------------
                    Sql = "DECLARE @Prv INT " & vbCrLf &
                             "SET @Prv = " & CasePrv & vbCrLf &
                              "SELECT * " & vbCrLf &
                              ",MandehBed = CASE WHEN ((BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv)) <= 0 THEN 0 ELSE ((BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv)) END " & vbCrLf &
                              ",MandehBes = CASE WHEN ((BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv)) <= 0 THEN 0 ELSE ((BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv)) END" & vbCrLf &
                              "FROM (SELECT  ( ( SELECT nam FROM define_coding WHERE idgroup = dd.idgroup AND idkol = dd.idkol AND Idmoein = dd.Idmoein AND idtafsil = 0 ) ) AS nam" & vbCrLf &
                                           ",( SELECT refrence FROM define_coding WHERE idgroup = dd.idgroup AND idkol = dd.idkol AND Idmoein = 0 ) AS refrence" & vbCrLf &
                                           ",SUM(BedPrim) AS BedPrim" & vbCrLf &
                                           ",SUM(BesPrim) AS BesPrim" & vbCrLf &
                                           ",SUM(BedPrv) AS BedPrv" & vbCrLf &
                                           ",SUM(BesPrv) AS BesPrv" &
                                           ",SUM(BedMon) AS BedMon" &
                                           ",SUM(BesMon) AS BesMon" & vbCrLf &
            "        FROM (SELECT * " & vbCrLf &
            "        ,BedPrim = CASE WHEN stat = 0  AND StatusOnBalanceSheet = 0 THEN bed ELSE 0 END  " & vbCrLf &
            "        ,BesPrim = CASE WHEN stat = 0  AND StatusOnBalanceSheet = 0 THEN bes ELSE 0 END" & vbCrLf &
                     "        ,BedMon = CASE WHEN stat = 0  AND StatusOnBalanceSheet <> 0 THEN bed ELSE 0 END " & vbCrLf &
            "        ,BesMon = CASE WHEN stat = 0  AND StatusOnBalanceSheet <> 0 THEN bes ELSE 0 END " & vbCrLf &
             "        ,BedPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bed ELSE 0 END ELSE 0 END " & vbCrLf &
          "        ,BesPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bes ELSE 0 END ELSE 0 END  " & vbCrLf &
            "        FROM(SELECT  stat = 0  " & vbCrLf &
            "        ,bed" & vbCrLf &
            "        ,Bes" & vbCrLf &
            "        ,define_coding.Idgroup" & vbCrLf &
                     "        ,define_coding.idkol" & vbCrLf &
             "        ,define_coding.Idmoein" & vbCrLf &
            "        ,IdManualSanad" & vbCrLf &
            "        ,StatusOnBalanceSheet" & vbCrLf &
            "        ,ListsanadDouble.d_date" & vbCrLf &
            "        FROM" & vbCrLf &
            "        ListsanadDouble" & vbCrLf &
            "        INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad" & vbCrLf &
            "        INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " & wheresearch & vbCrLf &
     "         UNION ALL" & vbCrLf &
            "        SELECT stat = 1" & vbCrLf &
            "          ,bed AS BedPrv" & vbCrLf &
     "          ,Bes" & vbCrLf &
            "          ,define_coding.Idgroup" & vbCrLf &
             "          ,define_coding.idkol" & vbCrLf &
            "          ,define_coding.Idmoein" & vbCrLf &
            "          ,IdManualSanad" & vbCrLf &
            "          ,StatusOnBalanceSheet" & vbCrLf &
            "          ,ListsanadDouble.d_date" & vbCrLf &
            "          FROM " & vbCrLf &
            "          ListsanadDouble" & vbCrLf &
            "          INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad" & vbCrLf &
            "          INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence" & vbCrLf &
            "          WHERE " & vbCrLf &
            "           StatusOnBalanceSheet <> 0 " & v & ") AS d " & where & vbCrLf &
            "          )" & vbCrLf &
            "          AS dd GROUP BY idkol ,Idgroup ,Idmoein" & vbCrLf &
            "          ) AS ddd" & vbCrLf &
            "WHERE (" & vbCrLf &
             "       ddd.BedMon > 0" & vbCrLf &
             "       OR ddd.BesMon > 0" & vbCrLf &
                     "       OR BedPrim > 0 " & vbCrLf &
           "       OR BesPrim > 0  " & vbCrLf &
             "       )"
                    '----------------------
                End If
            ElseIf CmbSarFasl.Text = CmbSarFasl.Items(3) Then

                ' Level keyed by all four codes down to IdTafsil. The six-column balance adds
                ' previous to current amounts. Example: BedPrv 1000, BesPrv 500, BedMon 300 and
                ' BesMon 200 give 1300 against 700, so MandehBed is 600 and MandehBes is 0.
                If RBtTaraz4.Checked Then

                    ' The name lookup matches on all four codes, so each row is named from exactly
                    ' the define_coding entry its amounts were summed for.
                    Sql = "SELECT * " & vbCrLf &
                                         ",MandehBed = CASE WHEN (BedMon - BesMon) <= 0 THEN 0 ELSE (BedMon - BesMon) END " & vbCrLf &
                                         ",MandehBes = CASE WHEN (BesMon - BedMon) <= 0 THEN 0 ELSE (BesMon - BedMon) END " & vbCrLf &
                                         ",( ( SELECT nam FROM Define_Coding WHERE Idgroup = d.Idgroup AND idKol = d.IdKol AND Idmoein = d.Idmoein AND IdTafsil = d.IdTafsil ) )" & "  " & " AS nam FROM ( SELECT define_coding.Idgroup " & vbCrLf &
                                         ",define_coding.idKol" & vbCrLf &
                                         ",define_coding.Idmoein" & vbCrLf &
                                         ",define_coding.IdTafsil" & vbCrLf &
                                         ",SUM(bed) AS BedMon " & vbCrLf &
                                         ",SUM(bes) AS BesMon FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad " & vbCrLf &
      "INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " & vbCrLf &
      " " & wheresearch & " " & " " & "GROUP BY Idgroup ,IdKol ,define_coding.idmoein ,define_coding.IdTafsil ) " & vbCrLf &
            "AS d WHERE ( d.BedMon > 0 OR d.BesMon > 0 )"
                ElseIf RBtTaraz6.Checked Then

                    '------------------------------
                    Sql = "DECLARE @Prv INT " & vbCrLf &
                 "SET @Prv = " & CasePrv & vbCrLf &
                  "SELECT * " & vbCrLf &
                  ",MandehBed = CASE WHEN ((BedMon + BedPrv) - (BesMon + BesPrv)) <= 0 THEN 0 ELSE ((BedMon + BedPrv) - (BesMon + BesPrv)) END  " & vbCrLf &
                  ",MandehBes = CASE WHEN ((BesMon + Besprv) - (BedMon + BedPrv)) <= 0 THEN 0 ELSE ((BesMon + Besprv) - (BedMon + BedPrv)) END " & vbCrLf &
                  "FROM (SELECT  ( ( SELECT nam FROM define_coding WHERE idgroup = dd.idgroup AND idkol = dd.idKol AND Idmoein = dd.Idmoein AND IdTafsil = dd.IdTafsil )" & "  " & ") AS nam " & vbCrLf &
                  ",( SELECT refrence FROM define_coding WHERE idgroup = dd.idgroup AND idkol = dd.idKol AND Idmoein = dd.Idmoein AND IdTafsil = dd.IdTafsil ) AS refrence" & vbCrLf &
                  ",SUM(BedPrv) AS BedPrv" &
                  ",SUM(BesPrv) AS BesPrv" &
                  ",SUM(BedMon) AS BedMon" &
                  ",SUM(BesMon) AS BesMon " & vbCrLf &
                  "FROM (SELECT * " & vbCrLf &
                "        ,BedMon = CASE WHEN stat = 0 THEN bed ELSE 0 END   " & vbCrLf &
                "        ,BesMon = CASE WHEN stat = 0 THEN bes ELSE 0 END " & vbCrLf &
                "        ,BedPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bed ELSE 0 END     ELSE 0 END    " & vbCrLf &
                "        ,BesPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bes ELSE 0 END     ELSE 0 END   " & vbCrLf &
                "        FROM(SELECT  stat = 0   " & vbCrLf &
                "        ,bed " & vbCrLf &
                "        ,Bes " & vbCrLf &
                "        ,define_coding.Idgroup " & vbCrLf &
                 "        ,define_coding.idKol" & vbCrLf &
      "        ,define_coding.Idmoein" & vbCrLf &
                "        ,define_coding.IdTafsil" & vbCrLf &
                "        ,IdManualSanad " & vbCrLf &
                "        ,StatusOnBalanceSheet " & vbCrLf &
                "        ,ListsanadDouble.d_date" & vbCrLf &
                "        FROM " & vbCrLf &
                "        ListsanadDouble " & vbCrLf &
                "        INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad " & vbCrLf &
                "        INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " & wheresearch & vbCrLf &
                 "         UNION ALL " & vbCrLf &
                "         SELECT stat = 1  " & vbCrLf &
                "          ,bed AS BedPrv   " & vbCrLf &
                "          ,Bes  " & vbCrLf &
                "          ,define_coding.Idgroup  " & vbCrLf &
                "          ,define_coding.idKol" & vbCrLf &
          "          ,define_coding.Idmoein" & vbCrLf &
                "          ,define_coding.IdTafsil" & vbCrLf &
                "          ,IdManualSanad  " & vbCrLf &
                "          ,StatusOnBalanceSheet  " & vbCrLf &
                "          ,ListsanadDouble.d_date " & vbCrLf &
                "          FROM  " & vbCrLf &
                "          ListsanadDouble  " & vbCrLf &
                "         INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad  " & vbCrLf &
                "        INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " & v & ") AS d  " & vbCrLf &
                "        WHERE  " & vbCrLf &
                "         StatusOnBalanceSheet <> 0 " & where & ") " & vbCrLf &
                "         AS dd GROUP BY Idgroup ,idkol ,Idmoein ,IdTafsil" & vbCrLf &
                "         ) AS ddd " & vbCrLf &
                "WHERE (" & vbCrLf &
                "       ddd.BedMon > 0" & vbCrLf &
                "       OR ddd.BesMon > 0" & vbCrLf &
                "       OR ddd.BedPrv > 0" & vbCrLf &
                "       OR ddd.BesPrv > 0" & vbCrLf &
                "       )"

                    '----------------------------------
                ElseIf RBtTaraz8.Checked Then


                    '------------------------------------
                    ' Because the eight-column branch never turned where into and, the where text
                    ' starts the WHERE on d itself. The eight-column balance adds all three pairs.
                    ' Example: BedPrim 2000, BedMon 300 and BedPrv 1000 against BesPrim 0, BesMon
                    ' 200 and BesPrv 500 give 3300 against 700, so MandehBed is 2600 and MandehBes
                    ' is 0. The outer filter tests only the Mon and Prim sums, so a row with
                    ' nothing but previous amounts is left out of the eight-column result, while
                    ' the six-column result keeps it.
                    Sql = "DECLARE @Prv INT " & vbCrLf &
                              "SET @Prv = " & CasePrv & vbCrLf &
                          "SELECT * " & vbCrLf &
                           ",MandehBed = CASE WHEN ((BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv)) <= 0 THEN 0 ELSE ((BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv)) END " & vbCrLf &
                           ",MandehBes = CASE WHEN ((BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv)) <= 0 THEN 0 ELSE ((BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv)) END" & vbCrLf &
                           "FROM (SELECT  ( ( SELECT nam FROM define_coding WHERE idgroup = dd.idgroup AND idkol = dd.idkol AND Idmoein = dd.Idmoein AND idtafsil = dd.IdTafsil )" & "  " & ") AS nam" & vbCrLf &
                                        ",( SELECT refrence FROM define_coding WHERE idgroup = dd.idgroup AND idkol = dd.idkol AND Idmoein = dd.Idmoein AND IdTafsil = dd.IdTafsil ) AS refrence" & vbCrLf &
                                        ",SUM(BedPrim) AS BedPrim" & vbCrLf &
                                        ",SUM(BesPrim) AS BesPrim" & vbCrLf &
                                        ",SUM(BedPrv) AS BedPrv" & vbCrLf &
                                        ",SUM(BesPrv) AS BesPrv" &
                                        ",SUM(BedMon) AS BedMon" &
                                        ",SUM(BesMon) AS BesMon" & vbCrLf &
         "        FROM (SELECT * " & vbCrLf &
         "        ,BedPrim = CASE WHEN stat = 0  AND StatusOnBalanceSheet = 0 THEN bed ELSE 0 END  " & vbCrLf &
         "        ,BesPrim = CASE WHEN stat = 0  AND StatusOnBalanceSheet = 0 THEN bes ELSE 0 END" & vbCrLf &
                  "        ,BedMon = CASE WHEN stat = 0  AND StatusOnBalanceSheet <> 0 THEN bed ELSE 0 END " & vbCrLf &
         "        ,BesMon = CASE WHEN stat = 0  AND StatusOnBalanceSheet <> 0 THEN bes ELSE 0 END " & vbCrLf &
          "        ,BedPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bed ELSE 0 END ELSE 0 END " & vbCrLf &
       "        ,BesPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bes ELSE 0 END ELSE 0 END  " & vbCrLf &
         "        FROM(SELECT  stat = 0  " & vbCrLf &
         "        ,bed" & vbCrLf &
         "        ,Bes" & vbCrLf &
         "        ,define_coding.Idgroup" & vbCrLf &
                  "        ,define_coding.idkol" & vbCrLf &
       "        ,define_coding.Idmoein" & vbCrLf &
         "        ,define_coding.IdTafsil" & vbCrLf &
         "        ,IdManualSanad" & vbCrLf &
         "        ,StatusOnBalanceSheet" & vbCrLf &
         "        ,ListsanadDouble.d_date" & vbCrLf &
         "        FROM" & vbCrLf &
         "        ListsanadDouble" & vbCrLf &
         "        INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad" & vbCrLf &
         "        INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " & wheresearch & vbCrLf &
  "         UNION ALL" & vbCrLf &
         "        SELECT stat = 1" & vbCrLf &
         "          ,bed AS BedPrv" & vbCrLf &
  "          ,Bes" & vbCrLf &
         "          ,define_coding.Idgroup" & vbCrLf &
          "          ,define_coding.idkol" & vbCrLf &
         "          ,define_coding.Idmoein" & vbCrLf &
         "          ,define_coding.IdTafsil" & vbCrLf &
         "          ,IdManualSanad" & vbCrLf &
         "          ,StatusOnBalanceSheet" & vbCrLf &
         "          ,ListsanadDouble.d_date" & vbCrLf &
         "          FROM " & vbCrLf &
         "          ListsanadDouble" & vbCrLf &
         "          INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad" & vbCrLf &
         "          INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence" & vbCrLf &
         "          WHERE " & vbCrLf &
         "           StatusOnBalanceSheet <> 0 " & v & ") AS d " & where & vbCrLf &
         "          )" & vbCrLf &
         "          AS dd GROUP BY idkol ,Idgroup ,Idmoein ,IdTafsil" & vbCrLf &
         "          ) AS ddd" & vbCrLf &
         "WHERE (" & vbCrLf &
          "       ddd.BedMon > 0" & vbCrLf &
          "       OR ddd.BesMon > 0" & vbCrLf &
                  "       OR BedPrim > 0 " & vbCrLf &
        "       OR BesPrim > 0  " & vbCrLf &
          "       )"

                    '----------------------
                End If

            ElseIf CmbSarFasl.Text = CmbSarFasl.Items(4) Then
                ' Moein level again, but the name joins the kol row and the moein row with '/'.
                ' Under SQL Server's default CONCAT_NULL_YIELDS_NULL setting, a missing row on
                ' either side makes the whole name NULL.
                If RBtTaraz4.Checked Then

                    ' Both name parts are scalar subqueries, and each must return at most one row
                    ' for the query to run. Example: kol name Cash and moein name Bank give
                    ' Cash/Bank.
                    Sql = "SELECT * " & vbCrLf &
                                         ",MandehBed = CASE WHEN (BedMon - BesMon) <= 0 THEN 0 ELSE (BedMon - BesMon) END " & vbCrLf &
                                         ",MandehBes = CASE WHEN (BesMon - BedMon) <= 0 THEN 0 ELSE (BesMon - BedMon) END " & vbCrLf &
                                         ",( ( SELECT nam FROM Define_Coding WHERE Idgroup = d.Idgroup AND idKol = d.IdKol AND Idmoein = 0 ) + '/' + ( SELECT nam FROM Define_Coding WHERE Idgroup = d.Idgroup AND idKol = d.IdKol AND Idmoein = d.Idmoein AND IdTafsil = 0 ) ) AS nam FROM ( SELECT define_coding.Idgroup " & vbCrLf &
                                         ",define_coding.idKol" & vbCrLf &
                                         ",define_coding.Idmoein" & vbCrLf &
                                         ",SUM(bed) AS BedMon " & vbCrLf &
                                         ",SUM(bes) AS BesMon FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad " & vbCrLf &
      "INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " & vbCrLf &
      " " & wheresearch & " GROUP BY Idgroup ,idKol ,define_coding.Idmoein ) " & vbCrLf &
            "AS d WHERE ( d.BedMon > 0 OR d.BesMon > 0 )"
                ElseIf RBtTaraz6.Checked Then

                    '------------------------------
                    Sql = "DECLARE @Prv INT " & vbCrLf &
                 "SET @Prv = " & CasePrv & vbCrLf &
                  "SELECT * " & vbCrLf &
                  ",MandehBed = CASE WHEN ((BedMon + BedPrv) - (BesMon + BesPrv)) <= 0 THEN 0 ELSE ((BedMon + BedPrv) - (BesMon + BesPrv)) END  " & vbCrLf &
                  ",MandehBes = CASE WHEN ((BesMon + Besprv) - (BedMon + BedPrv)) <= 0 THEN 0 ELSE ((BesMon + Besprv) - (BedMon + BedPrv)) END " & vbCrLf &
                  "FROM (SELECT  ( ( SELECT nam FROM define_coding WHERE idgroup = dd.idgroup AND idkol = dd.idKol AND Idmoein = 0 ) + '/' + ( SELECT nam FROM define_coding WHERE idgroup = dd.idgroup AND idkol = dd.idKol AND Idmoein = dd.Idmoein AND IdTafsil = 0 ) ) AS nam" & vbCrLf &
                  ",( SELECT refrence FROM define_coding WHERE idgroup = dd.idgroup AND idkol = dd.idKol AND Idmoein = dd.Idmoein AND IdTafsil = 0 ) AS refrence" & vbCrLf &
                  ",SUM(BedPrv) AS BedPrv" &
                  ",SUM(BesPrv) AS BesPrv" &
                  ",SUM(BedMon) AS BedMon" &
                  ",SUM(BesMon) AS BesMon " & vbCrLf &
                  "FROM (SELECT * " & vbCrLf &
                "        ,BedMon = CASE WHEN stat = 0 THEN bed ELSE 0 END   " & vbCrLf &
                "        ,BesMon = CASE WHEN stat = 0 THEN bes ELSE 0 END " & vbCrLf &
                "        ,BedPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bed ELSE 0 END     ELSE 0 END    " & vbCrLf &
                "        ,BesPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bes ELSE 0 END     ELSE 0 END   " & vbCrLf &
                "        FROM(SELECT  stat = 0   " & vbCrLf &
                "        ,bed " & vbCrLf &
                "        ,Bes " & vbCrLf &
                "        ,define_coding.Idgroup " & vbCrLf &
                 "        ,define_coding.idKol" & vbCrLf &
      "        ,define_coding.Idmoein" & vbCrLf &
                "        ,IdManualSanad " & vbCrLf &
                "        ,StatusOnBalanceSheet " & vbCrLf &
                "        ,ListsanadDouble.d_date" & vbCrLf &
                "        FROM " & vbCrLf &
                "        ListsanadDouble " & vbCrLf &
                "        INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad " & vbCrLf &
                "        INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " & wheresearch & vbCrLf &
                 "         UNION ALL " & vbCrLf &
                "         SELECT stat = 1  " & vbCrLf &
                "          ,bed AS BedPrv   " & vbCrLf &
                "          ,Bes  " & vbCrLf &
                "          ,define_coding.Idgroup  " & vbCrLf &
                "          ,define_coding.idKol" & vbCrLf &
                "          ,define_coding.Idmoein" & vbCrLf &
                "          ,IdManualSanad  " & vbCrLf &
                "          ,StatusOnBalanceSheet  " & vbCrLf &
                "          ,ListsanadDouble.d_date " & vbCrLf &
                "          FROM  " & vbCrLf &
                "          ListsanadDouble  " & vbCrLf &
                "         INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad  " & vbCrLf &
                "        INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " & v & ") AS d  " & vbCrLf &
                "        WHERE  " & vbCrLf &
                "         StatusOnBalanceSheet <> 0 " & where & ") " & vbCrLf &
                "         AS dd GROUP BY Idgroup ,idkol ,Idmoein" & vbCrLf &
                "         ) AS ddd " & vbCrLf &
                "WHERE (" & vbCrLf &
                "       ddd.BedMon > 0" & vbCrLf &
                "       OR ddd.BesMon > 0" & vbCrLf &
                "       OR ddd.BedPrv > 0" & vbCrLf &
                "       OR ddd.BesPrv > 0" & vbCrLf &
                "       )"
                ElseIf RBtTaraz8.Checked Then
                    '------------------------------------
                    Sql = "DECLARE @Prv INT " & vbCrLf &
                              "SET @Prv = " & CasePrv & vbCrLf &
                          "SELECT * " & vbCrLf &
                           ",MandehBed = CASE WHEN ((BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv)) <= 0 THEN 0 ELSE ((BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv)) END " & vbCrLf &
                           ",MandehBes = CASE WHEN ((BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv)) <= 0 THEN 0 ELSE ((BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv)) END" & vbCrLf &
                           "FROM (SELECT  ( ( SELECT nam FROM define_coding WHERE idgroup = dd.idgroup AND idkol = dd.idkol AND Idmoein = 0 ) + '/' + ( SELECT nam FROM define_coding WHERE idgroup = dd.idgroup AND idkol = dd.idkol AND Idmoein = dd.Idmoein AND idtafsil = 0 ) ) AS nam" & vbCrLf &
                                        ",( SELECT refrence FROM define_coding WHERE idgroup = dd.idgroup AND idkol = dd.idkol AND Idmoein = 0 ) AS refrence" & vbCrLf &
                                        ",SUM(BedPrim) AS BedPrim" & vbCrLf &
                                        ",SUM(BesPrim) AS BesPrim" & vbCrLf &
                                        ",SUM(BedPrv) AS BedPrv" & vbCrLf &
                                        ",SUM(BesPrv) AS BesPrv" &
                                        ",SUM(BedMon) AS BedMon" &
                                        ",SUM(BesMon) AS BesMon" & vbCrLf &
         "        FROM (SELECT * " & vbCrLf &
         "        ,BedPrim = CASE WHEN stat = 0  AND StatusOnBalanceSheet = 0 THEN bed ELSE 0 END  " & vbCrLf &
         "        ,BesPrim = CASE WHEN stat = 0  AND StatusOnBalanceSheet = 0 THEN bes ELSE 0 END" & vbCrLf &
                  "        ,BedMon = CASE WHEN stat = 0  AND StatusOnBalanceSheet <> 0 THEN bed ELSE 0 END " & vbCrLf &
         "        ,BesMon = CASE WHEN stat = 0  AND StatusOnBalanceSheet <> 0 THEN bes ELSE 0 END " & vbCrLf &
          "        ,BedPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bed ELSE 0 END ELSE 0 END " & vbCrLf &
       "        ,BesPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bes ELSE 0 END ELSE 0 END  " & vbCrLf &
         "        FROM(SELECT  stat = 0  " & vbCrLf &
         "        ,bed" & vbCrLf &
         "        ,Bes" & vbCrLf &
         "        ,define_coding.Idgroup" & vbCrLf &
                  "        ,define_coding.idkol" & vbCrLf &
       "        ,define_coding.Idmoein" & vbCrLf &
         "        ,IdManualSanad" & vbCrLf &
         "        ,StatusOnBalanceSheet" & vbCrLf &
         "        ,ListsanadDouble.d_date" & vbCrLf &
         "        FROM" & vbCrLf &
         "        ListsanadDouble" & vbCrLf &
         "        INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad" & vbCrLf &
         "        INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " & wheresearch & vbCrLf &
  "         UNION ALL" & vbCrLf &
         "        SELECT stat = 1" & vbCrLf &
         "          ,bed AS BedPrv" & vbCrLf &
  "          ,Bes" & vbCrLf &
         "          ,define_coding.Idgroup" & vbCrLf &
          "          ,define_coding.idkol" & vbCrLf &
         "          ,define_coding.Idmoein" & vbCrLf &
         "          ,IdManualSanad" & vbCrLf &
         "          ,StatusOnBalanceSheet" & vbCrLf &
         "          ,ListsanadDouble.d_date" & vbCrLf &
         "          FROM " & vbCrLf &
         "          ListsanadDouble" & vbCrLf &
         "          INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad" & vbCrLf &
         "          INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence" & vbCrLf &
         "          WHERE " & vbCrLf &
         "           StatusOnBalanceSheet <> 0 " & v & ") AS d " & where & ") AS dd GROUP BY idkol ,Idgroup ,Idmoein" & vbCrLf &
         "          ) AS ddd" & vbCrLf &
         "WHERE (" & vbCrLf &
          "       ddd.BedMon > 0" & vbCrLf &
          "       OR ddd.BesMon > 0" & vbCrLf &
                  "       OR BedPrim > 0 " & vbCrLf &
        "       OR BesPrim > 0  " & vbCrLf &
          "       )"


                    '----------------------------------
                End If


            ElseIf CmbSarFasl.Text = CmbSarFasl.Items(5) Then
                ' Tafsil level with a two-part name: the moein name first, then the tafsil name.
                If RBtTaraz4.Checked Then

                    ' + is string concatenation here, so nam reads as the moein name, a slash,
                    ' then the tafsil name. Both lookups must find a row for nam to be non-NULL.
                    Sql = "SELECT * " & vbCrLf &
                                         ",MandehBed = CASE WHEN (BedMon - BesMon) <= 0 THEN 0 ELSE (BedMon - BesMon) END " & vbCrLf &
                                         ",MandehBes = CASE WHEN (BesMon - BedMon) <= 0 THEN 0 ELSE (BesMon - BedMon) END " & vbCrLf &
                                         ",( ( SELECT nam FROM Define_Coding WHERE Idgroup = d.Idgroup AND idKol = d.IdKol AND Idmoein = d.Idmoein AND IdTafsil = 0 ) + '/' + ( SELECT nam FROM Define_Coding WHERE Idgroup = d.Idgroup AND idKol = d.IdKol AND Idmoein = d.Idmoein AND IdTafsil = d.IdTafsil ) ) AS nam FROM ( SELECT define_coding.Idgroup " & vbCrLf &
                                         ",define_coding.idKol" & vbCrLf &
                                         ",define_coding.Idmoein" & vbCrLf &
                                         ",define_coding.IdTafsil" & vbCrLf &
                                         ",SUM(bed) AS BedMon " & vbCrLf &
                                         ",SUM(bes) AS BesMon FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad " & vbCrLf &
      "INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " & vbCrLf &
      " " & wheresearch & " GROUP BY Idgroup ,IdKol ,define_coding.idmoein ,define_coding.IdTafsil ) " & vbCrLf &
            "AS d WHERE ( d.BedMon > 0 OR d.BesMon > 0 )"
                ElseIf RBtTaraz6.Checked Then

                    '------------------------------
                    Sql = "DECLARE @Prv INT " & vbCrLf &
                 "SET @Prv = " & CasePrv & vbCrLf &
                  "SELECT * " & vbCrLf &
                  ",MandehBed = CASE WHEN ((BedMon + BedPrv) - (BesMon + BesPrv)) <= 0 THEN 0 ELSE ((BedMon + BedPrv) - (BesMon + BesPrv)) END  " & vbCrLf &
                  ",MandehBes = CASE WHEN ((BesMon + Besprv) - (BedMon + BedPrv)) <= 0 THEN 0 ELSE ((BesMon + Besprv) - (BedMon + BedPrv)) END " & vbCrLf &
                  "FROM (SELECT  ( ( SELECT nam FROM define_coding WHERE idgroup = dd.idgroup AND idkol = dd.idKol AND Idmoein = dd.Idmoein AND IdTafsil = 0 ) + '/' + ( SELECT nam FROM define_coding WHERE idgroup = dd.idgroup AND idkol = dd.idKol AND Idmoein = dd.Idmoein AND IdTafsil = dd.IdTafsil ) ) AS nam" & vbCrLf &
                  ",( SELECT refrence FROM define_coding WHERE idgroup = dd.idgroup AND idkol = dd.idKol AND Idmoein = dd.Idmoein AND IdTafsil = dd.IdTafsil ) AS refrence" & vbCrLf &
                  ",SUM(BedPrv) AS BedPrv" &
                  ",SUM(BesPrv) AS BesPrv" &
                  ",SUM(BedMon) AS BedMon" &
                  ",SUM(BesMon) AS BesMon " & vbCrLf &
                  "FROM (SELECT * " & vbCrLf &
                "        ,BedMon = CASE WHEN stat = 0 THEN bed ELSE 0 END   " & vbCrLf &
                "        ,BesMon = CASE WHEN stat = 0 THEN bes ELSE 0 END " & vbCrLf &
                "        ,BedPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bed ELSE 0 END     ELSE 0 END    " & vbCrLf &
                "        ,BesPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bes ELSE 0 END     ELSE 0 END   " & vbCrLf &
                "        FROM(SELECT  stat = 0   " & vbCrLf &
                "        ,bed " & vbCrLf &
                "        ,Bes " & vbCrLf &
                "        ,define_coding.Idgroup " & vbCrLf &
                 "        ,define_coding.idKol" & vbCrLf &
      "        ,define_coding.Idmoein" & vbCrLf &
                "        ,define_coding.IdTafsil" & vbCrLf &
                "        ,IdManualSanad " & vbCrLf &
                "        ,StatusOnBalanceSheet " & vbCrLf &
                "        ,ListsanadDouble.d_date" & vbCrLf &
                "        FROM " & vbCrLf &
                "        ListsanadDouble " & vbCrLf &
                "        INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad " & vbCrLf &
                "        INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " & wheresearch & vbCrLf &
                 "         UNION ALL " & vbCrLf &
                "         SELECT stat = 1  " & vbCrLf &
                "          ,bed AS BedPrv   " & vbCrLf &
                "          ,Bes  " & vbCrLf &
                "          ,define_coding.Idgroup  " & vbCrLf &
                "          ,define_coding.idKol" & vbCrLf &
                "          ,define_coding.Idmoein" & vbCrLf &
                "          ,define_coding.IdTafsil" & vbCrLf &
                "          ,IdManualSanad  " & vbCrLf &
                "          ,StatusOnBalanceSheet  " & vbCrLf &
                "          ,ListsanadDouble.d_date " & vbCrLf &
                "          FROM  " & vbCrLf &
                "          ListsanadDouble  " & vbCrLf &
                "         INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad  " & vbCrLf &
                "        INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " & v & ") AS d  " & vbCrLf &
                "        WHERE  " & vbCrLf &
                "         StatusOnBalanceSheet <> 0 " & where & ") " & vbCrLf &
                "         AS dd GROUP BY Idgroup ,idkol ,Idmoein ,IdTafsil" & vbCrLf &
                "         ) AS ddd " & vbCrLf &
                "WHERE (" & vbCrLf &
                "       ddd.BedMon > 0" & vbCrLf &
                "       OR ddd.BesMon > 0" & vbCrLf &
                "       OR ddd.BedPrv > 0" & vbCrLf &
                "       OR ddd.BesPrv > 0" & vbCrLf &
                "       )"
                ElseIf RBtTaraz8.Checked Then
                    '------------------------------------
                    Sql = "DECLARE @Prv INT " & vbCrLf &
                              "SET @Prv = " & CasePrv & vbCrLf &
                          "SELECT * " & vbCrLf &
                           ",MandehBed = CASE WHEN ((BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv)) <= 0 THEN 0 ELSE ((BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv)) END " & vbCrLf &
                           ",MandehBes = CASE WHEN ((BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv)) <= 0 THEN 0 ELSE ((BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv)) END" & vbCrLf &
                           "FROM (SELECT  ( ( SELECT nam FROM define_coding WHERE idgroup = dd.idgroup AND idkol = dd.idkol AND Idmoein = dd.Idmoein AND idtafsil = 0 ) + '/' + ( SELECT nam FROM define_coding WHERE idgroup = dd.idgroup AND idkol = dd.idkol AND Idmoein = dd.Idmoein AND idtafsil = dd.IdTafsil ) ) AS nam" & vbCrLf &
                                        ",( SELECT refrence FROM define_coding WHERE idgroup = dd.idgroup AND idkol = dd.idkol AND Idmoein = dd.Idmoein AND IdTafsil = dd.IdTafsil ) AS refrence" & vbCrLf &
                                        ",SUM(BedPrim) AS BedPrim" & vbCrLf &
                                        ",SUM(BesPrim) AS BesPrim" & vbCrLf &
                                        ",SUM(BedPrv) AS BedPrv" & vbCrLf &
                                        ",SUM(BesPrv) AS BesPrv" &
                                        ",SUM(BedMon) AS BedMon" &
                                        ",SUM(BesMon) AS BesMon" & vbCrLf &
         "        FROM (SELECT * " & vbCrLf &
         "        ,BedPrim = CASE WHEN stat = 0  AND StatusOnBalanceSheet = 0 THEN bed ELSE 0 END  " & vbCrLf &
         "        ,BesPrim = CASE WHEN stat = 0  AND StatusOnBalanceSheet = 0 THEN bes ELSE 0 END" & vbCrLf &
                  "        ,BedMon = CASE WHEN stat = 0  AND StatusOnBalanceSheet <> 0 THEN bed ELSE 0 END " & vbCrLf &
         "        ,BesMon = CASE WHEN stat = 0  AND StatusOnBalanceSheet <> 0 THEN bes ELSE 0 END " & vbCrLf &
          "        ,BedPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bed ELSE 0 END ELSE 0 END " & vbCrLf &
       "        ,BesPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bes ELSE 0 END ELSE 0 END  " & vbCrLf &
         "        FROM(SELECT  stat = 0  " & vbCrLf &
         "        ,bed" & vbCrLf &
         "        ,Bes" & vbCrLf &
         "        ,define_coding.Idgroup" & vbCrLf &
                  "        ,define_coding.idkol" & vbCrLf &
       "        ,define_coding.Idmoein" & vbCrLf &
         "        ,define_coding.IdTafsil" & vbCrLf &
         "        ,IdManualSanad" & vbCrLf &
         "        ,StatusOnBalanceSheet" & vbCrLf &
         "        ,ListsanadDouble.d_date" & vbCrLf &
         "        FROM" & vbCrLf &
         "        ListsanadDouble" & vbCrLf &
         "        INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad" & vbCrLf &
         "        INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " & wheresearch & vbCrLf &
  "         UNION ALL" & vbCrLf &
         "        SELECT stat = 1" & vbCrLf &
         "          ,bed AS BedPrv" & vbCrLf &
  "          ,Bes" & vbCrLf &
         "          ,define_coding.Idgroup" & vbCrLf &
          "          ,define_coding.idkol" & vbCrLf &
         "          ,define_coding.Idmoein" & vbCrLf &
         "          ,define_coding.IdTafsil" & vbCrLf &
         "          ,IdManualSanad" & vbCrLf &
         "          ,StatusOnBalanceSheet" & vbCrLf &
         "          ,ListsanadDouble.d_date" & vbCrLf &
         "          FROM " & vbCrLf &
         "          ListsanadDouble" & vbCrLf &
         "          INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad" & vbCrLf &
         "          INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " & vbCrLf &
         "          WHERE " & vbCrLf &
         "           StatusOnBalanceSheet <> 0 " & v & ") AS d " & where & ") AS dd GROUP BY idkol ,Idgroup ,Idmoein ,IdTafsil" & vbCrLf &
         "          ) AS ddd" & vbCrLf &
         "WHERE (" & vbCrLf &
          "       ddd.BedMon > 0" & vbCrLf &
          "       OR ddd.BesMon > 0" & vbCrLf &
                  "       OR BedPrim > 0 " & vbCrLf &
        "       OR BesPrim > 0  " & vbCrLf &
          "       )"

                    '----------------------------------
                End If
            ElseIf CmbSarFasl.Text = CmbSarFasl.Items(6) Then
                ' Same grouping as the previous item; only the order of the name parts differs,
                ' with the tafsil name first and the moein name second.
                If RBtTaraz4.Checked Then

                    ' This is the same four-column query as the one for Items(5), except for the
                    ' order of the two lookups in nam. Example: moein name Bank and tafsil name
                    ' Branch give Branch/Bank here and Bank/Branch there. The grouping includes
                    ' IdTafsil, so each row is one tafsil. Its first lookup matches all four
                    ' codes, and the second reads the moein row whose IdTafsil is 0.
                    Sql = "SELECT * " & vbCrLf &
                                         ",MandehBed = CASE WHEN (BedMon - BesMon) <= 0 THEN 0 ELSE (BedMon - BesMon) END " & vbCrLf &
                                         ",MandehBes = CASE WHEN (BesMon - BedMon) <= 0 THEN 0 ELSE (BesMon - BedMon) END " & vbCrLf &
                                         ",( ( SELECT nam FROM Define_Coding WHERE Idgroup = d.Idgroup AND idKol = d.IdKol AND Idmoein = d.Idmoein AND IdTafsil = d.IdTafsil ) + '/' + ( SELECT nam FROM Define_Coding WHERE Idgroup = d.Idgroup AND idKol = d.IdKol AND Idmoein = d.Idmoein AND IdTafsil = 0 ) ) AS nam FROM ( SELECT define_coding.Idgroup " & vbCrLf &
                                         ",define_coding.idKol" & vbCrLf &
                                         ",define_coding.Idmoein" & vbCrLf &
                                         ",define_coding.IdTafsil" & vbCrLf &
                                         ",SUM(bed) AS BedMon " & vbCrLf &
                                         ",SUM(bes) AS BesMon FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad " & vbCrLf &
      "INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " & vbCrLf &
      " " & wheresearch & " GROUP BY Idgroup ,IdKol ,define_coding.idmoein ,define_coding.IdTafsil ) " & vbCrLf &
            "AS d WHERE ( d.BedMon > 0 OR d.BesMon > 0 )"
                ElseIf RBtTaraz6.Checked Then

                    '------------------------------
                    Sql = "DECLARE @Prv INT " & vbCrLf &
                 "SET @Prv = " & CasePrv & vbCrLf &
                  "SELECT * " & vbCrLf &
                  ",MandehBed = CASE WHEN ((BedMon + BedPrv) - (BesMon + BesPrv)) <= 0 THEN 0 ELSE ((BedMon + BedPrv) - (BesMon + BesPrv)) END  " & vbCrLf &
                  ",MandehBes = CASE WHEN ((BesMon + Besprv) - (BedMon + BedPrv)) <= 0 THEN 0 ELSE ((BesMon + Besprv) - (BedMon + BedPrv)) END " & vbCrLf &
                  "FROM (SELECT  ( ( SELECT nam FROM define_coding WHERE idgroup = dd.idgroup AND idkol = dd.idKol AND Idmoein = dd.Idmoein AND IdTafsil = dd.IdTafsil ) + '/' + ( SELECT nam FROM define_coding WHERE idgroup = dd.idgroup AND idkol = dd.idKol AND Idmoein = dd.Idmoein AND IdTafsil = 0 ) ) AS nam" & vbCrLf &
                  ",( SELECT refrence FROM define_coding WHERE idgroup = dd.idgroup AND idkol = dd.idKol AND Idmoein = dd.Idmoein AND IdTafsil = dd.IdTafsil ) AS refrence" & vbCrLf &
                  ",SUM(BedPrv) AS BedPrv" &
                  ",SUM(BesPrv) AS BesPrv" &
                  ",SUM(BedMon) AS BedMon" &
                  ",SUM(BesMon) AS BesMon " & vbCrLf &
                  "FROM (SELECT * " & vbCrLf &
                "        ,BedMon = CASE WHEN stat = 0 THEN bed ELSE 0 END   " & vbCrLf &
                "        ,BesMon = CASE WHEN stat = 0 THEN bes ELSE 0 END " & vbCrLf &
                "        ,BedPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bed ELSE 0 END     ELSE 0 END    " & vbCrLf &
                "        ,BesPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bes ELSE 0 END     ELSE 0 END   " & vbCrLf &
                "        FROM(SELECT  stat = 0   " & vbCrLf &
                "        ,bed " & vbCrLf &
                "        ,Bes " & vbCrLf &
                "        ,define_coding.Idgroup " & vbCrLf &
                 "        ,define_coding.idKol" & vbCrLf &
      "        ,define_coding.Idmoein" & vbCrLf &
                "        ,define_coding.IdTafsil" & vbCrLf &
                "        ,IdManualSanad " & vbCrLf &
                "        ,StatusOnBalanceSheet " & vbCrLf &
                "        ,ListsanadDouble.d_date" & vbCrLf &
                "        FROM " & vbCrLf &
                "        ListsanadDouble " & vbCrLf &
                "        INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad " & vbCrLf &
                "        INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " & wheresearch & vbCrLf &
                 "         UNION ALL " & vbCrLf &
                "         SELECT stat = 1  " & vbCrLf &
                "          ,bed AS BedPrv   " & vbCrLf &
                "          ,Bes  " & vbCrLf &
                "          ,define_coding.Idgroup  " & vbCrLf &
                "          ,define_coding.idKol" & vbCrLf &
          "          ,define_coding.Idmoein" & vbCrLf &
                "          ,define_coding.IdTafsil" & vbCrLf &
                "          ,IdManualSanad  " & vbCrLf &
                "          ,StatusOnBalanceSheet  " & vbCrLf &
                "          ,ListsanadDouble.d_date " & vbCrLf &
                "          FROM  " & vbCrLf &
                "          ListsanadDouble  " & vbCrLf &
                "         INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad  " & vbCrLf &
                "        INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " & v & ") AS d  " & vbCrLf &
                "        WHERE  " & vbCrLf &
                "         StatusOnBalanceSheet <> 0 " & where & ") " & vbCrLf &
                "         AS dd GROUP BY Idgroup ,idkol ,Idmoein ,IdTafsil" & vbCrLf &
                "         ) AS ddd " & vbCrLf &
                "WHERE (" & vbCrLf &
                "       ddd.BedMon > 0" & vbCrLf &
                "       OR ddd.BesMon > 0" & vbCrLf &
                "       OR ddd.BedPrv > 0" & vbCrLf &
                "       OR ddd.BesPrv > 0" & vbCrLf &
                "       )"
                ElseIf RBtTaraz8.Checked Then
                    '------------------------------------
                    Sql = "DECLARE @Prv INT " & vbCrLf &
                              "SET @Prv = " & CasePrv & vbCrLf &
                          "SELECT * " & vbCrLf &
                           ",MandehBed = CASE WHEN ((BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv)) <= 0 THEN 0 ELSE ((BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv)) END " & vbCrLf &
                           ",MandehBes = CASE WHEN ((BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv)) <= 0 THEN 0 ELSE ((BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv)) END" & vbCrLf &
                           "FROM (SELECT  ( ( SELECT nam FROM define_coding WHERE idgroup = dd.idgroup AND idkol = dd.idkol AND Idmoein = dd.Idmoein AND idtafsil = dd.IdTafsil ) + '/' + ( SELECT nam FROM define_coding WHERE idgroup = dd.idgroup AND idkol = dd.idkol AND Idmoein = dd.Idmoein AND idtafsil = 0 ) ) AS nam" & vbCrLf &
                                        ",( SELECT refrence FROM define_coding WHERE idgroup = dd.idgroup AND idkol = dd.idkol AND Idmoein = dd.Idmoein AND IdTafsil = dd.IdTafsil ) AS refrence" & vbCrLf &
                                        ",SUM(BedPrim) AS BedPrim" & vbCrLf &
                                        ",SUM(BesPrim) AS BesPrim" & vbCrLf &
                                        ",SUM(BedPrv) AS BedPrv" & vbCrLf &
                                        ",SUM(BesPrv) AS BesPrv" &
                                        ",SUM(BedMon) AS BedMon" &
                                        ",SUM(BesMon) AS BesMon" & vbCrLf &
         "        FROM (SELECT * " & vbCrLf &
         "        ,BedPrim = CASE WHEN stat = 0  AND StatusOnBalanceSheet = 0 THEN bed ELSE 0 END  " & vbCrLf &
         "        ,BesPrim = CASE WHEN stat = 0  AND StatusOnBalanceSheet = 0 THEN bes ELSE 0 END" & vbCrLf &
                  "        ,BedMon = CASE WHEN stat = 0  AND StatusOnBalanceSheet <> 0 THEN bed ELSE 0 END " & vbCrLf &
         "        ,BesMon = CASE WHEN stat = 0  AND StatusOnBalanceSheet <> 0 THEN bes ELSE 0 END " & vbCrLf &
          "        ,BedPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bed ELSE 0 END ELSE 0 END " & vbCrLf &
       "        ,BesPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bes ELSE 0 END ELSE 0 END  " & vbCrLf &
         "        FROM(SELECT  stat = 0  " & vbCrLf &
         "        ,bed" & vbCrLf &
         "        ,Bes" & vbCrLf &
         "        ,define_coding.Idgroup" & vbCrLf &
                  "        ,define_coding.idkol" & vbCrLf &
       "        ,define_coding.Idmoein" & vbCrLf &
         "        ,define_coding.IdTafsil" & vbCrLf &
         "        ,IdManualSanad" & vbCrLf &
         "        ,StatusOnBalanceSheet" & vbCrLf &
         "        ,ListsanadDouble.d_date" & vbCrLf &
         "        FROM" & vbCrLf &
         "        ListsanadDouble" & vbCrLf &
         "        INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad" & vbCrLf &
         "        INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " & wheresearch & vbCrLf &
  "         UNION ALL" & vbCrLf &
         "        SELECT stat = 1" & vbCrLf &
         "          ,bed AS BedPrv" & vbCrLf &
  "          ,Bes" & vbCrLf &
         "          ,define_coding.Idgroup" & vbCrLf &
          "          ,define_coding.idkol" & vbCrLf &
         "          ,define_coding.Idmoein" & vbCrLf &
         "          ,define_coding.IdTafsil" & vbCrLf &
         "          ,IdManualSanad" & vbCrLf &
         "          ,StatusOnBalanceSheet" & vbCrLf &
         "          ,ListsanadDouble.d_date" & vbCrLf &
         "          FROM " & vbCrLf &
         "          ListsanadDouble" & vbCrLf &
         "          INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad" & vbCrLf &
         "          INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence" & vbCrLf &
         "          WHERE " & vbCrLf &
         "           StatusOnBalanceSheet <> 0 " & v & ") AS d " & where & ") AS dd GROUP BY idkol ,Idgroup ,Idmoein ,IdTafsil" & vbCrLf &
         "          ) AS ddd" & vbCrLf &
         "WHERE (" & vbCrLf &
          "       ddd.BedMon > 0" & vbCrLf &
          "       OR ddd.BesMon > 0" & vbCrLf &
                  "       OR BedPrim > 0 " & vbCrLf &
        "       OR BesPrim > 0  " & vbCrLf &
          "       )"


                    '----------------------------------
                End If
            ElseIf CmbSarFasl.Text = CmbSarFasl.Items(7) Then
                ' Tafsil level with a three-part name built from three lookups joined by '/'. All
                ' three must find a row for nam not to be NULL.
                If RBtTaraz4.Checked Then


                    ' The first lookup, the kol name, tests only Idmoein = 0 and not IdTafsil. It
                    ' therefore needs exactly one define_coding row per group and kol with Idmoein
                    ' 0 for the scalar subquery to run. Example: kol Cash, moein Bank and tafsil
                    ' Branch give Cash/Bank/Branch. The amounts are grouped per tafsil, the same
                    ' as in Items(5) and Items(6).
                    Sql = "SELECT * " & vbCrLf &
                                         ",MandehBed = CASE WHEN (BedMon - BesMon) <= 0 THEN 0 ELSE (BedMon - BesMon) END " & vbCrLf &
                                         ",MandehBes = CASE WHEN (BesMon - BedMon) <= 0 THEN 0 ELSE (BesMon - BedMon) END " & vbCrLf &
                                         ",( ( SELECT nam FROM Define_Coding WHERE Idgroup = d.Idgroup AND idKol = d.IdKol AND Idmoein = 0 ) + '/' + ( SELECT nam FROM Define_Coding WHERE Idgroup = d.Idgroup AND idKol = d.IdKol AND Idmoein = d.Idmoein AND IdTafsil = 0 ) + '/' + ( SELECT nam FROM Define_Coding WHERE Idgroup = d.Idgroup AND idKol = d.IdKol AND Idmoein = d.Idmoein AND IdTafsil = d.IdTafsil  ) ) AS nam FROM ( SELECT define_coding.Idgroup " & vbCrLf &
                                         ",define_coding.idKol" & vbCrLf &
                                         ",define_coding.Idmoein" & vbCrLf &
                                         ",define_coding.IdTafsil" & vbCrLf &
                                         ",SUM(bed) AS BedMon " & vbCrLf &
                                         ",SUM(bes) AS BesMon FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad " & vbCrLf &
      "INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " & vbCrLf &
      " " & wheresearch & " GROUP BY Idgroup ,IdKol ,define_coding.idmoein ,define_coding.IdTafsil ) " & vbCrLf &
            "AS d WHERE ( d.BedMon > 0 OR d.BesMon > 0 )"
                ElseIf RBtTaraz6.Checked Then

                    '------------------------------
                    Sql = "DECLARE @Prv INT " & vbCrLf &
                 "SET @Prv = " & CasePrv & vbCrLf &
                  "SELECT * " & vbCrLf &
                  ",MandehBed = CASE WHEN ((BedMon + BedPrv) - (BesMon + BesPrv)) <= 0 THEN 0 ELSE ((BedMon + BedPrv) - (BesMon + BesPrv)) END  " & vbCrLf &
                  ",MandehBes = CASE WHEN ((BesMon + Besprv) - (BedMon + BedPrv)) <= 0 THEN 0 ELSE ((BesMon + Besprv) - (BedMon + BedPrv)) END " & vbCrLf &
                  "FROM (SELECT  ( ( SELECT nam FROM define_coding WHERE idgroup = dd.idgroup AND idkol = dd.idKol AND Idmoein = 0 ) + '/' + ( SELECT nam FROM define_coding WHERE idgroup = dd.idgroup AND idkol = dd.idKol AND Idmoein = dd.Idmoein AND IdTafsil = 0 ) + '/' + ( SELECT nam FROM define_coding WHERE idgroup = dd.idgroup AND idkol = dd.idKol AND Idmoein = dd.Idmoein AND IdTafsil = dd.IdTafsil ) ) AS nam" & vbCrLf &
                   ",( SELECT refrence FROM define_coding WHERE idgroup = dd.idgroup AND idkol = dd.idKol AND Idmoein = dd.Idmoein AND IdTafsil = dd.IdTafsil ) AS refrence" & vbCrLf &
                  ",SUM(BedPrv) AS BedPrv" &
                  ",SUM(BesPrv) AS BesPrv" &
                  ",SUM(BedMon) AS BedMon" &
                  ",SUM(BesMon) AS BesMon " & vbCrLf &
                  "FROM (SELECT * " & vbCrLf &
                "        ,BedMon = CASE WHEN stat = 0 THEN bed ELSE 0 END   " & vbCrLf &
                "        ,BesMon = CASE WHEN stat = 0 THEN bes ELSE 0 END " & vbCrLf &
                "        ,BedPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bed ELSE 0 END     ELSE 0 END    " & vbCrLf &
                "        ,BesPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bes ELSE 0 END     ELSE 0 END   " & vbCrLf &
                "        FROM(SELECT  stat = 0   " & vbCrLf &
                "        ,bed " & vbCrLf &
                "        ,Bes " & vbCrLf &
                "        ,define_coding.Idgroup " & vbCrLf &
                 "        ,define_coding.idKol" & vbCrLf &
      "        ,define_coding.Idmoein" & vbCrLf &
                 "        ,define_coding.IdTafsil" & vbCrLf &
                "        ,IdManualSanad " & vbCrLf &
                "        ,StatusOnBalanceSheet " & vbCrLf &
                "        ,ListsanadDouble.d_date" & vbCrLf &
                "        FROM " & vbCrLf &
                "        ListsanadDouble " & vbCrLf &
                "        INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad " & vbCrLf &
                "        INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " & wheresearch & vbCrLf &
                 "         UNION ALL " & vbCrLf &
                "         SELECT stat = 1  " & vbCrLf &
                "          ,bed AS BedPrv   " & vbCrLf &
                "          ,Bes  " & vbCrLf &
                "          ,define_coding.Idgroup  " & vbCrLf &
                "          ,define_coding.idKol" & vbCrLf &
          "          ,define_coding.Idmoein" & vbCrLf &
                   "          ,define_coding.IdTafsil" & vbCrLf &
                "          ,IdManualSanad  " & vbCrLf &
                "          ,StatusOnBalanceSheet  " & vbCrLf &
                "          ,ListsanadDouble.d_date " & vbCrLf &
                "          FROM  " & vbCrLf &
                "          ListsanadDouble  " & vbCrLf &
                "         INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad  " & vbCrLf &
                "        INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " & v & ") AS d  " & vbCrLf &
                "        WHERE  " & vbCrLf &
                "         StatusOnBalanceSheet <> 0 " & where & ") " & vbCrLf &
                "         AS dd GROUP BY Idgroup ,idkol ,Idmoein ,IdTafsil" & vbCrLf &
                "         ) AS ddd " & vbCrLf &
                "WHERE (" & vbCrLf &
                "       ddd.BedMon > 0" & vbCrLf &
                "       OR ddd.BesMon > 0" & vbCrLf &
                "       OR ddd.BedPrv > 0" & vbCrLf &
                "       OR ddd.BesPrv > 0" & vbCrLf &
                "       )"
                ElseIf RBtTaraz8.Checked Then
                    '------------------------------------
                    Sql = "DECLARE @Prv INT " & vbCrLf &
                              "SET @Prv = " & CasePrv & vbCrLf &
                          "SELECT * " & vbCrLf &
                           ",MandehBed = CASE WHEN ((BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv)) <= 0 THEN 0 ELSE ((BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv)) END " & vbCrLf &
                           ",MandehBes = CASE WHEN ((BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv)) <= 0 THEN 0 ELSE ((BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv)) END" & vbCrLf &
                           "FROM (SELECT  ( ( SELECT nam FROM define_coding WHERE idgroup = dd.idgroup AND idkol = dd.idkol AND Idmoein = 0 ) + '/' + ( SELECT nam FROM define_coding WHERE idgroup = dd.idgroup AND idkol = dd.idkol AND Idmoein = dd.Idmoein AND idtafsil = 0 ) + '/' + ( SELECT nam FROM define_coding WHERE idgroup = dd.idgroup AND idkol = dd.idkol AND Idmoein = dd.Idmoein AND idtafsil = dd.IdTafsil ) ) AS nam" & vbCrLf &
                                        ",( SELECT refrence FROM define_coding WHERE idgroup = dd.idgroup AND idkol = dd.idkol AND Idmoein = dd.Idmoein AND IdTafsil = dd.IdTafsil ) AS refrence" & vbCrLf &
                                        ",SUM(BedPrim) AS BedPrim" & vbCrLf &
                                        ",SUM(BesPrim) AS BesPrim" & vbCrLf &
                                        ",SUM(BedPrv) AS BedPrv" & vbCrLf &
                                        ",SUM(BesPrv) AS BesPrv" &
                                        ",SUM(BedMon) AS BedMon" &
                                        ",SUM(BesMon) AS BesMon" & vbCrLf &
         "        FROM (SELECT * " & vbCrLf &
         "        ,BedPrim = CASE WHEN stat = 0  AND StatusOnBalanceSheet = 0 THEN bed ELSE 0 END  " & vbCrLf &
         "        ,BesPrim = CASE WHEN stat = 0  AND StatusOnBalanceSheet = 0 THEN bes ELSE 0 END" & vbCrLf &
                  "        ,BedMon = CASE WHEN stat = 0  AND StatusOnBalanceSheet <> 0 THEN bed ELSE 0 END " & vbCrLf &
         "        ,BesMon = CASE WHEN stat = 0  AND StatusOnBalanceSheet <> 0 THEN bes ELSE 0 END " & vbCrLf &
          "        ,BedPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bed ELSE 0 END ELSE 0 END " & vbCrLf &
       "        ,BesPrv = CASE WHEN @Prv = 1 THEN CASE WHEN stat = 1 THEN Bes ELSE 0 END ELSE 0 END  " & vbCrLf &
         "        FROM(SELECT  stat = 0  " & vbCrLf &
         "        ,bed" & vbCrLf &
         "        ,Bes" & vbCrLf &
         "        ,define_coding.Idgroup" & vbCrLf &
                  "        ,define_coding.idkol" & vbCrLf &
       "        ,define_coding.Idmoein" & vbCrLf &
         "        ,define_coding.IdTafsil" & vbCrLf &
         "        ,IdManualSanad" & vbCrLf &
         "        ,StatusOnBalanceSheet" & vbCrLf &
         "        ,ListsanadDouble.d_date" & vbCrLf &
         "        FROM" & vbCrLf &
         "        ListsanadDouble" & vbCrLf &
         "        INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad" & vbCrLf &
         "        INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " & wheresearch & vbCrLf &
  "         UNION ALL" & vbCrLf &
         "        SELECT stat = 1" & vbCrLf &
         "          ,bed AS BedPrv" & vbCrLf &
  "          ,Bes" & vbCrLf &
         "          ,define_coding.Idgroup" & vbCrLf &
          "          ,define_coding.idkol" & vbCrLf &
         "          ,define_coding.Idmoein" & vbCrLf &
          "          ,define_coding.IdTafsil" & vbCrLf &
         "          ,IdManualSanad" & vbCrLf &
         "          ,StatusOnBalanceSheet" & vbCrLf &
         "          ,ListsanadDouble.d_date" & vbCrLf &
         "          FROM " & vbCrLf &
         "          ListsanadDouble" & vbCrLf &
         "          INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad" & vbCrLf &
         "          INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence" & vbCrLf &
         "          WHERE " & vbCrLf &
         "           StatusOnBalanceSheet <> 0 " & v & ") AS d " & where & ") AS dd GROUP BY idkol ,Idgroup ,Idmoein ,IdTafsil" & vbCrLf &
         "          ) AS ddd" & vbCrLf &
         "WHERE (" & vbCrLf &
          "       ddd.BedMon > 0" & vbCrLf &
          "       OR ddd.BesMon > 0" & vbCrLf &
                  "       OR BedPrim > 0 " & vbCrLf &
        "       OR BesPrim > 0  " & vbCrLf &
          "       )"


                    '----------------------------------
                End If
            End If
            If RBtTaraz4.Checked Then
                s = "DOUBLEDAFTARKOL"
            ElseIf RBtTaraz6.Checked Then
                s = "TARAZ8DOBL6"
            ElseIf RBtTaraz8.Checked Then
                s = "TARAZ8DOBL8"

            End If
            '-------------------------
            Return Sql
        Catch ex As Exception
            ' This empty string is the same value returned when no level or layout matches; the
            ' exception itself is dropped.
            Return ""
        End Try

    End Function

End Class
