''' <summary>
''' Lets the user pick a custom report of one type from a searchable grid, or fall back to the
''' system default. LoadData must run before the form is shown, because it fills
''' CustomReportDataList, which Load binds to the grid. On OK, the selected row's ID is matched back
''' into that list. isSelectedAnyReport tells the caller whether OK or Exit closed the form.
''' </summary>
Public Class frmCustomReportSelector

    Private _customReportType As CustomReportType = CustomReportType.CRP_Factor_Sell_Custom
    Private _selectedCustomReport As CustomReportData = Nothing
    Private _isSelectedAnyReport As Boolean = False

    Public Sub LoadData(ByVal customReportType As CustomReportType, ByVal GroupId As String)
        _customReportType = customReportType
        CustomReportDataList = CustomReportData.LoadReportDataList(_customReportType, GroupId)
        Dim crdList = From num In CustomReportDataList Where num.IsDefault Select num
        ' Preselects the first entry flagged IsDefault. If none is flagged, the selection keeps
        ' its earlier value, which is Nothing on a fresh form.
        If crdList.ToList.Count > 0 Then _selectedCustomReport = crdList.First
    End Sub

    Public ReadOnly Property SelectedCustomReport()
        Get
            Return _selectedCustomReport
        End Get
    End Property

    Public ReadOnly Property isSelectedAnyReport()
        Get
            Return _isSelectedAnyReport
        End Get
    End Property

    Public ReadOnly Property isSelectedCustomReport()
        Get
            Return _selectedCustomReport IsNot Nothing
        End Get
    End Property

    Public Property CustomReportDataList As List(Of CustomReportData)

    Private Sub frmCustomReportSelector_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        DGV.DataSource = CustomReportDataList
    End Sub

    Private Sub TxtSearch_TextChanged(sender As System.Object, e As System.EventArgs) Handles TxtSearch.TextChanged
        Try
            ' The filter is a case-sensitive substring match, and an empty box matches every
            ' report. If the query throws, for example on a report with a Nothing name, the full
            ' list is shown.
            DGV.DataSource = (From num In CustomReportDataList Where num.ReportName.Contains(TxtSearch.Text) Select num).ToList
        Catch ex As Exception
            DGV.DataSource = CustomReportDataList
        End Try

    End Sub

    Private Sub BtnOk_Click(sender As System.Object, e As System.EventArgs) Handles BtnOk.Click
        If chxUseSystemDefaultReport.Checked Then
            _selectedCustomReport = Nothing
        Else
            If DGV.RowCount = 0 Then
                MessageBox.Show("هیچ گزارش سفارشی انتخاب نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            ' Uses the ID cell of the first selected row. First throws if no list entry has that
            ' ID.
            _selectedCustomReport = (From num In CustomReportDataList Where num.ID = Convert.ToInt32(DGV.SelectedRows(0).Cells("ID").Value) Select num).First
            ' Remembering the choice turns off the selector, makes this report the default for its
            ' type and saves both settings.
            If chxDontShowThisFormAgain.Checked Then
                PublicFunction.ShowCustomReportSelector = False
                CustomReportData.ChangeDefault(_selectedCustomReport.ID, _selectedCustomReport.ReportType, True)
                PublicFunction.UpdateCustomReportParams(PublicFunction.UseCustomReport, PublicFunction.ShowCustomReportSelector)
            End If
        End If
        ' This is set on both OK paths, the system default included, so callers need
        ' isSelectedCustomReport to learn whether a custom report was chosen.
        _isSelectedAnyReport = True

        Close()
    End Sub

    Private Sub BtnExit_Click(sender As System.Object, e As System.EventArgs) Handles BtnExit.Click
        _isSelectedAnyReport = False
        Close()
    End Sub

    Private Sub chxUseSystemDefaultReport_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chxUseSystemDefaultReport.CheckedChanged
        ' While the system default is ticked, the grid-related controls are locked, matching OK's
        ' handling, which ignores them.
        GroupBox2.Enabled = Not chxUseSystemDefaultReport.Checked
        DGV.Enabled = Not chxUseSystemDefaultReport.Checked
        chxDontShowThisFormAgain.Enabled = Not chxUseSystemDefaultReport.Checked
    End Sub
End Class
