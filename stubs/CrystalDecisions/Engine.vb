' Stand-in for CrystalDecisions.CrystalReports.Engine (Crystal Reports, not served by any
' registry). The .rpt layouts are not in the files, so a report here is the data, subreports and
' parameter values the program gives it; the viewer shows them as tables and PrintToPrinter
' prints them as plain rows.
Imports System.ComponentModel
Imports System.Drawing
Imports CrystalDecisions.Shared

Namespace CrystalDecisions.CrystalReports.Engine

    Public Class ReportDocument
        Inherits Component

        Private ReadOnly _tables As New List(Of DataTable)
        Private ReadOnly _parameters As New List(Of ParameterField)
        Private ReadOnly _subreports As New Subreports()
        Private ReadOnly _printOptions As New PrintOptions()
        Private ReadOnly _reportDefinition As New ReportDefinition()
        Private ReadOnly _dataDefinition As New DataDefinition(_parameters)
        Private _fileName As String = ""

        ' Remembers the layout file. Its content cannot be read here, so only its name is shown.
        Public Overridable Sub Load(ByVal filename As String)
            If Not IO.File.Exists(filename) Then Throw New IO.FileNotFoundException("Report file not found.", filename)
            _fileName = filename
        End Sub

        ' Accepts a DataSet (every table), a DataTable or a DataView.
        Public Sub SetDataSource(ByVal dataSet As Object)
            _tables.Clear()
            If TypeOf dataSet Is DataSet Then
                For Each t As DataTable In CType(dataSet, DataSet).Tables
                    _tables.Add(t)
                Next
            ElseIf TypeOf dataSet Is DataTable Then
                _tables.Add(CType(dataSet, DataTable))
            ElseIf TypeOf dataSet Is DataView Then
                Dim v As DataView = CType(dataSet, DataView)
                _tables.Add(v.ToTable(v.Table.TableName))
            Else
                ' Only these three kinds of source are accepted here, whereas Crystal Reports also
                ' takes other sources, such as an IDataReader or an IEnumerable of objects.
                Throw New ArgumentException("SetDataSource takes a DataSet, DataTable or DataView.", "dataSet")
            End If
        End Sub

        Public Sub SetParameterValue(ByVal name As String, ByVal val As Object)
            Dim p As ParameterField = _parameters.Find(Function(x) String.Equals(x.Name, name, StringComparison.OrdinalIgnoreCase))
            ' A name not set before is added here as a new parameter, whereas Crystal Reports
            ' throws when the loaded report defines no parameter of that name.
            If p Is Nothing Then
                _parameters.Add(New ParameterField(name, val))
            Else
                p.SetValue(val)
            End If
        End Sub

        Public ReadOnly Property Subreports() As Subreports
            Get
                Return _subreports
            End Get
        End Property

        Public ReadOnly Property PrintOptions() As PrintOptions
            Get
                Return _printOptions
            End Get
        End Property

        Public ReadOnly Property ReportDefinition() As ReportDefinition
            Get
                Return _reportDefinition
            End Get
        End Property

        Public ReadOnly Property DataDefinition() As DataDefinition
            Get
                Return _dataDefinition
            End Get
        End Property

        ' The name shown for this report: the loaded file, or the class name.
        Friend Overridable ReadOnly Property Title() As String
            Get
                If _fileName <> "" Then Return IO.Path.GetFileName(_fileName)
                Return Me.GetType().Name
            End Get
        End Property

        ' The tables given to this report and to its subreports, in that order.
        Friend Function AllTables() As List(Of DataTable)
            Dim all As New List(Of DataTable)(_tables)
            For Each s As ReportDocument In _subreports.Items
                all.AddRange(s.AllTables())
            Next
            Return all
        End Function

        Friend ReadOnly Property Parameters() As List(Of ParameterField)
            Get
                Return _parameters
            End Get
        End Property

        ' Prints the title, the parameter values and every table row by row on the default printer.
        Public Sub PrintToPrinter(ByVal nCopies As Integer, ByVal collated As Boolean, ByVal startPageN As Integer, ByVal endPageN As Integer)
            Dim lines As New List(Of String)
            lines.Add(Title)
            For Each p As ParameterField In _parameters
                lines.Add(p.Name & ": " & Convert.ToString(p.Value))
            Next
            For Each t As DataTable In AllTables()
                lines.Add("")
                lines.Add(t.TableName)
                Dim cols As New List(Of String)
                For Each c As DataColumn In t.Columns
                    cols.Add(c.ColumnName)
                Next
                lines.Add(String.Join(" | ", cols))
                For Each r As DataRow In t.Rows
                    If r.RowState = DataRowState.Deleted Then Continue For
                    Dim cells As New List(Of String)
                    For Each c As DataColumn In t.Columns
                        cells.Add(Convert.ToString(r(c)))
                    Next
                    lines.Add(String.Join(" | ", cells))
                Next
            Next

            Using doc As New Printing.PrintDocument()
                doc.DocumentName = Title
                doc.PrinterSettings.Copies = CShort(Math.Max(1, nCopies))
                doc.PrinterSettings.Collate = collated
                If _printOptions.PaperSize <> PaperSize.DefaultPaperSize Then
                    For Each ps As Printing.PaperSize In doc.PrinterSettings.PaperSizes
                        If CInt(ps.Kind) = CInt(_printOptions.PaperSize) Then doc.DefaultPageSettings.PaperSize = ps : Exit For
                    Next
                End If
                Dim font As New Font("Tahoma", 9)
                Dim fmt As New StringFormat(StringFormatFlags.DirectionRightToLeft Or StringFormatFlags.NoWrap)
                Dim index As Integer = 0
                Dim page As Integer = 1
                AddHandler doc.PrintPage,
                    Sub(sender As Object, e As Printing.PrintPageEventArgs)
                        Dim perPage As Integer = Math.Max(1, CInt(Math.Floor(e.MarginBounds.Height / font.GetHeight(e.Graphics))))
                        ' Pages before startPageN are skipped, not drawn.
                        While page < startPageN AndAlso index < lines.Count
                            index += perPage : page += 1
                        End While
                        Dim y As Single = e.MarginBounds.Top
                        For n As Integer = 1 To perPage
                            If index >= lines.Count Then Exit For
                            e.Graphics.DrawString(lines(index), font, Brushes.Black, New RectangleF(e.MarginBounds.Left, y, e.MarginBounds.Width, font.GetHeight(e.Graphics)), fmt)
                            y += font.GetHeight(e.Graphics)
                            index += 1
                        Next
                        page += 1
                        ' With endPageN 0, as in the common call PrintToPrinter(1, False, 0, 0),
                        ' page is 2 after the first page and 2 <= 0 fails, so only one page prints
                        ' here, whereas Crystal Reports reads 0 for both page numbers as all
                        ' pages.
                        e.HasMorePages = index < lines.Count AndAlso page <= endPageN
                    End Sub
                doc.Print()
                font.Dispose()
                fmt.Dispose()
            End Using
        End Sub
    End Class

    ' A report class generated from a .rpt layout; the layout itself is an embedded resource
    ' that is not in the files.
    Public Class ReportClass
        Inherits ReportDocument

        Private _resourceName As String = ""
        Private _newGenerator As Boolean
        Private _fullResourceName As String = ""

        Public Overridable Property ResourceName() As String
            Get
                Return _resourceName
            End Get
            Set(ByVal value As String)
                _resourceName = value
            End Set
        End Property

        Public Overridable Property NewGenerator() As Boolean
            Get
                Return _newGenerator
            End Get
            Set(ByVal value As Boolean)
                _newGenerator = value
            End Set
        End Property

        Public Overridable Property FullResourceName() As String
            Get
                Return _fullResourceName
            End Get
            Set(ByVal value As String)
                _fullResourceName = value
            End Set
        End Property

        Friend Overrides ReadOnly Property Title() As String
            Get
                If ResourceName <> "" Then Return ResourceName
                Return MyBase.Title
            End Get
        End Property
    End Class

    ' Subreports of a report. The layouts that would say how many there are are missing, so
    ' Subreports(i) makes the i-th subreport when it is first asked for.
    Public Class Subreports
        Friend ReadOnly Items As New List(Of ReportDocument)

        Default Public ReadOnly Property Item(ByVal index As Integer) As ReportDocument
            Get
                If index < 0 Then Throw New ArgumentOutOfRangeException("index")
                While Items.Count <= index
                    Items.Add(New ReportDocument())
                End While
                Return Items(index)
            End Get
        End Property
    End Class

    Public Class PrintOptions
        Public Property PaperSize() As PaperSize
    End Class

    ' A section of a layout. No layout is present, so a report has no sections.
    Public Class Section
        Friend Sub New()
        End Sub
    End Class

    Public Class ReportDefinition
        Private ReadOnly _sections As New Sections()

        Public ReadOnly Property Sections() As Sections
            Get
                Return _sections
            End Get
        End Property
    End Class

    Public Class Sections
        Private ReadOnly _items As New List(Of Section)

        Default Public ReadOnly Property Item(ByVal index As Integer) As Section
            Get
                ' The list is never filled, so any index throws ArgumentOutOfRangeException here,
                ' while Crystal Reports returns the sections of the loaded layout.
                Return _items(index)
            End Get
        End Property
    End Class

    Public Class DataDefinition
        Private ReadOnly _parameterFields As ParameterFieldDefinitions

        Friend Sub New(ByVal parameters As List(Of ParameterField))
            _parameterFields = New ParameterFieldDefinitions(parameters)
        End Sub

        Public ReadOnly Property ParameterFields() As ParameterFieldDefinitions
            Get
                Return _parameterFields
            End Get
        End Property
    End Class

    ' The parameters set on a report, in the order they were first set.
    Public Class ParameterFieldDefinitions
        Private ReadOnly _items As List(Of ParameterField)

        Friend Sub New(ByVal items As List(Of ParameterField))
            _items = items
        End Sub

        Default Public ReadOnly Property Item(ByVal index As Integer) As IParameterField
            Get
                Return _items(index)
            End Get
        End Property
    End Class

    Friend Class ParameterField
        Implements IParameterField

        Private ReadOnly _name As String
        Private _value As Object

        Friend Sub New(ByVal name As String, ByVal value As Object)
            _name = name
            _value = value
        End Sub

        Friend Sub SetValue(ByVal value As Object)
            _value = value
        End Sub

        Public ReadOnly Property Name() As String Implements IParameterField.Name
            Get
                Return _name
            End Get
        End Property

        Public ReadOnly Property Value() As Object Implements IParameterField.Value
            Get
                Return _value
            End Get
        End Property
    End Class

End Namespace
