Imports System.Data.SqlClient
Imports ClosedXML.Excel

''' <summary>
''' Reads goods prices from an Excel file in the layout DefineLevelCostKala exports (headers
''' "کد کالا" or "کد دستی", the five price columns, "توضیحات" and "کد شهرستان") and writes them to
''' Define_CostKala, one row per goods and city. A row without a city code takes the city chosen here.
''' </summary>
Public Class FrmImportCostKala
    ''' <summary>
    ''' Holds the rows from the last successful read. It is Nothing until Browse succeeds, and Save
    ''' refuses to run without rows.
    ''' </summary>
    Dim DtExcel As DataTable

    ''' <summary>
    ''' Each pair is an Excel header followed by the DataTable column and SQL parameter name.
    ''' ReadCostRows and BtnSave both loop over it, but the SQL text in BtnSave lists the five
    ''' columns by hand, so a new pair needs matching SQL.
    ''' </summary>
    Public Shared ReadOnly PriceColumns As String()() = {
        New String() {"قیمت خرده", "CostSmalKala"}, New String() {"قیمت عمده", "CostBigKala"}, New String() {"قیمت مصرف کننده", "EndCost"},
        New String() {"قیمت سطح 4", "CostLevel_4"}, New String() {"قیمت سطح 5", "CostLevel_5"}}

    Private Sub FrmImportCostKala_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim DtCity As New DataTable
            Using Da As New SqlDataAdapter("SELECT Code ,NamCI FROM Define_City ORDER BY NamCI", DataSource)
                Da.Fill(DtCity)
            End Using
            ' Display and value members are set before the data source so the combo binds to names
            ' and city codes.
            CmbCity.DisplayMember = "NamCI"
            CmbCity.ValueMember = "Code"
            CmbCity.DataSource = DtCity
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, Me.Name, "FrmImportCostKala_Load")
        End Try
    End Sub

    ''' <summary>
    ''' A price cell as a number: empty is 0, thousands separators are dropped, and text that is not a
    ''' number gives Nothing.
    ''' </summary>
    Public Shared Function ParsePrice(ByVal Cell As String) As Decimal?
        ' Null is treated as empty. Both the ASCII comma and the Arabic thousands separator are
        ' removed, so "12,500" becomes 12500.
        Dim S As String = If(Cell, "").Trim.Replace(",", "").Replace("٬", "")
        If S = "" Then Return 0D
        Dim D As Decimal
        ' The invariant culture makes "." the decimal point on any machine. Negative numbers and
        ' text such as "abc" both return Nothing.
        If Decimal.TryParse(S, Globalization.NumberStyles.Number, Globalization.CultureInfo.InvariantCulture, D) AndAlso D >= 0 Then Return D
        Return Nothing
    End Function

    ''' <summary>
    ''' Reads the first sheet: row 1 names the columns, and every later row with a goods id or manual
    ''' code becomes a row of IdKala, ManualCode, IdCity, the five prices and CostDesc. A row with a
    ''' price that is not a number is left out and counted in Rejected.
    ''' </summary>
    Public Shared Function ReadCostRows(ByVal FilePath As String, ByRef Rejected As Integer) As DataTable
        Dim Dt As New DataTable
        Dt.Columns.Add("IdKala", GetType(Long))
        Dt.Columns.Add("ManualCode", GetType(String))
        Dt.Columns.Add("IdCity", GetType(Long))
        For Each P In PriceColumns
            Dt.Columns.Add(P(1), GetType(Decimal))
        Next
        Dt.Columns.Add("CostDesc", GetType(String))
        Rejected = 0
        Using Wb As New XLWorkbook(FilePath)
            Dim Ws As IXLWorksheet = Wb.Worksheet(1)
            Dim Header As New Dictionary(Of String, Integer)
            For Each C As IXLCell In Ws.Row(1).CellsUsed()
                Dim H As String = C.GetString.Trim
                ' When a header repeats, its first column is used. Blank header cells are ignored.
                If H <> "" AndAlso Not Header.ContainsKey(H) Then Header.Add(H, C.Address.ColumnNumber)
            Next
            ' Without either code column, the table comes back with its columns but no rows, and
            ' Browse reports that nothing was found.
            If Not Header.ContainsKey("کد کالا") AndAlso Not Header.ContainsKey("کد دستی") Then Return Dt
            ' An empty sheet gives 1, so the row loop does not run.
            Dim LastRow As Integer = If(Ws.LastRowUsed() Is Nothing, 1, Ws.LastRowUsed().RowNumber)
            For RowNo As Integer = 2 To LastRow
                ' A missing column reads as "". A missing price column therefore becomes 0 through
                ' ParsePrice, and a missing city becomes 0.
                Dim Cell = Function(Name As String) If(Header.ContainsKey(Name), Ws.Cell(RowNo, Header(Name)).GetString.Trim, "")
                Dim IdText As String = Cell("کد کالا"), Manual As String = Cell("کد دستی")
                ' Rows with neither code are skipped quietly and are not counted in Rejected.
                If IdText = "" And Manual = "" Then Continue For
                Dim R As DataRow = Dt.NewRow
                Dim Id As Long
                ' A goods code that is not a number becomes 0, which makes BtnSave look the goods
                ' up by manual code.
                R("IdKala") = If(Long.TryParse(IdText, Id), Id, 0)
                R("ManualCode") = Manual
                Dim City As Long
                ' City 0 means the combo's city is used at save time.
                R("IdCity") = If(Long.TryParse(Cell("کد شهرستان"), City), City, 0)
                Dim Ok As Boolean = True
                For Each P In PriceColumns
                    Dim V As Decimal? = ParsePrice(Cell(P(0)))
                    ' Every price is checked, but one bad cell rejects the whole row. For example,
                    ' "n/a" under "قیمت عمده" adds 1 to Rejected and drops the row.
                    If V Is Nothing Then Ok = False Else R(P(1)) = V.Value
                Next
                R("CostDesc") = Cell("توضیحات")
                If Ok Then Dt.Rows.Add(R) Else Rejected += 1
            Next
        End Using
        Return Dt
    End Function

    Private Sub BtnBrowse_Click(sender As Object, e As EventArgs) Handles BtnBrowse.Click
        Using Ofd As New OpenFileDialog With {.Filter = "Excel (*.xlsx)|*.xlsx", .Title = "انتخاب فایل اکسل"}
            If Ofd.ShowDialog() <> DialogResult.OK Then Exit Sub
            Try
                Dim Rejected As Integer
                DtExcel = ReadCostRows(Ofd.FileName, Rejected)
                TxtPath.Text = Ofd.FileName
                DGV.DataSource = DtExcel
                LCount.Text = "تعداد ردیف : " & DtExcel.Rows.Count & If(Rejected > 0, "   ردیف های نامعتبر : " & Rejected, "")
                If DtExcel.Rows.Count = 0 Then
                    MessageBox.Show("اطلاعاتی در فایل یافت نشد، ستون کد کالا یا کد دستی لازم است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Catch ex As Exception
                GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, Me.Name, "BtnBrowse_Click")
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Each row updates the goods' price in its city, or inserts it. Goods are found by id, or by
    ''' manual code when the id is 0; rows whose goods are not found are skipped and counted.
    ''' </summary>
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        If DtExcel Is Nothing OrElse DtExcel.Rows.Count = 0 Then
            MessageBox.Show("ابتدا فایل اکسل را انتخاب کنید", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim DefaultCity As Long = If(CmbCity.SelectedValue Is Nothing, 0, CLng(CmbCity.SelectedValue))
        ' A city must be chosen only when some row has no city code of its own.
        If DefaultCity = 0 AndAlso DtExcel.AsEnumerable.Any(Function(r) CLng(r("IdCity")) = 0) Then
            MessageBox.Show("شهرستان را انتخاب کنید", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim Saved As Integer = 0, NotFound As Integer = 0
        Try
            Me.Cursor = Cursors.WaitCursor
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            ' All rows share one transaction, so any exception leaves none saved. Disposing an
            ' uncommitted SqlTransaction rolls it back.
            Using Tr As SqlTransaction = ConectionBank.BeginTransaction
                For Each R As DataRow In DtExcel.Rows
                    ' The lookup is by Id when @IdKala is above 0; otherwise the manual code is
                    ' matched against Ex_Date cast to text. The command returns 0 when no goods
                    ' match. Otherwise it updates the goods-and-city row if one exists, inserts it
                    ' if not, and returns 1.
                    Using Cmd As New SqlCommand("DECLARE @Id BIGINT = (CASE WHEN @IdKala > 0 THEN (SELECT TOP 1 Id FROM Define_Kala WHERE Id=@IdKala) ELSE (SELECT TOP 1 Id FROM Define_Kala WHERE CAST(Ex_Date AS NVARCHAR(100))=@ManualCode) END) " &
                                                "IF @Id IS NULL SELECT 0 ELSE BEGIN " &
                                                "IF EXISTS (SELECT 1 FROM Define_CostKala WHERE IdKala=@Id AND IdCity=@IdCity) " &
                                                "UPDATE Define_CostKala SET CostSmalKala=@CostSmalKala,CostBigKala=@CostBigKala,EndCost=@EndCost,CostLevel_4=@CostLevel_4,CostLevel_5=@CostLevel_5,CostDesc=@CostDesc,PriceUpdateDate=@PriceUpdateDate WHERE IdKala=@Id AND IdCity=@IdCity " &
                                                "ELSE INSERT INTO Define_CostKala (IdKala,IdCity,CostSmalKala,CostBigKala,EndCost,CostLevel_4,CostLevel_5,CostDesc,PriceUpdateDate) VALUES (@Id,@IdCity,@CostSmalKala,@CostBigKala,@EndCost,@CostLevel_4,@CostLevel_5,@CostDesc,@PriceUpdateDate) " &
                                                "SELECT 1 END", ConectionBank, Tr)
                        Cmd.Parameters.AddWithValue("@IdKala", R("IdKala"))
                        Cmd.Parameters.AddWithValue("@ManualCode", R("ManualCode"))
                        ' Row city 0 falls back to the combo's city, so each goods and city pair
                        ' keeps one price row.
                        Cmd.Parameters.AddWithValue("@IdCity", If(CLng(R("IdCity")) = 0, DefaultCity, CLng(R("IdCity"))))
                        For Each P In PriceColumns
                            Cmd.Parameters.AddWithValue("@" & P(1), R(P(1)))
                        Next
                        Cmd.Parameters.AddWithValue("@CostDesc", R("CostDesc"))
                        ' Every row is stamped with the same GetDate(0) value.
                        Cmd.Parameters.AddWithValue("@PriceUpdateDate", GetDate(0))
                        If CInt(Cmd.ExecuteScalar) = 1 Then Saved += 1 Else NotFound += 1
                    End Using
                Next
                ' The commit comes only after the last row, so the Saved and NotFound counts
                ' describe rows that were actually written.
                Tr.Commit()
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            Me.Cursor = Cursors.Default
            ' The saved count is recorded in the user trace before the summary message.
            TraceUser(Id_User, GetDate(0), Date.Now.ToLongTimeString, "ورود قیمت کالا از اکسل", "ثبت", "تعداد: " & Saved, "")
            MessageBox.Show("قیمت " & Saved & " کالا ثبت شد" & If(NotFound > 0, vbCrLf & NotFound & " ردیف کالای نامعتبر داشت", ""), "توجه", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Close()
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            ' The connection is closed on error too, because it is a shared connection this method
            ' opened.
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, Me.Name, "BtnSave_Click")
        End Try
    End Sub

    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click
        Me.Close()
    End Sub
End Class
