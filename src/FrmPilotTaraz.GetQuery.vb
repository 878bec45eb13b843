Imports System.Data.SqlClient
Imports DevComponents.DotNetBar

Partial Public Class FrmPilotTaraz
    Inherits Form

    ''' <summary>
    ''' Builds the text of one T-SQL batch for the trial balance, using the form's controls as
    ''' input. The account level comes from CmbSarFasl and the four, six or eight column layout from
    ''' the radio buttons. The date and voucher filters and the prior-period clause are spliced into
    ''' the text. The query is only built here, not run.
    ''' </summary>
    Private Function GetQuery(ByVal TypeTaraz As Int32, ByVal selectedTypeCombo As Int32)
        ' Every step, from reading the check boxes and date boxes to picking a query branch, runs
        ' inside this Try. The order is fixed. The date clause and the voucher clause are built
        ' first and merged into StrMahdodeMoein. The prior-period clause and its flag are then set
        ' from the layout. Only after that is one level and layout branch chosen. Each branch
        ' reads those strings as they stand at that point, so moving a filter step below the
        ' branch selection would leave that filter out of the query text.
        Try

            ' Q starts empty and is only appended to, with +=, by the one level and layout branch
            ' that matches. No branch runs more than once per call, so the returned text is a
            ' single complete batch rather than several joined together.
            Dim namefile As String = "", Q As String = "", StrFcode As String = "", idz As Int32 = 0

            ' strDate holds only the date part, and StrMahdodeMoein holds the merged date and
            ' voucher filter. StrMahdodeMoein is placed directly after the last INNER JOIN, so it
            ' must either be empty or begin with its own WHERE, because a clause starting with AND
            ' at that spot would not parse. For example, with only a voucher range of 3 to 9 it
            ' becomes " where ListsanadDouble.IdManualSanad >=3 and ListsanadDouble.IdManualSanad
            ' <= 9". That text lands in the four-column single pass and in the stat = 0 half of
            ' the six- and eight-column unions.
            Dim strDate As String = "", StrMahdodeMoein As String = ""


            ' Dates are filtered only while ChkDate is ticked. With it ticked and neither end
            ' ticked, strDate stays empty and no date filter applies.
            If ChkDate.Checked = True Then

                ' Doubling each single quote keeps a typed quote inside the N'...' literal instead
                ' of ending it. The N prefix makes the literal nvarchar, so non-ASCII characters
                ' in the date box are kept. Both bounds are inclusive.
                If ChkAzDate.Checked = True And ChkTaDate.Checked = True Then
                    ' With a from-text F and a to-text T, the clause reads " where
                    ' ListsanadDouble.D_Date<=N'T' and ListsanadDouble.D_Date>=N'F'". The order of
                    ' the two bounds inside the AND does not change which lines pass. A typed text
                    ' such as a'b reaches SQL as N'a''b', which the server reads back as the three
                    ' characters a'b. If F sorts after T, no line satisfies both bounds, so the
                    ' period part of every query matches nothing.
                    strDate = " where ListsanadDouble.D_Date<=N'" & Replace(FarsiDateta.ThisText, "'", "''") & "' and ListsanadDouble.D_Date>=N'" & Replace(FarsiDateaz.ThisText, "'", "''") & "'"

                ElseIf ChkAzDate.Checked = True And ChkTaDate.Checked = False Then

                    ' In the from-only form the period runs from F with no upper bound, so every
                    ' line dated on or after F passes. The same F text later becomes the strict
                    ' upper bound of the prior-period clause. That is why only this start box, and
                    ' never the end box, decides whether prior columns get a value. The doubled
                    ' space after where does no harm in SQL.
                    strDate = " where  ListsanadDouble.D_Date>=N'" & Replace(FarsiDateaz.ThisText, "'", "''") & "'"

                ElseIf ChkAzDate.Checked = False And ChkTaDate.Checked = True Then
                    ' In the to-only form every line dated up to and including T passes, starting
                    ' from the earliest date. ChkAzDate is unticked in this case, so strprevmon
                    ' stays empty and ChkPrv stays 0. In the six- and eight-column layouts, all
                    ' lines up to T therefore land in the period columns, and the prior columns
                    ' are zero throughout.
                    strDate = " where ListsanadDouble.D_Date<=N'" & Replace(FarsiDateta.ThisText, "'", "''") & "'"

                End If
            End If
            ''---------------------Mahdodiat sanad-----------

            Dim strMahdodeSanad As String = ""
            ' Voucher numbers are filtered only while ChkMahdodiatsanad is ticked.
            If ChkMahdodiatsanad.Checked = True Then
                ' Each end of the voucher range needs its checkbox ticked and its box filled. If
                ' both boxes are ticked but one of them is empty, none of the three branches
                ' matches and no voucher filter is applied at all.
                If ChkAzSanad.Checked = True And TxtAzSanad.Text <> "" And ChkTaSanad.Checked = True And TxtTaSanad.Text <> "" Then
                    ' Val keeps only the leading number of the text, so only a number reaches the
                    ' SQL, never the typed text. "25" gives 25, "12abc" gives 12 and "abc" gives
                    ' 0. Both bounds are inclusive.
                    strMahdodeSanad = " where ListsanadDouble.IdManualSanad >=" & Val(TxtAzSanad.Text) & " and ListsanadDouble.IdManualSanad <= " & Val(TxtTaSanad.Text) & ""

                ElseIf ChkAzSanad.Checked = True And TxtAzSanad.Text <> "" And ChkTaSanad.Checked = False Then

                    ' The from-only form requires the to-box to be unticked. The to-box text is
                    ' not looked at here.
                    strMahdodeSanad = " where  ListsanadDouble.IdManualSanad >=" & Val(TxtAzSanad.Text) & ""

                ElseIf ChkAzSanad.Checked = False And ChkTaSanad.Checked = True And TxtTaSanad.Text <> "" Then
                    ' The to-only form requires the from-box to be unticked.
                    strMahdodeSanad = " where ListsanadDouble.IdManualSanad <=" & Val(TxtTaSanad.Text) & ""
                End If
            End If

            ' VB's And evaluates both sides, unlike AndAlso, but both sides here are plain string
            ' comparisons, so this makes no difference. The merged filter reaches only the stat =
            ' 0 half of the unions, while the stat = 1 half gets strprevmon alone. A voucher range
            ' therefore limits the period and opening columns but not the prior ones. For example,
            ' with a range of 5 to 9 and a start date F, the prior columns still sum every
            ' qualifying line dated before F other than voucher 1, whatever its voucher number.
            If strDate <> "" And strMahdodeSanad <> "" Then
                ' Each clause was built with its own leading " where", so the voucher clause's
                ' keyword becomes "and" to leave a single WHERE. For example, " where
                ' ListsanadDouble.IdManualSanad >=5" turns into " and
                ' ListsanadDouble.IdManualSanad >=5". Replace is case-sensitive and replaces every
                ' match. Apart from the keyword, this clause holds only column names and numbers,
                ' so only the keyword is changed.
                strMahdodeSanad = strMahdodeSanad.Replace("where", "and")
                ' The date clause goes first because it keeps the WHERE that the voucher clause
                ' now joins with "and".
                StrMahdodeMoein = strDate & strMahdodeSanad
            ElseIf strDate <> "" And strMahdodeSanad = "" Then
                ' Only the date clause is set, and it already starts with its own WHERE.
                StrMahdodeMoein = strDate
            ElseIf strDate = "" And strMahdodeSanad <> "" Then
                ' Only the voucher clause is set, and it keeps its own WHERE. When neither clause
                ' is set, StrMahdodeMoein stays empty and the queries read every ledger line at
                ' that point.
                StrMahdodeMoein = strMahdodeSanad
            End If
            ''TafsilMahdodatrep
            If StrFcode <> "" Then
                Dim strFkod As String = StrFcode.Replace("where", "and")
                StrMahdodeMoein = StrMahdodeMoein & strFkod

            End If
            ' Both stay empty and 0 for the four-column layout, and whenever no start date is
            ' ticked.
            Dim strprevmon = "", ChkPrv = 0

            ' Only the six- and eight-column layouts have prior-period columns, so the four-column
            ' layout never sets strprevmon.
            If RBtTaraz6.Checked Then
                StrFcode = StrFcode.Replace("where", "and")
                ' The prior-period clause needs the same two ticks that gave strDate its lower
                ' bound, ChkDate and ChkAzDate. ChkTaDate plays no part here. When either tick is
                ' missing, strprevmon stays empty and ChkPrv stays 0, so the six-column batch
                ' still carries BedPrv and BesPrv, but every value in them is zero.
                If ChkDate.Checked = True Then
                    ' As a worked example, take start F and a line dated before F with bed 200.
                    ' That line goes through the stat = 1 half and adds 200 to BedPrv. It fails
                    ' strDate's >= F test, so it adds nothing to BedMon, and its group's MandehBed
                    ' rises by 200 through the prior side alone.
                    If ChkAzDate.Checked = True Then
                        ' Prior rows are those dated strictly before the start date. A line dated
                        ' on the start date therefore counts in the period columns and not also in
                        ' the prior ones. The clause starts with AND, so it has to follow a WHERE
                        ' already present in the query.
                        strprevmon = " AND ListsanadDouble.d_date < N'" & Replace(FarsiDateaz.ThisText, "'", "''") & "'"

                        ' ChkPrv is written into the batch as @Prv. While it stays 0, BedPrv and
                        ' BesPrv are zero for every group, even though the prior half of the union
                        ' is still read.
                        ChkPrv = 1
                    End If
                End If
            ElseIf RBtTaraz8.Checked Then
                ' Same prior-period rule as the six-column layout.
                If ChkDate.Checked = True Then

                    ' ChkTaDate is not consulted here, because an end date limits only the period
                    ' columns. Take start F and end T. A line dated after T adds to no column at
                    ' all, while a qualifying line dated before F adds to BedPrv or BesPrv
                    ' whatever the end date is.
                    If ChkAzDate.Checked = True Then

                        ' With start F this yields " AND ListsanadDouble.d_date < N'F'", with any
                        ' quote doubled as in strDate. Appended to the stat = 1 half of the
                        ' eight-column batch, it admits as prior only lines whose voucher is not
                        ' 1, whose status is not 0 and whose date is before F. Opening voucher 1
                        ' therefore never counts as prior. It counts only through BedPrim and
                        ' BesPrim, and only when it passes StrMahdodeMoein.
                        strprevmon = " AND ListsanadDouble.d_date < N'" & Replace(FarsiDateaz.ThisText, "'", "''") & "'"

                        ' The value is joined into the batch text, so with 1 the batch begins
                        ' "DECLARE @Prv INT" followed by "SET @Prv = 1". For example, a qualifying
                        ' prior line with bes 80 adds 80 to BesPrv when ChkPrv is 1. With 0, the
                        ' CASE expressions give 0 for that line even though the stat = 1 half
                        ' still reads it and groups it.
                        ChkPrv = 1
                    End If
                End If
            End If


            ' The combo text is compared with Items(0) to Items(7) in this order. The position of
            ' an item decides which account level is queried, so reordering the combo items
            ' changes the report. Text that equals none of the items leaves Q empty. If the combo
            ' has fewer items than the index being tested, Items throws and the Catch returns "".
            If CmbSarFasl.Text = CmbSarFasl.Items(0) Then
                ' Exactly one of the three radio buttons picks the column layout. If none is
                ' checked, Q stays empty for this level.
                If RBtTaraz4.Checked Then
                    ' The four-column group-level query makes one pass with no opening or prior
                    ' columns and no voucher or status exclusion. Every line that passes
                    ' StrMahdodeMoein counts, voucher 1 included. The name comes from the
                    ' define_coding row of the group whose idKol is 0. If no such row exists, nam
                    ' is NULL. If more than one exists, the scalar subquery makes the query fail
                    ' when it is run. The output has Idgroup, BedMon, BesMon, MandehBed, MandehBes
                    ' and nam, but no refrence column. Example: BedMon 200 and BesMon 450 give
                    ' MandehBed 0 and MandehBes 250.
                    Q += "SELECT * ,MandehBed = CASE WHEN (BedMon - BesMon) <= 0 THEN 0 
                                            ELSE (BedMon - BesMon) END ,MandehBes = CASE WHEN (BesMon - BedMon) <= 0 THEN 0 
                                            ELSE (BesMon - BedMon)
                                            END ,( SELECT nam FROM Define_Coding WHERE Idgroup = d.Idgroup AND idKol = 0 ) AS nam FROM (
                                            SELECT define_coding.Idgroup
                                            ,SUM(bed) AS BedMon
                                            ,SUM(bes) AS BesMon
                                            FROM ListsanadDouble
                                            INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad
                                            INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence
                                                " & StrMahdodeMoein & "
                                            GROUP BY define_coding.Idgroup
                                            ) AS d
                                            WHERE (
                                                    d.BedMon > 0
                                                    OR d.BesMon > 0
                                                    )"
                ElseIf RBtTaraz6.Checked Then
                    ' In the group-level six-column batch, the stat = 0 half reads lines through
                    ' StrMahdodeMoein and the stat = 1 half reads them through strprevmon. UNION
                    ' ALL keeps every row of both halves, each tagged by its stat value. The alias
                    ' bed AS BedPrv in the second SELECT has no effect, because a union takes its
                    ' column names from its first SELECT. The WHERE on d drops voucher 1 and
                    ' status 0 from both halves. The output has nam, refrence, the four sums and
                    ' the two Mandeh columns, but no Idgroup column. For example, BedMon 300 plus
                    ' BedPrv 100 against BesMon 150 plus BesPrv 400 gives MandehBes 150.
                    Q += "DECLARE @Prv INT 
                                            SET @Prv = " & ChkPrv & "
                                            
                                            SELECT *
                                                ,MandehBed = CASE 
                                                    WHEN ((BedMon + BedPrv) - (BesMon + BesPrv)) <= 0
                                                        THEN 0
                                                    ELSE ((BedMon + BedPrv) - (BesMon + BesPrv))
                                                    END
                                                ,MandehBes = CASE 
                                                    WHEN ((BesMon + Besprv) - (BedMon + BedPrv)) <= 0
                                                        THEN 0
                                                    ELSE ((BesMon + Besprv) - (BedMon + BedPrv))
                                                    END
                                            FROM (
                                                SELECT (
                                                        SELECT nam
                                                        FROM define_coding
                                                        WHERE idgroup = dd.idgroup
                                                            AND idkol = 0
                                                        ) AS nam
                                                    ,(
                                                        SELECT refrence
                                                        FROM define_coding
                                                        WHERE idgroup = dd.idgroup
                                                            AND idkol = 0
                                                        ) AS refrence
                                                    ,SUM(BedPrv) AS BedPrv
                                                    ,SUM(BesPrv) AS BesPrv
                                                    ,SUM(BedMon) AS BedMon
                                                    ,SUM(BesMon) AS BesMon
                                                FROM (
                                                    SELECT *
                                                        ,BedMon = CASE 
                                                            WHEN stat = 0
                                                                THEN bed
                                                            ELSE 0
                                                            END
                                                        ,BesMon = CASE 
                                                            WHEN stat = 0
                                                                THEN bes
                                                            ELSE 0
                                                            END
                                                        ,BedPrv = CASE 
                                                            WHEN @Prv = 1
                                                                THEN CASE 
                                                                        WHEN stat = 1
                                                                            THEN Bed
                                                                        ELSE 0
                                                                        END
                                                            ELSE 0
                                                            END
                                                        ,BesPrv = CASE 
                                                            WHEN @Prv = 1
                                                                THEN CASE 
                                                                        WHEN stat = 1
                                                                            THEN Bes
                                                                        ELSE 0
                                                                        END
                                                            ELSE 0
                                                            END
                                                    FROM (
                                                        SELECT stat = 0
                                                            ,bed
                                                            ,Bes
                                                            ,define_coding.Idgroup
                                                            ,IdManualSanad
                                                            ,StatusOnBalanceSheet
                                                            ,ListsanadDouble.d_date
                                                        FROM ListsanadDouble
                                                        INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad
                                                        INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence
                                                            " & StrMahdodeMoein & "
                                                        UNION ALL
                                                        SELECT stat = 1
                                                            ,bed AS BedPrv
                                                            ,Bes
                                                            ,define_coding.Idgroup
                                                            ,IdManualSanad
                                                            ,StatusOnBalanceSheet
                                                            ,ListsanadDouble.d_date
                                                        FROM ListsanadDouble
                                                        INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad
                                                        INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence
                                                            " & strprevmon & "
                                                        ) AS d
                                                    WHERE IdManualSanad <> 1
                                                        AND StatusOnBalanceSheet <> 0
                                                    ) AS dd
                                                GROUP BY Idgroup
                                                ) AS ddd
                                            WHERE (
                                                    ddd.BedMon > 0
                                                    OR ddd.BesMon > 0
                                                    OR ddd.BedPrv > 0
                                                    OR ddd.BesPrv > 0
                                                    )"

                ElseIf RBtTaraz8.Checked Then
                    ' The eight-column query adds opening columns taken only from the stat = 0
                    ' half. A line goes to BedPrim/BesPrim when it belongs to voucher 1 with
                    ' StatusOnBalanceSheet = 0. It goes to BedMon/BesMon when the voucher is not 1
                    ' and the status is not 0. A line that fits neither, such as voucher 1 with a
                    ' non-zero status, adds to no column. Because opening amounts come through
                    ' StrMahdodeMoein, voucher 1 must pass the date and voucher filter to show up.
                    ' With a voucher range starting at 5, both Prim columns are 0. The stat = 1
                    ' half has its own WHERE, so strprevmon's leading AND joins onto it, and it
                    ' only admits non-opening lines with a non-zero status. Worked net: BedPrim
                    ' 1000, BedMon 300, BedPrv 0 against BesPrim 0, BesMon 500, BesPrv 200 gives
                    ' 1300 - 700 = 600 in MandehBed. The outer filter checks only the Mon and Prim
                    ' sums. A group whose only amounts are prior-period ones is left out of the
                    ' eight-column result, unlike the six-column one.
                    Q += "DECLARE @Prv INT
                                            SET @Prv = " & ChkPrv & "

                                            SELECT *
                                                ,MandehBed = CASE
                                                    WHEN (
                                                            (BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv)
                                                            ) <= 0
                                                        THEN 0
                                                    ELSE (
                                                            (BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv)
                                                            )
                                                    END
                                                ,MandehBes = CASE
                                                    WHEN (
                                                            (BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv)
                                                            ) <= 0
                                                        THEN 0
                                                    ELSE (
                                                            (BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv)
                                                            )
                                                    END
                                            FROM (
                                                SELECT (
                                                        SELECT nam
                                                        FROM define_coding
                                                        WHERE idgroup = dd.idgroup
                                                            AND idkol = 0
                                                        ) AS nam
                                                    ,(
                                                        SELECT refrence
                                                        FROM define_coding
                                                        WHERE idgroup = dd.idgroup
                                                            AND idkol = 0
                                                        ) AS refrence
                                                    ,SUM(BedPrim) AS BedPrim
                                                    ,SUM(BesPrim) AS BesPrim
                                                    ,SUM(BedPrv) AS BedPrv
                                                    ,SUM(BesPrv) AS BesPrv
                                                    ,SUM(BedMon) AS BedMon
                                                    ,SUM(BesMon) AS BesMon
                                                FROM (
                                                    SELECT *
                                                        ,BedPrim = CASE
                                                            WHEN stat = 0
                                                                AND IdManualSanad = 1
                                                                AND StatusOnBalanceSheet = 0
                                                                THEN bed
                                                            ELSE 0
                                                            END
                                                        ,BesPrim = CASE
                                                            WHEN stat = 0
                                                                AND IdManualSanad = 1
                                                                AND StatusOnBalanceSheet = 0
                                                                THEN bes
                                                            ELSE 0
                                                            END
                                                        ,BedMon = CASE
                                                            WHEN stat = 0
                                                                AND IdManualSanad <> 1
                                                                AND StatusOnBalanceSheet <> 0
                                                                THEN bed
                                                            ELSE 0
                                                            END
                                                        ,BesMon = CASE
                                                            WHEN stat = 0
                                                                AND IdManualSanad <> 1
                                                                AND StatusOnBalanceSheet <> 0
                                                                THEN bes
                                                            ELSE 0
                                                            END
                                                        ,BedPrv = CASE
                                                            WHEN @Prv = 1
                                                                THEN CASE
                                                                        WHEN stat = 1
                                                                            THEN Bed
                                                                        ELSE 0
                                                                        END
                                                            ELSE 0
                                                            END
                                                        ,BesPrv = CASE
                                                            WHEN @Prv = 1
                                                                THEN CASE
                                                                        WHEN stat = 1
                                                                            THEN Bes
                                                                        ELSE 0
                                                                        END
                                                            ELSE 0
                                                            END
                                                    FROM (
                                                        SELECT stat = 0
                                                            ,bed
                                                            ,Bes
                                                            ,define_coding.Idgroup
                                                            ,IdManualSanad
                                                            ,StatusOnBalanceSheet
                                                            ,ListsanadDouble.d_date
                                                        FROM ListsanadDouble
                                                        INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad
                                                        INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence
                                                            " & StrMahdodeMoein & "
                                                        UNION ALL
                                                        SELECT stat = 1
                                                            ,bed AS BedPrv
                                                            ,Bes
                                                            ,define_coding.Idgroup
                                                            ,IdManualSanad
                                                            ,StatusOnBalanceSheet
                                                            ,ListsanadDouble.d_date
                                                        FROM ListsanadDouble
                                                        INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad
                                                        INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence
                                                        WHERE IdManualSanad <> 1
                                                            AND StatusOnBalanceSheet <> 0
                                                            " & strprevmon & "
                                                        ) AS d
                                                    ) AS dd
                                                GROUP BY Idgroup
                                                ) AS ddd
                                            WHERE (
                                                    ddd.BedMon > 0
                                                    OR ddd.BesMon > 0
                                                    OR BedPrim > 0
                                                    OR BesPrim > 0
                                                    )"
                End If
            ElseIf CmbSarFasl.Text = CmbSarFasl.Items(1) Then
                ' Account level grouped by Idgroup and idKol. A kol number used under two groups
                ' stays as two rows.
                If RBtTaraz4.Checked Then

                    ' Only this branch wraps nam in ISNULL, so a missing header row gives ''
                    ' instead of NULL. The name comes from the row with Idmoein = 0 under the
                    ' group and kol.
                    Q += "SELECT * ,MandehBed = CASE WHEN (BedMon - BesMon) <= 0 THEN 0 
                                            ELSE (BedMon - BesMon) END ,MandehBes = CASE WHEN (BesMon - BedMon) <= 0 THEN 0 
                                            ELSE (BesMon - BedMon)
                                            END ,ISNULL(( ( SELECT nam FROM Define_Coding WHERE Idgroup = d.Idgroup AND idKol = d.IdKol AND Idmoein = 0 ) ) , '' ) AS nam FROM (
                                            SELECT define_coding.Idgroup
                                            ,define_coding.idKol
                                            ,SUM(bed) AS BedMon
                                            ,SUM(bes) AS BesMon
                                            FROM ListsanadDouble
                                            INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad
                                            INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence
                                            
                                                " & StrMahdodeMoein & "
                                            GROUP BY Idgroup
                                            ,idkol
                                            ) AS d
                                            WHERE (
                                                    d.BedMon > 0
                                                    OR d.BesMon > 0
                                                    )"
                ElseIf RBtTaraz6.Checked Then
                    ' Kol-level six-column query. Both nam and refrence come from the
                    ' define_coding row with Idmoein = 0 under the group and kol. Union, @Prv and
                    ' exclusion rules are the same as in the group-level six-column query.
                    Q += "DECLARE @Prv INT 
                                            SET @Prv = " & ChkPrv & "
                                            
                                            SELECT *
                                                ,MandehBed = CASE 
                                                    WHEN ((BedMon + BedPrv) - (BesMon + BesPrv)) <= 0
                                                        THEN 0
                                                    ELSE ((BedMon + BedPrv) - (BesMon + BesPrv))
                                                    END
                                                ,MandehBes = CASE 
                                                    WHEN ((BesMon + Besprv) - (BedMon + BedPrv)) <= 0
                                                        THEN 0
                                                    ELSE ((BesMon + Besprv) - (BedMon + BedPrv))
                                                    END
                                            FROM (
                                                SELECT (
                                                        ( SELECT nam
                                                        FROM define_coding
                                                        WHERE idgroup = dd.idgroup
                                                            AND idkol = dd.idKol
                                                            AND Idmoein = 0 
                                                        ) ) AS nam
                                                    ,(
                                                        SELECT refrence
                                                        FROM define_coding
                                                        WHERE idgroup = dd.idgroup
                                                            AND idkol = dd.idKol
                                                            AND Idmoein = 0
                                                        ) AS refrence
                                                    ,SUM(BedPrv) AS BedPrv
                                                    ,SUM(BesPrv) AS BesPrv
                                                    ,SUM(BedMon) AS BedMon
                                                    ,SUM(BesMon) AS BesMon
                                                FROM (
                                                    SELECT *
                                                        ,BedMon = CASE 
                                                            WHEN stat = 0
                                                                THEN bed
                                                            ELSE 0
                                                            END
                                                        ,BesMon = CASE 
                                                            WHEN stat = 0
                                                                THEN bes
                                                            ELSE 0
                                                            END
                                                        ,BedPrv = CASE 
                                                            WHEN @Prv = 1
                                                                THEN CASE 
                                                                        WHEN stat = 1
                                                                            THEN Bed
                                                                        ELSE 0
                                                                        END
                                                            ELSE 0
                                                            END
                                                        ,BesPrv = CASE 
                                                            WHEN @Prv = 1
                                                                THEN CASE 
                                                                        WHEN stat = 1
                                                                            THEN Bes
                                                                        ELSE 0
                                                                        END
                                                            ELSE 0
                                                            END
                                                    FROM (
                                                        SELECT stat = 0
                                                            ,bed
                                                            ,Bes
                                                            ,define_coding.Idgroup
                                                            ,define_coding.idKol
                                                            ,IdManualSanad
                                                            ,StatusOnBalanceSheet
                                                            ,ListsanadDouble.d_date
                                                        FROM ListsanadDouble
                                                        INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad
                                                        INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence
                                                            " & StrMahdodeMoein & "
                                                        UNION ALL
                                                        SELECT stat = 1
                                                            ,bed AS BedPrv
                                                            ,Bes
                                                            ,define_coding.Idgroup
                                                            ,define_coding.idKol
                                                            ,IdManualSanad
                                                            ,StatusOnBalanceSheet
                                                            ,ListsanadDouble.d_date
                                                        FROM ListsanadDouble
                                                        INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad
                                                        INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence
                                                            " & strprevmon & "
                                                        ) AS d
                                                    WHERE IdManualSanad <> 1
                                                        AND StatusOnBalanceSheet <> 0
                                                        " & StrFcode & "
                                                    ) AS dd
                                                GROUP BY Idgroup
                                                ,idkol
                                                ) AS ddd
                                            WHERE (
                                                    ddd.BedMon > 0
                                                    OR ddd.BesMon > 0
                                                    OR ddd.BedPrv > 0
                                                    OR ddd.BesPrv > 0
                                                    )"

                ElseIf RBtTaraz8.Checked Then
                    ' Kol-level eight-column query. The opening, period and prior column rules are
                    ' the same as in the group-level eight-column query, with idkol carried
                    ' through both halves of the union.
                    Q += "DECLARE @Prv INT
                                            SET @Prv = " & ChkPrv & "

                                            SELECT *
                                                ,MandehBed = CASE
                                                    WHEN (
                                                            (BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv)
                                                            ) <= 0
                                                        THEN 0
                                                    ELSE (
                                                            (BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv)
                                                            )
                                                    END
                                                ,MandehBes = CASE
                                                    WHEN (
                                                            (BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv)
                                                            ) <= 0
                                                        THEN 0
                                                    ELSE (
                                                            (BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv)
                                                            )
                                                    END
                                            FROM (
                                                SELECT (
                                                        ( SELECT nam
                                                        FROM define_coding
                                                        WHERE idgroup = max(dd.idgroup)
                                                            AND idkol = dd.idkol
                                                            AND Idmoein = 0
                                                           ) ) AS nam
                                                    ,(
                                                        SELECT refrence
                                                        FROM define_coding
                                                        WHERE idgroup = max(dd.idgroup)
                                                            AND idkol = 0
                                                        ) AS refrence
                                                    ,SUM(BedPrim) AS BedPrim
                                                    ,SUM(BesPrim) AS BesPrim
                                                    ,SUM(BedPrv) AS BedPrv
                                                    ,SUM(BesPrv) AS BesPrv
                                                    ,SUM(BedMon) AS BedMon
                                                    ,SUM(BesMon) AS BesMon
                                                FROM (
                                                    SELECT *
                                                        ,BedPrim = CASE
                                                            WHEN stat = 0
                                                                AND IdManualSanad = 1
                                                                AND StatusOnBalanceSheet = 0
                                                                THEN bed
                                                            ELSE 0
                                                            END
                                                        ,BesPrim = CASE
                                                            WHEN stat = 0
                                                                AND IdManualSanad = 1
                                                                AND StatusOnBalanceSheet = 0
                                                                THEN bes
                                                            ELSE 0
                                                            END
                                                        ,BedMon = CASE
                                                            WHEN stat = 0
                                                                AND IdManualSanad <> 1
                                                                AND StatusOnBalanceSheet <> 0
                                                                THEN bed
                                                            ELSE 0
                                                            END
                                                        ,BesMon = CASE
                                                            WHEN stat = 0
                                                                AND IdManualSanad <> 1
                                                                AND StatusOnBalanceSheet <> 0
                                                                THEN bes
                                                            ELSE 0
                                                            END
                                                        ,BedPrv = CASE
                                                            WHEN @Prv = 1
                                                                THEN CASE
                                                                        WHEN stat = 1
                                                                            THEN Bed
                                                                        ELSE 0
                                                                        END
                                                            ELSE 0
                                                            END
                                                        ,BesPrv = CASE
                                                            WHEN @Prv = 1
                                                                THEN CASE
                                                                        WHEN stat = 1
                                                                            THEN Bes
                                                                        ELSE 0
                                                                        END
                                                            ELSE 0
                                                            END
                                                    FROM (
                                                        SELECT stat = 0
                                                            ,bed
                                                            ,Bes
                                                            ,define_coding.Idgroup
                                                            ,define_coding.idkol
                                                            ,IdManualSanad
                                                            ,StatusOnBalanceSheet
                                                            ,ListsanadDouble.d_date
                                                        FROM ListsanadDouble
                                                        INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad
                                                        INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence
                                                            " & StrMahdodeMoein & "
                                                         UNION ALL
                                                        SELECT stat = 1
                                                            ,bed AS BedPrv
                                                            ,Bes
                                                            ,define_coding.Idgroup
                                                            ,define_coding.idkol
                                                            ,IdManualSanad
                                                            ,StatusOnBalanceSheet
                                                            ,ListsanadDouble.d_date
                                                        FROM ListsanadDouble
                                                        INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad
                                                        INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence
                                                        WHERE IdManualSanad <> 1
                                                            AND StatusOnBalanceSheet <> 0
                                                            " & strprevmon & "
                                                        ) AS d
                                                        " & StrFcode & "
                                                    ) AS dd
                                                GROUP BY idkol
                                                ) AS ddd
                                            WHERE (
                                                    ddd.BedMon > 0
                                                    OR ddd.BesMon > 0
                                                    OR BedPrim > 0
                                                    OR BesPrim > 0
                                                    )"
                End If
            ElseIf CmbSarFasl.Text = CmbSarFasl.Items(2) Then
                ' Moein level, grouped by Idgroup, idKol and Idmoein.
                If RBtTaraz4.Checked Then
                    ' The name comes from the row with IdTafsil = 0 under the three keys. A group
                    ' with no such row gets a NULL nam.
                    Q += "SELECT * ,MandehBed = CASE WHEN (BedMon - BesMon) <= 0 THEN 0 
                                            ELSE (BedMon - BesMon) END ,MandehBes = CASE WHEN (BesMon - BedMon) <= 0 THEN 0 
                                            ELSE (BesMon - BedMon)
                                            END ,(
                                                ( SELECT nam
                                                FROM Define_Coding
                                                WHERE Idgroup = d.Idgroup
                                                    AND idKol = d.IdKol
                                                    AND Idmoein = d.Idmoein
                                                    AND IdTafsil = 0
                                                    )
                                                ) AS nam
                                        FROM (
                                            SELECT define_coding.Idgroup
                                                ,define_coding.idKol
                                                ,define_coding.Idmoein
                                                ,SUM(bed) AS BedMon
                                                ,SUM(bes) AS BesMon
                                            FROM ListsanadDouble
                                            INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad
                                            INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence
                                            
                                                " & StrMahdodeMoein & "
                                             
                                            GROUP BY Idgroup
                                                ,idKol
                                                ,define_coding.Idmoein
                                            ) AS d
                                        WHERE (
                                                d.BedMon > 0
                                                OR d.BesMon > 0
                                                )"
                ElseIf RBtTaraz6.Checked Then
                    ' Moein-level six-column query grouped by all three keys. Union, @Prv and
                    ' exclusion rules are the same as in the group-level six-column query.
                    Q += "DECLARE @Prv INT
                                            SET @Prv = " & ChkPrv & "

                                            SELECT *
                                                ,MandehBed = CASE 
                                                    WHEN ((BedMon + BedPrv) - (BesMon + BesPrv)) <= 0
                                                        THEN 0
                                                    ELSE ((BedMon + BedPrv) - (BesMon + BesPrv))
                                                    END
                                                ,MandehBes = CASE 
                                                    WHEN ((BesMon + Besprv) - (BedMon + BedPrv)) <= 0
                                                        THEN 0
                                                    ELSE ((BesMon + Besprv) - (BedMon + BedPrv))
                                                    END
                                            FROM (
                                                SELECT (
                                                        ( SELECT nam
                                                        FROM define_coding
                                                        WHERE idgroup = dd.idgroup
                                                            AND idkol = dd.idKol
                                                            AND Idmoein = 0
                                                        ) ) AS nam
                                                    ,(
                                                        SELECT refrence
                                                        FROM define_coding
                                                        WHERE idgroup = dd.idgroup
                                                            AND idkol = dd.idKol
                                                            AND Idmoein = dd.Idmoein
                                                            AND IdTafsil = 0
                                                        ) AS refrence
                                                    ,SUM(BedPrv) AS BedPrv
                                                    ,SUM(BesPrv) AS BesPrv
                                                    ,SUM(BedMon) AS BedMon
                                                    ,SUM(BesMon) AS BesMon
                                                FROM (
                                                    SELECT *
                                                        ,BedMon = CASE 
                                                            WHEN stat = 0
                                                                THEN bed
                                                            ELSE 0
                                                            END
                                                        ,BesMon = CASE 
                                                            WHEN stat = 0
                                                                THEN bes
                                                            ELSE 0
                                                            END
                                                        ,BedPrv = CASE 
                                                            WHEN @Prv = 1
                                                                THEN CASE 
                                                                        WHEN stat = 1
                                                                            THEN Bed
                                                                        ELSE 0
                                                                        END
                                                            ELSE 0
                                                            END
                                                        ,BesPrv = CASE 
                                                            WHEN @Prv = 1
                                                                THEN CASE 
                                                                        WHEN stat = 1
                                                                            THEN Bes
                                                                        ELSE 0
                                                                        END
                                                            ELSE 0
                                                            END
                                                    FROM (
                                                        SELECT stat = 0
                                                            ,bed
                                                            ,Bes
                                                            ,define_coding.Idgroup
                                                            ,define_coding.idKol
                                                            ,define_coding.Idmoein
                                                            ,IdManualSanad
                                                            ,StatusOnBalanceSheet
                                                            ,ListsanadDouble.d_date
                                                        FROM ListsanadDouble
                                                        INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad
                                                        INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence
                                                            " & StrMahdodeMoein & "
                                                        UNION ALL
                                                        SELECT stat = 1
                                                            ,bed AS BedPrv
                                                            ,Bes
                                                            ,define_coding.Idgroup
                                                            ,define_coding.idKol
                                                            ,define_coding.Idmoein
                                                            ,IdManualSanad
                                                            ,StatusOnBalanceSheet
                                                            ,ListsanadDouble.d_date
                                                        FROM ListsanadDouble
                                                        INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad
                                                        INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence
                                                            " & strprevmon & "
                                                        ) AS d
                                                    WHERE IdManualSanad <> 1
                                                        AND StatusOnBalanceSheet <> 0
                                                        " & StrFcode & "
                                                    ) AS dd
                                                GROUP BY Idgroup
                                                           ,idkol
                                               ,Idmoein
                                                ) AS ddd
                                            WHERE (
                                                    ddd.BedMon > 0
                                                    OR ddd.BesMon > 0
                                                    OR ddd.BedPrv > 0
                                                    OR ddd.BesPrv > 0
                                                    )"

                ElseIf RBtTaraz8.Checked Then
                    ' Moein-level eight-column query grouped by all three keys. Opening, period
                    ' and prior column rules are the same as in the group-level eight-column
                    ' query.
                    Q += "DECLARE @Prv INT
                                            SET @Prv = " & ChkPrv & "

                                            SELECT *
                                                ,MandehBed = CASE
                                                    WHEN (
                                                            (BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv)
                                                            ) <= 0
                                                        THEN 0
                                                    ELSE (
                                                            (BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv)
                                                            )
                                                    END
                                                ,MandehBes = CASE
                                                    WHEN (
                                                            (BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv)
                                                            ) <= 0
                                                        THEN 0
                                                    ELSE (
                                                            (BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv)
                                                            )
                                                    END
                                            FROM (
                                                SELECT (
                                                         
                                                        ( SELECT nam
                                                        FROM define_coding
                                                        WHERE idgroup = dd.idgroup
                                                            AND idkol = dd.idkol
                                                            AND Idmoein = dd.Idmoein
                                                            AND idtafsil = 0
                                                            
                                                           ) ) AS nam
                                                    ,(
                                                        SELECT refrence
                                                        FROM define_coding
                                                        WHERE idgroup = dd.idgroup
                                                            AND idkol = dd.idkol
                                                            AND Idmoein = 0
                   ) AS refrence
                                                    ,SUM(BedPrim) AS BedPrim
                                                    ,SUM(BesPrim) AS BesPrim
                                                    ,SUM(BedPrv) AS BedPrv
                                                    ,SUM(BesPrv) AS BesPrv
                                                    ,SUM(BedMon) AS BedMon
                                                    ,SUM(BesMon) AS BesMon
                                                FROM (
                                                    SELECT *
                                                        ,BedPrim = CASE 
                                                            WHEN stat = 0
                                                                AND IdManualSanad = 1
                                                                AND StatusOnBalanceSheet = 0
                                                                THEN bed
                                                            ELSE 0
                                                            END
                                                        ,BesPrim = CASE 
                                                            WHEN stat = 0
                                                                AND IdManualSanad = 1
                                                                AND StatusOnBalanceSheet = 0
                                                                THEN bes
                                                            ELSE 0
                                                            END
                                                        ,BedMon = CASE 
                                                            WHEN stat = 0
                                                                AND IdManualSanad <> 1
                                                                AND StatusOnBalanceSheet <> 0
                                                                THEN bed
                                                            ELSE 0
                                                            END
                                                        ,BesMon = CASE 
                                                            WHEN stat = 0
                                                                AND IdManualSanad <> 1
                                                                AND StatusOnBalanceSheet <> 0
                                                                THEN bes
                                                            ELSE 0
                                                            END
                                                        ,BedPrv = CASE 
                                                            WHEN @Prv = 1
                                                                THEN CASE 
                                                                        WHEN stat = 1
                                                                            THEN Bed
                                                                        ELSE 0
                                                                        END
                                                            ELSE 0
                                                            END
                                                        ,BesPrv = CASE 
                                                            WHEN @Prv = 1
                                                                THEN CASE 
                                                                        WHEN stat = 1
                                                                            THEN Bes
                                                                        ELSE 0
                                                                        END
                                                            ELSE 0
                                                            END
                                                    FROM (
                                                        SELECT stat = 0
                                                            ,bed
                                                            ,Bes
                                                            ,define_coding.Idgroup
                                                            ,define_coding.idkol
                                                            ,define_coding.Idmoein
                                                            ,IdManualSanad
                                                            ,StatusOnBalanceSheet
                                                            ,ListsanadDouble.d_date
                                                        FROM ListsanadDouble
                                                        INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad
                                                        INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence
                                                            " & StrMahdodeMoein & "
                                                        UNION ALL
                                                        SELECT stat = 1
                                                            ,bed AS BedPrv
                                                            ,Bes
                                                            ,define_coding.Idgroup
                                                            ,define_coding.idkol
                                                            ,define_coding.Idmoein
                                                            ,IdManualSanad
                                                            ,StatusOnBalanceSheet
                                                            ,ListsanadDouble.d_date
                                                        FROM ListsanadDouble
                                                        INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad
                                                        INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence
                                                        WHERE IdManualSanad <> 1
                                                            AND StatusOnBalanceSheet <> 0
                                                            " & strprevmon & "
                                                        ) AS d
                                                        " & StrFcode & "
                                                    ) AS dd
                                                GROUP BY idkol
                                                   ,Idgroup
                                                  ,Idmoein
                                                ) AS ddd
                                            WHERE (
                                                    ddd.BedMon > 0
                                                    OR ddd.BesMon > 0
                                                    OR BedPrim > 0
                                                    OR BesPrim > 0
                                                    )"
                End If
            ElseIf CmbSarFasl.Text = CmbSarFasl.Items(3) Then
                ' Tafsil level, grouped by all four keys down to IdTafsil.
                If RBtTaraz4.Checked Then
                    ' The name comes from the define_coding row matching all four keys exactly.
                    Q += "SELECT * ,MandehBed = CASE WHEN (BedMon - BesMon) <= 0 THEN 0 
                                            ELSE (BedMon - BesMon) END ,MandehBes = CASE WHEN (BesMon - BedMon) <= 0 THEN 0 
                                            ELSE (BesMon - BedMon)
                                            END ,( ( SELECT nam
                                                    FROM Define_Coding
                                                    WHERE Idgroup = d.Idgroup
                                                        AND idKol = d.IdKol
                                                        AND Idmoein = d.Idmoein
                                                        AND IdTafsil = d.IdTafsil
                                                        ) ) AS nam
                                        FROM (
                                            SELECT define_coding.Idgroup
                                                ,define_coding.idKol
                                                ,define_coding.Idmoein
                                                ,define_coding.IdTafsil
                                                ,SUM(bed) AS BedMon
                                                ,SUM(bes) AS BesMon
                                            FROM ListsanadDouble
                                            INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad
                                            INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence
                                            
                                                " & StrMahdodeMoein & "
                                             
                                            GROUP BY Idgroup
                                                ,IdKol
                                                ,define_coding.idmoein
                                                ,define_coding.IdTafsil
                                            ) AS d
                                        WHERE (
                                                d.BedMon > 0
                                                OR d.BesMon > 0
                                                )"
                ElseIf RBtTaraz6.Checked Then
                    StrFcode = StrFcode.Replace("define_coding.Idmoein", "Idmoein")

                    ' Tafsil-level six-column query. Both nam and refrence come from the row
                    ' matching all four keys.
                    Q += "DECLARE @Prv INT
                                            SET @Prv = " & ChkPrv & "

                                            SELECT *
                                                ,MandehBed = CASE 
                                                    WHEN ((BedMon + BedPrv) - (BesMon + BesPrv)) <= 0
                                                        THEN 0
                                                    ELSE ((BedMon + BedPrv) - (BesMon + BesPrv))
                                                    END
                                                ,MandehBes = CASE 
                                                    WHEN ((BesMon + Besprv) - (BedMon + BedPrv)) <= 0
                                                        THEN 0
                                                    ELSE ((BesMon + Besprv) - (BedMon + BedPrv))
                                                    END
                                            FROM (
                                                SELECT (
                                                        ( SELECT nam
                                                        FROM define_coding
                                                        WHERE idgroup = dd.idgroup
                                                            AND idkol = dd.idKol
                                                            AND Idmoein = dd.Idmoein AND IdTafsil = dd.IdTafsil 
                                                           ) ) AS nam
                                                    ,(
                                                        SELECT refrence
                                                        FROM define_coding
                                                        WHERE idgroup = dd.idgroup
                                                            AND idkol = dd.idKol
                                                            AND Idmoein = dd.Idmoein  AND IdTafsil = dd.IdTafsil 
                                                        ) AS refrence
                                                    ,SUM(BedPrv) AS BedPrv
                                                    ,SUM(BesPrv) AS BesPrv
                                                    ,SUM(BedMon) AS BedMon
                                                    ,SUM(BesMon) AS BesMon
                                                FROM (
                                                    SELECT *
                                                        ,BedMon = CASE 
                                                            WHEN stat = 0
                                                                THEN bed
                                                            ELSE 0
                                                            END
                                                        ,BesMon = CASE 
                                                            WHEN stat = 0
                                                                THEN bes
                                                            ELSE 0
                                                            END
                                                        ,BedPrv = CASE 
                                                            WHEN @Prv = 1
                                                                THEN CASE 
                                                                        WHEN stat = 1
                                                                            THEN Bed
                                                                        ELSE 0
                                                                        END
                                                            ELSE 0
                                                            END
                                                        ,BesPrv = CASE 
                                                            WHEN @Prv = 1
                                                                THEN CASE 
                                                                        WHEN stat = 1
                                                                            THEN Bes
                                                                        ELSE 0
                                                                        END
                                                            ELSE 0
                                                            END
                                                    FROM (
                                                        SELECT stat = 0
                                                            ,bed
                                                            ,Bes
                                                            ,define_coding.Idgroup
                                                            ,define_coding.idKol
                                                            ,define_coding.Idmoein
                                                            ,define_coding.IdTafsil
                                                            ,IdManualSanad
                                                            ,StatusOnBalanceSheet
                                                            ,ListsanadDouble.d_date
                                                        FROM ListsanadDouble
                                                        INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad
                                                        INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence
                                                            " & StrMahdodeMoein & "
                                                        UNION ALL
                                                        SELECT stat = 1
                                                            ,bed AS BedPrv
                                                            ,Bes
                                                            ,define_coding.Idgroup
                                                            ,define_coding.idKol
                                                            ,define_coding.Idmoein
                                                            ,define_coding.IdTafsil
                                                            ,IdManualSanad
                                                            ,StatusOnBalanceSheet
                                                            ,ListsanadDouble.d_date
                                                        FROM ListsanadDouble
                                                        INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad
                                                        INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence
                                                            " & strprevmon & "
                                                        ) AS d
                                                    WHERE IdManualSanad <> 1
                                                        AND StatusOnBalanceSheet <> 0
                                                        " & StrFcode & "
                                                    ) AS dd
                                                GROUP BY Idgroup
                                                           ,idkol
                                               ,Idmoein  ,IdTafsil
                                                ) AS ddd
                                            WHERE (
                                                    ddd.BedMon > 0
                                                    OR ddd.BesMon > 0
                                                    OR ddd.BedPrv > 0
                                                    OR ddd.BesPrv > 0
                                                    )"

                ElseIf RBtTaraz8.Checked Then
                    StrFcode = StrFcode.Replace("define_coding.Idmoein", "Idmoein")

                    ' Tafsil-level eight-column query. Both nam and refrence come from the row
                    ' matching all four keys, with the same column rules as the group-level
                    ' eight-column query.
                    Q += "DECLARE @Prv INT
                                            SET @Prv = " & ChkPrv & "

                                            SELECT *
                                                ,MandehBed = CASE
                                                    WHEN (
                                                            (BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv)
                                                            ) <= 0
                                                        THEN 0
                                                    ELSE (
                                                            (BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv)
                                                            )
                                                    END
                                                ,MandehBes = CASE
                                                    WHEN (
                                                            (BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv)
                                                            ) <= 0
                                                        THEN 0
                                                    ELSE (
                                                            (BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv)
                                                            )
                                                    END
                                            FROM (
                                                SELECT (
                                                        ( SELECT nam
                                                        FROM define_coding
                                                        WHERE idgroup = dd.idgroup
                                                            AND idkol = dd.idkol
                                                            AND Idmoein = dd.Idmoein
                                                            AND idtafsil = dd.IdTafsil
                                                            
                                                           ) ) AS nam
                                                    ,(
                                                        SELECT refrence
                                                        FROM define_coding
                                                        WHERE idgroup = dd.idgroup
                                                            AND idkol = dd.idkol
                                                            AND Idmoein = dd.Idmoein AND IdTafsil = dd.IdTafsil
                   ) AS refrence
                                                    ,SUM(BedPrim) AS BedPrim
                                                    ,SUM(BesPrim) AS BesPrim
                                                    ,SUM(BedPrv) AS BedPrv
                                                    ,SUM(BesPrv) AS BesPrv
                                                    ,SUM(BedMon) AS BedMon
                                                    ,SUM(BesMon) AS BesMon
                                                FROM (
                                                    SELECT *
                                                        ,BedPrim = CASE 
                                                            WHEN stat = 0
                                                                AND IdManualSanad = 1
                                                                AND StatusOnBalanceSheet = 0
                                                                THEN bed
                                                            ELSE 0
                                                            END
                                                        ,BesPrim = CASE 
                                                            WHEN stat = 0
                                                                AND IdManualSanad = 1
                                                                AND StatusOnBalanceSheet = 0
                                                                THEN bes
                                                            ELSE 0
                                                            END
                                                        ,BedMon = CASE 
                                                            WHEN stat = 0
                                                                AND IdManualSanad <> 1
                                                                AND StatusOnBalanceSheet <> 0
                                                                THEN bed
                                                            ELSE 0
                                                            END
                                                        ,BesMon = CASE 
                                                            WHEN stat = 0
                                                                AND IdManualSanad <> 1
                                                                AND StatusOnBalanceSheet <> 0
                                                                THEN bes
                                                            ELSE 0
                                                            END
                                                        ,BedPrv = CASE 
                                                            WHEN @Prv = 1
                                                                THEN CASE 
                                                                        WHEN stat = 1
                                                                            THEN Bed
                                                                        ELSE 0
                                                                        END
                                                            ELSE 0
                                                            END
                                                        ,BesPrv = CASE 
                                                            WHEN @Prv = 1
                                                                THEN CASE 
                                                                        WHEN stat = 1
                                                                            THEN Bes
                                                                        ELSE 0
                                                                        END
                                                            ELSE 0
                                                            END
                                                    FROM (
                                                        SELECT stat = 0
                                                            ,bed
                                                            ,Bes
                                                            ,define_coding.Idgroup
                                                            ,define_coding.idkol
                                                            ,define_coding.Idmoein
                                                            ,define_coding.IdTafsil
                                                            ,IdManualSanad
                                                            ,StatusOnBalanceSheet
                                                            ,ListsanadDouble.d_date
                                                        FROM ListsanadDouble
                                                        INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad
                                                        INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence
                                                            " & StrMahdodeMoein & "
                                                             UNION ALL
                                                        SELECT stat = 1
                                                            ,bed AS BedPrv
                                                            ,Bes
                                                            ,define_coding.Idgroup
                                                            ,define_coding.idkol
                                                            ,define_coding.Idmoein
                                                            ,define_coding.IdTafsil
                                                            ,IdManualSanad
                                                            ,StatusOnBalanceSheet
                                                            ,ListsanadDouble.d_date
                                                        FROM ListsanadDouble
                                                        INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad
                                                        INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence
                                                        WHERE IdManualSanad <> 1
                                                            AND StatusOnBalanceSheet <> 0
                                                            " & strprevmon & "
                                                        ) AS d
                                                        " & StrFcode & "
                                                    ) AS dd
                                                GROUP BY idkol
                                                   ,Idgroup
                                                  ,Idmoein      ,IdTafsil
                                                ) AS ddd
                                            WHERE (
                                                    ddd.BedMon > 0
                                                    OR ddd.BesMon > 0
                                                    OR BedPrim > 0
                                                    OR BesPrim > 0
                                                    )"
                End If
            ElseIf CmbSarFasl.Text = CmbSarFasl.Items(4) Then
                ' Grouped at moein level like Items(2), but the name is built as a kol/moein path.
                If RBtTaraz4.Checked Then

                    ' nam is the kol name, '/', then the moein name. Under SQL Server's default
                    ' CONCAT_NULL_YIELDS_NULL setting, a missing row for either part makes the
                    ' whole nam NULL.
                    Q += "SELECT * ,MandehBed = CASE WHEN (BedMon - BesMon) <= 0 THEN 0 
                                            ELSE (BedMon - BesMon) END ,MandehBes = CASE WHEN (BesMon - BedMon) <= 0 THEN 0 
                                            ELSE (BesMon - BedMon)
                                            END ,(
                                                ( SELECT nam
                                                FROM Define_Coding
                                                WHERE Idgroup = d.Idgroup
                                                    AND idKol = d.IdKol
                                                    AND Idmoein = 0
                                                    ) + '/' + ( SELECT nam
                                                FROM Define_Coding
                                                WHERE Idgroup = d.Idgroup
                                                    AND idKol = d.IdKol
                                                    AND Idmoein = d.Idmoein
                                                    AND IdTafsil = 0
                                                    )
                                                ) AS nam
                                        FROM (
                                            SELECT define_coding.Idgroup
                                                ,define_coding.idKol
                                                ,define_coding.Idmoein
                                                ,SUM(bed) AS BedMon
                                                ,SUM(bes) AS BesMon
                                            FROM ListsanadDouble
                                            INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad
                                            INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence
                                                " & StrMahdodeMoein & "
                                            GROUP BY Idgroup
                                                ,idKol
                                                ,define_coding.Idmoein
                                            ) AS d
                                        WHERE (
                                                d.BedMon > 0
                                                OR d.BesMon > 0
                                                )"
                ElseIf RBtTaraz6.Checked Then

                    ' Six-column form with the kol/moein name path. refrence comes from the moein
                    ' row, where IdTafsil = 0.
                    Q += "DECLARE @Prv INT
                                            SET @Prv = " & ChkPrv & "

                                            SELECT *
                                                ,MandehBed = CASE 
                                                    WHEN ((BedMon + BedPrv) - (BesMon + BesPrv)) <= 0
                                                        THEN 0
                                                    ELSE ((BedMon + BedPrv) - (BesMon + BesPrv))
                                                    END
                                                ,MandehBes = CASE 
                                                    WHEN ((BesMon + Besprv) - (BedMon + BedPrv)) <= 0
                                                        THEN 0
                                                    ELSE ((BesMon + Besprv) - (BedMon + BedPrv))
                                                    END
                                            FROM (
                                                SELECT (
                                                        ( SELECT nam
                                                        FROM define_coding
                                                        WHERE idgroup = dd.idgroup
                                                            AND idkol = dd.idKol
                                                            AND Idmoein = 0 ) + '/' + ( SELECT nam
                                                        FROM define_coding
                                                        WHERE idgroup = dd.idgroup
                                                            AND idkol = dd.idKol
                                                            AND Idmoein = dd.Idmoein
                                                            AND IdTafsil = 0
                                                           ) ) AS nam
                                                    ,(
                                                        SELECT refrence
                                                        FROM define_coding
                                                        WHERE idgroup = dd.idgroup
                                                            AND idkol = dd.idKol
                                                            AND Idmoein = dd.Idmoein
                                                            AND IdTafsil = 0
                                                        ) AS refrence
                                                    ,SUM(BedPrv) AS BedPrv
                                                    ,SUM(BesPrv) AS BesPrv
                                                    ,SUM(BedMon) AS BedMon
                                                    ,SUM(BesMon) AS BesMon
                                                FROM (
                                                    SELECT *
                                                        ,BedMon = CASE 
                                                            WHEN stat = 0
                                                                THEN bed
                                                            ELSE 0
                                                            END
                                                        ,BesMon = CASE 
                                                            WHEN stat = 0
                                                                THEN bes
                                                            ELSE 0
                                                            END
                                                        ,BedPrv = CASE 
                                                            WHEN @Prv = 1
                                                                THEN CASE 
                                                                        WHEN stat = 1
                                                                            THEN Bed
                                                                        ELSE 0
                                                                        END
                                                            ELSE 0
                                                            END
                                                        ,BesPrv = CASE 
                                                            WHEN @Prv = 1
                                                                THEN CASE 
                                                                        WHEN stat = 1
                                                                            THEN Bes
                                                                        ELSE 0
                                                                        END
                                                            ELSE 0
                                                            END
                                                    FROM (
                                                        SELECT stat = 0
                                                            ,bed
                                                            ,Bes
                                                            ,define_coding.Idgroup
                                                            ,define_coding.idKol
                                                            ,define_coding.Idmoein
                                                            ,IdManualSanad
                                                            ,StatusOnBalanceSheet
                                                            ,ListsanadDouble.d_date
                                                        FROM ListsanadDouble
                                                        INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad
                                                        INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence
                                                            " & StrMahdodeMoein & "
                                                        UNION ALL
                                                        SELECT stat = 1
                                                            ,bed AS BedPrv
                                                            ,Bes
                                                            ,define_coding.Idgroup
                                                            ,define_coding.idKol
                                                            ,define_coding.Idmoein
                                                            ,IdManualSanad
                                                            ,StatusOnBalanceSheet
                                                            ,ListsanadDouble.d_date
                                                        FROM ListsanadDouble
                                                        INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad
                                                        INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence
                                                            " & strprevmon & "
                                                        ) AS d
                                                    WHERE IdManualSanad <> 1
                                                        AND StatusOnBalanceSheet <> 0
                                                        " & StrFcode & "
                                                    ) AS dd
                                                GROUP BY Idgroup
                                                            ,idkol
                                                            ,Idmoein
                                                ) AS ddd
                                            WHERE (
                                                    ddd.BedMon > 0
                                                    OR ddd.BesMon > 0
                                                    OR ddd.BedPrv > 0
                                                    OR ddd.BesPrv > 0
                                                    )"

                ElseIf RBtTaraz8.Checked Then
                    ' Eight-column form with the kol/moein name path. Opening, period and prior
                    ' column rules are the same as in the group-level eight-column query.
                    Q += "DECLARE @Prv INT
                                            SET @Prv = " & ChkPrv & "

                                            SELECT *
                                                ,MandehBed = CASE
                                                    WHEN (
                                                            (BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv)
                                                            ) <= 0
                                                        THEN 0
                                                    ELSE (
                                                            (BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv)
                                                            )
                                                    END
                                                ,MandehBes = CASE
                                                    WHEN (
                                                            (BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv)
                                                            ) <= 0
                                                        THEN 0
                                                    ELSE (
                                                            (BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv)
                                                            )
                                                    END
                                            FROM (
                                                SELECT (
                                                         ( SELECT nam
                                                        FROM define_coding
                                                        WHERE idgroup = dd.idgroup
                                                            AND idkol = dd.idkol
                                                            AND Idmoein = 0 ) + '/' + ( SELECT nam
                                                        FROM define_coding
                                                        WHERE idgroup = dd.idgroup
                                                            AND idkol = dd.idkol
                                                            AND Idmoein = dd.Idmoein
                                                            AND idtafsil = 0
                                                           ) ) AS nam
                                                    ,(
                                                        SELECT refrence
                                                        FROM define_coding
                                                        WHERE idgroup = dd.idgroup
                                                            AND idkol = dd.idkol
                                                            AND Idmoein = 0
                                                        ) AS refrence
                                                    ,SUM(BedPrim) AS BedPrim
                                                    ,SUM(BesPrim) AS BesPrim
                                                    ,SUM(BedPrv) AS BedPrv
                                                    ,SUM(BesPrv) AS BesPrv
                                                    ,SUM(BedMon) AS BedMon
                                                    ,SUM(BesMon) AS BesMon
                                                FROM (
                                                    SELECT *
                                                        ,BedPrim = CASE 
                                                            WHEN stat = 0
                                                                AND IdManualSanad = 1
                                                                AND StatusOnBalanceSheet = 0
                                                                THEN bed
                                                            ELSE 0
                                                            END
                                                        ,BesPrim = CASE 
                                                            WHEN stat = 0
                                                                AND IdManualSanad = 1
                                                                AND StatusOnBalanceSheet = 0
                                                                THEN bes
                                                            ELSE 0
                                                            END
                                                        ,BedMon = CASE 
                                                            WHEN stat = 0
                                                                AND IdManualSanad <> 1
                                                                AND StatusOnBalanceSheet <> 0
                                                                THEN bed
                                                            ELSE 0
                                                            END
                                                        ,BesMon = CASE 
                                                            WHEN stat = 0
                                                                AND IdManualSanad <> 1
                                                                AND StatusOnBalanceSheet <> 0
                                                                THEN bes
                                                            ELSE 0
                                                            END
                                                        ,BedPrv = CASE 
                                                            WHEN @Prv = 1
                                                                THEN CASE 
                                                                        WHEN stat = 1
                                                                            THEN Bed
                                                                        ELSE 0
                                                                        END
                                                            ELSE 0
                                                            END
                                                        ,BesPrv = CASE 
                                                            WHEN @Prv = 1
                                                                THEN CASE 
                                                                        WHEN stat = 1
                                                                            THEN Bes
                                                                        ELSE 0
                                                                        END
                                                            ELSE 0
                                                            END
                                                    FROM (
                                                        SELECT stat = 0
                                                            ,bed
                                                            ,Bes
                                                            ,define_coding.Idgroup
                                                            ,define_coding.idkol
                                                            ,define_coding.Idmoein
                                                            ,IdManualSanad
                                                            ,StatusOnBalanceSheet
                                                            ,ListsanadDouble.d_date
                                                        FROM ListsanadDouble
                                                        INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad
                                                        INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence

                                                        " & StrMahdodeMoein & "

                                                        UNION ALL
                                                        SELECT stat = 1
                                                            ,bed AS BedPrv
                                                            ,Bes
                                                            ,define_coding.Idgroup
                                                            ,define_coding.idkol
                                                            ,define_coding.Idmoein
                                                            ,IdManualSanad
                                                            ,StatusOnBalanceSheet
                                                            ,ListsanadDouble.d_date
                                                        FROM ListsanadDouble
                                                        INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad
                                                        INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence
                                                        WHERE IdManualSanad <> 1
                                                            AND StatusOnBalanceSheet <> 0
                                                            " & strprevmon & "
                                                        ) AS d
                                                        " & StrFcode & "
                                                    ) AS dd
                                                GROUP BY idkol
                                                   ,Idgroup
                                                  ,Idmoein
                                                ) AS ddd
                                            WHERE (
                                                    ddd.BedMon > 0
                                                    OR ddd.BesMon > 0
                                                    OR BedPrim > 0
                                                    OR BesPrim > 0
                                                    )"
                End If
            ElseIf CmbSarFasl.Text = CmbSarFasl.Items(5) Then
                ' Grouped at tafsil level, with a moein/tafsil name path.
                If RBtTaraz4.Checked Then

                    ' nam is the moein name, '/', then the tafsil name. A missing row for either
                    ' part makes nam NULL.
                    Q += "SELECT * ,MandehBed = CASE WHEN (BedMon - BesMon) <= 0 THEN 0 
                                            ELSE (BedMon - BesMon) END ,MandehBes = CASE WHEN (BesMon - BedMon) <= 0 THEN 0 
                                            ELSE (BesMon - BedMon)
                                            END ,(
                                                ( SELECT nam
                                                FROM Define_Coding
                                                WHERE Idgroup = d.Idgroup
                                                    AND idKol = d.IdKol
                                                    AND Idmoein = d.Idmoein
                                                    AND IdTafsil = 0
                                                    ) + '/' + ( SELECT nam
                                                FROM Define_Coding
                                                WHERE Idgroup = d.Idgroup
                                                    AND idKol = d.IdKol
                                                    AND Idmoein = d.Idmoein
                                                    AND IdTafsil = d.IdTafsil
                                                    )
                                                ) AS nam
                                        FROM (
                                            SELECT define_coding.Idgroup
                                                ,define_coding.idKol
                                                ,define_coding.Idmoein
                                                ,define_coding.IdTafsil
                                                ,SUM(bed) AS BedMon
                                                ,SUM(bes) AS BesMon
                                            FROM ListsanadDouble
                                            INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad
                                            INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence
                                                " & StrMahdodeMoein & "
                                            GROUP BY Idgroup
                                                ,IdKol
                                                ,define_coding.idmoein
                                                ,define_coding.IdTafsil
                                            ) AS d
                                        WHERE (
                                                d.BedMon > 0
                                                OR d.BesMon > 0
                                                )"

                ElseIf RBtTaraz6.Checked Then
                    ' Six-column form with the moein/tafsil name path. refrence comes from the row
                    ' matching all four keys.
                    Q += "DECLARE @Prv INT
                                            SET @Prv = " & ChkPrv & "

                                            SELECT *
                                                ,MandehBed = CASE 
                                                    WHEN ((BedMon + BedPrv) - (BesMon + BesPrv)) <= 0
                                                        THEN 0
                                                    ELSE ((BedMon + BedPrv) - (BesMon + BesPrv))
                                                    END
                                                ,MandehBes = CASE 
                                                    WHEN ((BesMon + Besprv) - (BedMon + BedPrv)) <= 0
                                                        THEN 0
                                                    ELSE ((BesMon + Besprv) - (BedMon + BedPrv))
                                                    END
                                            FROM (
                                                SELECT (
                                                         ( SELECT nam
                                                        FROM define_coding
                                                        WHERE idgroup = dd.idgroup
                                                            AND idkol = dd.idKol
                                                            AND Idmoein = dd.Idmoein
                                                            AND IdTafsil = 0
                                                        
                                                        ) + '/' + ( SELECT nam
                                                        FROM define_coding
                                                        WHERE idgroup = dd.idgroup
                                                            AND idkol = dd.idKol
                                                            AND Idmoein = dd.Idmoein
                                                            AND IdTafsil = dd.IdTafsil
                                                    ) ) AS nam
                                                    ,(
                                                        SELECT refrence
                                                        FROM define_coding
                                                        WHERE idgroup = dd.idgroup
                                                            AND idkol = dd.idKol
                                                            AND Idmoein = dd.Idmoein
                                                            AND IdTafsil = dd.IdTafsil
                                                        ) AS refrence
                                                    ,SUM(BedPrv) AS BedPrv
                                                    ,SUM(BesPrv) AS BesPrv
                                                    ,SUM(BedMon) AS BedMon
                                                    ,SUM(BesMon) AS BesMon
                                                FROM (
                                                    SELECT *
                                                        ,BedMon = CASE 
                                                            WHEN stat = 0
                                                                THEN bed
                                                            ELSE 0
                                                            END
                                                        ,BesMon = CASE 
                                                            WHEN stat = 0
                                                                THEN bes
                                                            ELSE 0
                                                            END
                                                        ,BedPrv = CASE 
                                                            WHEN @Prv = 1
                                                                THEN CASE 
                                                                        WHEN stat = 1
                                                                            THEN Bed
                                                                        ELSE 0
                                                                        END
                                                            ELSE 0
                                                            END
                                                        ,BesPrv = CASE 
                                                            WHEN @Prv = 1
                                                                THEN CASE 
                                                                        WHEN stat = 1
                                                                            THEN Bes
                                                                        ELSE 0
                                                                        END
                                                            ELSE 0
                                                            END
                                                    FROM (
                                                        SELECT stat = 0
                                                            ,bed
                                                            ,Bes
                                                            ,define_coding.Idgroup
                                                            ,define_coding.idKol
                                                            ,define_coding.Idmoein
                                                            ,define_coding.IdTafsil
                                                            ,IdManualSanad
                                                            ,StatusOnBalanceSheet
                                                            ,ListsanadDouble.d_date
                                                        FROM ListsanadDouble
                                                        INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad
                                                        INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence
                                                            " & StrMahdodeMoein & "
                                                        UNION ALL
                                                        SELECT stat = 1
                                                            ,bed AS BedPrv
                                                            ,Bes
                                                            ,define_coding.Idgroup
                                                            ,define_coding.idKol
                                                            ,define_coding.Idmoein
                                                            ,define_coding.IdTafsil
                                                            ,IdManualSanad
                                                            ,StatusOnBalanceSheet
                                                            ,ListsanadDouble.d_date
                                                        FROM ListsanadDouble
                                                        INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad
                                                        INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence
                                                            " & strprevmon & "
                                                        ) AS d
                                                    WHERE IdManualSanad <> 1
                                                        AND StatusOnBalanceSheet <> 0
                                                        " & StrFcode & "
                                                    ) AS dd
                                                GROUP BY Idgroup
                                                            ,idkol
                                                            ,Idmoein
                                                   ,IdTafsil
                                                ) AS ddd
                                            WHERE (
                                                    ddd.BedMon > 0
                                                    OR ddd.BesMon > 0
                                                    OR ddd.BedPrv > 0
                                                    OR ddd.BesPrv > 0
                                                    )"

                ElseIf RBtTaraz8.Checked Then


                    ' Eight-column form with the moein/tafsil name path. refrence comes from the
                    ' row matching all four keys.
                    Q += "DECLARE @Prv INT
                                            SET @Prv = " & ChkPrv & "

                                            SELECT *
                                                ,MandehBed = CASE
                                                    WHEN (
                                                            (BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv)
                                                            ) <= 0
                                                        THEN 0
                                                    ELSE (
                                                            (BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv)
                                                            )
                                                    END
                                                ,MandehBes = CASE
                                                    WHEN (
                                                            (BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv)
                                                            ) <= 0
                                                        THEN 0
                                                    ELSE (
                                                            (BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv)
                                                            )
                                                    END
                                            FROM (
                                                SELECT (
                                                        ( SELECT nam
                                                        FROM define_coding
                                                        WHERE idgroup = dd.idgroup
                                                            AND idkol = dd.idkol
                                                            AND Idmoein = dd.Idmoein
                                                            AND idtafsil = 0
                                                        
                                                        ) + '/' + ( SELECT nam
                                                        FROM define_coding
                                                        WHERE idgroup = dd.idgroup
                                                            AND idkol = dd.idkol
                                                            AND Idmoein = dd.Idmoein
                                                            AND idtafsil = dd.IdTafsil
                                                           ) ) AS nam
                                                    ,(
                                                        SELECT refrence
                                                        FROM define_coding
                                                        WHERE idgroup = dd.idgroup
                                                            AND idkol = dd.idkol
                                                            AND Idmoein = dd.Idmoein AND IdTafsil = dd.IdTafsil
                   ) AS refrence
                                                    ,SUM(BedPrim) AS BedPrim
                                                    ,SUM(BesPrim) AS BesPrim
                                                    ,SUM(BedPrv) AS BedPrv
                                                    ,SUM(BesPrv) AS BesPrv
                                                    ,SUM(BedMon) AS BedMon
                                                    ,SUM(BesMon) AS BesMon
                                                FROM (
                                                    SELECT *
                                                        ,BedPrim = CASE 
                                                            WHEN stat = 0
                                                                AND IdManualSanad = 1
                                                                AND StatusOnBalanceSheet = 0
                                                                THEN bed
                                                            ELSE 0
                                                            END
                                                        ,BesPrim = CASE 
                                                            WHEN stat = 0
                                                                AND IdManualSanad = 1
                                                                AND StatusOnBalanceSheet = 0
                                                                THEN bes
                                                            ELSE 0
                                                            END
                                                        ,BedMon = CASE 
                                                            WHEN stat = 0
                                                                AND IdManualSanad <> 1
                                                                AND StatusOnBalanceSheet <> 0
                                                                THEN bed
                                                            ELSE 0
                                                            END
                                                        ,BesMon = CASE 
                                                            WHEN stat = 0
                                                                AND IdManualSanad <> 1
                                                                AND StatusOnBalanceSheet <> 0
                                                                THEN bes
                                                            ELSE 0
                                                            END
                                                        ,BedPrv = CASE 
                                                            WHEN @Prv = 1
                                                                THEN CASE 
                                                                        WHEN stat = 1
                                                                            THEN Bed
                                                                        ELSE 0
                                                                        END
                                                            ELSE 0
                                                            END
                                                        ,BesPrv = CASE 
                                                            WHEN @Prv = 1
                                                                THEN CASE 
                                                                        WHEN stat = 1
                                                                            THEN Bes
                                                                        ELSE 0
                                                                        END
                                                            ELSE 0
                                                            END
                                                    FROM (
                                                        SELECT stat = 0
                                                            ,bed
                                                            ,Bes
                                                            ,define_coding.Idgroup
                                                            ,define_coding.idkol
                                                            ,define_coding.Idmoein
                                                            ,define_coding.IdTafsil
                                                            ,IdManualSanad
                                                            ,StatusOnBalanceSheet
                                                            ,ListsanadDouble.d_date
                                                        FROM ListsanadDouble
                                                        INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad
                                                        INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence
                                                            " & StrMahdodeMoein & "
                                                        UNION ALL
                                                        SELECT stat = 1
                                                            ,bed AS BedPrv
                                                            ,Bes
                                                            ,define_coding.Idgroup
                                                            ,define_coding.idkol
                                                            ,define_coding.Idmoein
                                                            ,define_coding.IdTafsil
                                                            ,IdManualSanad
                                                            ,StatusOnBalanceSheet
                                                            ,ListsanadDouble.d_date
                                                        FROM ListsanadDouble
                                                        INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad
                                                        INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence
                                                        WHERE IdManualSanad <> 1
                                                            AND StatusOnBalanceSheet <> 0
                                                            " & strprevmon & "
                                                        ) AS d
                                                        " & StrFcode & "
                                                    ) AS dd
                                                GROUP BY idkol
                                                   ,Idgroup
                                                  ,Idmoein  ,IdTafsil
                                                ) AS ddd
                                            WHERE (
                                                    ddd.BedMon > 0
                                                    OR ddd.BesMon > 0
                                                    OR BedPrim > 0
                                                    OR BesPrim > 0
                                                    )"
                End If
            ElseIf CmbSarFasl.Text = CmbSarFasl.Items(6) Then
                ' Grouped at tafsil level like Items(5), but the name parts are in the other
                ' order.
                If RBtTaraz4.Checked Then

                    ' nam is the tafsil name first, then '/', then the moein name. A missing row
                    ' for either part makes nam NULL.
                    Q += "SELECT * ,MandehBed = CASE WHEN (BedMon - BesMon) <= 0 THEN 0 
                                            ELSE (BedMon - BesMon) END ,MandehBes = CASE WHEN (BesMon - BedMon) <= 0 THEN 0 
                                            ELSE (BesMon - BedMon)
                                            END ,(
                                                ( SELECT nam
                                                FROM Define_Coding
                                                WHERE Idgroup = d.Idgroup
                                                    AND idKol = d.IdKol
                                                    AND Idmoein = d.Idmoein
                                                    AND IdTafsil = d.IdTafsil
                                                    ) + '/' + ( SELECT nam
                                                FROM Define_Coding
                                                WHERE Idgroup = d.Idgroup
                                                    AND idKol = d.IdKol
                                                    AND Idmoein = d.Idmoein
                                                    AND IdTafsil = 0
                                                    )
                                                ) AS nam
                                        FROM (
                                            SELECT define_coding.Idgroup
                                                ,define_coding.idKol
                                                ,define_coding.Idmoein
                                                ,define_coding.IdTafsil
                                                ,SUM(bed) AS BedMon
                                                ,SUM(bes) AS BesMon
                                            FROM ListsanadDouble
                                            INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad
                                            INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence
                                                " & StrMahdodeMoein & "
                                            GROUP BY Idgroup
                                                ,IdKol
                                                ,define_coding.idmoein
                                                ,define_coding.IdTafsil
                                            ) AS d
                                        WHERE (
                                                d.BedMon > 0
                                                OR d.BesMon > 0
                                                )"

                ElseIf RBtTaraz6.Checked Then
                    ' Six-column form with the tafsil/moein name order. refrence comes from the
                    ' row matching all four keys.
                    Q += "DECLARE @Prv INT
                                            SET @Prv = " & ChkPrv & "

                                            SELECT *
                                                ,MandehBed = CASE 
                                                    WHEN ((BedMon + BedPrv) - (BesMon + BesPrv)) <= 0
                                                        THEN 0
                                                    ELSE ((BedMon + BedPrv) - (BesMon + BesPrv))
                                                    END
                                                ,MandehBes = CASE 
                                                    WHEN ((BesMon + Besprv) - (BedMon + BedPrv)) <= 0
                                                        THEN 0
                                                    ELSE ((BesMon + Besprv) - (BedMon + BedPrv))
                                                    END
                                            FROM (
                                                SELECT (
                                                        ( SELECT nam
                                                        FROM define_coding
                                                        WHERE idgroup = dd.idgroup
                                                            AND idkol = dd.idKol
                                                            AND Idmoein = dd.Idmoein
                                                            AND IdTafsil = dd.IdTafsil
                                                           ) + '/' + ( SELECT nam
                                                        FROM define_coding
                                                        WHERE idgroup = dd.idgroup
                                                            AND idkol = dd.idKol
                                                            AND Idmoein = dd.Idmoein
                                                            AND IdTafsil = 0
                                                        )
                                                ) AS nam
                                                    ,(
                                                        SELECT refrence
                                                        FROM define_coding
                                                        WHERE idgroup = dd.idgroup
                                                            AND idkol = dd.idKol
                                                            AND Idmoein = dd.Idmoein
                                                            AND IdTafsil = dd.IdTafsil 
                                                        ) AS refrence
                                                    ,SUM(BedPrv) AS BedPrv
                                                    ,SUM(BesPrv) AS BesPrv
                                                    ,SUM(BedMon) AS BedMon
                                                    ,SUM(BesMon) AS BesMon
                                                FROM (
                                                    SELECT *
                                                        ,BedMon = CASE 
                                                            WHEN stat = 0
                                                                THEN bed
                                                            ELSE 0
                                                            END
                                                        ,BesMon = CASE 
                                                            WHEN stat = 0
                                                                THEN bes
                                                            ELSE 0
                                                            END
                                                        ,BedPrv = CASE 
                                                            WHEN @Prv = 1
                                                                THEN CASE 
                                                                        WHEN stat = 1
                                                                            THEN Bed
                                                                        ELSE 0
                                                                        END
                                                            ELSE 0
                                                            END
                                                        ,BesPrv = CASE 
                                                            WHEN @Prv = 1
                                                                THEN CASE 
                                                                        WHEN stat = 1
                                                                            THEN Bes
                                                                        ELSE 0
                                                                        END
                                                            ELSE 0
                                                            END
                                                    FROM (
                                                        SELECT stat = 0
                                                            ,bed
                                                            ,Bes
                                                            ,define_coding.Idgroup
                                                            ,define_coding.idKol
                                                            ,define_coding.Idmoein
                                                            ,define_coding.IdTafsil
                                                            ,IdManualSanad
                                                            ,StatusOnBalanceSheet
                                                            ,ListsanadDouble.d_date
                                                        FROM ListsanadDouble
                                                        INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad
                                                        INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence
                                                            " & StrMahdodeMoein & "
                                                        UNION ALL
                                                        SELECT stat = 1
                                                            ,bed AS BedPrv
                                                            ,Bes
                                                            ,define_coding.Idgroup
                                                            ,define_coding.idKol
                                                            ,define_coding.Idmoein
                                                            ,define_coding.IdTafsil
                                                            ,IdManualSanad
                                                            ,StatusOnBalanceSheet
                                                            ,ListsanadDouble.d_date
                                                        FROM ListsanadDouble
                                                        INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad
                                                        INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence
                                                            " & strprevmon & "
                                                        ) AS d
                                                    WHERE IdManualSanad <> 1
                                                        AND StatusOnBalanceSheet <> 0
                                                        " & StrFcode & "
                                                    ) AS dd
                                                GROUP BY Idgroup
                                                   ,idkol
                                                  ,Idmoein
                                                  ,IdTafsil
                                                ) AS ddd
                                            WHERE (
                                                    ddd.BedMon > 0
                                                    OR ddd.BesMon > 0
                                                    OR ddd.BedPrv > 0
                                                    OR ddd.BesPrv > 0
                                                    )"

                ElseIf RBtTaraz8.Checked Then

                    ' Eight-column form with the tafsil/moein name order. refrence comes from the
                    ' row matching all four keys.
                    Q += "DECLARE @Prv INT
                                            SET @Prv = " & ChkPrv & "

                                            SELECT *
                                                ,MandehBed = CASE
                                                    WHEN (
                                                            (BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv)
                                                            ) <= 0
                                                        THEN 0
                                                    ELSE (
                                                            (BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv)
                                                            )
                                                    END
                                                ,MandehBes = CASE
                                                    WHEN (
                                                            (BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv)
                                                            ) <= 0
                                                        THEN 0
                                                    ELSE (
                                                            (BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv)
                                                            )
                                                    END
                                            FROM (
                                                SELECT (
                                                        ( SELECT nam
                                                        FROM define_coding
                                                        WHERE idgroup = dd.idgroup
                                                            AND idkol = dd.idkol
                                                            AND Idmoein = dd.Idmoein
                                                            AND idtafsil = dd.IdTafsil 
                                                        ) + '/' + ( SELECT nam
                                                        FROM define_coding
                                                        WHERE idgroup = dd.idgroup
                                                            AND idkol = dd.idkol
                                                            AND Idmoein = dd.Idmoein
                                                            AND idtafsil = 0
                                                        )
                                                ) AS nam
                                                    ,(
                                                        SELECT refrence
                                                        FROM define_coding
                                                        WHERE idgroup = dd.idgroup
                                                            AND idkol = dd.idkol
                                                            AND Idmoein = dd.Idmoein AND IdTafsil = dd.IdTafsil 
                                                        ) AS refrence
                                                    ,SUM(BedPrim) AS BedPrim
                                                    ,SUM(BesPrim) AS BesPrim
                                                    ,SUM(BedPrv) AS BedPrv
                                                    ,SUM(BesPrv) AS BesPrv
                                                    ,SUM(BedMon) AS BedMon
                                                    ,SUM(BesMon) AS BesMon
                                                FROM (
                                                    SELECT *
                                                        ,BedPrim = CASE 
                                                            WHEN stat = 0
                                                                AND IdManualSanad = 1
                                                                AND StatusOnBalanceSheet = 0
                                                                THEN bed
                                                            ELSE 0
                                                            END
                                                        ,BesPrim = CASE 
                                                            WHEN stat = 0
                                                                AND IdManualSanad = 1
                                                                AND StatusOnBalanceSheet = 0
                                                                THEN bes
                                                            ELSE 0
                                                            END
                                                        ,BedMon = CASE 
                                                            WHEN stat = 0
                                                                AND IdManualSanad <> 1
                                                                AND StatusOnBalanceSheet <> 0
                                                                THEN bed
                                                            ELSE 0
                                                            END
                                                        ,BesMon = CASE 
                                                            WHEN stat = 0
                                                                AND IdManualSanad <> 1
                                                                AND StatusOnBalanceSheet <> 0
                                                                THEN bes
                                                            ELSE 0
                                                            END
                                                        ,BedPrv = CASE 
                                                            WHEN @Prv = 1
                                                                THEN CASE 
                                                                        WHEN stat = 1
                                                                            THEN Bed
                                                                        ELSE 0
                                                                        END
                                                            ELSE 0
                                                            END
                                                        ,BesPrv = CASE 
                                                            WHEN @Prv = 1
                                                                THEN CASE 
                                                                        WHEN stat = 1
                                                                            THEN Bes
                                                                        ELSE 0
                                                                        END
                                                            ELSE 0
                                                            END
                                                    FROM (
                                                        SELECT stat = 0
                                                            ,bed
                                                            ,Bes
                                                            ,define_coding.Idgroup
                                                            ,define_coding.idkol
                                                            ,define_coding.Idmoein
                                                            ,define_coding.IdTafsil
                                                            ,IdManualSanad
                                                            ,StatusOnBalanceSheet
                                                            ,ListsanadDouble.d_date
                                                        FROM ListsanadDouble
                                                        INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad
                                                        INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence
                                                            " & StrMahdodeMoein & "
                                                        UNION ALL
                                                        SELECT stat = 1
                                                            ,bed AS BedPrv
                                                            ,Bes
                                                            ,define_coding.Idgroup
                                                            ,define_coding.idkol
                                                            ,define_coding.Idmoein
                                                            ,define_coding.IdTafsil
                                                            ,IdManualSanad
                                                            ,StatusOnBalanceSheet
                                                            ,ListsanadDouble.d_date
                                                        FROM ListsanadDouble
                                                        INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad
                                                        INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence
                                                        WHERE IdManualSanad <> 1
                                                            AND StatusOnBalanceSheet <> 0
                                                        " & strprevmon & "
                                                        ) AS d
                                                        " & StrFcode & "
                                                    ) AS dd
                                                GROUP BY idkol
                                                   ,Idgroup
                                                  ,Idmoein
                                         ,IdTafsil
                                                ) AS ddd
                                            WHERE (
                                                    ddd.BedMon > 0
                                                    OR ddd.BesMon > 0
                                                    OR BedPrim > 0
                                                    OR BesPrim > 0
                                                    )"
                End If
            ElseIf CmbSarFasl.Text = CmbSarFasl.Items(7) Then
                ' Grouped at tafsil level, with a three-part name.
                If RBtTaraz4.Checked Then
                    ' nam joins three define_coding lookups with '/'. A missing row in any of them
                    ' makes the whole nam NULL.
                    Q += "SELECT * ,MandehBed = CASE WHEN (BedMon - BesMon) <= 0 THEN 0 
                                            ELSE (BedMon - BesMon) END ,MandehBes = CASE WHEN (BesMon - BedMon) <= 0 THEN 0 
                                            ELSE (BesMon - BedMon)
                                            END ,( ( SELECT nam
                                                    FROM Define_Coding
                                                    WHERE Idgroup = d.Idgroup
                                                        AND idKol = d.IdKol
                                                        AND Idmoein = 0
                                                        AND IdTafsil = 0
                                                        ) + '/' + ( SELECT nam
                                                    FROM Define_Coding
                                                    WHERE Idgroup = d.Idgroup
                                                        AND idKol = d.IdKol
                                                        AND Idmoein = d.Idmoein
                                                        AND IdTafsil = 0
                                                        ) + '/' + ( SELECT nam
                                                    FROM Define_Coding
                                                    WHERE Idgroup = d.Idgroup
                                                        AND idKol = d.IdKol
                                                        AND Idmoein = d.Idmoein
                                                        AND IdTafsil = d.IdTafsil
                                                        ) ) AS nam
                                        FROM (
                                            SELECT define_coding.Idgroup
                                                ,define_coding.idKol
                                                ,define_coding.Idmoein
                                                ,define_coding.IdTafsil
                                                ,SUM(bed) AS BedMon
                                                ,SUM(bes) AS BesMon
                                            FROM ListsanadDouble
                                            INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad
                                            INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence
                                                " & StrMahdodeMoein & "
                                            GROUP BY Idgroup
                                                ,IdKol
                                                ,define_coding.idmoein
                                                ,define_coding.IdTafsil
                                            ) AS d
                                        WHERE (
                                                d.BedMon > 0
                                                OR d.BesMon > 0
                                                )"
                ElseIf RBtTaraz6.Checked Then

                    ' Six-column form whose nam is the kol, moein and tafsil names joined with
                    ' '/'. refrence comes from the row matching all four keys.
                    Q += "DECLARE @Prv INT
                                            SET @Prv = " & ChkPrv & "

                                            SELECT *
                                                ,MandehBed = CASE 
                                                    WHEN ((BedMon + BedPrv) - (BesMon + BesPrv)) <= 0
                                                        THEN 0
                                                    ELSE ((BedMon + BedPrv) - (BesMon + BesPrv))
                                                    END
                                                ,MandehBes = CASE 
                                                    WHEN ((BesMon + Besprv) - (BedMon + BedPrv)) <= 0
                                                        THEN 0
                                                    ELSE ((BesMon + Besprv) - (BedMon + BedPrv))
                                                    END
                                            FROM (
                                                SELECT (
                                                        ( SELECT nam
                                                        FROM define_coding
                                                        WHERE idgroup = dd.idgroup
                                                            AND idkol = dd.idKol
                                                            AND Idmoein = 0
                                                           ) + '/' + ( SELECT nam
                                                        FROM define_coding
                                                        WHERE idgroup = dd.idgroup
                                                            AND idkol = dd.idKol
                                                            AND Idmoein = dd.Idmoein
                                                            AND IdTafsil = 0
                                                           ) + '/' + ( SELECT nam
                                                        FROM define_coding
                                                        WHERE idgroup = dd.idgroup
                                                            AND idkol = dd.idKol
                                                            AND Idmoein = dd.Idmoein
                                                            AND IdTafsil = dd.IdTafsil
                                                    ) ) AS nam
                                                    ,(
                                                        SELECT refrence
                                                        FROM define_coding
                                                        WHERE idgroup = dd.idgroup
                                                            AND idkol = dd.idKol
                                                            AND Idmoein = dd.Idmoein
                                                            AND IdTafsil = dd.IdTafsil
                                                        ) AS refrence
                                                    ,SUM(BedPrv) AS BedPrv
                                                    ,SUM(BesPrv) AS BesPrv
                                                    ,SUM(BedMon) AS BedMon
                                                    ,SUM(BesMon) AS BesMon
                                                FROM (
                                                    SELECT *
                                                        ,BedMon = CASE 
                                                            WHEN stat = 0
                                                                THEN bed
                                                            ELSE 0
                                                            END
                                                        ,BesMon = CASE 
                                                            WHEN stat = 0
                                                                THEN bes
                                                            ELSE 0
                                                            END
                                                        ,BedPrv = CASE 
                                                            WHEN @Prv = 1
                                                                THEN CASE 
                                                                        WHEN stat = 1
                                                                            THEN Bed
                                                                        ELSE 0
                                                                        END
                                                            ELSE 0
                                                            END
                                                        ,BesPrv = CASE 
                                                            WHEN @Prv = 1
                                                                THEN CASE 
                                                                        WHEN stat = 1
                                                                            THEN Bes
                                                                        ELSE 0
                                                                        END
                                                            ELSE 0
                                                            END
                                                    FROM (
                                                        SELECT stat = 0
                                                            ,bed
                                                            ,Bes
                                                            ,define_coding.Idgroup
                                                            ,define_coding.idKol
                                                            ,define_coding.Idmoein
                                                            ,define_coding.IdTafsil
                                                            ,IdManualSanad
                                                            ,StatusOnBalanceSheet
                                                            ,ListsanadDouble.d_date
                                                        FROM ListsanadDouble
                                                        INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad
                                                        INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence
                                                            " & StrMahdodeMoein & "
                                                        UNION ALL
                                                        SELECT stat = 1
                                                            ,bed AS BedPrv
                                                            ,Bes
                                                            ,define_coding.Idgroup
                                                            ,define_coding.idKol
                                                            ,define_coding.Idmoein
                                                            ,define_coding.IdTafsil
                                                            ,IdManualSanad
                                                            ,StatusOnBalanceSheet
                                                            ,ListsanadDouble.d_date
                                                        FROM ListsanadDouble
                                                        INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad
                                                        INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence
                                                            " & strprevmon & "
                                                        ) AS d
                                                    WHERE IdManualSanad <> 1
                                                        AND StatusOnBalanceSheet <> 0
                                                        " & StrFcode & "
                                                    ) AS dd
                                                GROUP BY Idgroup
                                                   ,idkol
                                                  ,Idmoein
                                                  ,IdTafsil
                                                ) AS ddd
                                            WHERE (
                                                    ddd.BedMon > 0
                                                    OR ddd.BesMon > 0
                                                    OR ddd.BedPrv > 0
                                                    OR ddd.BesPrv > 0
                                                    )"

                ElseIf RBtTaraz8.Checked Then

                    ' Eight-column form whose nam is the kol, moein and tafsil names joined with
                    ' '/'. Opening, period and prior column rules are the same as in the
                    ' group-level eight-column query.
                    Q += "DECLARE @Prv INT
                                            SET @Prv = " & ChkPrv & "

                                            SELECT *
                                                ,MandehBed = CASE
                                                    WHEN (
                                                            (BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv)
                                                            ) <= 0
                                                        THEN 0
                                                    ELSE (
                                                            (BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv)
                                                            )
                                                    END
                                                ,MandehBes = CASE
                                                    WHEN (
                                                            (BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv)
                                                            ) <= 0
                                                        THEN 0
                                                    ELSE (
                                                            (BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv)
                                                            )
                                                    END
                                            FROM (
                                                SELECT (
                                                        ( SELECT nam
                                                        FROM define_coding
                                                        WHERE idgroup = dd.idgroup
                                                            AND idkol = dd.idkol
                                                            AND Idmoein = 0
                                                           ) + '/' + ( SELECT nam
                                                        FROM define_coding
                                                        WHERE idgroup = dd.idgroup
                                                            AND idkol = dd.idkol
                                                            AND Idmoein = dd.Idmoein
                                                            AND idtafsil = 0
                                                           ) + '/' + ( SELECT nam
                                                        FROM define_coding
                                                        WHERE idgroup = dd.idgroup
                                                            AND idkol = dd.idkol
                                                            AND Idmoein = dd.Idmoein
                                                            AND idtafsil = dd.IdTafsil
                                                    ) ) AS nam
                                                    ,(
                                                        SELECT refrence
                                                        FROM define_coding
                                                        WHERE idgroup = dd.idgroup
                                                            AND idkol = dd.idkol
                                                            AND Idmoein = dd.Idmoein AND IdTafsil = dd.IdTafsil 
                                                        ) AS refrence
                                                    ,SUM(BedPrim) AS BedPrim
                                                    ,SUM(BesPrim) AS BesPrim
                                                    ,SUM(BedPrv) AS BedPrv
                                                    ,SUM(BesPrv) AS BesPrv
                                                    ,SUM(BedMon) AS BedMon
                                                    ,SUM(BesMon) AS BesMon
                                                FROM (
                                                    SELECT *
                                                        ,BedPrim = CASE 
                                                            WHEN stat = 0
                                                                AND IdManualSanad = 1
                                                                AND StatusOnBalanceSheet = 0
                                                                THEN bed
                                                            ELSE 0
                                                            END
                                                        ,BesPrim = CASE 
                                                            WHEN stat = 0
                                                                AND IdManualSanad = 1
                                                                AND StatusOnBalanceSheet = 0
                                                                THEN bes
                                                            ELSE 0
                                                            END
                                                        ,BedMon = CASE 
                                                            WHEN stat = 0
                                                                AND IdManualSanad <> 1
                                                                AND StatusOnBalanceSheet <> 0
                                                                THEN bed
                                                            ELSE 0
                                                            END
                                                        ,BesMon = CASE 
                                                            WHEN stat = 0
                                                                AND IdManualSanad <> 1
                                                                AND StatusOnBalanceSheet <> 0
                                                                THEN bes
                                                            ELSE 0
                                                            END
                                                        ,BedPrv = CASE 
                                                            WHEN @Prv = 1
                                                                THEN CASE 
                                                                        WHEN stat = 1
                                                                            THEN Bed
                                                                        ELSE 0
                                                                        END
                                                            ELSE 0
                                                            END
                                                        ,BesPrv = CASE 
                                                            WHEN @Prv = 1
                                                                THEN CASE 
                                                                        WHEN stat = 1
                                                                            THEN Bes
                                                                        ELSE 0
                                                                        END
                                                            ELSE 0
                                                            END
                                                    FROM (
                                                        SELECT stat = 0
                                                            ,bed
                                                            ,Bes
                                                            ,define_coding.Idgroup
                                                            ,define_coding.idkol
                                                            ,define_coding.Idmoein
                                                            ,define_coding.IdTafsil
                                                            ,IdManualSanad
                                                            ,StatusOnBalanceSheet
                                                            ,ListsanadDouble.d_date
                                                        FROM ListsanadDouble
                                                        INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad
                                                        INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence
                                                            " & StrMahdodeMoein & "
                                                        UNION ALL
                                                        SELECT stat = 1
                                                            ,bed AS BedPrv
                                                            ,Bes
                                                            ,define_coding.Idgroup
                                                            ,define_coding.idkol
                                                            ,define_coding.Idmoein
                                                            ,define_coding.IdTafsil
                                                            ,IdManualSanad
                                                            ,StatusOnBalanceSheet
                                                            ,ListsanadDouble.d_date
                                                        FROM ListsanadDouble
                                                        INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad
                                                        INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence
                                                        WHERE IdManualSanad <> 1
                                                            AND StatusOnBalanceSheet <> 0
                                                            " & strprevmon & "
                                                        ) AS d
                                                        " & StrFcode & "
                                                    ) AS dd
                                                GROUP BY idkol
                                                   ,Idgroup
                                                  ,Idmoein
                                                  ,IdTafsil
                                                ) AS ddd
                                            WHERE (
                                                    ddd.BedMon > 0
                                                    OR ddd.BesMon > 0
                                                    OR BedPrim > 0
                                                    OR BesPrim > 0
                                                    )"
                End If


            End If
            If RBtTaraz4.Checked = True Then
                namefile = "DOUBLEDAFTARKOL"

            ElseIf RBtTaraz6.Checked = True Then
                namefile = "TARAZ8DOBL6"

            ElseIf RBtTaraz8.Checked = True Then
                namefile = "TARAZ8DOBL8"

            End If


            ' Q holds the batch of exactly one branch, or "" when no level matched. The six- and
            ' eight-column batches declare @Prv before the SELECT, so the whole text has to run as
            ' a single command.
            Return Q
        Catch ex As Exception
            ' Any exception ends here with an empty string. A caller cannot tell a failure apart
            ' from a level that matched nothing.
            Return ""
        End Try

    End Function
End Class
