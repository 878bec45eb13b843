' Handles startup, tab switching and the limit controls of the account review form. On load the
' form checks the user's access string for code F177 and logs the entry. It then loads the
' floating group list into CmbCenter, sets both date pickers to GetDate(0), and runs SetFilter and
' count for the TabpKol tab; each later tab change runs SetFilter and count again for the tab now
' selected. The limit handlers share one pattern: a master check enables its from/to checks, and
' each from/to check enables its own input, so unchecking a master clears both sub-checks, whose
' handlers then disable the inputs.
Imports System.Data.SqlClient
Partial Public Class frmNewReviewAccount
    Inherits System.Windows.Forms.Form

#Region "_Load"
    Private Sub frmReviewAccount_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The form stays hidden while access is checked, so a denied user never sees it before
        ' Close; Me.Show below makes it visible only once the checks pass.
        Me.Hide()
        Access_Form = PublicFunction.Get_Access_Form("F177")
        ' An access string of "-1" skips every check: the entry is logged and printing stays
        ' enabled. Otherwise the first character decides whether the form opens and the second
        ' decides btnPrint.
        If Access_Form <> "-1" Then
            ' An empty or null access string means no rights were assigned, so a message is shown
            ' and the form closes before anything is loaded.
            If String.IsNullOrEmpty(Access_Form) Then
                MessageBox.Show("حق دسترسی برای شما تعیین نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Close()
                Exit Sub
            End If
            ' The first character is converted to a number; for example "01" gives 0 and blocks
            ' the form, while "11" passes and the entry is logged.
            If CType(Access_Form.Substring(0, 1), Double) = 0 Then
                MessageBox.Show("حق دسترسی به این بخش برای شما مسدود شده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Close()
                Exit Sub
            Else
                TraceUser(Id_User, GetDate(0), Date.Now.ToLongTimeString, "مرور حساب", "ورود", "", "")
            End If
        Else
            TraceUser(Id_User, GetDate(0), Date.Now.ToLongTimeString, "مرور حساب", "ورود", "", "")
        End If
        Me.Show()

        ' Clears the selected level ids and review key so no earlier selection carries into the
        ' first filter.
        idgroup = ""
        idkol = ""
        idmoein = ""
        idtafsil = ""
        review = ""
        ' The group combo stays disabled until ChkFloatingCenter is checked, which toggles it in
        ' its own handler.
        CmbCenter.Enabled = False


        ' If loading the group list fails, GetGroup logs the error and closes the form.
        GetGroup()

        ' Both ends of the date range start at GetDate(0), the same value used as the log date
        ' above.
        FarsiDateaz.ThisText = GetDate(0)
        FarsiDateta.ThisText = GetDate(0)

        ' The first filter and count run for TabpKol, and LoadedKol is set only after both have
        ' run.
        SetFilter()
        count("TabpKol")
        LoadedKol = True

        If Access_Form <> "-1" Then
            ' With a restricted access string, a second character of 0, as in "10", disables
            ' printing.
            If CType(Access_Form.Substring(1, 1), Double) = 0 Then btnPrint.Enabled = False
        End If

    End Sub
#End Region

#Region "____معین/کل"
    Private Sub GetGroup()
        Try
            ' Clearing DsG and disposing the old adapter makes repeated calls replace the group
            ' rows rather than append to them.
            DsG.Clear()
            If DtaG IsNot Nothing Then DtaG.Dispose()
            ' Rows land in a DataSet table named Define_Group_P, which is the name the combo
            ' binding below reads.
            DtaG = New SqlDataAdapter("select code,Name from Define_FloatingGroupName", PublicFunction.DataSource)
            DtaG.Fill(DsG, "Define_Group_P")
            ' Name is shown in the list and code becomes SelectedValue.
            CmbCenter.DataSource = DsG.Tables("Define_Group_P")
            CmbCenter.DisplayMember = "Name"
            CmbCenter.ValueMember = "code"

        Catch ex As Exception
            PublicFunction.GetError("" & ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "People_List", "GetGroup")
            Me.Close()
        End Try
    End Sub
#End Region

    Private Sub TabcLevel_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabcLevel.SelectedIndexChanged
        Try
            ' Tabs are identified by comparing the selected tab's TabIndex with that of the page
            ' found by name in TabcLevel.Controls; the review date and id boxes show only on
            ' TabpReView.
            If TabcLevel.SelectedTab.TabIndex = TabcLevel.Controls("TabpReView").TabIndex Then
                GBDateReView.Visible = True
                GBIdReView.Visible = True
            Else
                GBDateReView.Visible = False
                GBIdReView.Visible = False
            End If

            If TabcLevel.SelectedTab.TabIndex = TabcLevel.Controls("Tabptafsil").TabIndex Then
                GBoxSearchTafsil.Visible = True
                ' With ChkWithoutTafsilfilter checked, the search text is emptied when the tafsil
                ' tab is entered.
                If ChkWithoutTafsilfilter.Checked Then txtSearchTafsil.Text = ""
                txtSearchTafsil.Focus()
            Else
                GBoxSearchTafsil.Visible = False
                ' Leaving the tafsil tab removes any row filter on the first table of Ds_tafsil,
                ' so its rows show unfiltered elsewhere.
                If Ds_tafsil.Tables.Count > 0 Then Ds_tafsil.Tables(0).DefaultView.RowFilter = ""
            End If
            ' txtMandeh shows on the two gardesh tabs, or on the tafsil tab when the filter check
            ' is clear and search text exists; for example, the tafsil tab with text "12" shows
            ' it, while an empty search hides it.
            If TabcLevel.SelectedTab.TabIndex = TabcLevel.Controls("TabGardeshTafsil").TabIndex Or TabcLevel.SelectedTab.TabIndex = TabcLevel.Controls("TabGardeshmoein").TabIndex _
                Or (TabcLevel.SelectedTab.TabIndex = TabcLevel.Controls("Tabptafsil").TabIndex And Not ChkWithoutTafsilfilter.Checked And Not String.IsNullOrEmpty(txtSearchTafsil.Text)) Then
                txtMandeh.Visible = True
            Else
                txtMandeh.Visible = False

            End If
            ' Filter and count are rebuilt on every tab change, with the selected tab's Name
            ' passed to count.
            SetFilter()
            count(TabcLevel.SelectedTab.Name)

        Catch ex As Exception
            ' Errors are logged and the form stays open.
            PublicFunction.GetError("" & ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "frmNewReviewAccount", "TabcLevel_SelectedIndexChanged")
        End Try
    End Sub


#Region "Limits"
    Private Sub Chkdate_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chkdate.CheckedChanged
        ' As in FrmFloatingDaftarKol: turning the date limit off disables the month list and both
        ' dates, and clears the from/to checks.
        If Chkdate.Checked = True Then
            ' Checking the date limit enables only the from/to checks; the pickers stay disabled
            ' until those checks are set.
            CmboListMon.Enabled = True
            ChkAzDate.Enabled = True
            ChkTaDate.Enabled = True
        Else
            CmboListMon.Enabled = False
            FarsiDateta.Enabled = False
            FarsiDateaz.Enabled = False
            ' Clearing the from/to checks also fires their handlers, which disable the pickers
            ' again.
            ChkAzDate.Checked = False
            ChkTaDate.Checked = False
            ChkAzDate.Enabled = False
            ChkTaDate.Enabled = False
        End If
    End Sub

    Private Sub ChkAzDate_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkAzDate.CheckedChanged
        FarsiDateaz.Enabled = ChkAzDate.Checked
    End Sub

    Private Sub ChkTaDate_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkTaDate.CheckedChanged
        FarsiDateta.Enabled = ChkTaDate.Checked
    End Sub

    Private Sub CmboListMon_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmboListMon.SelectedIndexChanged
        Try
            ' Setting both checks fires their handlers and enables the pickers; the explicit
            ' Enabled lines cover the case where the checks were already on and no event fires.
            ChkAzDate.Checked = True
            ChkTaDate.Checked = True
            FarsiDateaz.Enabled = True
            FarsiDateta.Enabled = True
            ' The month's first and last dates come from the list's SelectedIndex; an exception
            ' here is caught and ignored, leaving the controls as far as they had been set.
            FarsiDateaz.ThisText = GetStartDateMonth(CmboListMon.SelectedIndex)
            FarsiDateta.ThisText = GetEndDateMonth(CmboListMon.SelectedIndex)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ChkFloatingCenter_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkFloatingCenter.CheckedChanged
        ' The group combo is usable only while the floating-center limit is checked.
        CmbCenter.Enabled = ChkFloatingCenter.Checked
    End Sub

    Private Sub ChkId_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkId.CheckedChanged
        If ChkId.Checked = True Then
            ChkAzId.Enabled = True
            ChkTaId.Enabled = True
        Else
            ' Clearing the sub-checks first runs their handlers, which disable TxtIdAz and
            ' TxtIdTa, and only then are the checks disabled.
            ChkAzId.Checked = False
            ChkTaId.Checked = False
            ChkAzId.Enabled = False
            ChkTaId.Enabled = False
        End If
    End Sub

    Private Sub ChkAzId_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkAzId.CheckedChanged
        TxtIdAz.Enabled = ChkAzId.Checked
    End Sub

    Private Sub ChkTaId_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkTaId.CheckedChanged
        TxtIdTa.Enabled = ChkTaId.Checked
    End Sub

    Private Sub ChkSubHeading_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkSubHeading.CheckedChanged
        If ChkSubHeading.Checked = True Then
            ChkAzSubHeading.Enabled = True
            ChkTaSubHeading.Enabled = True
        Else
            ' Same pattern as the id limit: the sub-heading text boxes are disabled through the
            ' sub-check handlers.
            ChkAzSubHeading.Checked = False
            ChkTaSubHeading.Checked = False
            ChkAzSubHeading.Enabled = False
            ChkTaSubHeading.Enabled = False
        End If
    End Sub

    Private Sub ChkAzSubHeading_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkAzSubHeading.CheckedChanged
        txtSubHeading1.Enabled = ChkAzSubHeading.Checked
    End Sub

    Private Sub ChkTaSubHeading_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkTaSubHeading.CheckedChanged
        txtSubHeading2.Enabled = ChkTaSubHeading.Checked
    End Sub

    Private Sub ChkDateFollowUp_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkDateFollowUp.CheckedChanged
        If ChkDateFollowUp.Checked = True Then
            ChkDateFollowUpAz.Enabled = True
            ChkDateFollowUpTa.Enabled = True
        Else
            ' The follow-up date boxes are disabled through the sub-check handlers before the
            ' checks themselves are disabled.
            ChkDateFollowUpAz.Checked = False
            ChkDateFollowUpTa.Checked = False
            ChkDateFollowUpAz.Enabled = False
            ChkDateFollowUpTa.Enabled = False
        End If
    End Sub

    Private Sub ChkDateFollowUpAz_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkDateFollowUpAz.CheckedChanged
        txtFollowDateAz.Enabled = ChkDateFollowUpAz.Checked
    End Sub

    Private Sub ChkDateFollowUpTa_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkDateFollowUpTa.CheckedChanged
        txtFollowDateTa.Enabled = ChkDateFollowUpTa.Checked
    End Sub

    Private Sub ChkIdFollowUp_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkIdFollowUp.CheckedChanged
        If ChkIdFollowUp.Checked = True Then
            ChkIdFollowUpAz.Enabled = True
            ChkIdFollowUpTa.Enabled = True
        Else
            ' The follow-up id boxes are disabled the same way, through the handlers of the two
            ' sub-checks.
            ChkIdFollowUpAz.Checked = False
            ChkIdFollowUpTa.Checked = False
            ChkIdFollowUpAz.Enabled = False
            ChkIdFollowUpTa.Enabled = False
        End If
    End Sub

    Private Sub ChkIdFollowUpAz_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkIdFollowUpAz.CheckedChanged
        txtIdFollowUpAz.Enabled = ChkIdFollowUpAz.Checked
    End Sub

    Private Sub ChkIdFollowUpTa_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkIdFollowUpTa.CheckedChanged
        txtIdFollowUpTa.Enabled = ChkIdFollowUpTa.Checked
    End Sub
#End Region

    ''' <summary>
    ''' Draws a fixed label near the grid's right edge, then the 1-based row number (row index 0
    ''' shows "1") at the row's X plus the grid width minus 40 and at the row's top Y. The brush is
    ''' disposed after each row.
    ''' </summary>
    Private Sub Dgvkol_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles Dgvkol.RowPostPaint
        Using brushRowPostPaint As New SolidBrush(Dgvkol.RowHeadersDefaultCellStyle.ForeColor)
            e.Graphics.DrawString("رديف", Dgvkol.DefaultCellStyle.Font, brushRowPostPaint, Dgvkol.Size.Width - 40, 6)
            e.Graphics.DrawString(CStr(e.RowIndex + 1), Dgvkol.DefaultCellStyle.Font, brushRowPostPaint, e.RowBounds.Location.X + Dgvkol.Size.Width - 40, CType(e.RowBounds.Location.Y, System.Single))
        End Using
    End Sub

    ''' <summary>
    ''' Same drawing as for Dgvkol, measured against DgvMoein's own width and font.
    ''' </summary>
    Private Sub DgvMoein_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DgvMoein.RowPostPaint
        Using brushRowPostPaint As New SolidBrush(DgvMoein.RowHeadersDefaultCellStyle.ForeColor)
            e.Graphics.DrawString("رديف", DgvMoein.DefaultCellStyle.Font, brushRowPostPaint, DgvMoein.Size.Width - 40, 6)
            e.Graphics.DrawString(CStr(e.RowIndex + 1), DgvMoein.DefaultCellStyle.Font, brushRowPostPaint, e.RowBounds.Location.X + DgvMoein.Size.Width - 40, CType(e.RowBounds.Location.Y, System.Single))
        End Using
    End Sub

    ''' <summary>
    ''' Same row numbering, using DgvTafsil's width and font.
    ''' </summary>
    Private Sub DgvTafsil_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DgvTafsil.RowPostPaint
        Using brushRowPostPaint As New SolidBrush(DgvTafsil.RowHeadersDefaultCellStyle.ForeColor)
            e.Graphics.DrawString("رديف", DgvTafsil.DefaultCellStyle.Font, brushRowPostPaint, DgvTafsil.Size.Width - 40, 6)
            e.Graphics.DrawString(CStr(e.RowIndex + 1), DgvTafsil.DefaultCellStyle.Font, brushRowPostPaint, e.RowBounds.Location.X + DgvTafsil.Size.Width - 40, CType(e.RowBounds.Location.Y, System.Single))
        End Using
    End Sub

    ''' <summary>
    ''' Same row numbering, using DgvGTafsil's width and font.
    ''' </summary>
    Private Sub DgvGTafsil_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DgvGTafsil.RowPostPaint
        Using brushRowPostPaint As New SolidBrush(DgvGTafsil.RowHeadersDefaultCellStyle.ForeColor)
            e.Graphics.DrawString("رديف", DgvGTafsil.DefaultCellStyle.Font, brushRowPostPaint, DgvGTafsil.Size.Width - 40, 6)
            e.Graphics.DrawString(CStr(e.RowIndex + 1), DgvGTafsil.DefaultCellStyle.Font, brushRowPostPaint, e.RowBounds.Location.X + DgvGTafsil.Size.Width - 40, CType(e.RowBounds.Location.Y, System.Single))
        End Using
    End Sub

    ''' <summary>
    ''' Same row numbering, using DGVReView's width and font.
    ''' </summary>
    Private Sub DGVReView_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DGVReView.RowPostPaint
        Using brushRowPostPaint As New SolidBrush(DGVReView.RowHeadersDefaultCellStyle.ForeColor)
            e.Graphics.DrawString("رديف", DGVReView.DefaultCellStyle.Font, brushRowPostPaint, DGVReView.Size.Width - 40, 6)
            e.Graphics.DrawString(CStr(e.RowIndex + 1), DGVReView.DefaultCellStyle.Font, brushRowPostPaint, e.RowBounds.Location.X + DGVReView.Size.Width - 40, CType(e.RowBounds.Location.Y, System.Single))
        End Using
    End Sub

    Private Sub frmNewReviewAccount_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Escape closes the form from any focused control.
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

End Class
