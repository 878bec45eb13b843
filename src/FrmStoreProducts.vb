''' <summary>
''' Lists the store's products from StoreDefineProduct in DGV. From there the user can filter them,
''' change their publish status or soft-delete them in bulk, add stock items, and open the sync,
''' variable-product and city-price dialogs. Loading runs in this order: check the F261 access
''' string, gate the buttons, read StoreSetting, optionally auto-add catalog items, then call
''' GetProduc. GetProduc binds DtvProduct, and every filter, search and count works on that view's
''' RowFilter. New rows are built by CreateProductTableForInsert from GetPriceProduct prices and
''' GetCountProduct warehouse stock, then bulk-copied by InsertProducts in one transaction. The
''' shared ConectionBank is opened and closed around each database step.
''' </summary>
Public Class FrmStoreProducts
    ''' <summary>
    ''' View over the table GetProduc last loaded and the grid's data source. Its RowFilter holds
    ''' the current filter or search, and GetProduc carries it over when it swaps in a new table.
    ''' </summary>
    Dim DtvProduct As New DataView
    Dim DtProductTemp As New DataTable
    ''' <summary>
    ''' Label-to-code lookups built at load. GetIndexStockStat and GetIndexPublishStat filter these
    ''' views by label text to get the numeric status stored in StoreDefineProduct.
    ''' </summary>
    Dim DtvStockStat As New DataView
    Dim DtvPublishStat As New DataView
    ''' <summary>
    ''' Set from StoreSetting by GetStoreSetting. Load reads it only after that call, to decide
    ''' whether to run AutoAddProductFromCatalog.
    ''' </summary>
    Dim AutoAddProduct As Boolean = False
    Private Sub FrmStoreProducts_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Access_Form is shared state. "-1" skips every check, an empty value closes the form,
            ' and a first character of 0 closes it as well. Any other value lets the form open and
            ' leaves the per-button digits to SetButton.
            Access_Form = Get_Access_Form("F261")
            If Access_Form = "-1" Then
            Else
                If String.IsNullOrEmpty(Access_Form) Then
                    MessageBox.Show("حق دسترسی برای شما تعیین نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.Close()
                    Exit Sub
                Else
                    ' CDbl needs the first character to be a digit. Anything else throws and lands
                    ' in the Catch below, which logs the error without closing the form.
                    If CDbl(Access_Form.Substring(0, 1)) = 0 Then
                        MessageBox.Show("حق دسترسی به این بخش برای شما مسدود شده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Me.Close()
                        Exit Sub
                    End If
                End If
            End If

            ' GetStoreSetting runs after this and may also disable BtnSyncCatalog from the
            ' CatalogUpdate setting.
            SetButton()
            '____________________________
            BOL.StoreObjectProperties.Alter_And_Create_Store_Table()
            GetStoreSetting()

            ' Auto-added rows are inserted before GetProduc so they already appear in the first
            ' load of the grid.
            If AutoAddProduct = True Then
                AutoAddProductFromCatalog()
            End If

            ' The status lookup views are only needed by the bulk actions, so they are filled
            ' after the grid is bound.
            GetProduc()
            FillDtvStockStat()
            FillDtvPublishStat()

            '____________________________
            CmbPrice.SelectedIndex = 0
            CmbSpecialPrice.SelectedIndex = 0
            CmbSend.SelectedIndex = 0
            CmbCount.SelectedIndex = 0
            CmbShow.SelectedIndex = 0
            ' CmbMultiAction is set before CmbMultiValue because its SelectedIndexChanged handler,
            ' when the index changes, refills CmbMultiValue's items.
            CmbMultiAction.SelectedIndex = 0
            CmbMultiValue.SelectedIndex = 0
            CmbProductType.SelectedIndex = 0

            ' Only the name column stretches. The other columns keep their designer widths.
            DGV.Columns("ClnName").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreProducts", "FrmStoreProducts_Load")
        End Try
    End Sub
    ''' <summary>
    ''' Rereads the F261 string. Digits 1 to 6 each gate one button: BtnAddKala, BtnAddVriable,
    ''' BtnSync, BtnSyncPriceAndCount, BtnSyncCatalog and BtnEditVraibleProduct. For example,
    ''' "1101111" has 0 at index 2 and disables only BtnAddVriable. The method only ever disables
    ''' buttons, so a 1 leaves the designer state as it is. A string shorter than seven characters
    ''' makes Substring throw, and the Catch then logs the error and closes the form.
    ''' </summary>
    Private Sub SetButton()
        Try
            Access_Form = Get_Access_Form("F261")
            If Access_Form = "-1" Then
            Else
                If String.IsNullOrEmpty(Access_Form) Then
                    BtnAddKala.Enabled = False
                    BtnAddVriable.Enabled = False
                    BtnSync.Enabled = False
                    BtnSyncPriceAndCount.Enabled = False
                    BtnSyncCatalog.Enabled = False
                    BtnEditVraibleProduct.Enabled = False
                    Exit Sub
                Else
                    If CDbl(Access_Form.Substring(0, 1)) = 0 Then
                        BtnAddKala.Enabled = False
                        BtnAddVriable.Enabled = False
                        BtnSync.Enabled = False
                        BtnSyncPriceAndCount.Enabled = False
                        BtnSyncCatalog.Enabled = False
                        BtnEditVraibleProduct.Enabled = False
                    Else
                        ' Each position is checked on its own, so several zeros disable several
                        ' buttons.
                        If CDbl(Access_Form.Substring(1, 1)) = 0 Then BtnAddKala.Enabled = False
                        If CDbl(Access_Form.Substring(2, 1)) = 0 Then BtnAddVriable.Enabled = False
                        If CDbl(Access_Form.Substring(3, 1)) = 0 Then BtnSync.Enabled = False
                        If CDbl(Access_Form.Substring(4, 1)) = 0 Then BtnSyncPriceAndCount.Enabled = False
                        If CDbl(Access_Form.Substring(5, 1)) = 0 Then BtnSyncCatalog.Enabled = False
                        If CDbl(Access_Form.Substring(6, 1)) = 0 Then BtnEditVraibleProduct.Enabled = False
                    End If
                End If
            End If
        Catch ex As Exception
            ' Closing here means a malformed access string keeps the form from being used at all.
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreProducts", "SetButton")
            Me.Close()
        End Try
    End Sub
    Private Sub GetProduc()
        Try
            ' The filter is saved first because DtvProduct is about to be replaced by the new
            ' table's DefaultView, which starts unfiltered.
            Dim StrRowFilter As String
            StrRowFilter = DtvProduct.RowFilter
            Dim dt As New DataTable
            ' Variable rows get "variable name - item name". Null prices become 0. Status codes
            ' become the same labels that FillDtvStockStat and FillDtvPublishStat map back to
            ' codes. Select starts at 0 for the bulk checkbox. HasPrice is the Define_CostKala Id
            ' for the item in StoreSetting's price city, or 0 when the item has no price row
            ' there. Soft-deleted rows are excluded. SQL Server sorts NULL IdVariable first, so
            ' plain items come before the variable groups.
            Using sda As New SqlClient.SqlDataAdapter("SELECT StoreDefineProduct.Id ,StoreDefineProduct.IdKala ,Isnull(StoreDefineProduct.IdWp, 0) AS IdWp " &
                                                      ",[Name] = CASE WHEN StoreDefineProduct.IdVariable IS NOT NULL " &
                                                                        "THEN StoreDefineVariableProduct.[Name] + ' - ' + Define_Kala.Nam " &
                                                                       "ELSE Define_Kala.Nam END " &
                                                      ",IsNull(StoreDefineProduct.Price, 0) AS Price ,IsNull(StoreDefineProduct.SpecialPrice, 0) AS SpecialPrice ,StoreDefineProduct.[Count] " &
                                                      ",PublishStat = CASE WHEN StoreDefineProduct.PublishStat = 1 THEN N'نمایش' " & "ELSE N'پیش نویس' END " &
                                                      ",StockStat = CASE WHEN StoreDefineProduct.StockStat = 1 THEN N'موجود' " & "WHEN StoreDefineProduct.StockStat = 2 THEN N'ناموجود' " & "ELSE N'پیش خرید' END " &
                                                      ",isnull(StoreDefineProduct.[Description], '') AS [Description] " &
                                                      ",IdVariable = isnull(StoreDefineProduct.IdVariable, 0) ,IdWpV = isnull(StoreDefineVariableProduct.IdWp, 0) ,[Select] = 0 " &
                                                      ",HasPrice = isnull(Define_CostKala.Id,0) " &
                                                      "FROM StoreDefineProduct " &
                                                      "INNER JOIN Define_Kala ON Define_Kala.Id = StoreDefineProduct.IdKala " &
                                                      "Left Join StoreDefineVariableProduct ON StoreDefineVariableProduct.Id = StoreDefineProduct.IdVariable " &
                                                      "Left Join Define_CostKala On (Define_CostKala.IdKala = StoreDefineProduct.IdKala And Define_CostKala.IdCity = (Select Top 1 CityPriceId From StoreSetting)) " &
                                                      "WHERE StoreDefineProduct.DeleteStat = 0 " &
                                                      "ORDER BY StoreDefineProduct.IdVariable ,StoreDefineProduct.IdKala", DataSource)
                sda.Fill(dt)
            End Using

            ' DtProductTemp ends up as an independent copy of the loaded rows, so edits made
            ' through DtvProduct do not reach it.
            DtProductTemp = dt.Clone
            DtProductTemp = dt.Copy
            ' Reapplying the saved filter keeps a search or filter active across reloads triggered
            ' by add, delete or sync.
            DtvProduct = dt.DefaultView
            DtvProduct.RowFilter = StrRowFilter

            DGV.DataSource = DtvProduct
            ' Counts are taken from the grid rows, so they must run after the new view is bound.
            GetGridResult()
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreProducts", "GetProduc")
        End Try
    End Sub
    Private Sub GetStoreSetting()
        Dim Dt As New DataTable
        Try
            Try
                ' isnull defaults mean that a NULL CatalogUpdate allows catalog sync and a NULL
                ' AutoAddProduct means no auto-add.
                Using sdf As New SqlClient.SqlDataAdapter("Select Top 1 CatalogUpdate=isnull(CatalogUpdate,1),AutoAddProduct=isnull(AutoAddProduct,0) From StoreSetting", DataSource)
                    sdf.Fill(Dt)
                End Using

                If Dt.Rows.Count > 0 Then
                    ' AndAlso keeps any disable already made by SetButton. This setting can turn
                    ' the button off but never back on.
                    BtnSyncCatalog.Enabled = BtnSyncCatalog.Enabled AndAlso CBool(Dt.Rows(0)("CatalogUpdate"))
                    ' The stored value is converted to Boolean on assignment. With no StoreSetting
                    ' row the field stays False.
                    AutoAddProduct = Dt.Rows(0)("AutoAddProduct")
                End If
            Catch ex As Exception
                GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreProducts", "GetStoreSetting")
            End Try
        Finally
            ' Runs whether or not the inner Catch logged an error, so the table is disposed on
            ' both paths.
            Dt.Dispose()
        End Try
    End Sub
    Private Sub ChkFilter_CheckedChanged(sender As Object, e As EventArgs) Handles ChkFilter.CheckedChanged
        ' Unchecking resets every filter combo and clears RowFilter. Because search and filter
        ' share that RowFilter, this also drops an active product search.
        If ChkFilter.Checked = False Then
            '_________
            GrbFilter.Enabled = False
            CmbPrice.SelectedIndex = 0
            CmbSpecialPrice.SelectedIndex = 0
            CmbSend.SelectedIndex = 0
            CmbCount.SelectedIndex = 0
            CmbProductType.SelectedIndex = 0
            ' Counts are refreshed so the text boxes match the now unfiltered grid.
            DtvProduct.RowFilter = ""
            GetGridResult()
        Else
            GrbFilter.Enabled = True
        End If

    End Sub
    Private Sub BtnFilter_Click(sender As Object, e As EventArgs) Handles BtnFilter.Click
        Try
            BtnFilter.Enabled = False
            ' The base term lets every clause below start with " And ". For example, CmbPrice 1
            ' with CmbCount 2 gives " Id > 0  And [Price] > 0  And [Count] =0".
            Dim StrFilter As String = " Id > 0 "

            If CmbPrice.SelectedIndex <> 0 Then
                ' Index 3 filters on the HasPrice column, picking rows without a Define_CostKala
                ' row for the store city. Index 1 means Price > 0 and index 2 means Price = 0.
                If CmbPrice.SelectedIndex = 3 Then
                    StrFilter &= " And [HasPrice] = 0 "
                Else
                    StrFilter &= " And [Price] " & If(CmbPrice.SelectedIndex = 1, "> 0 ", "=0")
                End If
            End If

            If CmbSpecialPrice.SelectedIndex <> 0 Then
                StrFilter &= " And [SpecialPrice] " & If(CmbSpecialPrice.SelectedIndex = 1, "> 0 ", "=0")
            End If

            If CmbCount.SelectedIndex <> 0 Then
                StrFilter &= " And [Count] " & If(CmbCount.SelectedIndex = 1, "> 0 ", "=0")
            End If

            If CmbSend.SelectedIndex <> 0 Then
                ' IdWp is 0 when the row has no store Id (see the isnull in GetProduc). Index 1
                ' keeps rows that have one, and any other non-zero index keeps rows that don't.
                StrFilter &= " And [IdWp] " & If(CmbSend.SelectedIndex = 1, "> 0 ", "=0")
            End If

            If CmbProductType.SelectedIndex <> 0 Then
                ' Index 1 keeps plain items (IdVariable 0). Any other non-zero index keeps rows
                ' that belong to a variable product.
                StrFilter &= " And [IdVariable] " & If(CmbProductType.SelectedIndex = 1, "= 0", ">0")
            End If

            ' Replaces the whole RowFilter, so a product search made through TxtSearcProduct is
            ' dropped.
            DtvProduct.RowFilter = StrFilter
            BtnFilter.Enabled = True
            GetGridResult()
        Catch ex As Exception
            BtnFilter.Enabled = True
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreProducts", "BtnFilter")
        End Try
    End Sub
    Private Sub DGV_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DGV.RowPostPaint
        Using b As SolidBrush = New SolidBrush(DGV.RowHeadersDefaultCellStyle.ForeColor)
            ' Draws the 1-based row number in header colour, 60 pixels in from the grid's full
            ' width, on every row repaint.
            e.Graphics.DrawString((e.RowIndex + 1).ToString(), DGV.DefaultCellStyle.Font, b, e.RowBounds.Location.X + DGV.Size.Width - 60, e.RowBounds.Location.Y)
        End Using

        Try
            ' Plain rows with no store Id get a CadetBlue row cell, variable rows get an Indigo
            ' name, and rows without a city price get a DarkRed price cell. Any error in these
            ' checks is swallowed, so painting continues for the other rows.
            If DGV.Rows(e.RowIndex).Cells("ClnIdWp").Value = 0 And DGV.Rows(e.RowIndex).Cells("ClnIdVariable").Value = 0 Then
                DGV.Rows(e.RowIndex).Cells("ClnRow").Style.BackColor = Color.CadetBlue
            End If

            If DGV.Rows(e.RowIndex).Cells("ClnIdVariable").Value <> 0 Then
                DGV.Rows(e.RowIndex).Cells("ClnName").Style.ForeColor = Color.Indigo
            End If

            If DGV.Rows(e.RowIndex).Cells("ClnHasPrice").Value = 0 Then
                DGV.Rows(e.RowIndex).Cells("ClnPrice").Style.BackColor = Color.DarkRed
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Checking shows the select column and ChkAll. Unchecking also resets both bulk combos, which
    ''' BtnMulti_Click relies on when it unchecks this box at the end.
    ''' </summary>
    Private Sub ChkMulti_CheckedChanged(sender As Object, e As EventArgs) Handles ChkMulti.CheckedChanged
        If ChkMulti.Checked = True Then
            ChkAll.Visible = True
        Else
            CmbMultiAction.SelectedIndex = 0
            CmbMultiValue.SelectedIndex = 0
            ChkAll.Visible = False
        End If
        GrbMulti.Enabled = ChkMulti.Checked
        DGV.Columns("ClnSelect").Visible = ChkMulti.Checked
    End Sub
    Private Sub BtnMulti_Click(sender As Object, e As EventArgs) Handles BtnMulti.Click
        ' An empty value does nothing here but still falls through to the reset steps at the end.
        If CmbMultiValue.Text = "" Then
        ElseIf CmbMultiAction.SelectedIndex = 0 Then
            ' Each selected row is saved to StoreDefineProduct (1 show, 2 draft) before its bound
            ' row changes, so a failed save is reported and leaves that row and the ones after it
            ' as they were. The value must be one of ClnPublishStat's items.
            Try
                ' If the text is not found, Item(0) on the empty view throws before any row is
                ' updated, and the Catch reports it.
                Dim PublishStat As Integer = GetIndexPublishStat(CmbMultiValue.Text)
                ' The connection is opened once for the whole loop and closed in Finally, whether
                ' the loop completes or not.
                If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
                For Each dr As DataRowView In DtvProduct
                    If dr("Select") = 1 Then
                        Using Com As New SqlClient.SqlCommand("Update StoreDefineProduct Set PublishStat = @PublishStat Where Id = @Id", ConectionBank)
                            Com.Parameters.AddWithValue("@PublishStat", PublishStat)
                            Com.Parameters.AddWithValue("@Id", dr("Id"))
                            Com.ExecuteNonQuery()
                        End Using
                        ' Writing the label into the bound row updates the grid without a reload.
                        ' AcceptChanges below then marks it as unchanged, since the database
                        ' already holds it.
                        dr("PublishStat") = CmbMultiValue.Text
                    End If
                Next
            Catch ex As Exception
                GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreProducts", "BtnMulti_Click")
            Finally
                If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            End Try
        ElseIf CmbMultiAction.SelectedIndex = 1 Then
            ' Only selected rows with IdVariable 0 are collected, so selected variable rows are
            ' skipped. For example, selecting Id 5 (plain), 7 (variable) and 9 (plain) gives
            ' ",5,9".
            Dim StrId As String = ""

            For Each dr As DataRowView In DtvProduct
                If dr("Select") = 1 And dr("IdVariable") = 0 Then
                    StrId &= "," & dr("Id")
                End If
            Next

            If StrId = "" Then
                MessageBox.Show("کالایی جهت حذف از فروشگاه انتخاب نشده است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' Drops the leading comma: ",5,9" becomes "5,9", the form DeleteProduct places inside
            ' IN (...).
            StrId = StrId.Remove(0, 1)

            If MessageBox.Show("برای حذف کالاهای انتخابی از فروشگاه مطمئن هستید ؟", "کاربر گرامی", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then
                Exit Sub
            End If

            ' The grid is reloaded only after a committed delete. On failure DeleteProduct has
            ' already rolled back and logged the error.
            If DeleteProduct(StrId) = True Then
                GetProduc()
            End If
        End If
        ' Unchecking fires ChkMulti_CheckedChanged, which hides the select column and resets both
        ' combos.
        ChkMulti.Checked = False

        ' Accepts the label edits made in the publish-status branch so the view's rows are no
        ' longer marked modified.
        DtvProduct.Table.AcceptChanges()
        DtvProduct.EndInit()
        DGV.RefreshEdit()
        DGV.EndEdit()
    End Sub
    ''' <summary>
    ''' The value list depends on the action. The publish labels must match the names in
    ''' FillDtvPublishStat, because BtnMulti_Click looks them up by text. The delete action has a
    ''' single confirmation item.
    ''' </summary>
    Private Sub CmbMultiSel_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbMultiAction.SelectedIndexChanged
        If CmbMultiAction.SelectedIndex = 0 Then
            CmbMultiValue.Items.Clear()
            CmbMultiValue.Items.Insert(0, "نمایش")
            CmbMultiValue.Items.Insert(1, "پیش نویس")
            CmbMultiValue.SelectedIndex = 0
        ElseIf CmbMultiAction.SelectedIndex = 1 Then
            CmbMultiValue.Items.Clear()
            CmbMultiValue.Items.Insert(0, "حذف")
            CmbMultiValue.SelectedIndex = 0
        End If
    End Sub
    ''' <summary>
    ''' Codes 1, 2 and 3 match the StockStat CASE in GetProduc, where 1 and 2 are tested and
    ''' anything else gets the third label. Id is stored as a string and converted on lookup.
    ''' </summary>
    Private Sub FillDtvStockStat()
        Dim Dt As New DataTable
        Dt.Columns.Add("Name", GetType(String))
        Dt.Columns.Add("Id", GetType(String))

        Dt.Rows.Add(
            "موجود", 1
        )
        Dt.Rows.Add(
          "ناموجود", 2
        )
        Dt.Rows.Add(
         "پیش خرید", 3
        )

        DtvStockStat = Dt.DefaultView

    End Sub
    ''' <summary>
    ''' Sets the shared view's filter and leaves it in place. A label not in the table leaves the
    ''' view empty, and Item(0) throws.
    ''' </summary>
    Private Function GetIndexStockStat(Str As String) As Integer
        DtvStockStat.RowFilter = "Name= '" & Str & "'"
        Return DtvStockStat.Item(0).Item("Id")
    End Function
    ''' <summary>
    ''' Codes 1 and 2 match the PublishStat CASE in GetProduc, where 1 gives the first label and any
    ''' other value the second.
    ''' </summary>
    Private Sub FillDtvPublishStat()
        Dim Dt As New DataTable
        Dt.Columns.Add("Name", GetType(String))
        Dt.Columns.Add("Id", GetType(String))
        Dt.Rows.Add("نمایش", 1)
        Dt.Rows.Add("پیش نویس", 2)
        DtvPublishStat = Dt.DefaultView
    End Sub
    ''' <summary>
    ''' Returns the string Id converted to Integer, for example 2 for the second label.
    ''' BtnMulti_Click writes that value to StoreDefineProduct.PublishStat.
    ''' </summary>
    Private Function GetIndexPublishStat(Str As String) As Integer
        DtvPublishStat.RowFilter = "Name= '" & Str & "'"
        Return DtvPublishStat.Item(0).Item("Id")
    End Function
    ''' <summary>
    ''' Walks DGV.Rows, so only rows passing the current RowFilter are ticked. BtnMulti_Click walks
    ''' the same filtered DtvProduct.
    ''' </summary>
    Private Sub ChkAll_CheckedChanged(sender As Object, e As EventArgs) Handles ChkAll.CheckedChanged
        Try
            If ChkAll.Checked = True Then
                For Each dr As DataGridViewRow In DGV.Rows
                    dr.Cells("ClnSelect").Value = True
                Next
            Else
                For Each dr As DataGridViewRow In DGV.Rows
                    dr.Cells("ClnSelect").Value = False
                Next
            End If
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreProducts", "ChkAll_CheckedChanged")
        End Try
    End Sub
    ''' <summary>
    ''' GetCategory refills DtCatalogCategory1 before Kala_List receives it. The picker's selection
    ''' comes back through the shared AllSelectKala array, which is read after the dialog closes.
    ''' </summary>
    Private Sub BtnAddKala_Click(sender As Object, e As EventArgs) Handles BtnAddKala.Click
        Try
            Using KL As New Kala_List
                GetCategory()
                KL.DtCategory = DtCatalogCategory1
                KL.ChkAll.Visible = True
                KL.DGV.Columns("Cln_select").Visible = True
                KL.ShowDialog()
            End Using

            If AllSelectKala.Count > 0 Then
                Dim StrWhere As String = ""
                For Each Ka As KalaSelect In AllSelectKala
                    StrWhere &= "," & Ka.IdKala
                Next
                ' Ids are joined as ",12,15" and trimmed to "12,15", the same string used inside
                ' IN (...) by both the price and stock queries.
                CreateProductTableForInsert(AllSelectKala, StrWhere.Remove(0, 1))

                GetProduc()
            End If
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreProducts", "BtnAddKala_Click")
        End Try
    End Sub
    ''' <summary>
    ''' Both lookups must return a view or nothing is inserted. The row template comes from
    ''' Creat_Table_Product, so its column names and types match StoreDefineProduct for the bulk
    ''' copy. Only IdKala is read from each KalaSelect.
    ''' </summary>
    Private Sub CreateProductTableForInsert(AllSelectKala() As KalaSelect, StrIdKala As String)
        Try
            Dim DtvSellCostkala = GetPriceProduct(StrIdKala)
            If DtvSellCostkala Is Nothing Then Exit Sub
            Dim DtvCount = GetCountProduct(StrIdKala)
            If DtvCount Is Nothing Then Exit Sub

            Dim DtProduct As New DataTable
            ' If Creat_Table_Product returned Nothing, Clone throws here and the Catch ends the
            ' whole batch.
            DtProduct = Creat_Table_Product().Clone
            Dim r As DataRow

            '______________________________
            r = DtProduct.NewRow
            For Each Item As KalaSelect In AllSelectKala
                r = DtProduct.NewRow
                ' Every row carries Id 1. The rows are only bulk-copied, never matched back by
                ' this Id.
                r("Id") = 1
                r("IdKala") = Item.IdKala
                r("IdWp") = DBNull.Value

                ' The filter is reset per item. An item with no price row in the store city gets
                ' zero for all price and level columns.
                DtvSellCostkala.RowFilter = "IdKala=" & Item.IdKala

                If DtvSellCostkala.Count > 0 Then
                    ' Price and SpecialPrice are the costs chosen by the store's price levels in
                    ' GetPriceProduct. Level1 to Level5 keep the five raw costs.
                    r("Price") = DtvSellCostkala.Item(0).Item("price")
                    r("SpecialPrice") = DtvSellCostkala.Item(0).Item("SpecialPrice")

                    r("Level1") = DtvSellCostkala.Item(0).Item("CostSmalKala")
                    r("Level2") = DtvSellCostkala.Item(0).Item("CostBigKala")
                    r("Level3") = DtvSellCostkala.Item(0).Item("EndCost")
                    r("Level4") = DtvSellCostkala.Item(0).Item("CostLevel_4")
                    r("Level5") = DtvSellCostkala.Item(0).Item("CostLevel_5")
                Else
                    r("Price") = 0
                    r("SpecialPrice") = 0

                    r("Level1") = 0
                    r("Level2") = 0
                    r("Level3") = 0
                    r("Level4") = 0
                    r("Level5") = 0
                End If


                ' GetCountProduct returns one row per item id that exists in Define_Kala, as long
                ' as the warehouse list matches a Define_Anbar row. If an item has no row, Item(0)
                ' throws and the Catch abandons the whole batch.
                DtvCount.RowFilter = "IdKala=" & Item.IdKala
                r("Count") = DtvCount.Item(0).Item("Count")

                ' New products start with the first stock and publish codes and as neither updated
                ' nor deleted. Both timestamps are set to now.
                r("Stockstat") = 1
                r("PublishStat") = 1
                r("UpdateStat") = False
                r("DeleteStat") = False
                r("InsertTime") = Date.Now
                r("UpdateTime") = Date.Now
                r("Description") = ""
                DtProduct.Rows.Add(r)
            Next

            ' The disposals run only when the insert reports True. A failure is already logged
            ' inside InsertProducts.
            Dim ResultInsert As Object = InsertProducts(DtProduct)

            If ResultInsert = True Then
                DtvSellCostkala.Dispose()
                DtvCount.Dispose()
                DtProduct.Dispose()

            End If
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreProducts", "CreateProductTableForInsert")
        End Try

    End Sub
    ''' <summary>
    ''' ذخیره اطلاعات کالا در فروشگاه
    ''' </summary>
    ''' <param name="Dt"></param>
    ''' <returns></returns>
    Private Function InsertProducts(Dt As DataTable)
        ' The connection is closed and reopened so it is open and free when it enlists in the
        ' transaction. The bulk copy and the duplicate cleanup below then commit or roll back
        ' together.
        Dim CommitTran As New Transactions.CommittableTransaction
        Try
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()
            ConectionBank.EnlistTransaction(CommitTran)

            ' The copy uses the enlisted ConectionBank, so it takes part in the same transaction
            ' as the DELETE that follows.
            Using bulkcopy As New SqlClient.SqlBulkCopy(ConectionBank)
                bulkcopy.DestinationTableName = "StoreDefineProduct"
                ' Rows are sent in batches of 10000, all within the one transaction.
                bulkcopy.BatchSize = 10000
                bulkcopy.WriteToServer(Dt)

                ' Removes duplicates across the whole table, not just the rows just copied. For
                ' every IdKala with more than one row with DeleteStat = 0, only the smallest such
                ' Id survives. Soft-deleted rows are left alone, so a removed product can be added
                ' again.
                Using Com As New SqlClient.SqlCommand("DELETE FROM StoreDefineProduct WHERE id IN ( SELECT Id FROM ( SELECT * FROM ( SELECT Count(Id) AS CountId ,Min(Id) AS MinId ,Idkala FROM StoreDefineProduct WHERE DeleteStat = 0 GROUP BY Idkala ) AS AllData WHERE AllData.CountId > 1 ) AS AllData2 INNER JOIN StoreDefineProduct ON StoreDefineProduct.Idkala = AllData2.Idkala AND StoreDefineProduct.DeleteStat = 0 AND id NOT IN (AllData2.MinId))", ConectionBank)
                    Com.ExecuteNonQuery()
                End Using
            End Using


            ' The connection is closed only after the commit succeeds. The caller then sees True.
            CommitTran.Commit()
            CommitTran.Dispose()

            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            Return True
        Catch ex As Exception
            ' Rolls back both the copied rows and the cleanup, so the table stays as it was before
            ' the call.
            CommitTran.Rollback()
            CommitTran.Dispose()
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreProducts", "InsertProducts")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' ایجاد جدول موقت کالا جهت درج مشخصات
    ''' </summary>
    ''' <returns></returns>
    Private Function Creat_Table_Product() As DataTable
        ' Returns the StoreDefineProduct schema with no rows, or Nothing after logging an error.
        Try
            Dim DtProduct As New DataTable
            ' Top 0 fetches column definitions without reading any data.
            Dim sdp As New SqlClient.SqlDataAdapter("Select Top 0 * From StoreDefineProduct", DataSource)
            sdp.Fill(DtProduct)
            sdp.Dispose()

            Return DtProduct
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreProducts", "Creat_Table_Product")
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Returns one row per priced item for the city named in StoreSetting, or Nothing after logging
    ''' an error. The row carries the price chosen by PriceLevel, the special price chosen by
    ''' SpecialPriceLevel, and the five raw costs with NULLs turned into 0.
    ''' </summary>
    Private Function GetPriceProduct(StrIdKala As String) As DataView
        Try
            Dim DtTemp As New DataTable
            ' StoreSetting appears in FROM without a join condition, so each cost row repeats once
            ' per StoreSetting row, and the caller takes the first. For example, PriceLevel 3
            ' makes price equal EndCost. A level outside 0 to 5 has no CASE branch and yields
            ' NULL.
            Using sdad As New SqlClient.SqlDataAdapter("SELECT Define_CostKala.Idkala " &
                                                      ",price = CASE WHEN PriceLevel = 0 THEN 0 " &
                                                      "WHEN PriceLevel = 1 THEN CostSmalKala " &
                                                      "WHEN PriceLevel = 2 THEN CostBigKala " &
                                                      "WHEN PriceLevel = 3 THEN EndCost " &
                                                      "WHEN PriceLevel = 4 THEN isnull(CostLevel_4, 0) " &
                                                      "WHEN PriceLevel = 5 THEN isnull(CostLevel_5, 0) END " &
                                                      ",SpecialPrice = CASE WHEN SpecialPriceLevel = 0 THEN 0 " &
                                                      "WHEN SpecialPriceLevel = 1 THEN CostSmalKala " &
                                                      "WHEN SpecialPriceLevel = 2 THEN CostBigKala " &
                                                      "WHEN SpecialPriceLevel = 3 THEN EndCost " &
                                                      "WHEN SpecialPriceLevel = 4 THEN isnull(CostLevel_4, 0) " &
                                                      "WHEN SpecialPriceLevel = 5 THEN isnull(CostLevel_5, 0) END " &
                                                      ",CostSmalKala=isnull(Define_CostKala.CostSmalKala,0)" &
                                                      ",CostBigKala=isnull(Define_CostKala.CostBigKala,0)" &
                                                      ",EndCost=isnull(Define_CostKala.EndCost,0)" &
                                                      ",CostLevel_4=isnull(Define_CostKala.CostLevel_4,0)" &
                                                      ",CostLevel_5=isnull(Define_CostKala.CostLevel_5,0) " &
                                                      "FROM Define_CostKala " &
                                                      ",StoreSetting " &
                                                      "WHERE Define_CostKala.IdCity IN ( " &
                                                      "SELECT TOP 1 CityPriceId " &
                                                      "FROM StoreSetting " &
                                                      ") AND Define_CostKala.IdKala in (" & StrIdKala & ")", DataSource)
                sdad.Fill(DtTemp)
            End Using
            Return DtTemp.DefaultView
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreProducts", "GetPriceProduct")
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Returns current stock per item across the warehouses listed in StoreSetting, or Nothing when
    ''' no warehouse is set or the query fails. CreateProductTableForInsert treats Nothing as a
    ''' reason to insert nothing.
    ''' </summary>
    Private Function GetCountProduct(StrIdKala As String) As DataView
        Try
            Dim IdAnbar As String = GetIdAnbar()
            ' GetIdAnbar returns Nothing when StoreSetting has no row, and VB's = treats Nothing
            ' as equal to "", so that case also returns here.
            If IdAnbar = "" Then
                Return Nothing
            End If

            Dim Dt As New DataTable
            ' For each item and listed warehouse, the stock is opening stock, plus transfers in,
            ' minus transfers out, plus purchases (Stat 0) and sale returns, minus sales (Stat 3),
            ' purchase returns and damage. Each row is summed per unit column, and DK 0 picks the
            ' Kol total while any other DK picks Joz. For example, with DK 0, warehouse A has
            ' opening 10 and sales 3, and warehouse B has opening 4, giving 11.
            Dim Adt As New SqlClient.SqlDataAdapter("SELECT AllAnbar.Id AS IdKala ,[Count]=ROUND(Sum(Case When DK = 0 Then KolCount Else JozCount End),2) " &
                                "FROM ( SELECT AllKalaAnbar.* " &
                                ",( SELECT ROUND(ISNULL(SUM(AllKolCount.KolCount), 0), 2) " &
                                "FROM ( SELECT ISNULL(SUM(Count_Kol), 0) AS KolCount FROM Define_PrimaryKala WHERE IdKala = AllKalaAnbar.ID AND IdAnbar = AllKalaAnbar.IDAnbar " &
                                "UNION ALL SELECT ISNULL(SUM(Tranlate_Anbar.Kol * (- 1)), 0) AS KolCount FROM Tranlate_Anbar WHERE IdKala = AllKalaAnbar.ID AND IdOneAnbar = AllKalaAnbar.IDAnbar " &
                                "UNION ALL SELECT ISNULL(SUM(Tranlate_Anbar.Kol), 0) AS KolCount FROM Tranlate_Anbar WHERE IdKala = AllKalaAnbar.ID AND IdTwoAnbar = AllKalaAnbar.IDAnbar " &
                                "UNION ALL SELECT ISNULL(SUM(KalaFactorBuy.KolCount), 0) AS KolCount FROM KalaFactorBuy INNER JOIN ListFactorBuy ON KalaFactorBuy.IdFactor = ListFactorBuy.IdFactor WHERE ( KalaFactorBuy.Activ = 1 AND ListFactorBuy.Activ = 1 AND ListFactorBuy.Stat = 0 ) AND IdKala = AllKalaAnbar.ID AND IdAnbar = AllKalaAnbar.IDAnbar " &
                                "UNION ALL SELECT ISNULL(SUM(KalaFactorBackSell.KolCount), 0) AS KolCount FROM KalaFactorBackSell INNER JOIN ListFactorBackSell ON KalaFactorBackSell.IdFactor = ListFactorBackSell.IdFactor WHERE ( KalaFactorBackSell.Activ = 1 AND ListFactorBackSell.Activ = 1 ) AND IdKala = AllKalaAnbar.ID AND IdAnbar = AllKalaAnbar.IDAnbar " &
                                "UNION ALL SELECT ISNULL(SUM(KalaFactorSell.KolCount) * (- 1), 0) AS KolCount FROM KalaFactorSell INNER JOIN ListFactorSell ON KalaFactorSell.IdFactor = ListFactorSell.IdFactor WHERE ( KalaFactorSell.Activ = 1 AND ListFactorSell.Activ = 1 AND ListFactorSell.Stat = 3 ) AND IdKala = AllKalaAnbar.ID AND IdAnbar = AllKalaAnbar.IDAnbar " &
                                "UNION ALL SELECT ISNULL(SUM(KalaFactorBackBuy.KolCount) * (- 1), 0) AS KolCount FROM KalaFactorBackBuy INNER JOIN listFactorBackBuy ON KalaFactorBackBuy.IdFactor = ListFactorBackBuy.IdFactor WHERE ( KalaFactorBackBuy.Activ = 1 AND listFactorBackBuy.Activ = 1 ) AND IdKala = AllKalaAnbar.ID AND IdAnbar = AllKalaAnbar.IDAnbar " &
                                "UNION ALL SELECT ISNULL(SUM(KalaFactorDamage.KolCount) * (- 1), 0) AS KolCount FROM KalaFactorDamage INNER JOIN listFactorDamage ON KalaFactorDamage.IdFactor = ListFactorDamage.IdFactor WHERE ( KalaFactorDamage.Activ = 1 AND ListFactorDamage.Activ = 1 ) AND IdKala = AllKalaAnbar.ID AND IdAnbar = AllKalaAnbar.IDAnbar " &
                                ") AS AllKolCount ) KolCount " &
                                ",( SELECT ROUND(ISNULL(SUM(AllJozCount.JozCount), 0), 2) " &
                                "FROM ( SELECT ISNULL(SUM(Count_joz), 0) AS JozCount FROM Define_PrimaryKala WHERE IdKala = AllKalaAnbar.ID AND IdAnbar = AllKalaAnbar.IDAnbar " &
                                "UNION ALL SELECT ISNULL(SUM(Tranlate_Anbar.Joz * (- 1)), 0) AS JozCount FROM Tranlate_Anbar WHERE IdKala = AllKalaAnbar.ID AND IdOneAnbar = AllKalaAnbar.IDAnbar " &
                                "UNION ALL SELECT ISNULL(SUM(Tranlate_Anbar.Joz), 0) AS JozCount FROM Tranlate_Anbar WHERE IdKala = AllKalaAnbar.ID AND IdTwoAnbar = AllKalaAnbar.IDAnbar " &
                                "UNION ALL SELECT ISNULL(SUM(KalaFactorBuy.JozCount), 0) AS JozCount FROM KalaFactorBuy INNER JOIN ListFactorBuy ON KalaFactorBuy.IdFactor = ListFactorBuy.IdFactor WHERE ( KalaFactorBuy.Activ = 1 AND ListFactorBuy.Activ = 1 AND ListFactorBuy.Stat = 0 ) AND IdKala = AllKalaAnbar.ID AND IdAnbar = AllKalaAnbar.IDAnbar " &
                                "UNION ALL SELECT ISNULL(SUM(KalaFactorBackSell.JozCount), 0) AS JozCount FROM KalaFactorBackSell INNER JOIN ListFactorBackSell ON KalaFactorBackSell.IdFactor = ListFactorBackSell.IdFactor WHERE ( KalaFactorBackSell.Activ = 1 AND ListFactorBackSell.Activ = 1 ) AND IdKala = AllKalaAnbar.ID AND IdAnbar = AllKalaAnbar.IDAnbar " &
                                "UNION ALL SELECT ISNULL(SUM(KalaFactorSell.JozCount) * (- 1), 0) AS JozCount FROM KalaFactorSell INNER JOIN ListFactorSell ON KalaFactorSell.IdFactor = ListFactorSell.IdFactor WHERE ( KalaFactorSell.Activ = 1 AND ListFactorSell.Activ = 1 AND ListFactorSell.Stat = 3 ) AND IdKala = AllKalaAnbar.ID AND IdAnbar = AllKalaAnbar.IDAnbar " &
                                "UNION ALL SELECT ISNULL(SUM(KalaFactorBackBuy.JozCount) * (- 1), 0) AS JozCount FROM KalaFactorBackBuy INNER JOIN listFactorBackBuy ON KalaFactorBackBuy.IdFactor = ListFactorBackBuy.IdFactor WHERE ( KalaFactorBackBuy.Activ = 1 AND listFactorBackBuy.Activ = 1 ) AND IdKala = AllKalaAnbar.ID AND IdAnbar = AllKalaAnbar.IDAnbar " &
                                "UNION ALL SELECT ISNULL(SUM(KalaFactorDamage.JozCount) * (- 1), 0) AS JozCount FROM KalaFactorDamage INNER JOIN listFactorDamage ON KalaFactorDamage.IdFactor = ListFactorDamage.IdFactor WHERE ( KalaFactorDamage.Activ = 1 AND ListFactorDamage.Activ = 1 ) AND IdKala = AllKalaAnbar.ID AND IdAnbar = AllKalaAnbar.IDAnbar " &
                                ") AS AllJozCount ) JozCount " &
                                "FROM ( SELECT AllKala.* ,Define_Anbar.nam AS NamAnbar ,Define_Anbar.ID AS Idanbar " &
                                "FROM ( SELECT Define_Kala.Id,Define_Kala.DK FROM Define_Kala WHERE Define_Kala.Id IN (" & StrIdKala & ") ) AS AllKala " &
                                ",Define_Anbar WHERE Define_Anbar.ID IN (" & IdAnbar & ")) AS AllKalaAnbar " &
                                ") AS AllAnbar GROUP BY Id ORDER BY Id", DataSource)

            ' The result is ordered by Id, and each item id appears once because the query groups
            ' per item across warehouses.
            Adt.Fill(Dt)
            Adt.Dispose()
            Return Dt.DefaultView

        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreProducts", "GetCountProduct")
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Reads StoreSetting's WarehouseId as a string of warehouse ids, which GetCountProduct places
    ''' inside IN (...). Any error returns "".
    ''' </summary>
    Private Function GetIdAnbar() As String
        Try
            Dim StrIdAnbar As String = ""
            If Not ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Open()
            End If

            ' isnull turns a NULL WarehouseId into an empty string, which the caller treats as "no
            ' warehouse".
            Using Cmd As New SqlClient.SqlCommand(" Select TOP 1 WarehouseId=isnull(WarehouseId,'') FROM StoreSetting", ConectionBank)
                StrIdAnbar = Cmd.ExecuteScalar
            End Using

            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If

            Return StrIdAnbar

        Catch ex As Exception
            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Checking opens the product picker at once through the KeyPress handler, which does not read
    ''' its arguments. Unchecking clears the text and the whole RowFilter, including any filter set
    ''' by BtnFilter.
    ''' </summary>
    Private Sub ChkSearch_CheckedChanged(sender As Object, e As EventArgs) Handles ChkSearch.CheckedChanged
        If ChkSearch.Checked Then
            TxtSearcProduct.Focus()
            ' The handler ignores sender and e, so passing Nothing is enough to run the picker.
            TxtSearcProduct_KeyPress(Nothing, Nothing)
        Else
            TxtSearcProduct.Text = ""
            DtvProduct.RowFilter = ""
            GetGridResult()
        End If
    End Sub
    ''' <summary>
    ''' Delete clears the search and the filter together and refreshes the counts.
    ''' </summary>
    Private Sub TxtSearcProduct_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtSearcProduct.KeyDown
        If e.KeyCode = Keys.Delete Then
            TxtSearcProduct.Text = ""
            DtvProduct.RowFilter = ""
            GetGridResult()
        End If
    End Sub
    ''' <summary>
    ''' Any key press opens Kala_List instead of typing. The text box only shows the chosen names.
    ''' </summary>
    Private Sub TxtSearcProduct_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtSearcProduct.KeyPress
        Try
            Using KL As New Kala_List
                KL.ChkAll.Visible = True
                KL.DGV.Columns("Cln_select").Visible = True
                KL.ShowDialog()

                If AllSelectKala.Count > 0 Then
                    Dim StrId As String = ""
                    Dim StrName As String = ""
                    For Each Ka As KalaSelect In AllSelectKala
                        StrId &= "," & Ka.IdKala
                        StrName &= "," & Ka.Namekala
                    Next

                    StrId = StrId.Remove(0, 1)
                    StrName = StrName.Remove(0, 1)
                    TxtSearcProduct.Text = StrName
                    ' For example, choosing items 12 "A" and 15 "B" sets the text to "A,B" and the
                    ' filter to "IdKala in (12,15)". This replaces any BtnFilter conditions.
                    DtvProduct.RowFilter = "IdKala in (" & StrId & ")"
                    GetGridResult()
                End If
            End Using

        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreProducts", "TxtSearcProduct_KeyPress")
        End Try

    End Sub
    ''' <summary>
    ''' Counts only the grid rows passing the current filter and sums their Count column. The form
    ''' is disabled while counting and enabled again on both paths. A cell that cannot be added or
    ''' compared sends control to the Catch and leaves the boxes with their old values.
    ''' </summary>
    Private Sub GetGridResult()
        Try
            Me.Enabled = False
            Dim AllCount As Integer = 0
            Dim SendCount As Integer = 0
            Dim NoSend As Integer = 0
            Dim SumCount As Double = 0

            For Each dr As DataGridViewRow In DGV.Rows
                AllCount += 1
                SumCount += dr.Cells("ClnCount").Value
                ' And binds tighter than Or, so a row counts as not sent when it is plain with
                ' IdWp 0, or variable with IdWpV 0. For example, a row with IdVariable 4 and IdWpV
                ' 0 is not sent even if its own IdWp is set.
                If dr.Cells("ClnIdWp").Value = 0 And dr.Cells("ClnIdVariable").Value = 0 _
                Or dr.Cells("ClnIdVariable").Value <> 0 And dr.Cells("ClnIdWpV").Value = 0 _
                Then
                    NoSend += 1
                Else
                    SendCount += 1
                End If
            Next

            TxtProductCountAll.Text = AllCount
            TxtProductSend.Text = SendCount
            TxtProductNotSend.Text = NoSend
            TxtSumCountProduct.Text = SumCount
            Me.Enabled = True
        Catch ex As Exception
            Me.Enabled = True
        End Try
    End Sub
    ''' <summary>
    ''' Refused while the shared StoreUpdatingTime flag is set. Otherwise it runs the full sync
    ''' dialog and reloads the grid, since the sync may change the product rows.
    ''' </summary>
    Private Sub BtnSync_Click(sender As Object, e As EventArgs) Handles BtnSync.Click
        Try
            ' Checked before the form is disabled, so the message leaves the form usable.
            If StoreUpdatingTime Then
                MessageBox.Show("بروزرسانی اتوماتیک در حال اجراست", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Me.Enabled = False
            Using KL As New FrmStoreProductSync
                ' False asks FrmStoreProductSync for a full sync. BtnSyncPriceAndCount_Click uses
                ' the same dialog with True.
                KL.OnlyPriceAndCount = False
                KL.ShowDialog()
            End Using
            GetProduc()
            Me.Enabled = True
        Catch ex As Exception
            Me.Enabled = True
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreProducts", "BtnSync_Click")
        End Try
    End Sub
    ''' <summary>
    ''' حذف کالاها
    ''' </summary>
    ''' <param name="StrId"></param>
    ''' <returns></returns>
    Private Function DeleteProduct(StrId As String) As Boolean
        Dim CommitTran As New Transactions.CommittableTransaction
        Try
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()
            ConectionBank.EnlistTransaction(CommitTran)

            Using Com As New SqlClient.SqlCommand("Delete StoreProductCategoryRSync Where IdKala in (Select IdKala From StoreDefineProduct Where Id in (" & StrId & "))", ConectionBank)
                Com.ExecuteNonQuery()
            End Using

            Using Com As New SqlClient.SqlCommand("Update StoreDefineProduct Set DeleteStat = 1 Where id in (" & StrId & ")", ConectionBank)
                Com.ExecuteNonQuery()
            End Using

            Using Com As New SqlClient.SqlCommand("Delete StoreDefineProduct Where DeleteStat = 1 And IdWp is null", ConectionBank)
                Com.ExecuteNonQuery()
            End Using

            CommitTran.Commit()
            CommitTran.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            Return True
        Catch ex As Exception
            CommitTran.Rollback()
            CommitTran.Dispose()
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreProducts", "DeleteProduct")
            Return False
        End Try
    End Function
    Private Sub BtnSyncPriceAndCount_Click(sender As Object, e As EventArgs) Handles BtnSyncPriceAndCount.Click
        Try
            If StoreUpdatingTime Then
                MessageBox.Show("بروزرسانی اتوماتیک در حال اجراست", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' Same refusal check and reload as BtnSync_Click, but the form is not disabled while
            ' the dialog is open.
            Using KL As New FrmStoreProductSync
                KL.OnlyPriceAndCount = True
                KL.ShowDialog()
            End Using
            GetProduc()
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreProducts", "BtnSync_Click")
        End Try
    End Sub
    Private Sub BtnSyncCatalog_Click(sender As Object, e As EventArgs) Handles BtnSyncCatalog.Click
        Try
            ' No reload follows this dialog.
            Using KL As New FrmStoreImageSync
                KL.ShowDialog()
            End Using
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreProducts", "BtnSyncCatalog_Click")
        End Try
    End Sub
    ''' <summary>
    ''' Category rows as read from CatalogCategory: Id, Name and Parent. InsertCategory and
    ''' GetWPCategoryItemCount search this table.
    ''' </summary>
    Dim DtCatalogCategory As New DataTable
    ''' <summary>
    ''' Display list handed to Kala_List. Each Id is paired with its Name indented by depth, in
    ''' parent-before-child order.
    ''' </summary>
    Dim DtCatalogCategory1 As New DataTable
    ''' <summary>
    ''' Tree built alongside DtCatalogCategory1. It is not cleared by GetCategory.
    ''' </summary>
    Dim TV As New TreeView
    Dim StrLevel As String = ""
    Dim _level As Integer = 0
    ''' <summary>
    ''' Holds the node most recently created by InsertParen or InsertCategory.
    ''' </summary>
    Dim Node As New TreeNode
    ''' <summary>
    ''' پر کردن لیست دسته بندی ها
    ''' </summary>
    Private Sub GetCategory()
        Try
            DtCatalogCategory.Clear()
            DtCatalogCategory1.Clear()
            If Not DtCatalogCategory1.Columns.Contains("Id") Then DtCatalogCategory1.Columns.Add("Id")
            If Not DtCatalogCategory1.Columns.Contains("Name") Then DtCatalogCategory1.Columns.Add("Name")

            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()

            ' ManualCode + 0 sorts numerically when ManualCode is numeric. For any other
            ' ManualCode the CASE gives NULL, and those rows sort first.
            Using Cmd As New SqlClient.SqlCommand("Select [Id],[Name],[Parent] From [CatalogCategory] order by case when ISNUMERIC([ManualCode])=1 Then [ManualCode] + 0  End ", ConectionBank)
                DtCatalogCategory.Load(Cmd.ExecuteReader)
            End Using

            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()

            ' Roots are taken in the query's ManualCode order. Their children are added
            ' recursively by InsertParen.
            Dim rows = From R In DtCatalogCategory
                       Where R("Parent") = 0
            Dim item As DataRow

            For Each item In rows
                InsertParen(item("Id"), item("Name"))
            Next

        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmCatalogCategory", "GetCategory")
        Finally
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Adds a root node and its level-0 display row, then recurses into its children.
    ''' </summary>
    Private Sub InsertParen(Id As String, Name As String)
        Try
            Node = New TreeNode(Name)
            Node.Tag = Id
            TV.Nodes.Add(Node)

            AddRowToDGV(Id, Name, 0, 0)

            InsertCategory(Id, Name, 0, Node)
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmCatalogCategory", "InsertParen")
        End Try
    End Sub
    ''' <summary>
    ''' Builds three spaces per level, then turns each group into " — ". For example, level 2 gives
    ''' six spaces, which become " —  — ", so "Child" shows as " —  — Child".
    ''' </summary>
    Private Sub AddRowToDGV(Id As String, Name As String, Parent As String, level As Integer)
        Try
            StrLevel = ""
            For i = 0 To level - 1
                StrLevel &= "   "
            Next

            ' The Parent argument is not used. Only Id and the indented name are stored.
            DtCatalogCategory1.Rows.Add(Id, StrLevel.Replace("   ", " — ") & Name)
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmCatalogCategory", "AddRowToDGV")
        End Try
    End Sub
    ''' <summary>
    ''' For each child Id of the given category, finds its row, adds a node under parentNode, adds a
    ''' display row at that node's depth (a root's child is level 1), and recurses. The result is a
    ''' depth-first listing.
    ''' </summary>
    Private Sub InsertCategory(Id As String, Name As String, Parent As String, parentNode As TreeNode)
        Try
            For Each item In GetWPCategoryItemCount(Id)
                Dim Row = From R In DtCatalogCategory
                          Where R("Id") = item

                For Each ii In Row
                    Node = New TreeNode(ii("Name"))
                    Node.Tag = ii("Id")
                    parentNode.Nodes.Add(Node)
                    ' Node.Level is the depth in TV, so the indent always matches the node's
                    ' position in the tree.
                    AddRowToDGV(ii("Id"), ii("Name"), ii("Parent"), Node.Level)
                    InsertCategory(ii("id"), ii("name"), ii("parent"), Node)
                Next
            Next

        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmCatalogCategory", "InsertCategory")
        End Try
    End Sub
    ''' <summary>
    ''' Returns the Ids whose Parent equals the given Id, in DtCatalogCategory's ManualCode order.
    ''' On an error it returns the list built so far.
    ''' </summary>
    Private Function GetWPCategoryItemCount(Parent As String) As List(Of String)
        Dim list As New List(Of String)
        Try
            Dim Row = From R In DtCatalogCategory
                      Where R("Parent") = Parent
            For Each ii In Row
                list.Add(ii("Id"))
            Next
            Return list
        Catch ex As Exception
            Return list
        End Try
    End Function
    ''' <summary>
    ''' Opens the variable-product dialog and reloads afterwards so new variable rows appear in the
    ''' grid.
    ''' </summary>
    Private Sub BtnAddVriable_Click(sender As Object, e As EventArgs) Handles BtnAddVriable.Click
        Try
            Using FM As New FrmStoreAddVariable
                FM.ShowDialog()
            End Using

            GetProduc()
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreProducts", "BtnAddVriable_Click")
        End Try
    End Sub
    ''' <summary>
    ''' The edit button is shown only when the current row belongs to a variable product. Errors
    ''' while reading the cell are ignored.
    ''' </summary>
    Private Sub DGV_SelectionChanged(sender As Object, e As EventArgs) Handles DGV.SelectionChanged
        Try
            If DGV.CurrentRow Is Nothing Then Exit Sub
            If DGV.CurrentRow.Cells("ClnIdVariable").Value = 0 Then
                BtnEditVraibleProduct.Visible = False
            Else
                BtnEditVraibleProduct.Visible = True
            End If
        Catch
        End Try

    End Sub
    ''' <summary>
    ''' Only variable rows open the dialog, with their IdVariable passed in. Plain rows exit without
    ''' a reload.
    ''' </summary>
    Private Sub BtnEditVraibleProduct_Click(sender As Object, e As EventArgs) Handles BtnEditVraibleProduct.Click
        Try
            If DGV.CurrentRow Is Nothing Then Exit Sub
            If DGV.CurrentRow.Cells("ClnIdVariable").Value > 0 Then
                Using FM As New FrmStoreAddVariable
                    FM.IdVariable = DGV.CurrentRow.Cells("ClnIdVariable").Value
                    FM.ShowDialog()
                End Using
            Else
                Exit Sub
            End If

            GetProduc()
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreProducts", "BtnEditVraibleProduct_Click")
        End Try
    End Sub
    ''' <summary>
    ''' Cache of the store's price city, with its province names and codes. GetKey loads it on the
    ''' first F6 press and reloads it only when it is Nothing or empty.
    ''' </summary>
    Private DtCostCity As New DataTable
    Private Sub FrmStoreProducts_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        GetKey(e)
    End Sub
    ''' <summary>
    ''' F6 on a selected row opens AddEdit_CostKala for that item in StoreSetting's price city. The
    ''' shared province and city values are set before ShowDialog. Without a city row nothing opens.
    ''' </summary>
    Private Sub GetKey(e As KeyEventArgs)
        Try
            If e.KeyCode = Keys.F6 Then
                If DGV.CurrentRow IsNot Nothing Then
                    ' GetCostkalaCity returns Nothing on failure, so this test retries the query
                    ' on the next F6 press.
                    If DtCostCity Is Nothing OrElse DtCostCity.Rows.Count = 0 Then
                        DtCostCity = GetCostkalaCity()
                    End If

                    If DtCostCity IsNot Nothing AndAlso DtCostCity.Rows.Count > 0 Then
                        Using Frm As New AddEdit_CostKala
                            Frm.ChkAddNew.Visible = True
                            Frm.ChkAddNew.Checked = True
                            Frm.EDIT = 1
                            ' Only the first city row is used.
                            Frm.LId.Text = DtCostCity.Rows(0)("IdCity")
                            TxtIdOstan = DtCostCity.Rows(0)("IdOstan")
                            TxtIdCity = DtCostCity.Rows(0)("IdCity")
                            Tmp_OneGroup = DtCostCity.Rows(0)("NameOstan")
                            Tmp_TwoGroup = DtCostCity.Rows(0)("NameCity")

                            Frm.StrIdkala = DGV.CurrentRow.Cells("ClnIdKala").Value
                            Frm.ShowDialog()
                        End Using
                    End If
                End If
            End If
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreProducts", "GetKey")
        End Try
    End Sub
    ''' <summary>
    ''' Fills the cached DtCostCity in place and returns it. GetKey calls this only when the cache
    ''' is empty, so rows are not appended twice.
    ''' </summary>
    Private Function GetCostkalaCity() As DataTable
        Try
            Using ade As New SqlClient.SqlDataAdapter("select Define_Ostan.NamO As NameOstan " &
                                               ",Define_Ostan.Code As IdOstan " &
                                               ",Define_City.NamCI As NameCity " &
                                               ",Define_City.Code As IdCity " &
                                               "from Define_City inner Join Define_Ostan On Define_City.IdOstan=Define_Ostan.Code Where Define_City.Code in (Select top 1 CityPriceId From StoreSetting)", DataSource)
                ' Guards against the cache having been set to Nothing by an earlier failed call.
                If DtCostCity Is Nothing Then DtCostCity = New DataTable
                ade.Fill(DtCostCity)
            End Using

            Return DtCostCity
        Catch
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Picks catalog items that are active in Define_Kala and have never had a StoreDefineProduct
    ''' row. It loads them into the shared AllSelectKala, replacing any earlier picker selection,
    ''' and inserts them through CreateProductTableForInsert.
    ''' </summary>
    Private Sub AutoAddProductFromCatalog()
        Try
            Dim Dt As New DataTable
            ' Takes catalog products with no StoreDefineProduct row of any DeleteStat, and whose
            ' Define_Kala row exists and is active (Activ = 0, as in Kala_List).
            Using SDA As New SqlClient.SqlDataAdapter("Select Distinct Idkala From CatalogKalaCategoryR where Idkala Not in (Select Idkala From StoreDefineProduct) And Idkala in (Select Id From Define_Kala where Activ = 0)", DataSource)
                SDA.Fill(Dt)
            End Using

            If Dt.Rows.Count > 0 Then
                ' Resetting to length 0 drops any earlier picker selection before the list is
                ' rebuilt one element at a time.
                Array.Resize(AllSelectKala, 0)
                Dim StrWhere As String = ""

                For Each R As DataRow In Dt.Rows
                    Array.Resize(AllSelectKala, AllSelectKala.Length + 1)
                    ' Only IdKala is filled, which is the only field CreateProductTableForInsert
                    ' reads.
                    AllSelectKala(AllSelectKala.Length - 1).IdKala = R("Idkala")
                    StrWhere &= "," & R("Idkala")
                Next

                ' Uses the same comma-list trim as BtnAddKala_Click, for example ",3,8" becoming
                ' "3,8".
                CreateProductTableForInsert(AllSelectKala, StrWhere.Remove(0, 1))
            End If
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreProducts", "AutoAddProductFromCatalog")
        End Try
    End Sub
    ''' <summary>
    ''' Opens the total-sale dialog. The grid is not reloaded afterwards.
    ''' </summary>
    Private Sub BtnTotalSale_Click(sender As Object, e As EventArgs) Handles BtnTotalSale.Click
        Try
            Using frm As New FrmStoreTotalSale
                frm.ShowDialog()
            End Using
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreProducts", "BtnTotalSale_Click")
        End Try
    End Sub
    Private Sub BtnCategoryR_Click(sender As Object, e As EventArgs) Handles BtnCategoryR.Click
        Try
            Using Frm As New FrmStoreCategoryR
                Frm.ShowDialog()
            End Using
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreProducts", "BtnCategoryR_Click")
        End Try
    End Sub
End Class
