' Stand-in for Microsoft.Office.Interop.Excel (Excel COM automation): there is no Excel here, so the workbook
' is built with ClosedXML and SaveAs writes a real .xlsx with the cells, column widths and styles that were set.
Imports System.IO
Imports ClosedXML.Excel

Namespace Microsoft.Office.Interop.Excel

    Public Enum XlHAlign
        xlHAlignCenter = -4108
    End Enum

    Public Class Application
        Public ReadOnly Property Workbooks As Workbooks
        Public Property ActiveWorkbook As Workbook

        Public Sub New()
            _Workbooks = New Workbooks(Me)
        End Sub

        ''' <summary>
        ''' Quit does nothing in this stub, unlike Excel, where it closes the Excel application.
        ''' </summary>
        Public Sub Quit()
        End Sub
    End Class

    Public Class Workbooks
        Private ReadOnly _app As Application

        Friend Sub New(ByVal app As Application)
            _app = app
        End Sub

        ''' <summary>A new workbook with one sheet, "Sheet1"; it becomes the active workbook.</summary>
        Public Function Add(Optional ByVal Template As Object = Nothing) As Workbook
            ' The Template argument is ignored here, unlike Excel, where it can name a template
            ' file or a sheet type for the new workbook.
            Dim book As New Workbook(_app)
            _app.ActiveWorkbook = book
            Return book
        End Function
    End Class

    Public Class Workbook
        Friend ReadOnly App As Application
        Friend ReadOnly Xl As New XLWorkbook()
        Friend SheetsMade As Integer
        Public ReadOnly Property Sheets As Sheets
        Public ReadOnly Property Styles As Styles

        Friend Sub New(ByVal app As Application)
            Me.App = app
            _Sheets = New Sheets(Me)
            _Styles = New Styles()
            _Sheets.Add()
        End Sub

        Public Sub Close(Optional ByVal SaveChanges As Object = Nothing)
            ' SaveChanges is ignored and nothing is written on closing, unlike Excel, which can
            ' save the workbook on close when SaveChanges is true.
            Xl.Dispose()
        End Sub
    End Class

    Public Class Sheets
        Private ReadOnly _book As Workbook
        Friend ReadOnly List As New List(Of Worksheet)

        Friend Sub New(ByVal book As Workbook)
            _book = book
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return List.Count
            End Get
        End Property

        ''' <summary>A sheet by position (1-based) or by name.</summary>
        Default Public ReadOnly Property Item(ByVal Index As Object) As Worksheet
            Get
                If TypeOf Index Is String Then
                    Dim found As Worksheet = List.Find(Function(s) String.Equals(s.Name, CStr(Index), StringComparison.OrdinalIgnoreCase))
                    If found Is Nothing Then Throw New ArgumentException("No sheet named " & CStr(Index) & ".")
                    Return found
                End If
                Dim atPosition As Worksheet = List.Find(Function(s) s.Xl.Position = CInt(Index))
                If atPosition Is Nothing Then Throw New ArgumentException("No sheet at position " & CInt(Index) & ".")
                Return atPosition
            End Get
        End Property

        ''' <summary>A new sheet named "SheetN", placed after After, before Before, or first.</summary>
        Public Function Add(Optional ByVal Before As Object = Nothing, Optional ByVal After As Object = Nothing,
                            Optional ByVal Count As Object = Nothing, Optional ByVal Type As Object = Nothing) As Worksheet
            ' Count and Type are ignored, so exactly one worksheet is added. With neither Before
            ' nor After, the sheet goes first, unlike Excel, which inserts before the active
            ' sheet.
            Dim position As Integer = 1
            If TypeOf After Is Worksheet Then
                position = DirectCast(After, Worksheet).Xl.Position + 1
            ElseIf TypeOf Before Is Worksheet Then
                position = DirectCast(Before, Worksheet).Xl.Position
            End If
            _book.SheetsMade += 1
            Dim sheet As New Worksheet(_book, _book.Xl.Worksheets.Add("Sheet" & _book.SheetsMade, position))
            List.Add(sheet)
            Return sheet
        End Function
    End Class

    Public Class Worksheet
        Friend ReadOnly Book As Workbook
        Friend ReadOnly Xl As IXLWorksheet
        ' Number format given to every cell of the sheet (Cells.NumberFormat); applied when saving.
        Friend SheetNumberFormat As String

        Friend Sub New(ByVal book As Workbook, ByVal sheet As IXLWorksheet)
            Me.Book = book
            Xl = sheet
        End Sub

        Public ReadOnly Property Application As Application
            Get
                Return Book.App
            End Get
        End Property

        Public Property Name As String
            Get
                Return Xl.Name
            End Get
            Set(ByVal value As String)
                Xl.Name = value
            End Set
        End Property

        ''' <summary>Every cell of the sheet.</summary>
        Public ReadOnly Property Cells As Range
            Get
                Return New Range(Me, 1, 1, Excel.Range.MaxRow, Excel.Range.MaxColumn)
            End Get
        End Property

        ''' <summary>The cells of an address such as "A1:N1".</summary>
        Public ReadOnly Property Range(ByVal Cell1 As Object, Optional ByVal Cell2 As Object = Nothing) As Range
            Get
                Dim address As String = CStr(Cell1)
                If Cell2 IsNot Nothing AndAlso Not TypeOf Cell2 Is System.Reflection.Missing Then address &= ":" & CStr(Cell2)
                Return Excel.Range.Parse(Me, address)
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal Address As String) As Range
            Get
                Return Excel.Range.Parse(Me, Address)
            End Get
        End Property

        Public Sub Delete()
            Xl.Delete()
            Book.Sheets.List.Remove(Me)
        End Sub

        ''' <summary>Saves the whole workbook as .xlsx; a name without extension gets ".xlsx" added.</summary>
        Public Sub SaveAs(ByVal Filename As String)
            If Path.GetExtension(Filename) = "" Then Filename &= ".xlsx"
            For Each sheet As Worksheet In Book.Sheets.List
                If sheet.SheetNumberFormat IsNot Nothing Then sheet.Xl.Style.NumberFormat.Format = sheet.SheetNumberFormat
            Next
            ' FileMode.Create overwrites an existing file without asking, unlike Excel, which
            ' prompts before replacing a file while its alerts are on.
            Using file As New FileStream(Filename, FileMode.Create, FileAccess.Write)
                Book.Xl.SaveAs(file)
            End Using
        End Sub
    End Class

    ''' <summary>A rectangle of cells, rows and columns 1-based.</summary>
    Public Class Range
        Friend Const MaxRow As Integer = 1048576
        Friend Const MaxColumn As Integer = 16384

        Private ReadOnly _sheet As Worksheet
        Private ReadOnly _row1, _col1, _row2, _col2 As Integer
        Private _style As Style
        Private _numberFormat As Object

        Friend Sub New(ByVal sheet As Worksheet, ByVal row1 As Integer, ByVal col1 As Integer, ByVal row2 As Integer, ByVal col2 As Integer)
            If row1 < 1 OrElse col1 < 1 OrElse row2 > MaxRow OrElse col2 > MaxColumn Then Throw New ArgumentOutOfRangeException("Cell is outside the sheet.")
            _sheet = sheet
            _row1 = row1 : _col1 = col1 : _row2 = row2 : _col2 = col2
        End Sub

        Friend Shared Function Parse(ByVal sheet As Worksheet, ByVal address As String) As Range
            Dim parts As String() = address.Replace(" ", "").Replace("$", "").Split(":"c)
            Dim first As Integer() = ParseCell(parts(0))
            Dim last As Integer() = ParseCell(parts(parts.Length - 1))
            Return New Range(sheet, first(0), first(1), last(0), last(1))
        End Function

        Private Shared Function ParseCell(ByVal cell As String) As Integer()
            Dim col As Integer = 0
            Dim i As Integer = 0
            While i < cell.Length AndAlso Char.IsLetter(cell(i))
                col = col * 26 + (AscW(Char.ToUpperInvariant(cell(i))) - AscW("A"c) + 1)
                i += 1
            End While
            Return New Integer() {Integer.Parse(cell.Substring(i)), col}
        End Function

        Private ReadOnly Property IsWholeSheet As Boolean
            Get
                Return _row1 = 1 AndAlso _col1 = 1 AndAlso _row2 = MaxRow AndAlso _col2 = MaxColumn
            End Get
        End Property

        Private ReadOnly Property XlStyle As IXLStyle
            Get
                If IsWholeSheet Then Return _sheet.Xl.Style
                Return _sheet.Xl.Range(_row1, _col1, _row2, _col2).Style
            End Get
        End Property

        ''' <summary>
        ''' Item(row, column) is the cell at that offset; Item(n) alone is the n-th cell counted along the rows.
        ''' Assigning to it writes the cell's value.
        ''' </summary>
        Default Public Property Item(ByVal RowIndex As Object, Optional ByVal ColumnIndex As Object = Nothing) As Object
            Get
                Return CellAt(RowIndex, ColumnIndex)
            End Get
            Set(ByVal value As Object)
                CellAt(RowIndex, ColumnIndex).Write(value)
            End Set
        End Property

        Private Function CellAt(ByVal RowIndex As Object, ByVal ColumnIndex As Object) As Range
            Dim row, col As Integer
            If ColumnIndex Is Nothing OrElse TypeOf ColumnIndex Is System.Reflection.Missing Then
                Dim width As Integer = _col2 - _col1 + 1
                Dim n As Integer = CInt(RowIndex) - 1
                row = _row1 + n \ width
                col = _col1 + n Mod width
            Else
                row = _row1 + CInt(RowIndex) - 1
                col = _col1 + CInt(ColumnIndex) - 1
            End If
            Return New Range(_sheet, row, col, row, col)
        End Function

        Private Sub Write(ByVal value As Object)
            Dim cell As IXLCell = _sheet.Xl.Cell(_row1, _col1)
            If value Is Nothing OrElse TypeOf value Is DBNull Then
                cell.Clear(XLClearOptions.Contents)
            ElseIf TypeOf value Is String AndAlso (_sheet.SheetNumberFormat = "@" OrElse cell.Style.NumberFormat.Format = "@") Then
                cell.DataType = XLDataType.Text
                cell.SetValue(CStr(value))
                cell.DataType = XLDataType.Text
            Else
                cell.Value = value
            End If
        End Sub

        ''' <summary>The cell address, "$A$1" or "A1" style; "A1:B2" for more cells.</summary>
        Public Function Address(Optional ByVal RowAbsolute As Object = True, Optional ByVal ColumnAbsolute As Object = True) As String
            Dim text As String = CellAddress(_row1, _col1, RowAbsolute, ColumnAbsolute)
            If _row2 <> _row1 OrElse _col2 <> _col1 Then text &= ":" & CellAddress(_row2, _col2, RowAbsolute, ColumnAbsolute)
            Return text
        End Function

        Private Shared Function CellAddress(ByVal row As Integer, ByVal col As Integer, ByVal rowAbsolute As Object, ByVal colAbsolute As Object) As String
            Dim letters As String = ""
            While col > 0
                letters = ChrW(AscW("A"c) + (col - 1) Mod 26) & letters
                col = (col - 1) \ 26
            End While
            Return If(CBool(colAbsolute), "$", "") & letters & If(CBool(rowAbsolute), "$", "") & row
        End Function

        ''' <summary>A named style of the workbook (by name) or a Style object; its set parts go onto the cells.</summary>
        Public Property Style As Object
            Get
                ' Only a style set through this same Range object is returned, and a fresh Range
                ' gives Nothing, unlike Excel, which returns the cells' style, such as "Normal".
                Return _style
            End Get
            Set(ByVal value As Object)
                _style = If(TypeOf value Is Style, DirectCast(value, Style), _sheet.Book.Styles(CStr(value)))
                _style.ApplyTo(XlStyle)
            End Set
        End Property

        Public Property NumberFormat As Object
            Get
                ' Only a format set through this same Range object is returned, and a fresh Range
                ' gives Nothing, unlike Excel, which reports the cells' format, such as "General".
                Return _numberFormat
            End Get
            Set(ByVal value As Object)
                _numberFormat = value
                If IsWholeSheet Then
                    _sheet.SheetNumberFormat = CStr(value)
                Else
                    XlStyle.NumberFormat.Format = CStr(value)
                End If
            End Set
        End Property

        Public Property ColumnWidth As Object
            Get
                If IsWholeSheet Then Return _sheet.Xl.ColumnWidth
                Return _sheet.Xl.Column(_col1).Width
            End Get
            Set(ByVal value As Object)
                If IsWholeSheet Then
                    _sheet.Xl.ColumnWidth = CDbl(value)
                Else
                    _sheet.Xl.Columns(_col1, _col2).Width = CDbl(value)
                End If
            End Set
        End Property

        Public ReadOnly Property EntireColumn As Range
            Get
                Return New Range(_sheet, 1, _col1, MaxRow, _col2)
            End Get
        End Property

        ''' <summary>Fits the widths of the range's columns to their contents.</summary>
        Public Sub AutoFit()
            ' The whole columns are fitted to all their contents, not only this range's cells,
            ' unlike Excel, which autofits only a range of whole rows or columns.
            _sheet.Xl.Columns(_col1, _col2).AdjustToContents()
        End Sub
    End Class

    Public Class Styles
        Private ReadOnly _styles As New Dictionary(Of String, Style)(StringComparer.OrdinalIgnoreCase)

        Public Function Add(ByVal Name As String) As Style
            If _styles.ContainsKey(Name) Then Throw New ArgumentException("A style named " & Name & " already exists.")
            Dim s As New Style(Name)
            _styles.Add(Name, s)
            Return s
        End Function

        Default Public ReadOnly Property Item(ByVal Name As String) As Style
            Get
                Return _styles(Name)
            End Get
        End Property
    End Class

    ''' <summary>A named cell style; parts left unset keep the cell's own.</summary>
    Public Class Style
        Public ReadOnly Property Name As String
        Public ReadOnly Property Font As New Font()
        Public ReadOnly Property Interior As New Interior()
        Public Property HorizontalAlignment As XlHAlign?

        Friend Sub New(ByVal name As String)
            _Name = name
        End Sub

        Friend Sub ApplyTo(ByVal target As IXLStyle)
            If Font.Bold IsNot Nothing Then target.Font.Bold = CBool(Font.Bold)
            If Font.Size IsNot Nothing Then target.Font.FontSize = CDbl(Font.Size)
            If Font.Color IsNot Nothing Then target.Font.FontColor = XLColor.FromColor(System.Drawing.ColorTranslator.FromOle(CInt(Font.Color)))
            If Interior.Color IsNot Nothing Then target.Fill.BackgroundColor = XLColor.FromColor(System.Drawing.ColorTranslator.FromOle(CInt(Interior.Color)))
            ' Only centred horizontal alignment is carried over in this stub, and any other
            ' XlHAlign value leaves the cells unchanged, unlike Excel, which applies every
            ' alignment.
            If HorizontalAlignment = XlHAlign.xlHAlignCenter Then target.Alignment.Horizontal = XLAlignmentHorizontalValues.Center
        End Sub
    End Class

    Public Class Font
        Public Property Bold As Object
        Public Property Size As Object
        Public Property Color As Object
    End Class

    Public Class Interior
        Public Property Color As Object
    End Class

End Namespace
