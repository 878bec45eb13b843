' Stand-in for CrystalDecisions.Windows.Forms.CrystalReportViewer (Crystal Reports, not served by
' any registry). Without the .rpt layouts nothing is drawn as Crystal would: the viewer shows each
' table given to the report (and its subreports) in a grid on its own tab, and the parameter
' values set on it, so the user sees what the program computed.
Imports System.Drawing
Imports System.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource

Namespace CrystalDecisions.Windows.Forms

    Public Class CrystalReportViewer
        Inherits UserControl

        Private _reportSource As Object
        Private ReadOnly _tabs As New TabControl()

        Public Sub New()
            _tabs.Dock = DockStyle.Fill
            _tabs.RightToLeftLayout = True
            Me.Controls.Add(_tabs)
        End Sub

        Public Property ActiveViewIndex() As Integer
        Public Property DisplayGroupTree() As Boolean
        Public Property SelectionFormula() As String = ""
        Public Property ViewTimeSelectionFormula() As String = ""

        ' A ReportDocument, an ICachedReport (its CreateReport is shown) or the path of a report file.
        Public Property ReportSource() As Object
            Get
                Return _reportSource
            End Get
            Set(ByVal value As Object)
                _reportSource = value
                Dim report As ReportDocument = Nothing
                If TypeOf value Is ReportDocument Then
                    report = CType(value, ReportDocument)
                ElseIf TypeOf value Is ICachedReport Then
                    report = CType(value, ICachedReport).CreateReport()
                ElseIf TypeOf value Is String Then
                    report = New ReportDocument()
                    report.Load(CStr(value))
                End If
                ShowReport(report)
            End Set
        End Property

        Private Sub ShowReport(ByVal report As ReportDocument)
            _tabs.TabPages.Clear()
            If report Is Nothing Then Exit Sub
            For Each t As DataTable In report.AllTables()
                Dim page As New TabPage(If(t.TableName = "", report.Title, t.TableName))
                Dim grid As New DataGridView()
                grid.Dock = DockStyle.Fill
                grid.ReadOnly = True
                grid.AllowUserToAddRows = False
                grid.AllowUserToDeleteRows = False
                grid.BackgroundColor = Color.White
                grid.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.DisplayedCells
                grid.DataSource = t
                page.Controls.Add(grid)
                _tabs.TabPages.Add(page)
            Next
            If report.Parameters.Count > 0 Then
                Dim page As New TabPage(report.Title)
                Dim grid As New DataGridView()
                grid.Dock = DockStyle.Fill
                grid.ReadOnly = True
                grid.AllowUserToAddRows = False
                grid.RowHeadersVisible = False
                grid.BackgroundColor = Color.White
                grid.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
                grid.Columns.Add("Name", "Parameter")
                grid.Columns.Add("Value", "Value")
                For Each p As CrystalDecisions.Shared.IParameterField In report.Parameters
                    grid.Rows.Add(p.Name, Convert.ToString(p.Value))
                Next
                page.Controls.Add(grid)
                _tabs.TabPages.Add(page)
            End If
            If _tabs.TabPages.Count = 0 Then
                ' A report given no data: only its name is known.
                Dim page As New TabPage(report.Title)
                Dim label As New Label()
                label.Dock = DockStyle.Fill
                label.TextAlign = ContentAlignment.MiddleCenter
                label.Text = report.Title
                page.Controls.Add(label)
                _tabs.TabPages.Add(page)
            End If
        End Sub
    End Class

End Namespace
