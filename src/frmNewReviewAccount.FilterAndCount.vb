Imports System.Data.SqlClient
Partial Public Class frmNewReviewAccount
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Turns the limit boxes into three " and ..." fragments: document date, number and sub-heading
    ''' on ListsanadDouble; follow-up date, follow-up id and floating centre on ItemSanadDouble; and
    ''' the account picked by moving down the levels (idgroup, idkol, idmoein, idtafsil) on
    ''' define_coding. Dates and sub-headings go in as N'...' with quotes doubled, numbers through Val.
    ''' </summary>
    Private Sub SetFilter()
        ' All three fragments are reset on each call, so limits unticked since the last call drop
        ' out. Each fragment is either empty or a run of " and ..." clauses, which count appends
        ' after WHERE 1=1.
        filterListSanadDouble = ""
        filterItemSanadDouble = ""
        filterDefineCoding = ""
        ' The outer box gates the inner ones: ChkAzDate ticked while Chkdate is not adds nothing.
        ' Unlike the number and sub-heading limits, the dates are added without an empty-text
        ' check.
        If Chkdate.Checked Then
            If ChkAzDate.Checked Then filterListSanadDouble &= " and ListsanadDouble.D_Date>=N'" & Replace(FarsiDateaz.ThisText, "'", "''") & "'"
            If ChkTaDate.Checked Then filterListSanadDouble &= " and ListsanadDouble.D_Date<=N'" & Replace(FarsiDateta.ThisText, "'", "''") & "'"
        End If
        If ChkId.Checked Then
            ' Val reads leading digits and gives 0 for other text ("12a" is 12, "abc" is 0), so a
            ' limit is always added once the box is non-empty. For example, ids 100 to 250 give "
            ' and ListsanadDouble.IdManualSanad>=100 and ListsanadDouble.IdManualSanad<=250".
            If ChkAzId.Checked And TxtIdAz.Text <> "" Then filterListSanadDouble &= " and ListsanadDouble.IdManualSanad>=" & Val(TxtIdAz.Text)
            If ChkTaId.Checked And TxtIdTa.Text <> "" Then filterListSanadDouble &= " and ListsanadDouble.IdManualSanad<=" & Val(TxtIdTa.Text)
        End If
        If ChkSubHeading.Checked Then
            If ChkAzSubHeading.Checked And txtSubHeading1.Text <> "" Then filterListSanadDouble &= " and ListsanadDouble.SubHeading>=N'" & Replace(txtSubHeading1.Text, "'", "''") & "'"
            If ChkTaSubHeading.Checked And txtSubHeading2.Text <> "" Then filterListSanadDouble &= " and ListsanadDouble.SubHeading<=N'" & Replace(txtSubHeading2.Text, "'", "''") & "'"
        End If
        If ChkDateFollowUp.Checked Then
            If ChkDateFollowUpAz.Checked Then filterItemSanadDouble &= " and ItemSanadDouble.FollowUpDate>=N'" & Replace(txtFollowDateAz.ThisText, "'", "''") & "'"
            If ChkDateFollowUpTa.Checked Then filterItemSanadDouble &= " and ItemSanadDouble.FollowUpDate<=N'" & Replace(txtFollowDateTa.ThisText, "'", "''") & "'"
        End If
        If ChkIdFollowUp.Checked Then
            If ChkIdFollowUpAz.Checked And txtIdFollowUpAz.Text <> "" Then filterItemSanadDouble &= " and ItemSanadDouble.FollowUpId>=" & Val(txtIdFollowUpAz.Text)
            If ChkIdFollowUpTa.Checked And txtIdFollowUpTa.Text <> "" Then filterItemSanadDouble &= " and ItemSanadDouble.FollowUpId<=" & Val(txtIdFollowUpTa.Text)
        End If
        ' SelectedIndex -1 means no centre is chosen. Otherwise the group code goes through Val,
        ' and the subquery keeps only lines whose floating code belongs to that group.
        If ChkFloatingCenter.Checked And CmbCenter.SelectedIndex <> -1 Then filterItemSanadDouble &= " and ItemSanadDouble.FloatTafsilRef in (select FloatingCoding from Define_FloatingCoding where FloatGroupCode=" & Val(CmbCenter.SelectedValue) & ")"
        ' The level limits come from the drill-down handlers, and an empty level adds nothing. In
        ' count, only the tafsil turnover page uses filterDefineCoding.
        If idgroup <> "" Then filterDefineCoding &= " and define_coding.Idgroup=" & Val(idgroup)
        If idkol <> "" Then filterDefineCoding &= " and define_coding.idKol=" & Val(idkol)
        If idmoein <> "" Then filterDefineCoding &= " and define_coding.Idmoein=" & Val(idmoein)
        If idtafsil <> "" Then filterDefineCoding &= " and define_coding.IdTafsil=" & Val(idtafsil)
    End Sub

    ''' <summary>
    ''' Loads the page named TabName with the current filters (the kol and moein pages use only the
    ''' levels above them) and shows its debit and credit totals in txtBed, TxtBes and txtMandeh.
    ''' The turnover pages get a running balance (Mandeh) and its side (T).
    ''' </summary>
    Private Sub count(ByVal TabName As String)
        Try
            ' Lines is the shared FROM and WHERE: it joins each article to its document and its
            ' account. WHERE 1=1 lets every fragment begin with " and". The level limits are left
            ' out here because each page adds its own.
            Dim Lines As String = " FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad INNER JOIN define_coding ON define_coding.refrence = ItemSanadDouble.Refrence WHERE 1=1" & filterListSanadDouble & filterItemSanadDouble
            ' The moein turnover takes the picked group, kol and moein but not the tafsil.
            Dim MoeinLevel As String = If(idgroup <> "", " and define_coding.Idgroup=" & Val(idgroup), "") & If(idkol <> "", " and define_coding.idKol=" & Val(idkol), "") & If(idmoein <> "", " and define_coding.Idmoein=" & Val(idmoein), "")
            ' Only one side of the net balance is non-zero. For example, BedMon 700 and BesMon 300
            ' give MandehBed 400 and MandehBes 0, while equal sums give 0 and 0.
            Dim Mandeh As String = ",MandehBed = CASE WHEN BedMon > BesMon THEN BedMon - BesMon ELSE 0 END ,MandehBes = CASE WHEN BesMon > BedMon THEN BesMon - BedMon ELSE 0 END"
            Dim Sql As String = ""
            Dim Ds As DataSet = Nothing
            Dim Grid As DataGridView = Nothing
            Select Case TabName
                Case "TabpKol"
                    ' The kol page takes no level limit, so it lists every kol. Its name and
                    ' reference come from the define_coding row with Idmoein = 0, the kol heading
                    ' row.
                    Sql = "SELECT d.Idgroup AS idgroup ,d.idKol AS idkol ,d.BedMon ,d.BesMon" & Mandeh & " ,refrence = ( SELECT TOP 1 refrence FROM define_coding WHERE Idgroup = d.Idgroup AND idKol = d.idKol AND Idmoein = 0 ) ,nam2 = ( SELECT TOP 1 nam FROM define_coding WHERE Idgroup = d.Idgroup AND idKol = d.idKol AND Idmoein = 0 ) FROM ( SELECT define_coding.Idgroup ,define_coding.idKol ,SUM(Bed) AS BedMon ,SUM(Bes) AS BesMon" & Lines & " GROUP BY define_coding.Idgroup ,define_coding.idKol ) AS d ORDER BY d.Idgroup ,d.idKol"
                    Ds = Ds_Kol : Grid = Dgvkol
                Case "Tabpmoien"
                    ' Only group and kol are applied, not the picked moein, so the sibling moeins
                    ' under that kol stay listed.
                    Sql = "SELECT d.Idgroup ,d.idKol AS idkol ,d.Idmoein AS idmoein ,d.BedMon ,d.BesMon" & Mandeh & " ,refrence = ( SELECT TOP 1 refrence FROM define_coding WHERE Idgroup = d.Idgroup AND idKol = d.idKol AND Idmoein = d.Idmoein AND IdTafsil = 0 ) ,nam2 = ( SELECT TOP 1 nam FROM define_coding WHERE Idgroup = d.Idgroup AND idKol = d.idKol AND Idmoein = d.Idmoein AND IdTafsil = 0 ) FROM ( SELECT define_coding.Idgroup ,define_coding.idKol ,define_coding.Idmoein ,SUM(Bed) AS BedMon ,SUM(Bes) AS BesMon" & Lines & If(idgroup <> "", " and define_coding.Idgroup=" & Val(idgroup), "") & If(idkol <> "", " and define_coding.idKol=" & Val(idkol), "") & " GROUP BY define_coding.Idgroup ,define_coding.idKol ,define_coding.Idmoein ) AS d ORDER BY d.Idgroup ,d.idKol ,d.Idmoein"
                    Ds = Ds_Moein : Grid = DgvMoein
                Case "Tabptafsil"
                    ' The rows are grouped down to the account reference. nam1 is the moein
                    ' heading name and nam2 the account's own name; txtSearchTafsil filters on
                    ' nam2 and sums bedmon and besmon.
                    Sql = "SELECT d.Idgroup ,d.idKol AS idkol ,d.Idmoein AS idmoein ,d.IdTafsil AS idtafsil ,d.refrence ,d.BedMon AS bedmon ,d.BesMon AS besmon ,mandehbed = CASE WHEN BedMon > BesMon THEN BedMon - BesMon ELSE 0 END ,mandehbes = CASE WHEN BesMon > BedMon THEN BesMon - BedMon ELSE 0 END ,nam1 = ( SELECT TOP 1 nam FROM define_coding WHERE Idgroup = d.Idgroup AND idKol = d.idKol AND Idmoein = d.Idmoein AND IdTafsil = 0 ) ,nam2 = ( SELECT TOP 1 nam FROM define_coding WHERE refrence = d.refrence ) FROM ( SELECT define_coding.Idgroup ,define_coding.idKol ,define_coding.Idmoein ,define_coding.IdTafsil ,define_coding.refrence ,SUM(Bed) AS BedMon ,SUM(Bes) AS BesMon" & Lines & If(idgroup <> "", " and define_coding.Idgroup=" & Val(idgroup), "") & If(idkol <> "", " and define_coding.idKol=" & Val(idkol), "") & If(idmoein <> "", " and define_coding.Idmoein=" & Val(idmoein), "") & " GROUP BY define_coding.Idgroup ,define_coding.idKol ,define_coding.Idmoein ,define_coding.IdTafsil ,define_coding.refrence ) AS d ORDER BY d.refrence"
                    Ds = Ds_tafsil : Grid = DgvTafsil
                Case "TabGardeshTafsil", "TabGardeshmoein", "TabpReView"
                    ' The three turnover pages share one query of individual articles. The tafsil
                    ' turnover adds filterDefineCoding, the moein turnover adds MoeinLevel, and
                    ' the review page adds no level limit. Ordering by date and then document
                    ' number sets the order in which the running balance accumulates.
                    Sql = "SELECT ListsanadDouble.IdManualSanad AS IdListsanad ,ListsanadDouble.IdManualSanad AS Idmanualsanad ,ListsanadDouble.D_Date ,ListsanadDouble.SubHeading ,ListsanadDouble.StatusOnBalanceSheet ,ItemSanadDouble.Refrence ,ItemSanadDouble.ArticleDesc ,ItemSanadDouble.FollowUpId ,ItemSanadDouble.FollowUpDate ,ItemSanadDouble.Bed AS bedmon ,ItemSanadDouble.Bes AS besmon ,define_coding.Idgroup ,define_coding.idKol AS Idkol ,define_coding.Idmoein ,define_coding.IdTafsil ,nam = ( SELECT TOP 1 nam FROM define_coding k WHERE k.Idgroup = define_coding.Idgroup AND k.idKol = define_coding.idKol AND k.Idmoein = 0 ) ,nam1 = ( SELECT TOP 1 nam FROM define_coding m WHERE m.Idgroup = define_coding.Idgroup AND m.idKol = define_coding.idKol AND m.Idmoein = define_coding.Idmoein AND m.IdTafsil = 0 ) ,nam2 = define_coding.nam" & Lines & If(TabName = "TabGardeshTafsil", filterDefineCoding, If(TabName = "TabGardeshmoein", MoeinLevel, "")) & " ORDER BY ListsanadDouble.D_Date ,ListsanadDouble.IdManualSanad"
                    ' In a single-line If, both statements after the colon belong to the
                    ' condition, so each page sets its DataSet and grid together.
                    If TabName = "TabGardeshTafsil" Then Ds = Ds_GTafsil : Grid = DgvGTafsil
                    If TabName = "TabGardeshmoein" Then Ds = Ds_GMoein : Grid = DGVGMoein
                    If TabName = "TabpReView" Then Ds = Ds_ReView : Grid = DGVReView
                Case Else
                    ' An unknown tab name returns without touching any grid or total.
                    Exit Sub
            End Select
            ' Clearing both the rows and the tables makes Fill build a fresh table named TabName.
            ' Otherwise the running columns added on a previous load would still exist, and adding
            ' them again would throw.
            Ds.Clear()
            Ds.Tables.Clear()
            Using Da As New SqlDataAdapter(Sql, PublicFunction.DataSource)
                ' A CommandTimeout of 0 places no time limit on the query.
                Da.SelectCommand.CommandTimeout = 0
                Da.Fill(Ds, TabName)
            End Using
            Dim Dt As DataTable = Ds.Tables(TabName)
            Dim SumBed As Double = 0, SumBes As Double = 0
            Dim BedCol As String = If(Dt.Columns.Contains("BedMon"), "BedMon", "bedmon")
            Dim BesCol As String = If(Dt.Columns.Contains("BesMon"), "BesMon", "besmon")
            ' The account totals pages already get MandehBed and MandehBes from the query, so only
            ' the turnover pages get the running columns.
            If TabName <> "TabpKol" And TabName <> "Tabpmoien" And TabName <> "Tabptafsil" Then
                Dt.Columns.Add("MandehBed", GetType(Double))
                Dt.Columns.Add("MandehBes", GetType(Double))
                Dt.Columns.Add("Mandeh", GetType(Double))
                Dt.Columns.Add("T", GetType(String))
            End If
            For Each R As DataRow In Dt.Rows
                SumBed += Val(R(BedCol) & "")
                SumBes += Val(R(BesCol) & "")
                ' The T column exists only on turnover pages. Example: debit 1000 and then credit
                ' 1500 give Mandeh 1000 بد, then 500 بس with MandehBes 500.
                If Dt.Columns.Contains("T") Then
                    ' Running balance after this line and its side: بد (debit) or بس (credit).
                    R("Mandeh") = Math.Abs(SumBed - SumBes)
                    R("T") = If(SumBed > SumBes, "بد", If(SumBes > SumBed, "بس", "-"))
                    R("MandehBed") = If(SumBed > SumBes, SumBed - SumBes, 0)
                    R("MandehBes") = If(SumBes > SumBed, SumBes - SumBed, 0)
                End If
            Next
            ' The grids spell their DataPropertyNames in different cases; the columns take each
            ' grid's spelling so binding finds them where names are matched exactly.
            For Each C As DataGridViewColumn In Grid.Columns
                If C.DataPropertyName <> "" AndAlso Dt.Columns.Contains(C.DataPropertyName) Then Dt.Columns(C.DataPropertyName).ColumnName = C.DataPropertyName
            Next
            ' With AutoGenerateColumns off, the grid shows only its designed columns, not every
            ' column in the query.
            Grid.AutoGenerateColumns = False
            Grid.DataSource = Dt
            ' The totals cover every row loaded, before any tafsil search. The visibility of
            ' txtMandeh is left unchanged here.
            txtBed.Text = Format(SumBed, "###,###,###,##0")
            TxtBes.Text = Format(SumBes, "###,###,###,##0")
            txtMandeh.Text = Format(Math.Abs(SumBed - SumBes), "###,###,###,##0")
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "frmNewReviewAccount", "count")
        End Try
    End Sub
End Class
