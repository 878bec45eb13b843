Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class frmNewReviewAccount
    Inherits System.Windows.Forms.Form

    ''' <summary>The moein row the turnover menu was opened on (-1 before any right-click).</summary>
    Private GardeshMoeinRow As Integer = -1

    ''' <summary>
    ''' "بدون فیلتر تفصیل" drops the tafsil search text, as entering the tafsil tab does while it is
    ''' ticked; on the tafsil tab the page is filtered again at once, as Enter in the search box does.
    ''' </summary>
    Private Sub ChkWithoutTafsilfilter_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkWithoutTafsilfilter.CheckedChanged
        If ChkWithoutTafsilfilter.Checked Then txtSearchTafsil.Text = ""
        If TabcLevel.SelectedTab Is Tabptafsil Then txtSearchTafsil_KeyPress(txtSearchTafsil, New KeyPressEventArgs(Chr(13)))
    End Sub

    ''' <summary>
    ''' A right-click on a moein row opens the "گردش معین" menu for that row (the menu is filled on
    ''' each click, as FrmStoreAddVariable's ContextMenuStripRightClick is).
    ''' </summary>
    Private Sub DgvMoein_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DgvMoein.MouseClick
        Try
            If e.Button <> Windows.Forms.MouseButtons.Right Then Exit Sub
            Dim Hit As DataGridView.HitTestInfo = DgvMoein.HitTest(e.X, e.Y)
            If Hit.RowIndex < 0 Then Exit Sub
            GardeshMoeinRow = Hit.RowIndex
            GetGardeshMoein.Font = Font
            GetGardeshMoein.RightToLeft = Windows.Forms.RightToLeft.Yes
            GetGardeshMoein.Items.Clear()
            GetGardeshMoein.Items.Add("گردش معین")
            GetGardeshMoein.Show(DgvMoein, e.Location)
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "frmNewReviewAccount", "DgvMoein_MouseClick")
        End Try
    End Sub

    ''' <summary>
    ''' "گردش معین" shows the turnover of the moein row that was right-clicked: its group, kol and
    ''' moein become the picked levels and the turnover tab loads them on the tab change.
    ''' </summary>
    Private Sub GetGardeshMoein_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles GetGardeshMoein.ItemClicked
        Try
            If GardeshMoeinRow < 0 Or GardeshMoeinRow >= DgvMoein.Rows.Count Then Exit Sub
            idgroup = DgvMoein.Item("cln_midgroup", GardeshMoeinRow).Value.ToString
            idkol = DgvMoein.Item("cln_midkol", GardeshMoeinRow).Value.ToString
            idmoein = DgvMoein.Item("cln_midmoein", GardeshMoeinRow).Value.ToString
            idtafsil = ""
            TabcLevel.SelectedTab = TabGardeshmoein
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "frmNewReviewAccount", "GetGardeshMoein_ItemClicked")
        End Try
    End Sub

    ''' <summary>
    ''' Prints the page on show, the rows its grid holds (after the tafsil search), with the report
    ''' FrmPrint gives the ledgers: the account totals pages (kol, moein, tafsil) with the
    ''' four-column ledger "DOUBLEDAFTARKOL", the turnover pages with its running-balance layout
    ''' "DOUBLEDAFTARKOLCIRCULATION". The header and the date bounds (Str1, State) go as the ledger
    ''' forms give them.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Try
            Dim Grid As DataGridView = Nothing
            Dim ReportId As String = "DOUBLEDAFTARKOL"
            Select Case TabcLevel.SelectedTab.Name
                Case "TabpKol" : Grid = Dgvkol
                Case "Tabpmoien" : Grid = DgvMoein
                Case "Tabptafsil" : Grid = DgvTafsil
                Case "TabGardeshTafsil" : Grid = DgvGTafsil : ReportId = "DOUBLEDAFTARKOLCIRCULATION"
                Case "TabGardeshmoein" : Grid = DGVGMoein : ReportId = "DOUBLEDAFTARKOLCIRCULATION"
                Case "TabpReView" : Grid = DGVReView : ReportId = "DOUBLEDAFTARKOLCIRCULATION"
            End Select
            If Grid Is Nothing OrElse Not TypeOf Grid.DataSource Is DataTable Then Exit Sub
            Dim Dt As DataTable = CType(Grid.DataSource, DataTable).DefaultView.ToTable()
            HeaderTextTarazDouble = "مرور حساب   " & TabcLevel.SelectedTab.Text
            Dim Rpt As ReportDocument = FrmPrint.ReportFor(ReportId)
            Rpt.SetDataSource(Dt)
            If ChkAzDate.Checked Then Rpt.SetParameterValue("Str1", FarsiDateaz.ThisText)
            If ChkTaDate.Checked Then Rpt.SetParameterValue("State", FarsiDateta.ThisText)
            Using F As New FrmPrint
                F.CHoose = ""
                F.CRV.ReportSource = Rpt
                F.Pic1.Visible = False
                F.ShowDialog()
            End Using
            TraceUser(Id_User, GetDate(0), Date.Now.ToLongTimeString, "مرور حساب", "تهیه گزارش", "", "")
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "frmNewReviewAccount", "btnPrint_Click")
        End Try
    End Sub
End Class
