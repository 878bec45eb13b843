Option Infer Off
Imports System.Data.SqlClient
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Drawing.Printing
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls

Partial Public Class FrmNewDaftarKol
    Inherits System.Windows.Forms.Form

#Region "vars"

#End Region

    ''' <summary>
    ''' Builds the SQL text for the balance report from the form's current state and returns it as
    ''' an Object that holds a String. It first builds the filter fragments: account ids
    ''' (WhereGroupCoding), dates and voucher numbers (combined into ItemSanadQuery), and, for the
    ''' six- and eight-column layouts, the prior-balance cut. It then picks one query by the
    ''' CmbSarFasl level and by which of RBtTaraz4, RBtTaraz6 and RBtTaraz8 is checked. If none of
    ''' the three radio buttons is checked, no branch assigns Query and an empty string is returned.
    ''' </summary>
    Private Function GetQuery(ByVal TypeTaraz As Integer, ByVal selectedTypeCombo As Integer) As Object
        ' Any exception while the text is built ends in the Catch below, including reading a combo
        ' item that does not exist.
        Try
            Dim Taraz4sanadkholase As String = ""
            Dim Query As String = ""
            ' ItemSanadQuery is placed right after the joins of every period branch, where a
            ' leading " where" is expected.
            Dim ItemSanadQuery As String = ""
            ' Holds the account filter in " where ..." form and is used in two ways. A copy
            ' rewritten to " and ..." is appended to ItemSanadQuery. The variable itself is then
            ' rewritten per layout and per level before it goes into the outer query.
            Dim WhereGroupCoding As String = ""
            Dim Level As Integer = 0
            ' Only three nested combinations produce an account filter: group; group and kol;
            ' group, kol and moein. Any other mix of ticks, such as kol without group, leaves
            ' WhereGroupCoding empty and the report is not filtered by account. Val reads the
            ' leading number of each box and gives 0 for empty or non-numeric text. The inserted
            ' value is therefore always numeric, and an empty box filters on id 0.
            If Me.ChkDouble.Checked = True Then
                ' Reached only while ChkDouble is ticked; otherwise no account filter is built.
                ' The ids are read from the text boxes, which the CmbKol and CmbMoein handlers
                ' fill. Example: group 1, kol 2 and moein 3 give " where IdGroup=1 and IdKol=2 and
                ' define_coding.Idmoein=3".
                If Me.ChkGroupCoding.Checked = True And Me.ChkKolCoding.Checked = True And Me.ChkMoeinCoding.Checked = True Then
                    ' The fragments must keep a lowercase "where", because every later rewrite
                    ' into "and" uses a case-sensitive String.Replace. Idmoein is qualified with
                    ' define_coding because this text is also placed between the joins, where more
                    ' than one table is in scope.
                    WhereGroupCoding = " where IdGroup=" & Val(TxtIdGroupDouble.Text) & " and IdKol=" & Val(TxtIdkol.Text) & " and define_coding.Idmoein=" & Val(TxtIdmoein.Text) & ""
                    Level = 3
                ElseIf Me.ChkGroupCoding.Checked = True And Me.ChkKolCoding.Checked = True And Me.ChkMoeinCoding.Checked = False Then
                    ' Example: group 1 and kol 2 give " where IdGroup=1 and IdKol=2".
                    WhereGroupCoding = " where IdGroup=" & Val(TxtIdGroupDouble.Text) & " and IdKol=" & Val(TxtIdkol.Text) & ""
                    Level = 2
                ElseIf Me.ChkGroupCoding.Checked = True And Me.ChkKolCoding.Checked = False And Me.ChkMoeinCoding.Checked = False Then
                    Level = 1
                    ' Example: group 1 gives " where IdGroup=1". Text such as "7x" in
                    ' TxtIdGroupDouble gives 7, because Val stops at the first character it cannot
                    ' read.
                    WhereGroupCoding = " where IdGroup=" & Val(TxtIdGroupDouble.Text) & ""
                End If
            End If
            ' Date bounds are sent as N'...' Unicode literals, with each single quote doubled so
            ' the typed text stays inside the literal. Both bounds are inclusive.
            Dim WhereDateListSanad As String = ""
            ' The date fragment is built only while ChkDate is ticked. ChkAzDate and ChkTaDate are
            ' read only inside this test.
            If Me.ChkDate.Checked = True Then
                ' Only the from-date also sets the prior-balance cut below. A to-date on its own
                ' adds no prior columns.
                If Me.ChkAzDate.Checked = True And Me.ChkTaDate.Checked = True Then
                    ' Both bounds together. The to-date test is written first, and the order
                    ' inside the AND does not change the result. With from-text x and to-text y
                    ' this gives " where ListsanadDouble.D_Date<=N'y' and
                    ' ListsanadDouble.D_Date>=N'x'". Typed text a'b would become N'a''b'.
                    WhereDateListSanad = " where ListsanadDouble.D_Date<=N'" & Replace(Me.FarsiDateta.ThisText, "'", "''") & "' and ListsanadDouble.D_Date>=N'" & Replace(Me.FarsiDateaz.ThisText, "'", "''") & "'"
                ElseIf Me.ChkAzDate.Checked = True And Me.ChkTaDate.Checked = False Then
                    ' From-date only, with no upper limit. The extra space after "where" is
                    ' harmless.
                    WhereDateListSanad = " where  ListsanadDouble.D_Date>=N'" & Replace(Me.FarsiDateaz.ThisText, "'", "''") & "'"
                ElseIf Me.ChkAzDate.Checked = False And Me.ChkTaDate.Checked = True Then
                    ' To-date only, with no lower limit.
                    WhereDateListSanad = " where ListsanadDouble.D_Date<=N'" & Replace(Me.FarsiDateta.ThisText, "'", "''") & "'"
                End If
            End If
            ' Voucher-number range on ListsanadDouble.IdManualSanad, in the same " where ..." form
            ' as the date fragment.
            Dim WhereidManualSanad As String = ""
            ' A bound is used only when its checkbox is ticked and its box is not empty. If both
            ' checkboxes are ticked but either box is empty, none of the three branches matches
            ' and no voucher filter is applied. As with the account ids, Val turns non-numeric
            ' text into 0.
            If ChkMahdodiatsanad.Checked = True Then
                If Me.ChkAzSanad.Checked = True And Me.TxtAzSanad.Text <> "" And Me.ChkTaSanad.Checked = True And Me.TxtTaSanad.Text <> "" Then
                    ' Example: from 5 to 20 gives " where ListsanadDouble.IdManualSanad >=5 and
                    ' ListsanadDouble.IdManualSanad <= 20". A from value larger than the to value
                    ' is passed on as typed and matches no voucher.
                    WhereidManualSanad = " where ListsanadDouble.IdManualSanad >=" & Val(TxtAzSanad.Text) & " and ListsanadDouble.IdManualSanad <= " & Val(TxtTaSanad.Text) & ""
                ElseIf Me.ChkAzSanad.Checked = True And Me.TxtAzSanad.Text <> "" And Me.ChkTaSanad.Checked = False Then
                    ' Example: from 5 alone gives " where  ListsanadDouble.IdManualSanad >=5".
                    WhereidManualSanad = " where  ListsanadDouble.IdManualSanad >=" & Val(TxtAzSanad.Text) & ""
                ElseIf Me.ChkAzSanad.Checked = False And Me.ChkTaSanad.Checked = True And Me.TxtTaSanad.Text <> "" Then
                    ' Example: to 20 alone gives " where ListsanadDouble.IdManualSanad <=20".
                    WhereidManualSanad = " where ListsanadDouble.IdManualSanad <=" & Val(TxtTaSanad.Text) & ""
                End If
            End If

            ' Both fragments start with " where". When both are present, the second one's keyword
            ' is changed to "and" so the result is a single WHERE clause. Example: " where ...
            ' D_Date>=N'x'" followed by " and ListsanadDouble.IdManualSanad >=5". The date
            ' fragment goes first and never passes through Replace, so typed date text is never
            ' rewritten. The voucher fragment holds only keywords and numbers, so the Replace can
            ' only hit its keyword.
            If WhereDateListSanad <> "" And WhereidManualSanad <> "" Then
                WhereidManualSanad = WhereidManualSanad.Replace("where", "and")
                ItemSanadQuery = WhereDateListSanad & WhereidManualSanad
            ElseIf WhereDateListSanad <> "" And WhereidManualSanad = "" Then
                ' Only the date fragment exists, so it keeps its own " where".
                ItemSanadQuery = WhereDateListSanad
            ElseIf WhereDateListSanad = "" And WhereidManualSanad <> "" Then
                ' Only the voucher fragment exists, so it keeps its own " where".
                ItemSanadQuery = WhereidManualSanad
            End If
            ' The account filter is always added as an "and" clause after the date and voucher
            ' conditions. A local copy is rewritten, so WhereGroupCoding itself keeps its "where"
            ' form for the layout-specific handling below.
            If WhereGroupCoding <> "" Then
                Dim GroupCoding As String = WhereGroupCoding.Replace("where", "and")
                ' When there is no date or voucher fragment, ItemSanadQuery starts with " and
                ' IdGroup=..." and lands right after "ON define_coding.refrence =
                ' ItemSanadDouble.Refrence". It then extends the ON condition of that inner join,
                ' which filters rows the same way a WHERE would. Example with no dates and group
                ' 1: "... = ItemSanadDouble.Refrence  and IdGroup=1". IdGroup and IdKol are
                ' unqualified there, so they bind only if exactly one joined table has a column
                ' with that name.
                ItemSanadQuery = ItemSanadQuery & GroupCoding
            End If

            ' These two values are set only for the six- and eight-column layouts, and only when a
            ' from-date is active. In every other case both stay empty or 0.
            Dim wherebeforeSession As String = ""
            ' The SQL tests @Prv = 1, so only the value 1 turns the prior columns on. Any other
            ' value acts like 0.
            Dim wherebeforeSessionForTaraz6 As Integer = 0

            ' Six-column queries add WhereGroupCoding after the "StatusOnBalanceSheet <> 0"
            ' condition that is already in their outer WHERE, so its keyword becomes "and" here.
            ' Eight-column queries put it straight after the derived table d, where it has to open
            ' its own WHERE, so that branch below leaves it unchanged. The Replace is
            ' case-sensitive and only matches the lowercase "where" written above.
            If RBtTaraz6.Checked = True Then
                ' Example: " where IdGroup=1 and IdKol=2" becomes " and IdGroup=1 and IdKol=2",
                ' which follows "AND StatusOnBalanceSheet <> 0 " in the outer WHERE on d. This
                ' rewrite happens once, before any level branch, so the later Replace of the
                ' Idmoein prefix works on the "and" form.
                WhereGroupCoding = WhereGroupCoding.Replace("where", "and")
                If Me.ChkDate.Checked = True Then
                    ' The prior-balance cut follows the same rule as the date filter: ChkAzDate
                    ' counts only while ChkDate is ticked.
                    If Me.ChkAzDate.Checked = True Then
                        ' The bound is strict. The period rows use >= on the same date, so a line
                        ' dated on the from-date counts as period movement only and never also as
                        ' prior balance. The voucher-number range never reaches this string, so
                        ' the prior balance covers every voucher dated before the from-date. The
                        ' text starts with AND because it is always added after an existing
                        ' condition: an ON clause in six-column queries, a WHERE in eight-column
                        ' ones.
                        wherebeforeSession = " AND ListsanadDouble.d_date < N'" & Replace(FarsiDateaz.ThisText, "'", "''") & "'"
                        ' This number is written into the SQL as the value of @Prv. It is 1 only
                        ' when a from-date is active. Otherwise it stays 0, and BedPrv and BesPrv
                        ' come out as zero even though the stat 1 rows are still read.
                        wherebeforeSessionForTaraz6 = 1
                    End If
                End If
            ElseIf RBtTaraz8.Checked = True Then

                ' Unlike the six-column branch, WhereGroupCoding is left starting with "where"
                ' here, because the eight-column queries place it as the WHERE of d.
                If Me.ChkDate.Checked = True Then
                    ' Same prior-balance cut as the six-column branch. The eight-column queries
                    ' add it to the WHERE of their stat 1 branch instead of to an ON clause.
                    If Me.ChkAzDate.Checked = True Then
                        wherebeforeSession = " AND ListsanadDouble.d_date < N'" & Replace(FarsiDateaz.ThisText, "'", "''") & "'"
                        wherebeforeSessionForTaraz6 = 1
                    End If
                End If
            End If
            Dim WithoutbeforeSession As Integer = 0

            ' The level is found by comparing the combo's displayed text with each item in order.
            ' Items(0) groups by group, Items(1) adds kol, Items(2) adds moein and Items(3) adds
            ' tafsil. Items(4) to Items(7) repeat the moein and tafsil groupings but build nam
            ' from several names joined with "/". If the text matches no item, Query stays empty
            ' and an empty string is returned. If the combo has fewer items than a test reads,
            ' reading that item throws, and the Catch also returns an empty string. Because the
            ' match is by caption, two items with the same text always resolve to the lower index.
            If CmbSarFasl.Text = CmbSarFasl.Items(0) Then
                ' The four-column layout is a single aggregate over the period lines. It has no
                ' prior or opening columns, no @Prv, and no exclusion of voucher 1 or of
                ' StatusOnBalanceSheet = 0. MandehBed and MandehBes put the net on whichever side
                ' is positive, so at most one is non-zero. Example: BedMon 200 and BesMon 500 give
                ' MandehBed 0 and MandehBes 300. Equal sums give 0 on both sides.
                If RBtTaraz4.Checked = True Then
                    ' The group name comes from the define_coding row with idKol = 0. That scalar
                    ' subquery must find at most one row per group, or SQL Server rejects the
                    ' query when it runs. The outer filter keeps a group only when its debit or
                    ' credit sum is above zero.
                    Query = "SELECT * " _
                        & ",MandehBed = CASE WHEN (BedMon - BesMon) <= 0 " _
                        & "THEN 0 " _
                        & "ELSE (BedMon - BesMon) " _
                        & "END " _
                        & ",MandehBes = CASE WHEN (BesMon - BedMon) <= 0 " _
                        & "THEN 0 " _
                        & "ELSE (BesMon - BedMon) " _
                        & "END " _
                        & ",( SELECT nam " _
                        & "FROM Define_Coding " _
                        & "WHERE Idgroup = d.Idgroup " _
                        & "AND idKol = 0 " _
                        & ") AS nam " _
                        & "FROM ( " _
                        & "SELECT define_coding.Idgroup " _
                        & ",SUM(bed) AS BedMon " _
                        & ",SUM(bes) AS BesMon " _
                        & "FROM ListsanadDouble " _
                        & "INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad " _
                        & "INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " _
                        & ItemSanadQuery _
                        & " GROUP BY define_coding.Idgroup " _
                        & ") AS d " _
                        & "WHERE ( " _
                        & "d.BedMon > 0 " _
                        & "OR d.BesMon > 0 )"
                ElseIf Me.RBtTaraz6.Checked = True Then
                    ' The query has three nested steps. d stacks the period lines (stat 0,
                    ' filtered by ItemSanadQuery) on the prior lines (stat 1, cut by
                    ' wherebeforeSession) and drops voucher 1 and StatusOnBalanceSheet = 0 from
                    ' both. dd moves each bed and bes into the Mon or Prv columns by stat, with
                    ' Prv kept at 0 unless @Prv is 1. ddd sums per Idgroup, and the outer filter
                    ' keeps a group if any of the four sums is positive. Example: BedMon 300 +
                    ' BedPrv 100 against BesMon 250 + BesPrv 0 gives MandehBed 150.
                    Query = "DECLARE @Prv INT SET @Prv = " & wherebeforeSessionForTaraz6 & " SELECT * " _
                        & ",MandehBed = CASE WHEN ((BedMon + BedPrv) - (BesMon + BesPrv)) <= 0 " _
                        & "THEN 0 " _
                        & "ELSE ((BedMon + BedPrv) - (BesMon + BesPrv)) " _
                        & "END " _
                        & ",MandehBes = CASE WHEN ((BesMon + Besprv) - (BedMon + BedPrv)) <= 0 " _
                        & "THEN 0 " _
                        & "ELSE ((BesMon + Besprv) - (BedMon + BedPrv)) " _
                        & "END " _
                        & "FROM ( " _
                        & "SELECT ( " _
                        & "SELECT nam " _
                        & "FROM define_coding " _
                        & "WHERE idgroup = dd.idgroup " _
                        & "AND idkol = 0 " _
                        & ") AS nam " _
                        & ",( " _
                        & "SELECT refrence " _
                        & "FROM define_coding " _
                        & "WHERE idgroup = dd.idgroup " _
                        & "AND idkol = 0 " _
                        & ") AS refrence " _
                        & ",SUM(BedPrv) AS BedPrv " _
                        & ",SUM(BesPrv) AS BesPrv " _
                        & ",SUM(BedMon) AS BedMon " _
                        & ",SUM(BesMon) AS BesMon " _
                        & "FROM ( " _
                        & "SELECT * " _
                        & ",BedMon = CASE " _
                        & "WHEN stat = 0 " _
                        & "THEN bed " _
                        & "ELSE 0 " _
                        & "END " _
                        & ",BesMon = CASE " _
                        & "WHEN stat = 0 " _
                        & "THEN bes " _
                        & "ELSE 0 " _
                        & "END " _
                        & ",BedPrv = CASE " _
                        & "WHEN @Prv = 1 " _
                        & "THEN CASE " _
                        & "WHEN stat = 1 " _
                        & "THEN Bed " _
                        & "ELSE 0 " _
                        & "END " _
                        & "ELSE 0 " _
                        & "END " _
                        & ",BesPrv = CASE " _
                        & "WHEN @Prv = 1 " _
                        & "THEN CASE " _
                        & "WHEN stat = 1 " _
                        & "THEN Bes " _
                        & "ELSE 0 " _
                        & "END " _
                        & "ELSE 0 " _
                        & "END " _
                        & "FROM ( " _
                        & "SELECT stat = 0 " _
                        & ",bed " _
                        & ",Bes " _
                        & ",define_coding.Idgroup " _
                        & ",IdManualSanad " _
                        & ",StatusOnBalanceSheet " _
                        & ",ListsanadDouble.d_date " _
                        & "FROM ListsanadDouble " _
                        & "INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " _
                        & ItemSanadQuery _
                        & " UNION ALL " _
                        & "SELECT stat = 1 " _
                        & ",bed AS BedPrv " _
                        & ",Bes " _
                        & ",define_coding.Idgroup " _
                        & ",IdManualSanad " _
                        & ",StatusOnBalanceSheet " _
                        & ",ListsanadDouble.d_date " _
                        & "FROM ListsanadDouble " _
                        & "INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " _
                        & wherebeforeSession _
                        & ") AS d " _
                        & "WHERE IdManualSanad <> 1 " _
                        & "AND StatusOnBalanceSheet <> 0 " & WhereGroupCoding _
                        & ") AS dd " _
                        & "GROUP BY Idgroup " _
                        & ") AS ddd " _
                        & "WHERE ( " _
                        & "ddd.BedMon > 0 " _
                        & "OR ddd.BesMon > 0 " _
                        & "OR ddd.BedPrv > 0 " _
                        & "OR ddd.BesPrv > 0 )"
                ElseIf Me.RBtTaraz8.Checked = True Then
                    ' The eight-column layout sorts the period lines into columns instead of
                    ' dropping them. A stat 0 line with voucher 1 and StatusOnBalanceSheet = 0
                    ' goes to BedPrim and BesPrim. A line with a voucher other than 1 and a
                    ' non-zero status goes to BedMon and BesMon. A line that passes only one of
                    ' those two tests is counted in no column. The stat 1 branch applies the same
                    ' two exclusions in its own WHERE, and wherebeforeSession, which starts with
                    ' AND, extends that WHERE. The balance adds all three pairs. Example: BedMon
                    ' 400 + BedPrim 100 + BedPrv 0 = 500 against BesMon 300 + BesPrim 0 + BesPrv
                    ' 50 = 350 gives MandehBed 150 and MandehBes 0.
                    Query = "DECLARE @Prv INT SET @Prv = " & wherebeforeSessionForTaraz6 & " SELECT * " _
                        & ",MandehBed = CASE WHEN ((BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv)) <= 0 " _
                        & "THEN 0 " _
                        & "ELSE ((BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv)) " _
                        & "END " _
                        & ",MandehBes = CASE WHEN ((BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv)) <= 0 " _
                        & "THEN 0 " _
                        & "ELSE ((BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv)) " _
                        & "END " _
                        & "FROM ( " _
                        & "SELECT ( " _
                        & "SELECT nam " _
                        & "FROM define_coding " _
                        & "WHERE idgroup = dd.idgroup " _
                        & "AND idkol = 0 " _
                        & ") AS nam " _
                        & ",( " _
                        & "SELECT refrence " _
                        & "FROM define_coding " _
                        & "WHERE idgroup = dd.idgroup " _
                        & "AND idkol = 0 " _
                        & ") AS refrence " _
                        & ",SUM(BedPrim) AS BedPrim " _
                        & ",SUM(BesPrim) AS BesPrim " _
                        & ",SUM(BedPrv) AS BedPrv " _
                        & ",SUM(BesPrv) AS BesPrv " _
                        & ",SUM(BedMon) AS BedMon " _
                        & ",SUM(BesMon) AS BesMon " _
                        & "FROM ( " _
                        & "SELECT * " _
                        & ",BedPrim = CASE " _
                        & "WHEN stat = 0 AND IdManualSanad = 1 AND StatusOnBalanceSheet = 0 " _
                        & "THEN bed " _
                        & "ELSE 0 " _
                        & "END " _
                        & ",BesPrim = CASE " _
                        & "WHEN stat = 0 AND IdManualSanad = 1 AND StatusOnBalanceSheet = 0 " _
                        & "THEN bes " _
                        & "ELSE 0 " _
                        & "END " _
                        & ",BedMon = CASE " _
                        & "WHEN stat = 0 AND IdManualSanad <> 1 AND StatusOnBalanceSheet <> 0 " _
                        & "THEN bed " _
                        & "ELSE 0 " _
                        & "END " _
                        & ",BesMon = CASE " _
                        & "WHEN stat = 0 AND IdManualSanad <> 1 AND StatusOnBalanceSheet <> 0 " _
                        & "THEN bes " _
                        & "ELSE 0 " _
                        & "END " _
                        & ",BedPrv = CASE " _
                        & "WHEN @Prv = 1 " _
                        & "THEN CASE " _
                        & "WHEN stat = 1 " _
                        & "THEN Bed " _
                        & "ELSE 0 " _
                        & "END " _
                        & "ELSE 0 " _
                        & "END " _
                        & ",BesPrv = CASE " _
                        & "WHEN @Prv = 1 " _
                        & "THEN CASE " _
                        & "WHEN stat = 1 " _
                        & "THEN Bes " _
                        & "ELSE 0 " _
                        & "END " _
                        & "ELSE 0 " _
                        & "END " _
                        & "FROM ( " _
                        & "SELECT stat = 0 " _
                        & ",bed " _
                        & ",Bes " _
                        & ",define_coding.Idgroup " _
                        & ",IdManualSanad " _
                        & ",StatusOnBalanceSheet " _
                        & ",ListsanadDouble.d_date " _
                        & "FROM ListsanadDouble " _
                        & "INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " _
                        & ItemSanadQuery _
                        & " UNION ALL " _
                        & "SELECT stat = 1 " _
                        & ",bed AS BedPrv " _
                        & ",Bes " _
                        & ",define_coding.Idgroup " _
                        & ",IdManualSanad " _
                        & ",StatusOnBalanceSheet " _
                        & ",ListsanadDouble.d_date " _
                        & "FROM ListsanadDouble " _
                        & "INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " _
                        & "WHERE IdManualSanad <> 1 " _
                        & "AND StatusOnBalanceSheet <> 0 " & wherebeforeSession _
                        & " ) AS d " _
                        & WhereGroupCoding _
                        & ") AS dd " _
                        & "GROUP BY Idgroup " _
                        & ") AS ddd " _
                        & "WHERE ( " _
                        & "ddd.BedMon > 0 " _
                        & "OR ddd.BesMon > 0 " _
                        & "OR BedPrim > 0 " _
                        & "OR BesPrim > 0 )"
                End If
            ElseIf CmbSarFasl.Text = CmbSarFasl.Items(1) Then
                ' Group and kol level. Both ids form the key in the four- and six-column forms, so
                ' the same kol number under two groups stays as two rows there.
                If RBtTaraz4.Checked = True Then
                    ' ISNULL turns a missing kol name (no define_coding row with Idmoein = 0) into
                    ' an empty string. The other single-name levels return NULL in that case.
                    Query = "SELECT * " _
                        & ",MandehBed = CASE WHEN (BedMon - BesMon) <= 0 " _
                        & "THEN 0 " _
                        & "ELSE (BedMon - BesMon) " _
                        & "END " _
                        & ",MandehBes = CASE WHEN (BesMon - BedMon) <= 0 " _
                        & "THEN 0 " _
                        & "ELSE (BesMon - BedMon) " _
                        & "END " _
                        & ",ISNULL(( " _
                        & "( SELECT nam " _
                        & "FROM Define_Coding " _
                        & "WHERE Idgroup = d.Idgroup " _
                        & "AND idKol = d.IdKol " _
                        & "AND Idmoein = 0 " _
                        & ") " _
                        & ") , '' ) AS nam " _
                        & "FROM ( " _
                        & "SELECT define_coding.Idgroup " _
                        & ",define_coding.idKol " _
                        & ",SUM(bed) AS BedMon " _
                        & ",SUM(bes) AS BesMon " _
                        & "FROM ListsanadDouble " _
                        & "INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " _
                        & " " & ItemSanadQuery & " " _
                        & " GROUP BY Idgroup " _
                        & ",idkol ) AS d " _
                        & "WHERE ( " _
                        & "d.BedMon > 0 " _
                        & "OR d.BesMon > 0 )"
                ElseIf Me.RBtTaraz6.Checked = True Then
                    ' This has the same shape as the group-level six-column query, with idKol
                    ' carried through both union branches. Both branches must list the same
                    ' columns in the same order, because UNION ALL matches columns by position.
                    ' WhereGroupCoding was turned into an "and" clause above and extends the outer
                    ' WHERE, so it filters the prior-balance rows as well as the period rows. nam
                    ' and refrence both come from the kol row (Idmoein = 0).
                    Query = "DECLARE @Prv INT SET @Prv = " & wherebeforeSessionForTaraz6 & " SELECT * " _
                        & ",MandehBed = CASE WHEN ((BedMon + BedPrv) - (BesMon + BesPrv)) <= 0 " _
                        & "THEN 0 " _
                        & "ELSE ((BedMon + BedPrv) - (BesMon + BesPrv)) " _
                        & "END " _
                        & ",MandehBes = CASE WHEN ((BesMon + Besprv) - (BedMon + BedPrv)) <= 0 " _
                        & "THEN 0 " _
                        & "ELSE ((BesMon + Besprv) - (BedMon + BedPrv)) " _
                        & "END " _
                        & "FROM ( " _
                        & "SELECT ( " _
                        & "( SELECT nam " _
                        & "FROM define_coding " _
                        & "WHERE idgroup = dd.idgroup " _
                        & "AND idkol = dd.idKol " _
                        & "AND Idmoein = 0 " _
                        & ") " _
                        & ") AS nam " _
                        & ",( " _
                        & "SELECT refrence " _
                        & "FROM define_coding " _
                        & "WHERE idgroup = dd.idgroup " _
                        & "AND idkol = dd.idKol " _
                        & "AND Idmoein = 0 " _
                        & ") AS refrence " _
                        & ",SUM(BedPrv) AS BedPrv " _
                        & ",SUM(BesPrv) AS BesPrv " _
                        & ",SUM(BedMon) AS BedMon " _
                        & ",SUM(BesMon) AS BesMon " _
                        & "FROM ( " _
                        & "SELECT * " _
                        & ",BedMon = CASE " _
                        & "WHEN stat = 0 " _
                        & "THEN bed " _
                        & "ELSE 0 " _
                        & "END " _
                        & ",BesMon = CASE " _
                        & "WHEN stat = 0 " _
                        & "THEN bes " _
                        & "ELSE 0 " _
                        & "END " _
                        & ",BedPrv = CASE " _
                        & "WHEN @Prv = 1 " _
                        & "THEN CASE " _
                        & "WHEN stat = 1 " _
                        & "THEN Bed " _
                        & "ELSE 0 " _
                        & "END " _
                        & "ELSE 0 " _
                        & "END " _
                        & ",BesPrv = CASE " _
                        & "WHEN @Prv = 1 " _
                        & "THEN CASE " _
                        & "WHEN stat = 1 " _
                        & "THEN Bes " _
                        & "ELSE 0 " _
                        & "END " _
                        & "ELSE 0 " _
                        & "END " _
                        & "FROM ( " _
                        & "SELECT stat = 0 " _
                        & ",bed " _
                        & ",Bes " _
                        & ",define_coding.Idgroup " _
                        & ",define_coding.idKol " _
                        & ",IdManualSanad " _
                        & ",StatusOnBalanceSheet " _
                        & ",ListsanadDouble.d_date " _
                        & "FROM ListsanadDouble " _
                        & "INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " _
                        & ItemSanadQuery _
                        & " UNION ALL " _
                        & "SELECT stat = 1 " _
                        & ",bed AS BedPrv " _
                        & ",Bes " _
                        & ",define_coding.Idgroup " _
                        & ",define_coding.idKol " _
                        & ",IdManualSanad " _
                        & ",StatusOnBalanceSheet " _
                        & ",ListsanadDouble.d_date " _
                        & "FROM ListsanadDouble " _
                        & "INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " _
                        & wherebeforeSession _
                        & " ) AS d " _
                        & "WHERE IdManualSanad <> 1 " _
                        & "AND StatusOnBalanceSheet <> 0 " & WhereGroupCoding _
                        & " ) AS dd " _
                        & "GROUP BY Idgroup " _
                        & ",idkol " _
                        & ") AS ddd " _
                        & "WHERE ( " _
                        & "ddd.BedMon > 0 " _
                        & "OR ddd.BesMon > 0 " _
                        & "OR ddd.BedPrv > 0 " _
                        & "OR ddd.BesPrv > 0 )"
                ElseIf Me.RBtTaraz8.Checked = True Then
                    ' idgroup is not in this GROUP BY, so the name and refrence subqueries can
                    ' only reach it through an aggregate. max(dd.idgroup) gives them one value per
                    ' idkol. In this layout WhereGroupCoding still starts with "where", and it is
                    ' the only WHERE on the derived table d, so it filters the period rows and the
                    ' prior-balance rows together. refrence is read from the group's own row
                    ' (idkol = 0), and nam from the kol row (Idmoein = 0).
                    Query = "DECLARE @Prv INT SET @Prv = " & wherebeforeSessionForTaraz6 & " SELECT * " _
                        & ",MandehBed = CASE WHEN ((BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv)) <= 0 " _
                        & "THEN 0 " _
                        & "ELSE ((BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv)) " _
                        & "END " _
                        & ",MandehBes = CASE WHEN ((BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv)) <= 0 " _
                        & "THEN 0 " _
                        & "ELSE ((BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv)) " _
                        & "END " _
                        & "FROM ( " _
                        & "SELECT ( " _
                        & "( SELECT nam " _
                        & "FROM define_coding " _
                        & "WHERE idgroup = max(dd.idgroup) " _
                        & "AND idkol = dd.idkol " _
                        & "AND Idmoein = 0 " _
                        & ") " _
                        & ") AS nam " _
                        & ",( " _
                        & "SELECT refrence " _
                        & "FROM define_coding " _
                        & "WHERE idgroup = max(dd.idgroup) " _
                        & "AND idkol = 0 " _
                        & ") AS refrence " _
                        & ",SUM(BedPrim) AS BedPrim " _
                        & ",SUM(BesPrim) AS BesPrim " _
                        & ",SUM(BedPrv) AS BedPrv " _
                        & ",SUM(BesPrv) AS BesPrv " _
                        & ",SUM(BedMon) AS BedMon " _
                        & ",SUM(BesMon) AS BesMon " _
                        & "FROM ( " _
                        & "SELECT * " _
                        & ",BedPrim = CASE " _
                        & "WHEN stat = 0 AND IdManualSanad = 1 AND StatusOnBalanceSheet = 0 " _
                        & "THEN bed " _
                        & "ELSE 0 " _
                        & "END " _
                        & ",BesPrim = CASE " _
                        & "WHEN stat = 0 AND IdManualSanad = 1 AND StatusOnBalanceSheet = 0 " _
                        & "THEN bes " _
                        & "ELSE 0 " _
                        & "END " _
                        & ",BedMon = CASE " _
                        & "WHEN stat = 0 AND IdManualSanad <> 1 AND StatusOnBalanceSheet <> 0 " _
                        & "THEN bed " _
                        & "ELSE 0 " _
                        & "END " _
                        & ",BesMon = CASE " _
                        & "WHEN stat = 0 AND IdManualSanad <> 1 AND StatusOnBalanceSheet <> 0 " _
                        & "THEN bes " _
                        & "ELSE 0 " _
                        & "END " _
                        & ",BedPrv = CASE " _
                        & "WHEN @Prv = 1 " _
                        & "THEN CASE " _
                        & "WHEN stat = 1 " _
                        & "THEN Bed " _
                        & "ELSE 0 " _
                        & "END " _
                        & "ELSE 0 " _
                        & "END " _
                        & ",BesPrv = CASE " _
                        & "WHEN @Prv = 1 " _
                        & "THEN CASE " _
                        & "WHEN stat = 1 " _
                        & "THEN Bes " _
                        & "ELSE 0 " _
                        & "END " _
                        & "ELSE 0 " _
                        & "END " _
                        & "FROM ( " _
                        & "SELECT stat = 0 " _
                        & ",bed " _
                        & ",Bes " _
                        & ",define_coding.Idgroup " _
                        & ",define_coding.idkol " _
                        & ",IdManualSanad " _
                        & ",StatusOnBalanceSheet " _
                        & ",ListsanadDouble.d_date " _
                        & "FROM ListsanadDouble " _
                        & "INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " _
                        & ItemSanadQuery _
                        & "  UNION ALL " _
                        & "SELECT stat = 1 " _
                        & ",bed AS BedPrv " _
                        & ",Bes " _
                        & ",define_coding.Idgroup " _
                        & ",define_coding.idkol " _
                        & ",IdManualSanad " _
                        & ",StatusOnBalanceSheet " _
                        & ",ListsanadDouble.d_date " _
                        & "FROM ListsanadDouble " _
                        & "INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " _
                        & "WHERE IdManualSanad <> 1 " _
                        & "AND StatusOnBalanceSheet <> 0 " & wherebeforeSession _
                        & " ) AS d " _
                        & WhereGroupCoding _
                        & " ) AS dd " _
                        & "GROUP BY idkol " _
                        & ") AS ddd " _
                        & "WHERE ( " _
                        & "ddd.BedMon > 0 " _
                        & "OR ddd.BesMon > 0 " _
                        & "OR BedPrim > 0 " _
                        & "OR BesPrim > 0 )"
                End If
            ElseIf CmbSarFasl.Text = CmbSarFasl.Items(2) Then
                ' Moein level. Idmoein is qualified inside the inner aggregate because
                ' define_coding is one of the joined tables there.
                If RBtTaraz4.Checked = True Then
                    ' nam comes from the moein row, which has IdTafsil = 0. The three-column GROUP
                    ' BY keeps moeins with the same number under different kols apart.
                    Query = "SELECT * " _
                        & ",MandehBed = CASE WHEN (BedMon - BesMon) <= 0 " _
                        & "THEN 0 " _
                        & "ELSE (BedMon - BesMon) " _
                        & "END " _
                        & ",MandehBes = CASE WHEN (BesMon - BedMon) <= 0 " _
                        & "THEN 0 " _
                        & "ELSE (BesMon - BedMon) " _
                        & "END " _
                        & ",(( SELECT nam " _
                        & "FROM Define_Coding " _
                        & "WHERE Idgroup = d.Idgroup " _
                        & "AND idKol = d.IdKol " _
                        & "AND Idmoein = d.Idmoein " _
                        & "AND IdTafsil = 0 " _
                        & ") ) AS nam " _
                        & "FROM ( " _
                        & "SELECT define_coding.Idgroup " _
                        & ",define_coding.idKol " _
                        & ",define_coding.Idmoein " _
                        & ",SUM(bed) AS BedMon " _
                        & ",SUM(bes) AS BesMon " _
                        & "FROM ListsanadDouble " _
                        & "INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " _
                        & ItemSanadQuery & " " _
                        & " GROUP BY Idgroup " _
                        & ",idKol " _
                        & ",define_coding.Idmoein " _
                        & ") AS d " _
                        & "WHERE ( " _
                        & "d.BedMon > 0 " _
                        & "OR d.BesMon > 0 )"
                ElseIf Me.RBtTaraz6.Checked = True Then
                    ' The union branches carry Idmoein so the outer GROUP BY can reach it. nam is
                    ' read from the kol row (Idmoein = 0), and refrence from the moein row
                    ' (IdTafsil = 0).
                    WhereGroupCoding = WhereGroupCoding.Replace("define_coding.Idmoein", "Idmoein")
                    ' Same three-step shape as the six-column group level, keyed on Idgroup, idkol
                    ' and Idmoein. In the second union branch, "bed AS BedPrv" does not rename
                    ' anything: UNION ALL takes column names from the first SELECT, so the column
                    ' is still bed. Example of the rewrite above: " and IdGroup=1 and IdKol=2 and
                    ' define_coding.Idmoein=3" becomes " and IdGroup=1 and IdKol=2 and Idmoein=3",
                    ' which binds to the Idmoein column of d.
                    Query = "DECLARE @Prv INT SET @Prv = " & wherebeforeSessionForTaraz6 & " SELECT * " _
                        & ",MandehBed = CASE WHEN ((BedMon + BedPrv) - (BesMon + BesPrv)) <= 0 " _
                        & "THEN 0 " _
                        & "ELSE ((BedMon + BedPrv) - (BesMon + BesPrv)) " _
                        & "END " _
                        & ",MandehBes = CASE WHEN ((BesMon + Besprv) - (BedMon + BedPrv)) <= 0 " _
                        & "THEN 0 " _
                        & "ELSE ((BesMon + Besprv) - (BedMon + BedPrv)) " _
                        & "END " _
                        & "FROM ( " _
                        & "SELECT ( " _
                        & "( SELECT nam " _
                        & "FROM define_coding " _
                        & "WHERE idgroup = dd.idgroup " _
                        & "AND idkol = dd.idKol " _
                        & "AND Idmoein = 0 " _
                        & ") " _
                        & ") AS nam " _
                        & ",( " _
                        & "SELECT refrence " _
                        & "FROM define_coding " _
                        & "WHERE idgroup = dd.idgroup " _
                        & "AND idkol = dd.idKol " _
                        & "AND Idmoein = dd.Idmoein " _
                        & "AND IdTafsil = 0 " _
                        & ") AS refrence " _
                        & ",SUM(BedPrv) AS BedPrv " _
                        & ",SUM(BesPrv) AS BesPrv " _
                        & ",SUM(BedMon) AS BedMon " _
                        & ",SUM(BesMon) AS BesMon " _
                        & "FROM ( " _
                        & "SELECT * " _
                        & ",BedMon = CASE " _
                        & "WHEN stat = 0 " _
                        & "THEN bed " _
                        & "ELSE 0 " _
                        & "END " _
                        & ",BesMon = CASE " _
                        & "WHEN stat = 0 " _
                        & "THEN bes " _
                        & "ELSE 0 " _
                        & "END " _
                        & ",BedPrv = CASE " _
                        & "WHEN @Prv = 1 " _
                        & "THEN CASE " _
                        & "WHEN stat = 1 " _
                        & "THEN Bed " _
                        & "ELSE 0 " _
                        & "END " _
                        & "ELSE 0 " _
                        & "END " _
                        & ",BesPrv = CASE " _
                        & "WHEN @Prv = 1 " _
                        & "THEN CASE " _
                        & "WHEN stat = 1 " _
                        & "THEN Bes " _
                        & "ELSE 0 " _
                        & "END " _
                        & "ELSE 0 " _
                        & "END " _
                        & "FROM ( " _
                        & "SELECT stat = 0 " _
                        & ",bed " _
                        & ",Bes " _
                        & ",define_coding.Idgroup " _
                        & ",define_coding.idKol " _
                        & ",define_coding.Idmoein " _
                        & ",IdManualSanad " _
                        & ",StatusOnBalanceSheet " _
                        & ",ListsanadDouble.d_date " _
                        & "FROM ListsanadDouble " _
                        & "INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " _
                        & ItemSanadQuery _
                        & " UNION ALL " _
                        & "SELECT stat = 1 " _
                        & ",bed AS BedPrv " _
                        & ",Bes " _
                        & ",define_coding.Idgroup " _
                        & ",define_coding.idKol " _
                        & ",define_coding.Idmoein " _
                        & ",IdManualSanad " _
                        & ",StatusOnBalanceSheet " _
                        & ",ListsanadDouble.d_date " _
                        & "FROM ListsanadDouble " _
                        & "INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " _
                        & wherebeforeSession _
                        & " ) AS d " _
                        & "WHERE IdManualSanad <> 1 " _
                        & "AND StatusOnBalanceSheet <> 0 " _
                        & "" & WhereGroupCoding _
                        & " ) AS dd " _
                        & "GROUP BY Idgroup " _
                        & ",idkol " _
                        & ",Idmoein " _
                        & ") AS ddd " _
                        & "WHERE ( " _
                        & "ddd.BedMon > 0 " _
                        & "OR ddd.BesMon > 0 " _
                        & "OR ddd.BedPrv > 0 " _
                        & "OR ddd.BesPrv > 0 )"
                ElseIf Me.RBtTaraz8.Checked = True Then
                    ' The order of the GROUP BY list does not change the result; idkol, Idgroup
                    ' and Idmoein together form the key. nam is read from the moein row (idtafsil
                    ' = 0), and refrence from the kol row (Idmoein = 0).
                    WhereGroupCoding = WhereGroupCoding.Replace("define_coding.Idmoein", "Idmoein")
                    ' Here the filter follows ") AS d " directly, so its " where" opens the only
                    ' WHERE on d, for example ") AS d  where IdGroup=1 and IdKol=2 and Idmoein=3".
                    ' That WHERE filters the stat 1 rows too. The final filter tests only BedMon,
                    ' BesMon, BedPrim and BesPrim, so a moein whose only amount is a prior
                    ' balance, say BedPrv 80, is left out, while the six-column form keeps it.
                    ' Example: BedPrim 100 + BedPrv 80 against BesMon 30 gives MandehBed 150.
                    Query = "DECLARE @Prv INT SET @Prv = " & wherebeforeSessionForTaraz6 & " SELECT * " _
                        & ",MandehBed = CASE WHEN ((BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv)) <= 0 " _
                        & "THEN 0 " _
                        & "ELSE ((BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv)) " _
                        & "END " _
                        & ",MandehBes = CASE WHEN ((BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv)) <= 0 " _
                        & "THEN 0 " _
                        & "ELSE ((BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv)) " _
                        & "END" _
                        & " FROM ( " _
                        & "SELECT ( " _
                        & "( SELECT nam " _
                        & "FROM define_coding " _
                        & "WHERE idgroup = dd.idgroup " _
                        & "AND idkol = dd.idkol " _
                        & "AND Idmoein = dd.Idmoein " _
                        & "AND idtafsil = 0 " _
                        & ") " _
                        & ") AS nam " _
                        & ",( " _
                        & "SELECT refrence " _
                        & "FROM define_coding " _
                        & "WHERE idgroup = dd.idgroup " _
                        & "AND idkol = dd.idkol " _
                        & "AND Idmoein = 0 " _
                        & ") AS refrence " _
                        & ",SUM(BedPrim) AS BedPrim " _
                        & ",SUM(BesPrim) AS BesPrim " _
                        & ",SUM(BedPrv) AS BedPrv " _
                        & ",SUM(BesPrv) AS BesPrv " _
                        & ",SUM(BedMon) AS BedMon " _
                        & ",SUM(BesMon) AS BesMon " _
                        & "FROM ( " _
                        & "SELECT * " _
                        & ",BedPrim = CASE " _
                        & "WHEN stat = 0 AND IdManualSanad = 1 AND StatusOnBalanceSheet = 0 " _
                        & "THEN bed " _
                        & "ELSE 0 " _
                        & "END " _
                        & ",BesPrim = CASE " _
                        & "WHEN stat = 0 AND IdManualSanad = 1 AND StatusOnBalanceSheet = 0 " _
                        & "THEN bes " _
                        & "ELSE 0 " _
                        & "END " _
                        & ",BedMon = CASE " _
                        & "WHEN stat = 0 AND IdManualSanad <> 1 AND StatusOnBalanceSheet <> 0 " _
                        & "THEN bed " _
                        & "ELSE 0 " _
                        & "END " _
                        & ",BesMon = CASE " _
                        & "WHEN stat = 0 AND IdManualSanad <> 1 AND StatusOnBalanceSheet <> 0 " _
                        & "THEN bes " _
                        & "ELSE 0 " _
                        & "END " _
                        & ",BedPrv = CASE " _
                        & "WHEN @Prv = 1 " _
                        & "THEN CASE " _
                        & "WHEN stat = 1 " _
                        & "THEN Bed " _
                        & "ELSE 0 " _
                        & "END " _
                        & "ELSE 0 " _
                        & "END " _
                        & ",BesPrv = CASE " _
                        & "WHEN @Prv = 1 " _
                        & "THEN CASE " _
                        & "WHEN stat = 1 " _
                        & "THEN Bes " _
                        & "ELSE 0 " _
                        & "END " _
                        & "ELSE 0 " _
                        & "END " _
                        & "FROM ( " _
                        & "SELECT stat = 0 " _
                        & ",bed " _
                        & ",Bes " _
                        & ",define_coding.Idgroup " _
                        & ",define_coding.idkol " _
                        & ",define_coding.Idmoein " _
                        & ",IdManualSanad " _
                        & ",StatusOnBalanceSheet " _
                        & ",ListsanadDouble.d_date " _
                        & "FROM ListsanadDouble " _
                        & "INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " _
                        & ItemSanadQuery _
                        & " UNION ALL " _
                        & "SELECT stat = 1 " _
                        & ",bed AS BedPrv " _
                        & ",Bes " _
                        & ",define_coding.Idgroup " _
                        & ",define_coding.idkol " _
                        & ",define_coding.Idmoein " _
                        & ",IdManualSanad " _
                        & ",StatusOnBalanceSheet " _
                        & ",ListsanadDouble.d_date " _
                        & "FROM ListsanadDouble " _
                        & "INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " _
                        & "WHERE IdManualSanad <> 1 " _
                        & "AND StatusOnBalanceSheet <> 0 " & wherebeforeSession _
                        & " ) AS d " _
                        & WhereGroupCoding _
                        & " ) AS dd " _
                        & "GROUP BY idkol " _
                        & ",Idgroup " _
                        & ",Idmoein " _
                        & ") AS ddd " _
                        & "WHERE ( " _
                        & "ddd.BedMon > 0 " _
                        & "OR ddd.BesMon > 0 " _
                        & "OR BedPrim > 0 " _
                        & "OR BesPrim > 0 )"
                End If
            ElseIf CmbSarFasl.Text = CmbSarFasl.Items(3) Then
                ' Tafsil level. All four ids form the key, so each posted tafsil needs its own
                ' define_coding row with matching ids.
                If RBtTaraz4.Checked = True Then
                    ' The name lookup matches all four ids. A tafsil with no define_coding row of
                    ' its own gets a NULL nam.
                    Query = "SELECT * " _
                        & ",MandehBed = CASE WHEN (BedMon - BesMon) <= 0 " _
                        & "THEN 0 " _
                        & "ELSE (BedMon - BesMon) " _
                        & "END " _
                        & ",MandehBes = CASE WHEN (BesMon - BedMon) <= 0 " _
                        & "THEN 0 " _
                        & "ELSE (BesMon - BedMon) " _
                        & "END " _
                        & ",( " _
                        & "( SELECT nam " _
                        & "FROM Define_Coding " _
                        & "WHERE Idgroup = d.Idgroup " _
                        & "AND idKol = d.IdKol " _
                        & "AND Idmoein = d.Idmoein " _
                        & "AND IdTafsil = d.IdTafsil " _
                        & ") " _
                        & ") AS nam " _
                        & "FROM ( " _
                        & "SELECT define_coding.Idgroup " _
                        & ",define_coding.idKol " _
                        & ",define_coding.Idmoein " _
                        & ",define_coding.IdTafsil " _
                        & ",SUM(bed) AS BedMon " _
                        & ",SUM(bes) AS BesMon " _
                        & "FROM ListsanadDouble " _
                        & "INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " _
                        & " " & ItemSanadQuery & " " _
                        & " GROUP BY Idgroup " _
                        & ",IdKol " _
                        & ",define_coding.idmoein " _
                        & ",define_coding.IdTafsil " _
                        & ") AS d " _
                        & "WHERE ( " _
                        & "d.BedMon > 0 " _
                        & "OR d.BesMon > 0 )"
                ElseIf Me.RBtTaraz6.Checked = True Then
                    ' From here on the filter sits outside the derived table d, where the
                    ' define_coding alias is out of scope. A qualified define_coding.Idmoein would
                    ' fail to bind there. Removing the prefix makes it refer to the Idmoein column
                    ' that d exposes. The IdGroup and IdKol parts were never qualified, so they
                    ' bind to d's columns as they are. This overwrites WhereGroupCoding, but
                    ' ItemSanadQuery was built earlier from its own copy and keeps the qualified
                    ' name it needs between the joins.
                    WhereGroupCoding = WhereGroupCoding.Replace("define_coding.Idmoein", "Idmoein")
                    ' nam and refrence both come from the tafsil's own row. Each subquery must
                    ' match at most one row, or the query fails when run.
                    Query = "DECLARE @Prv INT SET @Prv = " & wherebeforeSessionForTaraz6 & " SELECT * " _
                        & ",MandehBed = CASE WHEN ((BedMon + BedPrv) - (BesMon + BesPrv)) <= 0 " _
                        & "THEN 0 " _
                        & "ELSE ((BedMon + BedPrv) - (BesMon + BesPrv)) " _
                        & "END " _
                        & ",MandehBes = CASE WHEN ((BesMon + Besprv) - (BedMon + BedPrv)) <= 0 " _
                        & "THEN 0 " _
                        & "ELSE ((BesMon + Besprv) - (BedMon + BedPrv)) " _
                        & "END " _
                        & "FROM ( " _
                        & "SELECT ( " _
                        & "( SELECT nam " _
                        & "FROM define_coding " _
                        & "WHERE idgroup = dd.idgroup " _
                        & "AND idkol = dd.idKol " _
                        & "AND Idmoein = dd.Idmoein " _
                        & "AND IdTafsil = dd.IdTafsil " _
                        & ") " _
                        & ") AS nam " _
                        & ",( " _
                        & "SELECT refrence " _
                        & "FROM define_coding " _
                        & "WHERE idgroup = dd.idgroup " _
                        & "AND idkol = dd.idKol " _
                        & "AND Idmoein = dd.Idmoein " _
                        & "AND IdTafsil = dd.IdTafsil " _
                        & ") AS refrence " _
                        & ",SUM(BedPrv) AS BedPrv " _
                        & ",SUM(BesPrv) AS BesPrv " _
                        & ",SUM(BedMon) AS BedMon " _
                        & ",SUM(BesMon) AS BesMon " _
                        & "FROM ( " _
                        & "SELECT * " _
                        & ",BedMon = CASE " _
                        & "WHEN stat = 0 " _
                        & "THEN bed " _
                        & "ELSE 0 " _
                        & "END " _
                        & ",BesMon = CASE " _
                        & "WHEN stat = 0 " _
                        & "THEN bes " _
                        & "ELSE 0 " _
                        & "END " _
                        & ",BedPrv = CASE " _
                        & "WHEN @Prv = 1 " _
                        & "THEN CASE " _
                        & "WHEN stat = 1 " _
                        & "THEN Bed " _
                        & "ELSE 0 " _
                        & "END " _
                        & "ELSE 0 " _
                        & "END " _
                        & ",BesPrv = CASE " _
                        & "WHEN @Prv = 1 " _
                        & "THEN CASE " _
                        & "WHEN stat = 1 " _
                        & "THEN Bes " _
                        & "ELSE 0 " _
                        & "END " _
                        & "ELSE 0 " _
                        & "END " _
                        & "FROM ( " _
                        & "SELECT stat = 0 " _
                        & ",bed " _
                        & ",Bes " _
                        & ",define_coding.Idgroup " _
                        & ",define_coding.idKol " _
                        & ",define_coding.Idmoein " _
                        & ",define_coding.IdTafsil " _
                        & ",IdManualSanad " _
                        & ",StatusOnBalanceSheet " _
                        & ",ListsanadDouble.d_date " _
                        & "FROM ListsanadDouble " _
                        & "INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " _
                        & ItemSanadQuery _
                        & " UNION ALL " _
                        & "SELECT stat = 1 " _
                        & ",bed AS BedPrv " _
                        & ",Bes " _
                        & ",define_coding.Idgroup " _
                        & ",define_coding.idKol " _
                        & ",define_coding.Idmoein " _
                        & ",define_coding.IdTafsil " _
                        & ",IdManualSanad " _
                        & ",StatusOnBalanceSheet " _
                        & ",ListsanadDouble.d_date " _
                        & "FROM ListsanadDouble " _
                        & "INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " _
                        & wherebeforeSession _
                        & " ) AS d " _
                        & "WHERE IdManualSanad <> 1 " _
                        & "AND StatusOnBalanceSheet <> 0 " _
                        & "" & WhereGroupCoding _
                        & " ) AS dd " _
                        & "GROUP BY Idgroup " _
                        & ",idkol " _
                        & ",Idmoein " _
                        & ",IdTafsil " _
                        & ") AS ddd " _
                        & "WHERE ( " _
                        & "ddd.BedMon > 0 " _
                        & "OR ddd.BesMon > 0 " _
                        & "OR ddd.BedPrv > 0 " _
                        & "OR ddd.BesPrv > 0 )"
                ElseIf Me.RBtTaraz8.Checked = True Then
                    ' The prefix is removed for the same reason as in the six-column branch. Here
                    ' the filter is the WHERE on d itself, still starting with "where".
                    WhereGroupCoding = WhereGroupCoding.Replace("define_coding.Idmoein", "Idmoein")
                    ' Same lookups as the six-column tafsil level, with the three eight-column
                    ' pairs added to the balance.
                    Query = "DECLARE @Prv INT SET @Prv = " & wherebeforeSessionForTaraz6 & " SELECT * " _
                        & ",MandehBed = CASE WHEN ((BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv)) <= 0 " _
                        & "THEN 0 " _
                        & "ELSE ((BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv)) " _
                        & "END " _
                        & ",MandehBes = CASE WHEN ((BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv)) <= 0 " _
                        & "THEN 0 " _
                        & "ELSE ((BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv)) " _
                        & "END " _
                        & "FROM ( " _
                        & "SELECT ( " _
                        & "( SELECT nam " _
                        & "FROM define_coding " _
                        & "WHERE idgroup = dd.idgroup " _
                        & "AND idkol = dd.idkol " _
                        & "AND Idmoein = dd.Idmoein " _
                        & "AND idtafsil = dd.IdTafsil " _
                        & ") " _
                        & ") AS nam " _
                        & ",( " _
                        & "SELECT refrence " _
                        & "FROM define_coding " _
                        & "WHERE idgroup = dd.idgroup " _
                        & "AND idkol = dd.idkol " _
                        & "AND Idmoein = dd.Idmoein " _
                        & "AND IdTafsil = dd.IdTafsil " _
                        & ") AS refrence " _
                        & ",SUM(BedPrim) AS BedPrim " _
                        & ",SUM(BesPrim) AS BesPrim " _
                        & ",SUM(BedPrv) AS BedPrv " _
                        & ",SUM(BesPrv) AS BesPrv " _
                        & ",SUM(BedMon) AS BedMon " _
                        & ",SUM(BesMon) AS BesMon " _
                        & "FROM ( " _
                        & "SELECT * " _
                        & ",BedPrim = CASE " _
                        & "WHEN stat = 0 AND IdManualSanad = 1 AND StatusOnBalanceSheet = 0 " _
                        & "THEN bed " _
                        & "ELSE 0 " _
                        & "END " _
                        & ",BesPrim = CASE " _
                        & "WHEN stat = 0 AND IdManualSanad = 1 AND StatusOnBalanceSheet = 0 " _
                        & "THEN bes " _
                        & "ELSE 0 " _
                        & "END " _
                        & ",BedMon = CASE " _
                        & "WHEN stat = 0 AND IdManualSanad <> 1 AND StatusOnBalanceSheet <> 0 " _
                        & "THEN bed " _
                        & "ELSE 0 " _
                        & "END " _
                        & ",BesMon = CASE " _
                        & "WHEN stat = 0 AND IdManualSanad <> 1 AND StatusOnBalanceSheet <> 0 " _
                        & "THEN bes " _
                        & "ELSE 0 " _
                        & "END " _
                        & ",BedPrv = CASE " _
                        & "WHEN @Prv = 1 " _
                        & "THEN CASE " _
                        & "WHEN stat = 1 " _
                        & "THEN Bed " _
                        & "ELSE 0 " _
                        & "END " _
                        & "ELSE 0 " _
                        & "END " _
                        & ",BesPrv = CASE " _
                        & "WHEN @Prv = 1 " _
                        & "THEN CASE " _
                        & "WHEN stat = 1 " _
                        & "THEN Bes " _
                        & "ELSE 0 " _
                        & "END " _
                        & "ELSE 0 " _
                        & "END " _
                        & "FROM ( " _
                        & "SELECT stat = 0 " _
                        & ",bed " _
                        & ",Bes " _
                        & ",define_coding.Idgroup " _
                        & ",define_coding.idkol " _
                        & ",define_coding.Idmoein " _
                        & ",define_coding.IdTafsil " _
                        & ",IdManualSanad " _
                        & ",StatusOnBalanceSheet " _
                        & ",ListsanadDouble.d_date " _
                        & "FROM ListsanadDouble " _
                        & "INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence   " _
                        & ItemSanadQuery _
                        & "  UNION ALL " _
                        & "SELECT stat = 1 " _
                        & ",bed AS BedPrv " _
                        & ",Bes " _
                        & ",define_coding.Idgroup " _
                        & ",define_coding.idkol " _
                        & ",define_coding.Idmoein " _
                        & ",define_coding.IdTafsil " _
                        & ",IdManualSanad " _
                        & ",StatusOnBalanceSheet " _
                        & ",ListsanadDouble.d_date " _
                        & "FROM ListsanadDouble " _
                        & "INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " _
                        & "WHERE IdManualSanad <> 1 " _
                        & "AND StatusOnBalanceSheet <> 0 " & wherebeforeSession _
                        & " ) AS d " _
                        & WhereGroupCoding _
                        & " ) AS dd " _
                        & "GROUP BY idkol " _
                        & ",Idgroup " _
                        & ",Idmoein " _
                        & ",IdTafsil " _
                        & ") AS ddd " _
                        & "WHERE ( " _
                        & "ddd.BedMon > 0 " _
                        & "OR ddd.BesMon > 0 " _
                        & "OR BedPrim > 0 " _
                        & "OR BesPrim > 0 )"
                End If
            ElseIf CmbSarFasl.Text = CmbSarFasl.Items(4) Then

                ' Levels 4 to 7 join several define_coding names with "/". With SQL Server's
                ' default CONCAT_NULL_YIELDS_NULL setting, + on strings gives NULL when either
                ' side is NULL. A missing name at any step therefore makes the whole nam NULL
                ' rather than partly filled.
                If RBtTaraz4.Checked = True Then
                    ' nam is the kol name and the moein name joined by "/", for example "A/B".
                    ' Rows are grouped at moein level.
                    Query = "SELECT * " _
                        & ",MandehBed = CASE WHEN (BedMon - BesMon) <= 0 " _
                        & "THEN 0 " _
                        & "ELSE (BedMon - BesMon) END " _
                        & ",MandehBes = CASE WHEN (BesMon - BedMon) <= 0 " _
                        & "THEN 0 " _
                        & "ELSE (BesMon - BedMon) " _
                        & "END " _
                        & ",( " _
                        & "( SELECT nam " _
                        & "FROM Define_Coding " _
                        & "WHERE Idgroup = d.Idgroup " _
                        & "AND idKol = d.IdKol " _
                        & "AND Idmoein = 0 " _
                        & ") + '/' + ( SELECT nam " _
                        & "FROM Define_Coding " _
                        & "WHERE Idgroup = d.Idgroup " _
                        & "AND idKol = d.IdKol " _
                        & "AND Idmoein = d.Idmoein " _
                        & "AND IdTafsil = 0 " _
                        & ") ) AS nam " _
                        & "FROM ( " _
                        & "SELECT define_coding.Idgroup " _
                        & ",define_coding.idKol " _
                        & ",define_coding.Idmoein " _
                        & ",SUM(bed) AS BedMon " _
                        & ",SUM(bes) AS BesMon " _
                        & "FROM ListsanadDouble " _
                        & "INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " _
                        & ItemSanadQuery & " " _
                        & "GROUP BY Idgroup " _
                        & ",idKol " _
                        & ",define_coding.Idmoein " _
                        & ") AS d " _
                        & "WHERE ( " _
                        & "d.BedMon > 0 " _
                        & "OR d.BesMon > 0 )"
                ElseIf Me.RBtTaraz6.Checked = True Then
                    ' nam is "kol name/moein name". refrence comes from the moein row (IdTafsil =
                    ' 0), so each moein must have exactly one such row.
                    WhereGroupCoding = WhereGroupCoding.Replace("define_coding.Idmoein", "Idmoein")
                    ' Grouping, filters and refrence are the same as in the six-column branch for
                    ' Items(2). Only nam differs: the kol name alone there, "kol name/moein name"
                    ' here. Example: a kol named A and a moein named B give "A/B" for that moein's
                    ' row.
                    Query = "DECLARE @Prv INT SET @Prv = " & wherebeforeSessionForTaraz6 & " SELECT * " _
                        & ",MandehBed = CASE WHEN ((BedMon + BedPrv) - (BesMon + BesPrv)) <= 0 " _
                        & "THEN 0 " _
                        & "ELSE ((BedMon + BedPrv) - (BesMon + BesPrv)) " _
                        & "END " _
                        & ",MandehBes = CASE WHEN ((BesMon + Besprv) - (BedMon + BedPrv)) <= 0 " _
                        & "THEN 0 " _
                        & "ELSE ((BesMon + Besprv) - (BedMon + BedPrv)) " _
                        & "END " _
                        & "FROM ( " _
                        & "SELECT ( " _
                        & "( SELECT nam " _
                        & "FROM define_coding " _
                        & "WHERE idgroup = dd.idgroup " _
                        & "AND idkol = dd.idKol " _
                        & "AND Idmoein = 0 " _
                        & ") + '/' + ( SELECT nam " _
                        & "FROM define_coding " _
                        & "WHERE idgroup = dd.idgroup " _
                        & "AND idkol = dd.idKol " _
                        & "AND Idmoein = dd.Idmoein " _
                        & "AND IdTafsil = 0 " _
                        & ") " _
                        & ") AS nam " _
                        & ",( " _
                        & "SELECT refrence " _
                        & "FROM define_coding " _
                        & "WHERE idgroup = dd.idgroup " _
                        & "AND idkol = dd.idKol " _
                        & "AND Idmoein = dd.Idmoein " _
                        & "AND IdTafsil = 0 " _
                        & ") AS refrence " _
                        & ",SUM(BedPrv) AS BedPrv " _
                        & ",SUM(BesPrv) AS BesPrv " _
                        & ",SUM(BedMon) AS BedMon " _
                        & ",SUM(BesMon) AS BesMon " _
                        & "FROM ( " _
                        & "SELECT * " _
                        & ",BedMon = CASE " _
                        & "WHEN stat = 0 " _
                        & "THEN bed " _
                        & "ELSE 0 " _
                        & "END " _
                        & ",BesMon = CASE " _
                        & "WHEN stat = 0 " _
                        & "THEN bes " _
                        & "ELSE 0 " _
                        & "END " _
                        & ",BedPrv = CASE " _
                        & "WHEN @Prv = 1 " _
                        & "THEN CASE " _
                        & "WHEN stat = 1 " _
                        & "THEN Bed " _
                        & "ELSE 0 " _
                        & "END " _
                        & "ELSE 0 " _
                        & "END " _
                        & ",BesPrv = CASE " _
                        & "WHEN @Prv = 1 " _
                        & "THEN CASE " _
                        & "WHEN stat = 1 " _
                        & "THEN Bes " _
                        & "ELSE 0 " _
                        & "END " _
                        & "ELSE 0 " _
                        & "END " _
                        & "FROM ( " _
                        & "SELECT stat = 0 " _
                        & ",bed " _
                        & ",Bes " _
                        & ",define_coding.Idgroup " _
                        & ",define_coding.idKol " _
                        & ",define_coding.Idmoein " _
                        & ",IdManualSanad " _
                        & ",StatusOnBalanceSheet " _
                        & ",ListsanadDouble.d_date " _
                        & "FROM ListsanadDouble " _
                        & "INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " _
                        & ItemSanadQuery _
                        & " UNION ALL " _
                        & "SELECT stat = 1 " _
                        & ",bed AS BedPrv " _
                        & ",Bes " _
                        & ",define_coding.Idgroup " _
                        & ",define_coding.idKol " _
                        & ",define_coding.Idmoein " _
                        & ",IdManualSanad " _
                        & ",StatusOnBalanceSheet " _
                        & ",ListsanadDouble.d_date " _
                        & "FROM ListsanadDouble " _
                        & "INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " _
                        & "" & wherebeforeSession _
                        & " ) AS d " _
                        & "WHERE IdManualSanad <> 1 " _
                        & "AND StatusOnBalanceSheet <> 0 " _
                        & "" & WhereGroupCoding _
                        & " ) AS dd " _
                        & "GROUP BY Idgroup " _
                        & ",idkol " _
                        & ",Idmoein " _
                        & ") AS ddd " _
                        & "WHERE ( " _
                        & "ddd.BedMon > 0 " _
                        & "OR ddd.BesMon > 0 " _
                        & "OR ddd.BedPrv > 0 " _
                        & "OR ddd.BesPrv > 0 )"
                ElseIf Me.RBtTaraz8.Checked = True Then
                    ' nam is "kol name/moein name". refrence comes from the kol row (Idmoein = 0).
                    ' The grouping is at moein level.
                    Query = "DECLARE @Prv INT SET @Prv = " & wherebeforeSessionForTaraz6 & " SELECT * " _
                        & ",MandehBed = CASE WHEN ((BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv)) <= 0 " _
                        & "THEN 0 " _
                        & "ELSE ((BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv)) " _
                        & "END " _
                        & ",MandehBes = CASE WHEN ((BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv)) <= 0 " _
                        & "THEN 0 " _
                        & "ELSE ((BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv)) " _
                        & "END " _
                        & "FROM ( " _
                        & "SELECT ( " _
                        & "( SELECT nam " _
                        & "FROM define_coding " _
                        & "WHERE idgroup = dd.idgroup " _
                        & "AND idkol = dd.idkol " _
                        & "AND Idmoein = 0 " _
                        & ") + '/' + ( SELECT nam " _
                        & "FROM define_coding " _
                        & "WHERE idgroup = dd.idgroup " _
                        & "AND idkol = dd.idkol " _
                        & "AND Idmoein = dd.Idmoein " _
                        & "AND idtafsil = 0 " _
                        & ") " _
                        & ") AS nam " _
                        & ",( " _
                        & "SELECT refrence " _
                        & "FROM define_coding " _
                        & "WHERE idgroup = dd.idgroup " _
                        & "AND idkol = dd.idkol " _
                        & "AND Idmoein = 0 " _
                        & ") AS refrence " _
                        & ",SUM(BedPrim) AS BedPrim " _
                        & ",SUM(BesPrim) AS BesPrim " _
                        & ",SUM(BedPrv) AS BedPrv " _
                        & ",SUM(BesPrv) AS BesPrv " _
                        & ",SUM(BedMon) AS BedMon " _
                        & ",SUM(BesMon) AS BesMon " _
                        & "FROM ( " _
                        & "SELECT * " _
                        & ",BedPrim = CASE " _
                        & "WHEN stat = 0 AND IdManualSanad = 1 AND StatusOnBalanceSheet = 0 " _
                        & "THEN bed " _
                        & "ELSE 0 " _
                        & "END " _
                        & ",BesPrim = CASE " _
                        & "WHEN stat = 0 AND IdManualSanad = 1 AND StatusOnBalanceSheet = 0 " _
                        & "THEN bes " _
                        & "ELSE 0 " _
                        & "END " _
                        & ",BedMon = CASE " _
                        & "WHEN stat = 0 AND IdManualSanad <> 1 AND StatusOnBalanceSheet <> 0 " _
                        & "THEN bed " _
                        & "ELSE 0 " _
                        & "END " _
                        & ",BesMon = CASE " _
                        & "WHEN stat = 0 AND IdManualSanad <> 1 AND StatusOnBalanceSheet <> 0 " _
                        & "THEN bes " _
                        & "ELSE 0 " _
                        & "END " _
                        & ",BedPrv = CASE " _
                        & "WHEN @Prv = 1 " _
                        & "THEN CASE " _
                        & "WHEN stat = 1 " _
                        & "THEN Bed " _
                        & "ELSE 0 " _
                        & "END " _
                        & "ELSE 0 " _
                        & "END " _
                        & ",BesPrv = CASE " _
                        & "WHEN @Prv = 1 " _
                        & "THEN CASE " _
                        & "WHEN stat = 1 " _
                        & "THEN Bes " _
                        & "ELSE 0 " _
                        & "END " _
                        & "ELSE 0 " _
                        & "END " _
                        & "FROM ( " _
                        & "SELECT stat = 0 " _
                        & ",bed " _
                        & ",Bes " _
                        & ",define_coding.Idgroup " _
                        & ",define_coding.idkol " _
                        & ",define_coding.Idmoein " _
                        & ",IdManualSanad " _
                        & ",StatusOnBalanceSheet " _
                        & ",ListsanadDouble.d_date " _
                        & "FROM ListsanadDouble " _
                        & "INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " _
                        & ItemSanadQuery _
                        & " UNION ALL " _
                        & "SELECT stat = 1 " _
                        & ",bed AS BedPrv " _
                        & ",Bes " _
                        & ",define_coding.Idgroup " _
                        & ",define_coding.idkol " _
                        & ",define_coding.Idmoein " _
                        & ",IdManualSanad " _
                        & ",StatusOnBalanceSheet " _
                        & ",ListsanadDouble.d_date " _
                        & "FROM ListsanadDouble " _
                        & "INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " _
                        & "WHERE IdManualSanad <> 1 " _
                        & "AND StatusOnBalanceSheet <> 0 " & wherebeforeSession _
                        & " ) AS d " _
                        & WhereGroupCoding _
                        & " ) AS dd " _
                        & "GROUP BY idkol " _
                        & ",Idgroup " _
                        & ",Idmoein " _
                        & ") AS ddd " _
                        & "WHERE ( " _
                        & "ddd.BedMon > 0 " _
                        & "OR ddd.BesMon > 0 " _
                        & "OR BedPrim > 0 " _
                        & "OR BesPrim > 0 )"
                End If
            ElseIf CmbSarFasl.Text = CmbSarFasl.Items(5) Then
                ' Tafsil grouping, with a two-part name.
                If RBtTaraz4.Checked = True Then
                    ' nam is "moein name/tafsil name". It becomes NULL if either row is missing.
                    Query = "SELECT * " _
                        & ",MandehBed = CASE WHEN (BedMon - BesMon) <= 0 " _
                        & "THEN 0 " _
                        & "ELSE (BedMon - BesMon) " _
                        & "END " _
                        & ",MandehBes = CASE WHEN (BesMon - BedMon) <= 0 " _
                        & "THEN 0 " _
                        & "ELSE (BesMon - BedMon) " _
                        & "END " _
                        & ",( " _
                        & "( SELECT nam " _
                        & "FROM Define_Coding " _
                        & "WHERE Idgroup = d.Idgroup " _
                        & "AND idKol = d.IdKol " _
                        & "AND Idmoein = d.Idmoein " _
                        & "AND IdTafsil = 0 " _
                        & ") + '/' + ( SELECT nam " _
                        & "FROM Define_Coding " _
                        & "WHERE Idgroup = d.Idgroup " _
                        & "AND idKol = d.IdKol " _
                        & "AND Idmoein = d.Idmoein " _
                        & "AND IdTafsil = d.IdTafsil " _
                        & ") ) AS nam " _
                        & "FROM ( " _
                        & "SELECT define_coding.Idgroup " _
                        & ",define_coding.idKol " _
                        & ",define_coding.Idmoein " _
                        & ",define_coding.IdTafsil " _
                        & ",SUM(bed) AS BedMon " _
                        & ",SUM(bes) AS BesMon " _
                        & "FROM ListsanadDouble " _
                        & "INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " _
                        & ItemSanadQuery & " " _
                        & "GROUP BY Idgroup " _
                        & ",IdKol " _
                        & ",define_coding.idmoein " _
                        & ",define_coding.IdTafsil " _
                        & ") AS d " _
                        & "WHERE ( " _
                        & "d.BedMon > 0 " _
                        & "OR d.BesMon > 0 )"
                ElseIf Me.RBtTaraz6.Checked = True Then
                    ' nam is "moein name/tafsil name". refrence comes from the tafsil's own row.
                    Query = "DECLARE @Prv INT SET @Prv = " & wherebeforeSessionForTaraz6 & " SELECT * " _
                        & ",MandehBed = CASE WHEN ((BedMon + BedPrv) - (BesMon + BesPrv)) <= 0 " _
                        & "THEN 0 " _
                        & "ELSE ((BedMon + BedPrv) - (BesMon + BesPrv)) " _
                        & "END " _
                        & ",MandehBes = CASE WHEN ((BesMon + Besprv) - (BedMon + BedPrv)) <= 0 " _
                        & "THEN 0 " _
                        & "ELSE ((BesMon + Besprv) - (BedMon + BedPrv)) " _
                        & "END " _
                        & "FROM ( " _
                        & "SELECT ( " _
                        & "( SELECT nam " _
                        & "FROM define_coding " _
                        & "WHERE idgroup = dd.idgroup " _
                        & "AND idkol = dd.idKol " _
                        & "AND Idmoein = dd.Idmoein " _
                        & "AND IdTafsil = 0 " _
                        & ") + '/' + ( SELECT nam " _
                        & "FROM define_coding " _
                        & "WHERE idgroup = dd.idgroup " _
                        & "AND idkol = dd.idKol " _
                        & "AND Idmoein = dd.Idmoein " _
                        & "AND IdTafsil = dd.IdTafsil " _
                        & ") " _
                        & ") AS nam " _
                        & ",( " _
                        & "SELECT refrence " _
                        & "FROM define_coding " _
                        & "WHERE idgroup = dd.idgroup " _
                        & "AND idkol = dd.idKol " _
                        & "AND Idmoein = dd.Idmoein " _
                        & "AND IdTafsil = dd.IdTafsil " _
                        & ") AS refrence " _
                        & ",SUM(BedPrv) AS BedPrv " _
                        & ",SUM(BesPrv) AS BesPrv " _
                        & ",SUM(BedMon) AS BedMon " _
                        & ",SUM(BesMon) AS BesMon " _
                        & "FROM ( " _
                        & "SELECT * " _
                        & ",BedMon = CASE " _
                        & "WHEN stat = 0 " _
                        & "THEN bed " _
                        & "ELSE 0 " _
                        & "END " _
                        & ",BesMon = CASE " _
                        & "WHEN stat = 0 " _
                        & "THEN bes " _
                        & "ELSE 0 " _
                        & "END " _
                        & ",BedPrv = CASE " _
                        & "WHEN @Prv = 1 " _
                        & "THEN CASE " _
                        & "WHEN stat = 1 " _
                        & "THEN Bed " _
                        & "ELSE 0 " _
                        & "END " _
                        & "ELSE 0 " _
                        & "END " _
                        & ",BesPrv = CASE " _
                        & "WHEN @Prv = 1 " _
                        & "THEN CASE " _
                        & "WHEN stat = 1 " _
                        & "THEN Bes " _
                        & "ELSE 0 " _
                        & "END " _
                        & "ELSE 0 " _
                        & "END " _
                        & "FROM ( " _
                        & "SELECT stat = 0 " _
                        & ",bed " _
                        & ",Bes " _
                        & ",define_coding.Idgroup " _
                        & ",define_coding.idKol " _
                        & ",define_coding.Idmoein " _
                        & ",define_coding.IdTafsil " _
                        & ",IdManualSanad " _
                        & ",StatusOnBalanceSheet " _
                        & ",ListsanadDouble.d_date " _
                        & "FROM ListsanadDouble " _
                        & "INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " _
                        & ItemSanadQuery _
                        & " UNION ALL " _
                        & "SELECT stat = 1 " _
                        & ",bed AS BedPrv " _
                        & ",Bes " _
                        & ",define_coding.Idgroup " _
                        & ",define_coding.idKol " _
                        & ",define_coding.Idmoein " _
                        & ",define_coding.IdTafsil " _
                        & ",IdManualSanad " _
                        & ",StatusOnBalanceSheet " _
                        & ",ListsanadDouble.d_date " _
                        & "FROM ListsanadDouble " _
                        & "INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " _
                        & wherebeforeSession _
                        & " ) AS d " _
                        & "WHERE IdManualSanad <> 1 " _
                        & "AND StatusOnBalanceSheet <> 0 " _
                        & "" & WhereGroupCoding _
                        & " ) AS dd " _
                        & "GROUP BY Idgroup " _
                        & ",idkol " _
                        & ",Idmoein " _
                        & ",IdTafsil " _
                        & ") AS ddd " _
                        & "WHERE ( " _
                        & "ddd.BedMon > 0 " _
                        & "OR ddd.BesMon > 0 " _
                        & "OR ddd.BedPrv > 0 " _
                        & "OR ddd.BesPrv > 0 )"
                ElseIf Me.RBtTaraz8.Checked = True Then
                    ' Same two-part name and tafsil-level refrence as the six-column form, with
                    ' the Prim, Mon and Prv pairs combined into the balance.
                    Query = "DECLARE @Prv INT SET @Prv = " & wherebeforeSessionForTaraz6 & " SELECT * " _
                        & ",MandehBed = CASE WHEN ((BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv)) <= 0 " _
                        & "THEN 0 " _
                        & "ELSE ((BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv)) " _
                        & "END " _
                        & ",MandehBes = CASE WHEN ((BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv)) <= 0 " _
                        & "THEN 0 " _
                        & "ELSE ((BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv)) " _
                        & "END " _
                        & "FROM ( " _
                        & "SELECT ( " _
                        & "( SELECT nam " _
                        & "FROM define_coding " _
                        & "WHERE idgroup = dd.idgroup " _
                        & "AND idkol = dd.idkol " _
                        & "AND Idmoein = dd.Idmoein " _
                        & "AND idtafsil = 0 " _
                        & ") + '/' + ( SELECT nam " _
                        & "FROM define_coding " _
                        & "WHERE idgroup = dd.idgroup " _
                        & "AND idkol = dd.idkol " _
                        & "AND Idmoein = dd.Idmoein " _
                        & "AND idtafsil = dd.IdTafsil " _
                        & ") " _
                        & ") AS nam " _
                        & ",( " _
                        & "SELECT refrence " _
                        & "FROM define_coding " _
                        & "WHERE idgroup = dd.idgroup " _
                        & "AND idkol = dd.idkol " _
                        & "AND Idmoein = dd.Idmoein " _
                        & "AND IdTafsil = dd.IdTafsil " _
                        & ") AS refrence " _
                        & ",SUM(BedPrim) AS BedPrim " _
                        & ",SUM(BesPrim) AS BesPrim " _
                        & ",SUM(BedPrv) AS BedPrv " _
                        & ",SUM(BesPrv) AS BesPrv " _
                        & ",SUM(BedMon) AS BedMon " _
                        & ",SUM(BesMon) AS BesMon " _
                        & "FROM ( " _
                        & "SELECT * " _
                        & ",BedPrim = CASE " _
                        & "WHEN stat = 0 AND IdManualSanad = 1 AND StatusOnBalanceSheet = 0 " _
                        & "THEN bed " _
                        & "ELSE 0 " _
                        & "END " _
                        & ",BesPrim = CASE " _
                        & "WHEN stat = 0 AND IdManualSanad = 1 AND StatusOnBalanceSheet = 0 " _
                        & "THEN bes " _
                        & "ELSE 0 " _
                        & "END " _
                        & ",BedMon = CASE " _
                        & "WHEN stat = 0 AND IdManualSanad <> 1 AND StatusOnBalanceSheet <> 0 " _
                        & "THEN bed " _
                        & "ELSE 0 " _
                        & "END " _
                        & ",BesMon = CASE " _
                        & "WHEN stat = 0 AND IdManualSanad <> 1 AND StatusOnBalanceSheet <> 0 " _
                        & "THEN bes " _
                        & "ELSE 0 " _
                        & "END " _
                        & ",BedPrv = CASE " _
                        & "WHEN @Prv = 1 " _
                        & "THEN CASE " _
                        & "WHEN stat = 1 " _
                        & "THEN Bed " _
                        & "ELSE 0 " _
                        & "END " _
                        & "ELSE 0 " _
                        & "END " _
                        & ",BesPrv = CASE " _
                        & "WHEN @Prv = 1 " _
                        & "THEN CASE " _
                        & "WHEN stat = 1 " _
                        & "THEN Bes " _
                        & "ELSE 0 " _
                        & "END " _
                        & "ELSE 0 " _
                        & "END " _
                        & "FROM ( " _
                        & "SELECT stat = 0 " _
                        & ",bed " _
                        & ",Bes " _
                        & ",define_coding.Idgroup " _
                        & ",define_coding.idkol " _
                        & ",define_coding.Idmoein " _
                        & ",define_coding.IdTafsil " _
                        & ",IdManualSanad " _
                        & ",StatusOnBalanceSheet " _
                        & ",ListsanadDouble.d_date " _
                        & "FROM ListsanadDouble " _
                        & "INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " _
                        & ItemSanadQuery _
                        & " UNION ALL " _
                        & "SELECT stat = 1 " _
                        & ",bed AS BedPrv " _
                        & ",Bes " _
                        & ",define_coding.Idgroup " _
                        & ",define_coding.idkol " _
                        & ",define_coding.Idmoein " _
                        & ",define_coding.IdTafsil " _
                        & ",IdManualSanad " _
                        & ",StatusOnBalanceSheet " _
                        & ",ListsanadDouble.d_date " _
                        & "FROM ListsanadDouble " _
                        & "INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " _
                        & "WHERE IdManualSanad <> 1 " _
                        & "AND StatusOnBalanceSheet <> 0 " & wherebeforeSession _
                        & " ) AS d " _
                        & "" & WhereGroupCoding _
                        & " ) AS dd " _
                        & "GROUP BY idkol " _
                        & ",Idgroup " _
                        & ",Idmoein " _
                        & ",IdTafsil " _
                        & ") AS ddd " _
                        & "WHERE ( " _
                        & "ddd.BedMon > 0 " _
                        & "OR ddd.BesMon > 0 " _
                        & "OR BedPrim > 0 " _
                        & "OR BesPrim > 0 )"
                End If

            ElseIf CmbSarFasl.Text = CmbSarFasl.Items(6) Then
                ' Same grouping as the previous level. Only the order of the two name parts
                ' changes.
                If RBtTaraz4.Checked = True Then
                    ' nam is "tafsil name/moein name", the reverse of the previous level.
                    Query = "SELECT * " _
                        & ",MandehBed = CASE WHEN (BedMon - BesMon) <= 0 " _
                        & "THEN 0 " _
                        & "ELSE (BedMon - BesMon) " _
                        & "END " _
                        & ",MandehBes = CASE WHEN (BesMon - BedMon) <= 0 " _
                        & "THEN 0 " _
                        & "ELSE (BesMon - BedMon) " _
                        & "END " _
                        & ",( " _
                        & "( SELECT nam " _
                        & "FROM Define_Coding " _
                        & "WHERE Idgroup = d.Idgroup " _
                        & "AND idKol = d.IdKol " _
                        & "AND Idmoein = d.Idmoein " _
                        & "AND IdTafsil = d.IdTafsil " _
                        & ") + '/' + ( SELECT nam " _
                        & "FROM Define_Coding" _
                        & " WHERE Idgroup = d.Idgroup " _
                        & "AND idKol = d.IdKol " _
                        & "AND Idmoein = d.Idmoein " _
                        & "AND IdTafsil = 0 " _
                        & ") ) AS nam " _
                        & "FROM ( " _
                        & "SELECT define_coding.Idgroup " _
                        & ",define_coding.idKol " _
                        & ",define_coding.Idmoein " _
                        & ",define_coding.IdTafsil " _
                        & ",SUM(bed) AS BedMon " _
                        & ",SUM(bes) AS BesMon " _
                        & "FROM ListsanadDouble " _
                        & "INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " _
                        & ItemSanadQuery & " " _
                        & "GROUP BY Idgroup " _
                        & ",IdKol " _
                        & ",define_coding.idmoein " _
                        & ",define_coding.IdTafsil " _
                        & ") AS d " _
                        & "WHERE ( " _
                        & "d.BedMon > 0 " _
                        & "OR d.BesMon > 0 )"
                ElseIf Me.RBtTaraz6.Checked = True Then
                    ' nam is "tafsil name/moein name". refrence comes from the tafsil's own row.
                    Query = "DECLARE @Prv INT SET @Prv = " & wherebeforeSessionForTaraz6 & " SELECT * " _
                        & ",MandehBed = CASE WHEN ((BedMon + BedPrv) - (BesMon + BesPrv)) <= 0 " _
                        & "THEN 0 " _
                        & "ELSE ((BedMon + BedPrv) - (BesMon + BesPrv)) " _
                        & "END " _
                        & ",MandehBes = CASE WHEN ((BesMon + Besprv) - (BedMon + BedPrv)) <= 0 " _
                        & "THEN 0 " _
                        & "ELSE ((BesMon + Besprv) - (BedMon + BedPrv)) " _
                        & "END " _
                        & "FROM ( " _
                        & "SELECT ( " _
                        & "( SELECT nam " _
                        & "FROM define_coding " _
                        & "WHERE idgroup = dd.idgroup " _
                        & "AND idkol = dd.idKol " _
                        & "AND Idmoein = dd.Idmoein " _
                        & "AND IdTafsil = dd.IdTafsil " _
                        & ") + '/' + ( SELECT nam " _
                        & "FROM define_coding " _
                        & "WHERE idgroup = dd.idgroup " _
                        & "AND idkol = dd.idKol " _
                        & "AND Idmoein = dd.Idmoein " _
                        & "AND IdTafsil = 0 " _
                        & ") " _
                        & ") AS nam " _
                        & ",( " _
                        & "SELECT refrence " _
                        & "FROM define_coding " _
                        & "WHERE idgroup = dd.idgroup " _
                        & "AND idkol = dd.idKol " _
                        & "AND Idmoein = dd.Idmoein " _
                        & "AND IdTafsil = dd.IdTafsil " _
                        & ") AS refrence " _
                        & ",SUM(BedPrv) AS BedPrv " _
                        & ",SUM(BesPrv) AS BesPrv " _
                        & ",SUM(BedMon) AS BedMon " _
                        & ",SUM(BesMon) AS BesMon " _
                        & "FROM ( " _
                        & "SELECT * " _
                        & ",BedMon = CASE " _
                        & "WHEN stat = 0 " _
                        & "THEN bed " _
                        & "ELSE 0 " _
                        & "END " _
                        & ",BesMon = CASE " _
                        & "WHEN stat = 0 " _
                        & "THEN bes " _
                        & "ELSE 0 " _
                        & "END " _
                        & ",BedPrv = CASE " _
                        & "WHEN @Prv = 1 " _
                        & "THEN CASE " _
                        & "WHEN stat = 1 " _
                        & "THEN Bed " _
                        & "ELSE 0 " _
                        & "END " _
                        & "ELSE 0 " _
                        & "END " _
                        & ",BesPrv = CASE " _
                        & "WHEN @Prv = 1 " _
                        & "THEN CASE " _
                        & "WHEN stat = 1 " _
                        & "THEN Bes " _
                        & "ELSE 0 " _
                        & "END " _
                        & "ELSE 0 " _
                        & "END " _
                        & "FROM ( " _
                        & "SELECT stat = 0 " _
                        & ",bed " _
                        & ",Bes " _
                        & ",define_coding.Idgroup " _
                        & ",define_coding.idKol " _
                        & ",define_coding.Idmoein " _
                        & ",define_coding.IdTafsil " _
                        & ",IdManualSanad " _
                        & ",StatusOnBalanceSheet " _
                        & ",ListsanadDouble.d_date " _
                        & "FROM ListsanadDouble " _
                        & "INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " _
                        & ItemSanadQuery _
                        & " UNION ALL " _
                        & "SELECT stat = 1 " _
                        & ",bed AS BedPrv " _
                        & ",Bes " _
                        & ",define_coding.Idgroup " _
                        & ",define_coding.idKol " _
                        & ",define_coding.Idmoein " _
                        & ",define_coding.IdTafsil " _
                        & ",IdManualSanad " _
                        & ",StatusOnBalanceSheet " _
                        & ",ListsanadDouble.d_date " _
                        & "FROM ListsanadDouble " _
                        & "INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " _
                        & wherebeforeSession _
                        & " ) AS d " _
                        & "WHERE IdManualSanad <> 1 " _
                        & "AND StatusOnBalanceSheet <> 0 " _
                        & "" & WhereGroupCoding _
                        & " ) AS dd " _
                        & "GROUP BY Idgroup " _
                        & ",idkol " _
                        & ",Idmoein " _
                        & ",IdTafsil " _
                        & ") AS ddd " _
                        & "WHERE ( " _
                        & "ddd.BedMon > 0 " _
                        & "OR ddd.BesMon > 0 " _
                        & "OR ddd.BedPrv > 0 " _
                        & "OR ddd.BesPrv > 0 )"
                ElseIf Me.RBtTaraz8.Checked = True Then
                    ' Same reversed two-part name as the six-column form, within the eight-column
                    ' balance.
                    Query = "DECLARE @Prv INT SET @Prv = " & wherebeforeSessionForTaraz6 & " SELECT * " _
                        & ",MandehBed = CASE WHEN ((BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv)) <= 0 " _
                        & "THEN 0 " _
                        & "ELSE ((BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv)) " _
                        & "END " _
                        & ",MandehBes = CASE WHEN ((BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv)) <= 0 " _
                        & "THEN 0 " _
                        & "ELSE ((BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv)) " _
                        & "END " _
                        & "FROM ( " _
                        & "SELECT ( " _
                        & "( SELECT nam " _
                        & "FROM define_coding " _
                        & "WHERE idgroup = dd.idgroup " _
                        & "AND idkol = dd.idkol " _
                        & "AND Idmoein = dd.Idmoein " _
                        & "AND idtafsil = dd.IdTafsil " _
                        & ") + '/' + ( SELECT nam " _
                        & "FROM define_coding " _
                        & "WHERE idgroup = dd.idgroup " _
                        & "AND idkol = dd.idkol " _
                        & "AND Idmoein = dd.Idmoein " _
                        & "AND idtafsil = 0 " _
                        & ") " _
                        & ") AS nam " _
                        & ",( " _
                        & "SELECT refrence " _
                        & "FROM define_coding " _
                        & "WHERE idgroup = dd.idgroup " _
                        & "AND idkol = dd.idkol " _
                        & "AND Idmoein = dd.Idmoein " _
                        & "AND IdTafsil = dd.IdTafsil " _
                        & ") AS refrence " _
                        & ",SUM(BedPrim) AS BedPrim " _
                        & ",SUM(BesPrim) AS BesPrim " _
                        & ",SUM(BedPrv) AS BedPrv " _
                        & ",SUM(BesPrv) AS BesPrv " _
                        & ",SUM(BedMon) AS BedMon " _
                        & ",SUM(BesMon) AS BesMon " _
                        & "FROM ( " _
                        & "SELECT * " _
                        & ",BedPrim = CASE " _
                        & "WHEN stat = 0 AND IdManualSanad = 1 AND StatusOnBalanceSheet = 0 " _
                        & "THEN bed " _
                        & "ELSE 0 " _
                        & "END " _
                        & ",BesPrim = CASE " _
                        & "WHEN stat = 0 AND IdManualSanad = 1 AND StatusOnBalanceSheet = 0 " _
                        & "THEN bes " _
                        & "ELSE 0 " _
                        & "END " _
                        & ",BedMon = CASE " _
                        & "WHEN stat = 0 AND IdManualSanad <> 1 AND StatusOnBalanceSheet <> 0 " _
                        & "THEN bed " _
                        & "ELSE 0 " _
                        & "END " _
                        & ",BesMon = CASE " _
                        & "WHEN stat = 0 AND IdManualSanad <> 1 AND StatusOnBalanceSheet <> 0 " _
                        & "THEN bes " _
                        & "ELSE 0 " _
                        & "END " _
                        & ",BedPrv = CASE " _
                        & "WHEN @Prv = 1 " _
                        & "THEN CASE " _
                        & "WHEN stat = 1 " _
                        & "THEN Bed " _
                        & "ELSE 0 " _
                        & "END " _
                        & "ELSE 0 " _
                        & "END " _
                        & ",BesPrv = CASE " _
                        & "WHEN @Prv = 1 " _
                        & "THEN CASE " _
                        & "WHEN stat = 1 " _
                        & "THEN Bes " _
                        & "ELSE 0 " _
                        & "END " _
                        & "ELSE 0 " _
                        & "END " _
                        & "FROM ( " _
                        & "SELECT stat = 0 " _
                        & ",bed " _
                        & ",Bes " _
                        & ",define_coding.Idgroup " _
                        & ",define_coding.idkol " _
                        & ",define_coding.Idmoein " _
                        & ",define_coding.IdTafsil " _
                        & ",IdManualSanad " _
                        & ",StatusOnBalanceSheet " _
                        & ",ListsanadDouble.d_date " _
                        & "FROM ListsanadDouble " _
                        & "INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " _
                        & ItemSanadQuery _
                        & " UNION ALL " _
                        & "SELECT stat = 1 " _
                        & ",bed AS BedPrv " _
                        & ",Bes " _
                        & ",define_coding.Idgroup " _
                        & ",define_coding.idkol " _
                        & ",define_coding.Idmoein " _
                        & ",define_coding.IdTafsil " _
                        & ",IdManualSanad " _
                        & ",StatusOnBalanceSheet " _
                        & ",ListsanadDouble.d_date " _
                        & "FROM ListsanadDouble " _
                        & "INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " _
                        & "WHERE IdManualSanad <> 1 " _
                        & "AND StatusOnBalanceSheet <> 0 " & wherebeforeSession _
                        & " ) AS d " _
                        & "" & WhereGroupCoding _
                        & " ) AS dd " _
                        & "GROUP BY idkol " _
                        & ",Idgroup " _
                        & ",Idmoein " _
                        & ",IdTafsil " _
                        & ") AS ddd " _
                        & "WHERE ( " _
                        & "ddd.BedMon > 0 " _
                        & "OR ddd.BesMon > 0 " _
                        & "OR BedPrim > 0 " _
                        & "OR BesPrim > 0 )"
                End If
            ElseIf CmbSarFasl.Text = CmbSarFasl.Items(7) Then
                ' Tafsil grouping, with a three-part name.
                If RBtTaraz4.Checked = True Then
                    ' Three define_coding names are joined with "/", ending with the tafsil's own
                    ' name. A NULL in any part makes nam NULL.
                    Query = "SELECT * " _
                        & ",MandehBed = CASE WHEN (BedMon - BesMon) <= 0 " _
                        & "THEN 0 " _
                        & "ELSE (BedMon - BesMon) " _
                        & "END " _
                        & ",MandehBes = CASE WHEN (BesMon - BedMon) <= 0 " _
                        & "THEN 0 " _
                        & "ELSE (BesMon - BedMon) " _
                        & "END " _
                        & ",( " _
                        & "( SELECT nam " _
                        & "FROM Define_Coding " _
                        & "WHERE Idgroup = d.Idgroup " _
                        & "AND idKol = d.IdKol " _
                        & "AND Idmoein = 0 " _
                        & ") + '/' + ( SELECT nam " _
                        & "FROM Define_Coding " _
                        & "WHERE Idgroup = d.Idgroup " _
                        & "AND idKol = d.IdKol " _
                        & "AND Idmoein = d.Idmoein " _
                        & "AND IdTafsil = 0 " _
                        & ") + '/' + ( SELECT nam " _
                        & "FROM Define_Coding " _
                        & "WHERE Idgroup = d.Idgroup " _
                        & "AND idKol = d.IdKol " _
                        & "AND Idmoein = d.Idmoein " _
                        & "AND IdTafsil = d.IdTafsil " _
                        & ") ) AS nam " _
                        & "FROM ( " _
                        & "SELECT define_coding.Idgroup " _
                        & ",define_coding.idKol " _
                        & ",define_coding.Idmoein " _
                        & ",define_coding.IdTafsil " _
                        & ",SUM(bed) AS BedMon " _
                        & ",SUM(bes) AS BesMon " _
                        & "FROM ListsanadDouble " _
                        & "INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " _
                        & ItemSanadQuery & " " _
                        & "GROUP BY Idgroup " _
                        & ",IdKol " _
                        & ",define_coding.idmoein " _
                        & ",define_coding.IdTafsil " _
                        & ") AS d " _
                        & "WHERE ( " _
                        & "d.BedMon > 0 " _
                        & "OR d.BesMon > 0 )"
                ElseIf Me.RBtTaraz6.Checked = True Then
                    ' nam is "kol name/moein name/tafsil name". refrence comes from the tafsil's
                    ' own row.
                    Query = "DECLARE @Prv INT SET @Prv = " & wherebeforeSessionForTaraz6 & " SELECT * " _
                        & ",MandehBed = CASE WHEN ((BedMon + BedPrv) - (BesMon + BesPrv)) <= 0 " _
                        & "THEN 0 " _
                        & "ELSE ((BedMon + BedPrv) - (BesMon + BesPrv)) " _
                        & "END " _
                        & ",MandehBes = CASE WHEN ((BesMon + Besprv) - (BedMon + BedPrv)) <= 0 " _
                        & "THEN 0 " _
                        & "ELSE ((BesMon + Besprv) - (BedMon + BedPrv)) " _
                        & "END " _
                        & "FROM ( " _
                        & "SELECT ( " _
                        & "( SELECT nam " _
                        & "FROM define_coding " _
                        & "WHERE idgroup = dd.idgroup " _
                        & "AND idkol = dd.idKol " _
                        & "AND Idmoein = 0 " _
                        & ") + '/' + ( SELECT nam " _
                        & "FROM define_coding " _
                        & "WHERE idgroup = dd.idgroup " _
                        & "AND idkol = dd.idKol " _
                        & "AND Idmoein = dd.Idmoein " _
                        & "AND IdTafsil = 0 " _
                        & ") + '/' + ( SELECT nam " _
                        & "FROM define_coding " _
                        & "WHERE idgroup = dd.idgroup " _
                        & "AND idkol = dd.idKol " _
                        & "AND Idmoein = dd.Idmoein " _
                        & "AND IdTafsil = dd.IdTafsil " _
                        & ") " _
                        & ") AS nam " _
                        & ",( " _
                        & "SELECT refrence " _
                        & "FROM define_coding " _
                        & "WHERE idgroup = dd.idgroup " _
                        & "AND idkol = dd.idKol " _
                        & "AND Idmoein = dd.Idmoein " _
                        & "AND IdTafsil = dd.IdTafsil " _
                        & ") AS refrence " _
                        & ",SUM(BedPrv) AS BedPrv " _
                        & ",SUM(BesPrv) AS BesPrv " _
                        & ",SUM(BedMon) AS BedMon " _
                        & ",SUM(BesMon) AS BesMon " _
                        & "FROM ( " _
                        & "SELECT * " _
                        & ",BedMon = CASE " _
                        & "WHEN stat = 0 " _
                        & "THEN bed " _
                        & "ELSE 0 " _
                        & "END " _
                        & ",BesMon = CASE " _
                        & "WHEN stat = 0 " _
                        & "THEN bes " _
                        & "ELSE 0 " _
                        & "END " _
                        & ",BedPrv = CASE " _
                        & "WHEN @Prv = 1 " _
                        & "THEN CASE " _
                        & "WHEN stat = 1 " _
                        & "THEN Bed " _
                        & "ELSE 0 " _
                        & "END " _
                        & "ELSE 0 " _
                        & "END " _
                        & ",BesPrv = CASE " _
                        & "WHEN @Prv = 1 " _
                        & "THEN CASE " _
                        & "WHEN stat = 1 " _
                        & "THEN Bes " _
                        & "ELSE 0 " _
                        & "END " _
                        & "ELSE 0 " _
                        & "END " _
                        & "FROM ( " _
                        & "SELECT stat = 0 " _
                        & ",bed " _
                        & ",Bes " _
                        & ",define_coding.Idgroup " _
                        & ",define_coding.idKol " _
                        & ",define_coding.Idmoein " _
                        & ",define_coding.IdTafsil " _
                        & ",IdManualSanad " _
                        & ",StatusOnBalanceSheet " _
                        & ",ListsanadDouble.d_date " _
                        & "FROM ListsanadDouble " _
                        & "INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " _
                        & ItemSanadQuery _
                        & " UNION ALL " _
                        & "SELECT stat = 1 " _
                        & ",bed AS BedPrv " _
                        & ",Bes " _
                        & ",define_coding.Idgroup " _
                        & ",define_coding.idKol " _
                        & ",define_coding.Idmoein " _
                        & ",define_coding.IdTafsil " _
                        & ",IdManualSanad " _
                        & ",StatusOnBalanceSheet " _
                        & ",ListsanadDouble.d_date " _
                        & "FROM ListsanadDouble " _
                        & "INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " _
                        & wherebeforeSession _
                        & " ) AS d " _
                        & "WHERE IdManualSanad <> 1 " _
                        & "AND StatusOnBalanceSheet <> 0 " _
                        & "" & WhereGroupCoding _
                        & " ) AS dd " _
                        & "GROUP BY Idgroup " _
                        & ",idkol " _
                        & ",Idmoein " _
                        & ",IdTafsil " _
                        & ") AS ddd " _
                        & "WHERE ( " _
                        & "ddd.BedMon > 0 " _
                        & "OR ddd.BesMon > 0 " _
                        & "OR ddd.BedPrv > 0 " _
                        & "OR ddd.BesPrv > 0 )"
                ElseIf Me.RBtTaraz8.Checked = True Then
                    ' nam is "kol name/moein name/tafsil name". Each of the three lookups must
                    ' match at most one row.
                    Query = "DECLARE @Prv INT SET @Prv = " & wherebeforeSessionForTaraz6 & " SELECT * " _
                        & ",MandehBed = CASE WHEN ((BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv)) <= 0 " _
                        & "THEN 0 " _
                        & "ELSE ((BedMon + BedPrim + BedPrv) - (BesMon + BesPrim + BesPrv)) " _
                        & "END " _
                        & ",MandehBes = CASE WHEN ((BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv)) <= 0 " _
                        & "THEN 0 " _
                        & "ELSE ((BesMon + BesPrim + Besprv) - (BedMon + Bedprim + BedPrv)) " _
                        & "END " _
                        & "FROM ( " _
                        & "SELECT ( " _
                        & "( SELECT nam " _
                        & "FROM define_coding " _
                        & "WHERE idgroup = dd.idgroup " _
                        & "AND idkol = dd.idkol " _
                        & "AND Idmoein = 0 " _
                        & ") + '/' + ( SELECT nam " _
                        & "FROM define_coding " _
                        & "WHERE idgroup = dd.idgroup " _
                        & "AND idkol = dd.idkol " _
                        & "AND Idmoein = dd.Idmoein " _
                        & "AND idtafsil = 0 " _
                        & ") + '/' + ( SELECT nam " _
                        & "FROM define_coding " _
                        & "WHERE idgroup = dd.idgroup " _
                        & "AND idkol = dd.idkol " _
                        & "AND Idmoein = dd.Idmoein " _
                        & "AND idtafsil = dd.IdTafsil " _
                        & ") " _
                        & ") AS nam " _
                        & ",( " _
                        & "SELECT refrence " _
                        & "FROM define_coding " _
                        & "WHERE idgroup = dd.idgroup " _
                        & "AND idkol = dd.idkol " _
                        & "AND Idmoein = dd.Idmoein " _
                        & "AND IdTafsil = dd.IdTafsil " _
                        & ") AS refrence " _
                        & ",SUM(BedPrim) AS BedPrim " _
                        & ",SUM(BesPrim) AS BesPrim " _
                        & ",SUM(BedPrv) AS BedPrv " _
                        & ",SUM(BesPrv) AS BesPrv " _
                        & ",SUM(BedMon) AS BedMon " _
                        & ",SUM(BesMon) AS BesMon " _
                        & "FROM ( " _
                        & "SELECT * " _
                        & ",BedPrim = CASE " _
                        & "WHEN stat = 0 AND IdManualSanad = 1 AND StatusOnBalanceSheet = 0 " _
                        & "THEN bed " _
                        & "ELSE 0 " _
                        & "END " _
                        & ",BesPrim = CASE " _
                        & "WHEN stat = 0 AND IdManualSanad = 1 AND StatusOnBalanceSheet = 0 " _
                        & "THEN bes " _
                        & "ELSE 0 " _
                        & "END " _
                        & ",BedMon = CASE " _
                        & "WHEN stat = 0 AND IdManualSanad <> 1 AND StatusOnBalanceSheet <> 0 " _
                        & "THEN bed " _
                        & "ELSE 0 " _
                        & "END " _
                        & ",BesMon = CASE " _
                        & "WHEN stat = 0 AND IdManualSanad <> 1 AND StatusOnBalanceSheet <> 0 " _
                        & "THEN bes " _
                        & "ELSE 0 " _
                        & "END " _
                        & ",BedPrv = CASE " _
                        & "WHEN @Prv = 1 " _
                        & "THEN CASE " _
                        & "WHEN stat = 1 " _
                        & "THEN Bed " _
                        & "ELSE 0 " _
                        & "END " _
                        & "ELSE 0 " _
                        & "END " _
                        & ",BesPrv = CASE " _
                        & "WHEN @Prv = 1 " _
                        & "THEN CASE " _
                        & "WHEN stat = 1 " _
                        & "THEN Bes " _
                        & "ELSE 0 " _
                        & "END " _
                        & "ELSE 0 " _
                        & "END " _
                        & "FROM ( " _
                        & "SELECT stat = 0 " _
                        & ",bed " _
                        & ",Bes " _
                        & ",define_coding.Idgroup " _
                        & ",define_coding.idkol " _
                        & ",define_coding.Idmoein " _
                        & ",define_coding.IdTafsil " _
                        & ",IdManualSanad " _
                        & ",StatusOnBalanceSheet " _
                        & ",ListsanadDouble.d_date " _
                        & "FROM ListsanadDouble " _
                        & "INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " _
                        & ItemSanadQuery _
                        & " UNION ALL " _
                        & "SELECT stat = 1 " _
                        & ",bed AS BedPrv " _
                        & ",Bes " _
                        & ",define_coding.Idgroup " _
                        & ",define_coding.idkol " _
                        & ",define_coding.Idmoein " _
                        & ",define_coding.IdTafsil " _
                        & ",IdManualSanad " _
                        & ",StatusOnBalanceSheet " _
                        & ",ListsanadDouble.d_date " _
                        & "FROM ListsanadDouble " _
                        & "INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence " _
                        & "WHERE IdManualSanad <> 1 " _
                        & "AND StatusOnBalanceSheet <> 0 " & wherebeforeSession _
                        & " ) AS d " _
                        & WhereGroupCoding _
                        & " ) AS dd " _
                        & "GROUP BY idkol " _
                        & ",Idgroup " _
                        & ",Idmoein " _
                        & ",IdTafsil " _
                        & ") AS ddd " _
                        & "WHERE ( " _
                        & "ddd.BedMon > 0 " _
                        & "OR ddd.BesMon > 0 " _
                        & "OR BedPrim > 0 " _
                        & "OR BesPrim > 0 )"
                End If
            End If

            If RBtTaraz4.Checked = True Then
                Taraz4sanadkholase = "DOUBLEDAFTARKOL"
            ElseIf RBtTaraz6.Checked = True Then
                Taraz4sanadkholase = "TARAZ8DOBL6"
            ElseIf RBtTaraz8.Checked = True Then
                Taraz4sanadkholase = "TARAZ8DOBL8"
            End If

            ' The returned value is the Query text chosen above; nothing after the branch
            ' selection changes it.
            Return Query
        Catch ex As Exception
            ' A build failure and a selection that matches no branch both give an empty string, so
            ' a caller has to treat "" as "no query".
            Return ""
        End Try
    End Function
End Class
