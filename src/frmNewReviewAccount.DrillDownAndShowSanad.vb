Imports System.Data.SqlClient
Partial Public Class frmNewReviewAccount
    Inherits System.Windows.Forms.Form

    Private Sub btnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShow.Click
        ' Reloads the page on show with the limits as they are now.
        SetFilter()
        ' count is given the selected tab's Name, which must match one of its Select Case labels;
        ' any other page loads nothing.
        count(TabcLevel.SelectedTab.Name)
    End Sub

    ''' <summary>
    ''' A double-click moves one level down: kol to its moeins, moein to its tafsils, tafsil to its
    ''' turnover. The picked levels go into idgroup/idkol/idmoein/idtafsil, which SetFilter and
    ''' count read when the tab change reloads the page.
    ''' </summary>
    Private Sub Dgvkol_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Dgvkol.CellDoubleClick
        Try
            ' A header double-click gives RowIndex -1 and is ignored.
            If e.RowIndex < 0 Then Exit Sub
            idgroup = Dgvkol.Item("cln_kidgroup", e.RowIndex).Value.ToString
            idkol = Dgvkol.Item("cln_kidkol", e.RowIndex).Value.ToString
            ' Clearing moein and tafsil drops any deeper pick from an earlier drill-down. This way
            ' the moein page is limited only by the kol just picked.
            idmoein = ""
            idtafsil = ""
            ' A DBNull cell reads as an empty string, which SetFilter and count treat as no limit
            ' for that level.
            TabcLevel.SelectedTab = Tabpmoien
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "frmNewReviewAccount", "Dgvkol_CellDoubleClick")
        End Try
    End Sub

    Private Sub DgvMoein_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvMoein.CellDoubleClick
        Try
            If e.RowIndex < 0 Then Exit Sub
            idgroup = DgvMoein.Item("cln_midgroup", e.RowIndex).Value.ToString
            idkol = DgvMoein.Item("cln_midkol", e.RowIndex).Value.ToString
            idmoein = DgvMoein.Item("cln_midmoein", e.RowIndex).Value.ToString
            ' idtafsil is cleared so the tafsil page lists every tafsil under the picked moein.
            idtafsil = ""
            TabcLevel.SelectedTab = Tabptafsil
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "frmNewReviewAccount", "DgvMoein_CellDoubleClick")
        End Try
    End Sub

    Private Sub DgvTafsil_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvTafsil.CellDoubleClick
        Try
            If e.RowIndex < 0 Then Exit Sub
            idgroup = DgvTafsil.Item("cln_tIdgroup", e.RowIndex).Value.ToString
            idkol = DgvTafsil.Item("cln_tidkol", e.RowIndex).Value.ToString
            idmoein = DgvTafsil.Item("cln_tidmoein", e.RowIndex).Value.ToString
            ' All four levels are set because the tafsil turnover is limited through
            ' filterDefineCoding, which needs the exact account.
            idtafsil = DgvTafsil.Item("cln_tidtafsil", e.RowIndex).Value.ToString
            TabcLevel.SelectedTab = TabGardeshTafsil
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "frmNewReviewAccount", "DgvTafsil_CellDoubleClick")
        End Try
    End Sub

    ''' <summary>
    ''' Enter filters the tafsil page by name (unless "بدون فیلتر تفصیل" is ticked) and shows the
    ''' totals of the rows left, with the balance box the tab change shows for a search.
    ''' </summary>
    Private Sub txtSearchTafsil_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSearchTafsil.KeyPress
        ' Only Enter (character 13) acts. Marking it handled keeps the text box from processing
        ' the key further.
        If e.KeyChar <> Chr(13) Then Exit Sub
        e.Handled = True
        Try
            ' Before the tafsil page has been loaded, the DataSet holds no table, so there is
            ' nothing to filter.
            If Ds_tafsil.Tables.Count = 0 Then Exit Sub
            Dim View As DataView = Ds_tafsil.Tables(0).DefaultView
            If ChkWithoutTafsilfilter.Checked Or txtSearchTafsil.Text.Trim = "" Then
                View.RowFilter = ""
                txtMandeh.Visible = False
            Else
                ' The single quote is doubled for the expression string, and [, % and * are
                ' wrapped in brackets so LIKE treats them as literal characters. For example,
                ' "50%" becomes nam2 LIKE '%50[%]%'.
                View.RowFilter = "nam2 LIKE '%" & txtSearchTafsil.Text.Trim.Replace("'", "''").Replace("[", "[[]").Replace("%", "[%]").Replace("*", "[*]") & "%'"
                txtMandeh.Visible = True
            End If
            Dim SumBed As Double = 0, SumBes As Double = 0
            ' Iterating the view sums only the rows that pass the filter. Appending "" before Val
            ' turns a DBNull into 0.
            For Each R As DataRowView In View
                SumBed += Val(R("bedmon") & "")
                SumBes += Val(R("besmon") & "")
            Next
            txtBed.Text = Format(SumBed, "###,###,###,##0")
            TxtBes.Text = Format(SumBes, "###,###,###,##0")
            ' The balance is shown without its side. For example, debit 1,500 and credit 2,000
            ' show 500, and 1234567 formats as 1,234,567.
            txtMandeh.Text = Format(Math.Abs(SumBed - SumBes), "###,###,###,##0")
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "frmNewReviewAccount", "txtSearchTafsil_KeyPress")
        End Try
    End Sub
    ''' <summary>
    ''' A double-click on a turnover line opens its document in the document editor, set up as
    ''' Frm_ShowSanad's BtnEditSanad does (from and to number both the line's document); the page
    ''' is reloaded after the editor closes so edits there show here.
    ''' </summary>
    Private Sub DGVGMoein_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVGMoein.CellDoubleClick
        If e.RowIndex < 0 Then Exit Sub
        ' The value is passed untyped so ShowSanadDouble can reject empty or DBNull cells itself.
        ShowSanadDouble(DGVGMoein.Item("Cln_gtIdSanadManual1", e.RowIndex).Value)
    End Sub

    Private Sub DgvGTafsil_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvGTafsil.CellDoubleClick
        If e.RowIndex < 0 Then Exit Sub
        ShowSanadDouble(DgvGTafsil.Item("Cln_gtIdSanadManual", e.RowIndex).Value)
    End Sub

    Private Sub ShowSanadDouble(ByVal IdSanad As Object)
        Try
            ' An empty, null or DBNull number returns at once, without opening an editor or
            ' reloading.
            If IdSanad Is Nothing OrElse IdSanad Is DBNull.Value OrElse IdSanad.ToString.Trim = "" Then Exit Sub
            ' hasNewFloatingCoding picks between two editors, and both get the same setup. Each
            ' box is enabled and ticked before its text is set, and ChkTime is unticked so only
            ' the number range limits the search.
            If hasNewFloatingCoding Then
                Using FrmNewAddSanad As New Frm_New_add_sanad
                    FrmNewAddSanad.TabControl1.SelectedIndex = 1
                    FrmNewAddSanad.IncomeFromShowSanad = True
                    FrmNewAddSanad.ChkNumbersanad.Checked = True
                    FrmNewAddSanad.ChkAzSanad.Enabled = True
                    FrmNewAddSanad.ChkTaSanad.Enabled = True
                    FrmNewAddSanad.ChkAzSanad.Checked = True
                    FrmNewAddSanad.ChkTaSanad.Checked = True
                    FrmNewAddSanad.TxtAzSanad.Enabled = True
                    FrmNewAddSanad.TxtTaSanad.Enabled = True
                    FrmNewAddSanad.TxtAzSanad.Text = IdSanad.ToString
                    FrmNewAddSanad.TxtTaSanad.Text = IdSanad.ToString
                    FrmNewAddSanad.ChkTime.Checked = False
                    ' BtnShow_Click is called directly so the editor has already loaded that
                    ' single document when ShowDialog opens it. The Using block disposes the
                    ' editor after it closes.
                    FrmNewAddSanad.BtnShow_Click(Nothing, Nothing)
                    FrmNewAddSanad.ShowDialog()
                End Using
            Else
                Using FrmAddSanad As New Frm_add_sanad
                    FrmAddSanad.IncomeFromShowSanad = True
                    FrmAddSanad.TabControl1.SelectedIndex = 1
                    FrmAddSanad.ChkNumbersanad.Checked = True
                    FrmAddSanad.ChkAzSanad.Enabled = True
                    FrmAddSanad.ChkTaSanad.Enabled = True
                    FrmAddSanad.ChkAzSanad.Checked = True
                    FrmAddSanad.ChkTaSanad.Checked = True
                    FrmAddSanad.TxtAzSanad.Enabled = True
                    FrmAddSanad.TxtTaSanad.Enabled = True
                    FrmAddSanad.TxtAzSanad.Text = IdSanad.ToString
                    FrmAddSanad.TxtTaSanad.Text = IdSanad.ToString
                    FrmAddSanad.ChkTime.Checked = False
                    FrmAddSanad.BtnShow_Click(Nothing, Nothing)
                    FrmAddSanad.ShowDialog()
                End Using
            End If
            ' ShowDialog is modal, so this runs only after the editor closes. SetFilter must come
            ' before count, because count reads the fragments SetFilter rebuilds.
            SetFilter()
            count(TabcLevel.SelectedTab.Name)
        Catch ex As Exception
            ' Failures from either editor, or from the reload, are reported here; if the editor
            ' fails, the reload is skipped.
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "frmNewReviewAccount", "ShowSanadDouble")
        End Try
    End Sub
End Class
