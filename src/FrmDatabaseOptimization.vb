''' <summary>
''' A Windows form for two database maintenance jobs on the connection named by DataSource and
''' ConectionBank. The first tab finds every dbo nvarchar(max) column outside the excluded lists and
''' measures its longest stored value. It then narrows the checked columns to a bounded nvarchar
''' length, choosing the length from the column name and that measured value. The second tab lists
''' the nonclustered indexes of nine fixed tables and drops the checked ones. Listing queries use
''' their own adapters on DataSource. The per-row ALTER and DROP helpers share ConectionBank: they
''' open it on demand and leave it open, and the button handler that looped over the rows closes it.
''' A per-row failure comes back as message text in that row's result cell, not as an exception.
''' </summary>
Public Class FrmDatabaseOptimization

#Region "Load"
    Private Sub FrmDatabaseOptimization_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Only the first tab is filled at load; the second tab is filled when it is first
            ' selected.
            GetNotOptimizedTable()

        Catch ex As Exception
            Call GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDatabaseOptimization", "FrmDatabaseOptimization_Load")
        End Try
    End Sub
#End Region

#Region "Tab1"
    Private Sub TabCtrl_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabCtrl.SelectedIndexChanged
        ' FindingTablesNeedIndexing only appends rows, so the grid is cleared first; otherwise
        ' each visit to TabPage2 would duplicate the list.
        If TabCtrl.SelectedTab.Name = "TabPage2" Then
            DGV2.Rows.Clear()
            FindingTablesNeedIndexing()
        End If


    End Sub
    Private Sub GetNotOptimizedTable()
        Try

            Dim DtMain As New DataTable

            ' One batch: a cursor walks each dbo column typed nvarchar with max_length -1
            ' (nvarchar(max)), skipping the named tables and columns. For each column, dynamic SQL
            ' reads MAX(LEN(column)), with ISNULL turning an empty table into 0. Each result is
            ' stored in #Results with the column's nullability and its default constraint's
            ' definition and name, both '' when the column has no default. The final SELECT
            ' returns those rows ordered by table and column.
            Using Da As New SqlClient.SqlDataAdapter("DECLARE @TableName NVARCHAR(500) DECLARE @ColumnName NVARCHAR(500) DECLARE @SQL NVARCHAR(MAX) DECLARE @DataLen INT " & _
                "DECLARE @DefaultValue NVARCHAR(700) DECLARE @DefaultValueName NVARCHAR(700) DECLARE @IsNullable BIT " & _
                "IF OBJECT_ID('tempdb..#Results') IS NOT NULL DROP TABLE #Results " & _
                "CREATE TABLE #Results ( TableName NVARCHAR(200) ,ColumnName NVARCHAR(200) ,DataType NVARCHAR(50) ,MaxLength INT ,IsNullable BIT ,MaxDataLen INT ,DefaultValue nvarchar(500) ,DefaultValueName nvarchar(500) ) " & _
                "DECLARE cur CURSOR FOR SELECT t.name AS TableName ,c.name AS ColumnName ,ty.name AS DataType ,c.max_length ,c.is_nullable ,isnull(dc.definition,'') AS DefaultValue ,isnull(dc.name,'') As DefaultValueName " & _
                "FROM sys.tables t JOIN sys.columns c ON t.object_id = c.object_id JOIN sys.types ty ON c.user_type_id = ty.user_type_id JOIN sys.schemas s ON t.schema_id = s.schema_id " & _
                "LEFT JOIN sys.default_constraints dc ON c.default_object_id = dc.object_id " & _
                "WHERE ty.name = 'nvarchar' AND c.max_length = - 1 AND s.name = 'dbo' " & _
                "AND t.name NOT IN ( 'Tax_Setting' ,'DefineAppBanner' ,'tbl_KalaImage' ,'tbl_VisitorImage' ,'DB_Info' ,'Define_PeopleSignature' ,'Moshakhasat' ,'Branches' ,'BranchLines' ,'CycleVisitDetails' ,'tbl_CustomerComment' ,'TraceUserTwo' ,'Tax_Setting' ,'LOG' ,'DefineKalaPrice' ,'SMS_Text' ,'SMS_Textdefault' ,'Tax_ResponseBill' ,'TaxGovStuff' ,'TaxGovStuff_TMP' ,'TTAC_Response' ,'Define_PrimaryKala_TTAC' ,'Mobile_Setting' ) " & _
                "AND c.name NOT IN ( 'Signature' ,'Token' ,'Document' ,'MerchantCode','ArticleDesc') " & _
                "OPEN cur FETCH NEXT FROM cur INTO @TableName ,@ColumnName ,@SQL ,@DataLen ,@IsNullable ,@DefaultValue ,@DefaultValueName " & _
                "WHILE @@FETCH_STATUS = 0 BEGIN SET @SQL = ' SELECT @OutLen = ISNULL(MAX(LEN(' + QUOTENAME(@ColumnName) + ')), 0) FROM ' + QUOTENAME(@TableName) + ';' " & _
                "EXEC sp_executesql @SQL ,N'@OutLen INT OUTPUT' ,@OutLen = @DataLen OUTPUT " & _
                "INSERT INTO #Results ( TableName ,ColumnName ,DataType ,MaxLength ,IsNullable ,MaxDataLen ,DefaultValue ,DefaultValueName ) VALUES ( @TableName ,@ColumnName ,'nvarchar' ,- 1 ,@IsNullable ,@DataLen ,@DefaultValue ,@DefaultValueName ) " & _
                "FETCH NEXT FROM cur INTO @TableName ,@ColumnName ,@SQL ,@DataLen ,@IsNullable ,@DefaultValue ,@DefaultValueName END " & _
                "CLOSE cur DEALLOCATE cur SELECT TableName ,ColumnName ,MaxDataLen ,IsNullable ,DefaultValue ,DefaultValueName FROM #Results ORDER BY TableName ,ColumnName ,MaxDataLen DESC", DataSource)

                Da.Fill(DtMain)
            End Using

            ' Assigning a new table replaces the grid contents, so a refresh shows the current
            ' state of the database.
            DGV1.DataSource = DtMain

        Catch ex As Exception
            Call GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDatabaseOptimization", "GetNotOptimizedTable")
        End Try
    End Sub

    Private Sub BtnOptimize1_Click(sender As Object, e As EventArgs) Handles BtnOptimize1.Click
        Try

            If DGV1.Rows.Count = 0 Then Exit Sub
            ' The form stays disabled during the loop, so the DoEvents calls below cannot let the
            ' user start a second run or edit the grid mid-run.
            Me.Enabled = False

            Dim Len As Integer = 0
            Dim type As Integer = -1

            For Each Row As DataGridViewRow In DGV1.Rows

                If CBool(Row.Cells("ClnSelect1").Value) = True Then

                    ' GetColumnType maps the column name to 1 (date-like, fixed length 10), 2
                    ' (batch-like, fixed length 50), 0 (sized from data) or -1 (skip).
                    type = GetColumnType(Row.Cells("ClnColumnName1").Value)
                    If type = 0 Then
                        ' For type 0 the new length leaves headroom over the longest stored value.
                        ' For example, a longest value of 450 falls in the range above 200 and up
                        ' to 600, giving 1000. An empty column (0) gets 600, and anything over
                        ' 2000 gets 3800, which stays under nvarchar's 4000 limit.
                        If Row.Cells("ClnMaxDataLen1").Value <= 200 Then
                            Len = 600
                        ElseIf Row.Cells("ClnMaxDataLen1").Value > 200 And Row.Cells("ClnMaxDataLen1").Value <= 600 Then
                            Len = 1000
                        ElseIf Row.Cells("ClnMaxDataLen1").Value > 600 And Row.Cells("ClnMaxDataLen1").Value <= 1000 Then
                            Len = 1800
                        ElseIf Row.Cells("ClnMaxDataLen1").Value > 1000 And Row.Cells("ClnMaxDataLen1").Value <= 1500 Then
                            Len = 2500
                        ElseIf Row.Cells("ClnMaxDataLen1").Value > 1500 And Row.Cells("ClnMaxDataLen1").Value <= 2000 Then
                            Len = 3000
                        ElseIf Row.Cells("ClnMaxDataLen1").Value > 2000 Then
                            Len = 3800
                        End If

                    ElseIf type = 1 Then
                        Len = 10
                    ElseIf type = 2 Then
                        Len = 50
                    ElseIf type = -1 Then
                        ' -1 is returned only when GetColumnType throws; the row is left untouched
                        ' and its result cell keeps its old value.
                        Continue For
                    End If


                    ' The cell receives the fixed success text or the SQL error message, so the
                    ' loop continues past a failing column.
                    Row.Cells("ClnResult1").Value = AlterColumnType(Row.Cells("ClnTableName1").Value, Row.Cells("ClnColumnName1").Value, Row.Cells("ClnIsNullable1").Value, Len, Row.Cells("ClnDefaultValue").Value, Row.Cells("ClnDefaultValueName").Value)
                    ' Scrolling to the row and pumping messages lets the grid show progress during
                    ' a long run of ALTER statements.
                    DGV1.FirstDisplayedCell = Row.Cells("ClnResult1")
                    Application.DoEvents()
                End If

            Next

            ' AlterColumnType leaves the shared connection open between rows, so it is closed once
            ' here after the loop.
            If Not ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Close()
            End If

            Me.Enabled = True
        Catch ex As Exception
            ' The catch path repeats the cleanup, so an unexpected error still re-enables the form
            ' and releases the connection.
            Me.Enabled = True
            If Not ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Close()
            End If
            Call GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDatabaseOptimization", "BtnOptimize1_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Wraps a name in brackets and doubles any closing bracket, e.g. a]b becomes [a]]b], so the
    ''' text stays one identifier inside the built SQL.
    ''' </summary>
    Private Function QuoteIdentifier(Identifier As String) As String
        Return "[" & Replace(Identifier, "]", "]]") & "]"
    End Function

    ''' <summary>
    ''' A default constraint blocks ALTER COLUMN, so it is dropped first and then re-added with the
    ''' same name and definition. If the ALTER throws after the drop, the default is still re-added
    ''' before the error is returned.
    ''' </summary>
    Private Function AlterColumnType(TableName As String, ColumnName As String, IsNullable As Boolean, NewLen As Integer, DefaultValue As String, DefaultValueName As String) As String
        Try
            ' The connection is opened lazily and left open for the next row; the calling button
            ' handler closes it.
            If Not ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Open()
            End If
            ' The Tab 1 query returns '' for both values when there is no default, so both must be
            ' non-empty before the drop and the re-add run.
            If DefaultValue <> "" And DefaultValueName <> "" Then
                Using Cmd As New SqlClient.SqlCommand("ALTER TABLE " & QuoteIdentifier(TableName) & " DROP CONSTRAINT " & QuoteIdentifier(DefaultValueName), ConectionBank)
                    Cmd.ExecuteNonQuery()
                End Using
            End If
            Try
                ' The current nullability is stated explicitly, so the ALTER keeps the column NULL
                ' or NOT NULL as it was.
                Using Cmd As New SqlClient.SqlCommand("Alter Table " & QuoteIdentifier(TableName) & " Alter Column " & QuoteIdentifier(ColumnName) & " Nvarchar(" & NewLen & ")" & If(IsNullable, " NULL", " NOT NULL"), ConectionBank)
                    Cmd.ExecuteNonQuery()
                End Using
            Finally
                If DefaultValue <> "" And DefaultValueName <> "" Then
                    ' DefaultValue is the definition text read from sys.default_constraints,
                    ' inserted verbatim as the DEFAULT expression.
                    Using Cmd As New SqlClient.SqlCommand("ALTER TABLE " & QuoteIdentifier(TableName) & "  ADD CONSTRAINT " & QuoteIdentifier(DefaultValueName) & " DEFAULT " & DefaultValue & " FOR " & QuoteIdentifier(ColumnName), ConectionBank)
                        Cmd.ExecuteNonQuery()
                    End Using
                End If
            End Try
            Return "انجام شد"
        Catch ex As Exception
            ' Any failure, including one raised inside the inner Try after the default has been
            ' re-added, becomes the row's result text.
            Return ex.Message
        End Try

    End Function

    ''' <summary>
    ''' The name is classified by exact match against fixed lists; a name in neither list falls to
    ''' 0, which means its length is taken from its data.
    ''' </summary>
    Private Function GetColumnType(Name As String) As Integer
        Try
            Select Case Name

                Case "D_Dat", "D_date", "D_dateConvert", "D_DateFollowUp", "D_DateFollw", "D_DateMobile", "D_dateSave", "D_DateTransfer", "Dat", "DateEXP", "EndD_DateFirstFollowUp", "EndDate", "ExitDate", "GetDate", "PayDate", "R_Date", "StartDate", "ChkDate", "C_Date", "ShamsiExp", "ShamsiExpLink", "MiladiExp", "MiladiExpLink"
                    Return 1

                Case "Batch", "BatchLink", "BatchNumber"
                    Return 2
                Case Else
                    Return 0
            End Select

        Catch ex As Exception
            Return -1
        End Try
    End Function

    Private Sub ChkSelectAll1_CheckedChanged(sender As Object, e As EventArgs) Handles ChkSelectAll1.CheckedChanged
        For Each Row As DataGridViewRow In DGV1.Rows
            ' Sets the check cell on every row, whether or not it is visible.
            Row.Cells("ClnSelect1").Value = ChkSelectAll1.Checked
        Next
    End Sub

    Private Sub DGV1_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles DGV1.RowPostPaint
        ' Draws the 1-based row number near the grid's right edge. Once the grid holds 1000 or
        ' more rows, every number moves 5 pixels further left, making room for four digits.
        If DGV1.RowCount < 1000 Then
            Using Brush As SolidBrush = New SolidBrush(DGV1.RowHeadersDefaultCellStyle.ForeColor)
                e.Graphics.DrawString(e.RowIndex + 1, DGV1.DefaultCellStyle.Font, Brush, e.RowBounds.Location.X + DGV1.Size.Width - 53, e.RowBounds.Location.Y)
            End Using
        Else
            Using Brush As SolidBrush = New SolidBrush(DGV1.RowHeadersDefaultCellStyle.ForeColor)
                e.Graphics.DrawString(e.RowIndex + 1, DGV1.DefaultCellStyle.Font, Brush, e.RowBounds.Location.X + DGV1.Size.Width - 58, e.RowBounds.Location.Y)
            End Using
        End If
    End Sub
#End Region

#Region "Tab2"
    ''' <summary>
    ''' One row per (index, column) pair, so an index over two key columns appears twice. On a query
    ''' error the empty table is returned after reporting, and the caller then adds nothing.
    ''' </summary>
    Private Function GetAllNonClustered() As DataTable
        Dim DtMain As New DataTable
        Try

            Using Da As New SqlClient.SqlDataAdapter("SELECT TableName = c.name,ColumnName = d.name,IndexName = a.name,IndexId = a.index_id " & _
                "From sys.indexes a INNER JOIN sys.index_columns b ON a.object_id = b.object_id AND a.index_id = b.index_id " & _
                "INNER JOIN sys.tables c ON b.object_id = c.object_id " & _
                "INNER JOIN sys.columns d ON c.object_id = d.object_id AND b.column_id = d.column_id " & _
                "where a.type_desc = N'NONCLUSTERED'", DataSource)

                Da.Fill(DtMain)
            End Using
            Return DtMain
        Catch ex As Exception
            Call GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDatabaseOptimization", "GetAllNonClustered")
            Return DtMain
        End Try
    End Function

    Private Sub FindingTablesNeedIndexing()
        Try

            ' The rows are filtered per table in a fixed order, so the grid groups its entries
            ' table by table in that order.
            Dim Dt As DataTable = Me.GetAllNonClustered

            ' An empty match leaves the loop body unrun; every added row gets status 1, which
            ' marks it for dropping.
            For Each item As DataRowView In (From w As DataRow In Dt Where w("TableName") = "ListFactorSell").AsDataView
                AddRowToDGV2(item, 1)
            Next

            For Each item As DataRowView In (From w As DataRow In Dt Where w("TableName") = "ListFactorBuy").AsDataView
                AddRowToDGV2(item, 1)
            Next

            For Each item As DataRowView In (From w As DataRow In Dt Where w("TableName") = "ListFactorBackSell").AsDataView
                AddRowToDGV2(item, 1)
            Next

            For Each item As DataRowView In (From w As DataRow In Dt Where w("TableName") = "ListFactorBackBuy").AsDataView
                AddRowToDGV2(item, 1)
            Next

            For Each item As DataRowView In (From w As DataRow In Dt Where w("TableName") = "ListFactorDamage").AsDataView
                AddRowToDGV2(item, 1)
            Next

            For Each item As DataRowView In (From w As DataRow In Dt Where w("TableName") = "PreListFactorBuy").AsDataView
                AddRowToDGV2(item, 1)
            Next

            For Each item As DataRowView In (From w As DataRow In Dt Where w("TableName") = "Chk_State").AsDataView
                AddRowToDGV2(item, 1)
            Next

            For Each item As DataRowView In (From w As DataRow In Dt Where w("TableName") = "Define_Kala").AsDataView
                AddRowToDGV2(item, 1)
            Next

            For Each item As DataRowView In (From w As DataRow In Dt Where w("TableName") = "Define_People").AsDataView
                AddRowToDGV2(item, 1)
            Next


        Catch ex As Exception
            Call GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDatabaseOptimization", "FindingTablesNeedIndexing")
        End Try

    End Sub

    Private Sub AddRowToDGV2(Dv As DataRowView, Stat As Integer)
        Try
            ' The values are positional and must follow the grid's column order. The first is a
            ' running 1-based number taken from the current row count, the fourth is an empty
            ' result cell, and the last is 0.
            DGV2.Rows.Add(DGV2.RowCount + 1, Dv("TableName"), Dv("IndexName"), "", Stat, 0)
        Catch ex As Exception
            Call GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDatabaseOptimization", "AddRowToDGV2")
        End Try
    End Sub

    Private Sub BtnOptimize2_Click(sender As Object, e As EventArgs) Handles BtnOptimize2.Click
        Try
            If DGV2.Rows.Count = 0 Then Exit Sub

            ' Disabled for the same reason as in Tab 1: DoEvents runs inside the loop.
            Me.Enabled = False

            For Each Row As DataGridViewRow In DGV2.Rows
                If CBool(Row.Cells("ClnSelect2").Value) = True Then
                    ' Only status 1 rows are dropped; every row added by AddRowToDGV2 currently
                    ' carries 1.
                    If Row.Cells("ClnStat2").Value = 1 Then
                        Row.Cells("ClnResult2").Value = DeleteIndex(Row)
                    End If
                End If
                ' Progress scrolling happens for every row, checked or not.
                Application.DoEvents()
                DGV2.FirstDisplayedCell = Row.Cells("ClnResult2")
            Next

            ' DeleteIndex leaves the connection open between rows, so it is closed here once the
            ' loop ends.
            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If
            Me.Enabled = True

        Catch ex As Exception
            Me.Enabled = True
            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If
            Call GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDatabaseOptimization", "BtnDel_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Drops the index named in the row from the dbo table named in the row. An index listed on
    ''' several rows, one per column, is dropped by its first row; later rows for it return the
    ''' server's error text.
    ''' </summary>
    Private Function DeleteIndex(Row As DataGridViewRow) As String
        Try
            If ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Open()
            End If

            ' Convert.ToString turns an empty cell into "" instead of throwing, and both names are
            ' bracket-quoted before being joined into the SQL.
            Using Cmd As New SqlClient.SqlCommand("DROP INDEX " & QuoteIdentifier(Convert.ToString(Row.Cells("ClnIndexName2").Value)) & " ON [dbo]." & QuoteIdentifier(Convert.ToString(Row.Cells("ClnTableName2").Value)), ConectionBank)
                Cmd.ExecuteNonQuery()
            End Using

            Return "انجام شد"
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function
    Private Sub DGV2_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles DGV2.RowPostPaint
        If DGV2.RowCount < 1000 Then
            Using Brush As SolidBrush = New SolidBrush(DGV2.RowHeadersDefaultCellStyle.ForeColor)
                e.Graphics.DrawString(e.RowIndex + 1, DGV2.DefaultCellStyle.Font, Brush, e.RowBounds.Location.X + DGV2.Size.Width - 53, e.RowBounds.Location.Y)
            End Using
        Else
            Using Brush As SolidBrush = New SolidBrush(DGV2.RowHeadersDefaultCellStyle.ForeColor)
                e.Graphics.DrawString(e.RowIndex + 1, DGV2.DefaultCellStyle.Font, Brush, e.RowBounds.Location.X + DGV2.Size.Width - 58, e.RowBounds.Location.Y)
            End Using
        End If
    End Sub

    Private Sub ChkSelectAll2_CheckedChanged(sender As Object, e As EventArgs) Handles ChkSelectAll2.CheckedChanged
        For Each Row As DataGridViewRow In DGV2.Rows
            Row.Cells("ClnSelect2").Value = ChkSelectAll2.Checked
        Next
    End Sub

#End Region

    Private Sub BtnRefresh1_Click(sender As Object, e As EventArgs) Handles BtnRefresh1.Click
        ' Disabling the form keeps input out while the query runs; the grid data is replaced by
        ' the reload.
        Me.Enabled = False
        GetNotOptimizedTable()
        Me.Enabled = True
    End Sub

    Private Sub BtnRefresh2_Click(sender As Object, e As EventArgs) Handles BtnRefresh2.Click
        Me.Enabled = False
        ' Cleared first because FindingTablesNeedIndexing appends to whatever rows are already in
        ' the grid.
        DGV2.Rows.Clear()
        FindingTablesNeedIndexing()
        Me.Enabled = True
    End Sub
End Class
