<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmStoreProducts
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim ChkComCategory_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmStoreProducts))
        Me.GrBoxDgv = New System.Windows.Forms.GroupBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ChkSearch = New System.Windows.Forms.CheckBox()
        Me.TxtProductCountAll = New System.Windows.Forms.TextBox()
        Me.TxtSearcProduct = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TxtSumCountProduct = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TxtProductNotSend = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxtProductSend = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.ClnRow = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnIdKala = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnPrice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnSpecialPrice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnCount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnStockStat = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.ClnPublishStat = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.ClnDefineProductId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnIdWp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnDescription = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnIdVariable = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnIdWpV = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnHasPrice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnSelect = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ChkAll = New System.Windows.Forms.CheckBox()
        Me.GrbFilter = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.CmbProductType = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CmbShow = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.CmbSend = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CmbSpecialPrice = New System.Windows.Forms.ComboBox()
        Me.BtnFilter = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.CmbPrice = New System.Windows.Forms.ComboBox()
        Me.CmbCount = New System.Windows.Forms.ComboBox()
        Me.ChkFilter = New System.Windows.Forms.CheckBox()
        Me.GrbMulti = New System.Windows.Forms.GroupBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.CmbMultiValue = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.BtnMulti = New System.Windows.Forms.Button()
        Me.CmbMultiAction = New System.Windows.Forms.ComboBox()
        Me.ChkMulti = New System.Windows.Forms.CheckBox()
        Me.ChkComCategory = New Janus.Windows.GridEX.EditControls.CheckedComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.BtnTotalSale = New System.Windows.Forms.Button()
        Me.BtnEditVraibleProduct = New System.Windows.Forms.Button()
        Me.BtnAddVriable = New System.Windows.Forms.Button()
        Me.BtnSyncCatalog = New System.Windows.Forms.Button()
        Me.BtnSyncPriceAndCount = New System.Windows.Forms.Button()
        Me.BtnSync = New System.Windows.Forms.Button()
        Me.BtnAddKala = New System.Windows.Forms.Button()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.BtnCategoryR = New System.Windows.Forms.Button()
        Me.GrBoxDgv.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrbFilter.SuspendLayout()
        Me.GrbMulti.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GrBoxDgv
        '
        Me.GrBoxDgv.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrBoxDgv.CausesValidation = False
        Me.GrBoxDgv.Controls.Add(Me.Panel1)
        Me.GrBoxDgv.Controls.Add(Me.DGV)
        Me.GrBoxDgv.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GrBoxDgv.ForeColor = System.Drawing.Color.Black
        Me.GrBoxDgv.Location = New System.Drawing.Point(7, 120)
        Me.GrBoxDgv.Name = "GrBoxDgv"
        Me.GrBoxDgv.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GrBoxDgv.Size = New System.Drawing.Size(1173, 453)
        Me.GrBoxDgv.TabIndex = 40
        Me.GrBoxDgv.TabStop = False
        Me.GrBoxDgv.Text = "لیست کالاها"
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel1.Controls.Add(Me.ChkSearch)
        Me.Panel1.Controls.Add(Me.TxtProductCountAll)
        Me.Panel1.Controls.Add(Me.TxtSearcProduct)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.TxtSumCountProduct)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.TxtProductNotSend)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.TxtProductSend)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Location = New System.Drawing.Point(3, 404)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Panel1.Size = New System.Drawing.Size(1169, 44)
        Me.Panel1.TabIndex = 118
        '
        'ChkSearch
        '
        Me.ChkSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkSearch.AutoSize = True
        Me.ChkSearch.Location = New System.Drawing.Point(1067, 10)
        Me.ChkSearch.Name = "ChkSearch"
        Me.ChkSearch.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkSearch.Size = New System.Drawing.Size(91, 25)
        Me.ChkSearch.TabIndex = 99
        Me.ChkSearch.Text = "جستجوی کالا"
        Me.ChkSearch.UseVisualStyleBackColor = True
        '
        'TxtProductCountAll
        '
        Me.TxtProductCountAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtProductCountAll.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtProductCountAll.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtProductCountAll.ForeColor = System.Drawing.Color.Maroon
        Me.TxtProductCountAll.Location = New System.Drawing.Point(549, 12)
        Me.TxtProductCountAll.MaxLength = 100
        Me.TxtProductCountAll.Name = "TxtProductCountAll"
        Me.TxtProductCountAll.ReadOnly = True
        Me.TxtProductCountAll.ShortcutsEnabled = False
        Me.TxtProductCountAll.Size = New System.Drawing.Size(107, 22)
        Me.TxtProductCountAll.TabIndex = 123
        '
        'TxtSearcProduct
        '
        Me.TxtSearcProduct.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtSearcProduct.BackColor = System.Drawing.SystemColors.Window
        Me.TxtSearcProduct.Enabled = False
        Me.TxtSearcProduct.ForeColor = System.Drawing.Color.Black
        Me.TxtSearcProduct.Location = New System.Drawing.Point(809, 7)
        Me.TxtSearcProduct.MaxLength = 100
        Me.TxtSearcProduct.Name = "TxtSearcProduct"
        Me.TxtSearcProduct.ShortcutsEnabled = False
        Me.TxtSearcProduct.Size = New System.Drawing.Size(254, 29)
        Me.TxtSearcProduct.TabIndex = 41
        Me.TxtSearcProduct.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(122, 11)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(55, 21)
        Me.Label10.TabIndex = 121
        Me.Label10.Text = "موجودی :"
        '
        'TxtSumCountProduct
        '
        Me.TxtSumCountProduct.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtSumCountProduct.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtSumCountProduct.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtSumCountProduct.ForeColor = System.Drawing.Color.Maroon
        Me.TxtSumCountProduct.Location = New System.Drawing.Point(13, 11)
        Me.TxtSumCountProduct.MaxLength = 100
        Me.TxtSumCountProduct.Name = "TxtSumCountProduct"
        Me.TxtSumCountProduct.ReadOnly = True
        Me.TxtSumCountProduct.ShortcutsEnabled = False
        Me.TxtSumCountProduct.Size = New System.Drawing.Size(107, 22)
        Me.TxtSumCountProduct.TabIndex = 122
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(290, 12)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(74, 21)
        Me.Label9.TabIndex = 119
        Me.Label9.Text = "ارسال نشده :"
        '
        'TxtProductNotSend
        '
        Me.TxtProductNotSend.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtProductNotSend.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtProductNotSend.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtProductNotSend.ForeColor = System.Drawing.Color.Maroon
        Me.TxtProductNotSend.Location = New System.Drawing.Point(182, 12)
        Me.TxtProductNotSend.MaxLength = 100
        Me.TxtProductNotSend.Name = "TxtProductNotSend"
        Me.TxtProductNotSend.ReadOnly = True
        Me.TxtProductNotSend.ShortcutsEnabled = False
        Me.TxtProductNotSend.Size = New System.Drawing.Size(107, 22)
        Me.TxtProductNotSend.TabIndex = 120
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(474, 12)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(69, 21)
        Me.Label6.TabIndex = 117
        Me.Label6.Text = "ارسال شده :"
        '
        'TxtProductSend
        '
        Me.TxtProductSend.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtProductSend.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtProductSend.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtProductSend.ForeColor = System.Drawing.Color.Maroon
        Me.TxtProductSend.Location = New System.Drawing.Point(367, 12)
        Me.TxtProductSend.MaxLength = 100
        Me.TxtProductSend.Name = "TxtProductSend"
        Me.TxtProductSend.ReadOnly = True
        Me.TxtProductSend.ShortcutsEnabled = False
        Me.TxtProductSend.Size = New System.Drawing.Size(107, 22)
        Me.TxtProductSend.TabIndex = 118
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(660, 13)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(61, 21)
        Me.Label7.TabIndex = 100
        Me.Label7.Text = "تعداد کالا :"
        '
        'DGV
        '
        Me.DGV.AllowDrop = True
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.AllowUserToResizeColumns = False
        Me.DGV.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DGV.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV.BackgroundColor = System.Drawing.Color.White
        Me.DGV.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGV.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ClnRow, Me.ClnIdKala, Me.ClnName, Me.ClnPrice, Me.ClnSpecialPrice, Me.ClnCount, Me.ClnStockStat, Me.ClnPublishStat, Me.ClnDefineProductId, Me.ClnIdWp, Me.ClnDescription, Me.ClnIdVariable, Me.ClnIdWpV, Me.ClnHasPrice, Me.ClnSelect})
        Me.DGV.Cursor = System.Windows.Forms.Cursors.Default
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV.DefaultCellStyle = DataGridViewCellStyle2
        Me.DGV.GridColor = System.Drawing.SystemColors.ButtonFace
        Me.DGV.Location = New System.Drawing.Point(3, 25)
        Me.DGV.MultiSelect = False
        Me.DGV.Name = "DGV"
        Me.DGV.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DGV.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DGV.RowHeadersVisible = False
        Me.DGV.RowTemplate.Height = 28
        Me.DGV.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DGV.Size = New System.Drawing.Size(1167, 375)
        Me.DGV.TabIndex = 18
        '
        'ClnRow
        '
        Me.ClnRow.HeaderText = "ردیف"
        Me.ClnRow.Name = "ClnRow"
        Me.ClnRow.ReadOnly = True
        Me.ClnRow.Width = 70
        '
        'ClnIdKala
        '
        Me.ClnIdKala.DataPropertyName = "IdKala"
        Me.ClnIdKala.HeaderText = "کد کالا"
        Me.ClnIdKala.Name = "ClnIdKala"
        Me.ClnIdKala.ReadOnly = True
        '
        'ClnName
        '
        Me.ClnName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ClnName.DataPropertyName = "Name"
        Me.ClnName.HeaderText = "نام کالا"
        Me.ClnName.Name = "ClnName"
        Me.ClnName.ReadOnly = True
        '
        'ClnPrice
        '
        Me.ClnPrice.DataPropertyName = "Price"
        Me.ClnPrice.HeaderText = "قیمت پایه"
        Me.ClnPrice.Name = "ClnPrice"
        Me.ClnPrice.ReadOnly = True
        Me.ClnPrice.Width = 120
        '
        'ClnSpecialPrice
        '
        Me.ClnSpecialPrice.DataPropertyName = "SpecialPrice"
        Me.ClnSpecialPrice.HeaderText = "قیمت ویژه"
        Me.ClnSpecialPrice.Name = "ClnSpecialPrice"
        Me.ClnSpecialPrice.ReadOnly = True
        Me.ClnSpecialPrice.Width = 120
        '
        'ClnCount
        '
        Me.ClnCount.DataPropertyName = "Count"
        Me.ClnCount.HeaderText = "موجودی"
        Me.ClnCount.Name = "ClnCount"
        Me.ClnCount.ReadOnly = True
        '
        'ClnStockStat
        '
        Me.ClnStockStat.AutoComplete = False
        Me.ClnStockStat.DataPropertyName = "StockStat"
        Me.ClnStockStat.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ClnStockStat.HeaderText = "وضعیت انبار"
        Me.ClnStockStat.Items.AddRange(New Object() {"موجود", "ناموجود", "پیش خرید"})
        Me.ClnStockStat.Name = "ClnStockStat"
        Me.ClnStockStat.ReadOnly = True
        Me.ClnStockStat.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ClnStockStat.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.ClnStockStat.Visible = False
        Me.ClnStockStat.Width = 95
        '
        'ClnPublishStat
        '
        Me.ClnPublishStat.AutoComplete = False
        Me.ClnPublishStat.DataPropertyName = "PublishStat"
        Me.ClnPublishStat.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ClnPublishStat.HeaderText = "نمایش"
        Me.ClnPublishStat.Items.AddRange(New Object() {"نمایش", "پیش نویس"})
        Me.ClnPublishStat.Name = "ClnPublishStat"
        Me.ClnPublishStat.ReadOnly = True
        Me.ClnPublishStat.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ClnPublishStat.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'ClnDefineProductId
        '
        Me.ClnDefineProductId.DataPropertyName = "Id"
        Me.ClnDefineProductId.HeaderText = "ClnDefineProductId"
        Me.ClnDefineProductId.Name = "ClnDefineProductId"
        Me.ClnDefineProductId.Visible = False
        '
        'ClnIdWp
        '
        Me.ClnIdWp.DataPropertyName = "IdWp"
        Me.ClnIdWp.HeaderText = "ClnIdWp"
        Me.ClnIdWp.Name = "ClnIdWp"
        Me.ClnIdWp.Visible = False
        '
        'ClnDescription
        '
        Me.ClnDescription.DataPropertyName = "Description"
        Me.ClnDescription.HeaderText = "ClnDescription"
        Me.ClnDescription.Name = "ClnDescription"
        Me.ClnDescription.Visible = False
        '
        'ClnIdVariable
        '
        Me.ClnIdVariable.DataPropertyName = "IdVariable"
        Me.ClnIdVariable.HeaderText = "ClnIdVariable"
        Me.ClnIdVariable.Name = "ClnIdVariable"
        Me.ClnIdVariable.Visible = False
        '
        'ClnIdWpV
        '
        Me.ClnIdWpV.DataPropertyName = "IdWpV"
        Me.ClnIdWpV.HeaderText = "ClnIdWpV"
        Me.ClnIdWpV.Name = "ClnIdWpV"
        Me.ClnIdWpV.Visible = False
        '
        'ClnHasPrice
        '
        Me.ClnHasPrice.DataPropertyName = "HasPrice"
        Me.ClnHasPrice.HeaderText = "ClnHasPrice"
        Me.ClnHasPrice.Name = "ClnHasPrice"
        Me.ClnHasPrice.Visible = False
        '
        'ClnSelect
        '
        Me.ClnSelect.DataPropertyName = "Select"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.NullValue = "0"
        Me.ClnSelect.DefaultCellStyle = DataGridViewCellStyle5
        Me.ClnSelect.FalseValue = "0"
        Me.ClnSelect.HeaderText = "انتخاب"
        Me.ClnSelect.IndeterminateValue = "0"
        Me.ClnSelect.Name = "ClnSelect"
        Me.ClnSelect.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ClnSelect.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.ClnSelect.Visible = False
        Me.ClnSelect.Width = 50
        '
        'ChkAll
        '
        Me.ChkAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ChkAll.AutoSize = True
        Me.ChkAll.Location = New System.Drawing.Point(13, 33)
        Me.ChkAll.Name = "ChkAll"
        Me.ChkAll.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkAll.Size = New System.Drawing.Size(84, 25)
        Me.ChkAll.TabIndex = 97
        Me.ChkAll.Text = "انتخاب همه"
        Me.ChkAll.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkAll.UseVisualStyleBackColor = True
        Me.ChkAll.Visible = False
        '
        'GrbFilter
        '
        Me.GrbFilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrbFilter.Controls.Add(Me.Label8)
        Me.GrbFilter.Controls.Add(Me.CmbProductType)
        Me.GrbFilter.Controls.Add(Me.Label3)
        Me.GrbFilter.Controls.Add(Me.CmbShow)
        Me.GrbFilter.Controls.Add(Me.Label5)
        Me.GrbFilter.Controls.Add(Me.CmbSend)
        Me.GrbFilter.Controls.Add(Me.Label2)
        Me.GrbFilter.Controls.Add(Me.CmbSpecialPrice)
        Me.GrbFilter.Controls.Add(Me.BtnFilter)
        Me.GrbFilter.Controls.Add(Me.Label12)
        Me.GrbFilter.Controls.Add(Me.Label11)
        Me.GrbFilter.Controls.Add(Me.CmbPrice)
        Me.GrbFilter.Controls.Add(Me.CmbCount)
        Me.GrbFilter.Enabled = False
        Me.GrbFilter.Location = New System.Drawing.Point(466, 5)
        Me.GrbFilter.Name = "GrbFilter"
        Me.GrbFilter.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GrbFilter.Size = New System.Drawing.Size(714, 114)
        Me.GrbFilter.TabIndex = 72
        Me.GrbFilter.TabStop = False
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(635, 77)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(51, 21)
        Me.Label8.TabIndex = 104
        Me.Label8.Text = "نوع کالا :"
        '
        'CmbProductType
        '
        Me.CmbProductType.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmbProductType.BackColor = System.Drawing.Color.Gainsboro
        Me.CmbProductType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbProductType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbProductType.FormattingEnabled = True
        Me.CmbProductType.Items.AddRange(New Object() {"بدون محدویت", "ساده", "متغیر"})
        Me.CmbProductType.Location = New System.Drawing.Point(514, 73)
        Me.CmbProductType.Name = "CmbProductType"
        Me.CmbProductType.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmbProductType.Size = New System.Drawing.Size(117, 29)
        Me.CmbProductType.TabIndex = 103
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(228, 76)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(86, 21)
        Me.Label3.TabIndex = 102
        Me.Label3.Text = "وضعیت نمایش :"
        '
        'CmbShow
        '
        Me.CmbShow.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmbShow.BackColor = System.Drawing.Color.Gainsboro
        Me.CmbShow.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbShow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbShow.FormattingEnabled = True
        Me.CmbShow.Items.AddRange(New Object() {"بدون محدویت", "ارسال شده", "ارسال نشده"})
        Me.CmbShow.Location = New System.Drawing.Point(108, 72)
        Me.CmbShow.Name = "CmbShow"
        Me.CmbShow.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmbShow.Size = New System.Drawing.Size(117, 29)
        Me.CmbShow.TabIndex = 101
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(228, 35)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(82, 21)
        Me.Label5.TabIndex = 100
        Me.Label5.Text = "وضعیت ارسال :"
        '
        'CmbSend
        '
        Me.CmbSend.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmbSend.BackColor = System.Drawing.Color.Gainsboro
        Me.CmbSend.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbSend.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbSend.FormattingEnabled = True
        Me.CmbSend.Items.AddRange(New Object() {"بدون محدویت", "ارسال شده", "ارسال نشده"})
        Me.CmbSend.Location = New System.Drawing.Point(108, 31)
        Me.CmbSend.Name = "CmbSend"
        Me.CmbSend.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmbSend.Size = New System.Drawing.Size(117, 29)
        Me.CmbSend.TabIndex = 99
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(440, 34)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(68, 21)
        Me.Label2.TabIndex = 98
        Me.Label2.Text = "قیمت ویژه :"
        '
        'CmbSpecialPrice
        '
        Me.CmbSpecialPrice.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmbSpecialPrice.BackColor = System.Drawing.Color.Gainsboro
        Me.CmbSpecialPrice.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbSpecialPrice.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbSpecialPrice.FormattingEnabled = True
        Me.CmbSpecialPrice.Items.AddRange(New Object() {"بدون محدویت", "دارای قیمت", "بدون قیمت"})
        Me.CmbSpecialPrice.Location = New System.Drawing.Point(320, 30)
        Me.CmbSpecialPrice.Name = "CmbSpecialPrice"
        Me.CmbSpecialPrice.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmbSpecialPrice.Size = New System.Drawing.Size(117, 29)
        Me.CmbSpecialPrice.TabIndex = 97
        '
        'BtnFilter
        '
        Me.BtnFilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnFilter.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(186, Byte), Integer))
        Me.BtnFilter.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.BtnFilter.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnFilter.ForeColor = System.Drawing.Color.White
        Me.BtnFilter.Location = New System.Drawing.Point(12, 69)
        Me.BtnFilter.Name = "BtnFilter"
        Me.BtnFilter.Size = New System.Drawing.Size(90, 33)
        Me.BtnFilter.TabIndex = 73
        Me.BtnFilter.Text = "نمایش"
        Me.BtnFilter.UseVisualStyleBackColor = False
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(440, 76)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(55, 21)
        Me.Label12.TabIndex = 94
        Me.Label12.Text = "موجودی :"
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(635, 34)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(66, 21)
        Me.Label11.TabIndex = 92
        Me.Label11.Text = "قیمت کالا  :"
        '
        'CmbPrice
        '
        Me.CmbPrice.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmbPrice.BackColor = System.Drawing.Color.Gainsboro
        Me.CmbPrice.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbPrice.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbPrice.FormattingEnabled = True
        Me.CmbPrice.Items.AddRange(New Object() {"بدون محدویت", "دارای قیمت", "بدون قیمت", "تعریف نشده"})
        Me.CmbPrice.Location = New System.Drawing.Point(514, 30)
        Me.CmbPrice.Name = "CmbPrice"
        Me.CmbPrice.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmbPrice.Size = New System.Drawing.Size(117, 29)
        Me.CmbPrice.TabIndex = 91
        '
        'CmbCount
        '
        Me.CmbCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmbCount.BackColor = System.Drawing.Color.Gainsboro
        Me.CmbCount.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCount.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbCount.FormattingEnabled = True
        Me.CmbCount.Items.AddRange(New Object() {"بدون محدویت", "موجودی مثبت", "موجودی صفر"})
        Me.CmbCount.Location = New System.Drawing.Point(320, 72)
        Me.CmbCount.Name = "CmbCount"
        Me.CmbCount.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmbCount.Size = New System.Drawing.Size(117, 29)
        Me.CmbCount.TabIndex = 93
        '
        'ChkFilter
        '
        Me.ChkFilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkFilter.AutoSize = True
        Me.ChkFilter.Location = New System.Drawing.Point(1084, 6)
        Me.ChkFilter.Name = "ChkFilter"
        Me.ChkFilter.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkFilter.Size = New System.Drawing.Size(82, 25)
        Me.ChkFilter.TabIndex = 88
        Me.ChkFilter.Text = "فیلتر کالاها"
        Me.ChkFilter.UseVisualStyleBackColor = True
        '
        'GrbMulti
        '
        Me.GrbMulti.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrbMulti.Controls.Add(Me.Label14)
        Me.GrbMulti.Controls.Add(Me.CmbMultiValue)
        Me.GrbMulti.Controls.Add(Me.Label13)
        Me.GrbMulti.Controls.Add(Me.BtnMulti)
        Me.GrbMulti.Controls.Add(Me.CmbMultiAction)
        Me.GrbMulti.Enabled = False
        Me.GrbMulti.Location = New System.Drawing.Point(7, 6)
        Me.GrbMulti.Name = "GrbMulti"
        Me.GrbMulti.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GrbMulti.Size = New System.Drawing.Size(453, 113)
        Me.GrbMulti.TabIndex = 91
        Me.GrbMulti.TabStop = False
        '
        'Label14
        '
        Me.Label14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(397, 74)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(43, 21)
        Me.Label14.TabIndex = 97
        Me.Label14.Text = "مقدار :"
        '
        'CmbMultiValue
        '
        Me.CmbMultiValue.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmbMultiValue.BackColor = System.Drawing.Color.LightGray
        Me.CmbMultiValue.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbMultiValue.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbMultiValue.FormattingEnabled = True
        Me.CmbMultiValue.Items.AddRange(New Object() {"نمایش", "پیش نویس"})
        Me.CmbMultiValue.Location = New System.Drawing.Point(268, 71)
        Me.CmbMultiValue.Name = "CmbMultiValue"
        Me.CmbMultiValue.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmbMultiValue.Size = New System.Drawing.Size(125, 29)
        Me.CmbMultiValue.TabIndex = 96
        '
        'Label13
        '
        Me.Label13.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(397, 35)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(49, 21)
        Me.Label13.TabIndex = 95
        Me.Label13.Text = "انتخاب :"
        '
        'BtnMulti
        '
        Me.BtnMulti.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnMulti.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(186, Byte), Integer))
        Me.BtnMulti.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.BtnMulti.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnMulti.ForeColor = System.Drawing.Color.White
        Me.BtnMulti.Location = New System.Drawing.Point(170, 68)
        Me.BtnMulti.Name = "BtnMulti"
        Me.BtnMulti.Size = New System.Drawing.Size(90, 33)
        Me.BtnMulti.TabIndex = 73
        Me.BtnMulti.Text = "اعمال"
        Me.BtnMulti.UseVisualStyleBackColor = False
        '
        'CmbMultiAction
        '
        Me.CmbMultiAction.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmbMultiAction.BackColor = System.Drawing.Color.LightGray
        Me.CmbMultiAction.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbMultiAction.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbMultiAction.FormattingEnabled = True
        Me.CmbMultiAction.Items.AddRange(New Object() {"وضعیت نمایش", "حذف کالا از فروشگاه"})
        Me.CmbMultiAction.Location = New System.Drawing.Point(268, 31)
        Me.CmbMultiAction.Name = "CmbMultiAction"
        Me.CmbMultiAction.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmbMultiAction.Size = New System.Drawing.Size(125, 29)
        Me.CmbMultiAction.TabIndex = 61
        '
        'ChkMulti
        '
        Me.ChkMulti.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkMulti.AutoSize = True
        Me.ChkMulti.Location = New System.Drawing.Point(323, 6)
        Me.ChkMulti.Name = "ChkMulti"
        Me.ChkMulti.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkMulti.Size = New System.Drawing.Size(121, 25)
        Me.ChkMulti.TabIndex = 88
        Me.ChkMulti.Text = "کارهای دسته جمعی"
        Me.ChkMulti.UseVisualStyleBackColor = True
        '
        'ChkComCategory
        '
        Me.ChkComCategory.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkComCategory.ControlStyle.ButtonAppearance = CType(3, Janus.Windows.GridEX.ButtonAppearance)
        ChkComCategory_DesignTimeLayout.LayoutString = resources.GetString("ChkComCategory_DesignTimeLayout.LayoutString")
        Me.ChkComCategory.DesignTimeLayout = ChkComCategory_DesignTimeLayout
        Me.ChkComCategory.DropDownButtonsVisible = False
        Me.ChkComCategory.DropDownDisplayMember = "name"
        Me.ChkComCategory.DropDownValueMember = "Id"
        Me.ChkComCategory.FlatBorderColor = System.Drawing.SystemColors.ActiveBorder
        Me.ChkComCategory.Location = New System.Drawing.Point(22, 438)
        Me.ChkComCategory.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ChkComCategory.Name = "ChkComCategory"
        Me.ChkComCategory.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkComCategory.SaveSettings = False
        Me.ChkComCategory.Size = New System.Drawing.Size(267, 20)
        Me.ChkComCategory.TabIndex = 123
        Me.ChkComCategory.ValueItemDataMember = "(None)"
        Me.ChkComCategory.ValuesDataMember = Nothing
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.BtnCategoryR)
        Me.GroupBox1.Controls.Add(Me.BtnTotalSale)
        Me.GroupBox1.Controls.Add(Me.BtnEditVraibleProduct)
        Me.GroupBox1.Controls.Add(Me.BtnAddVriable)
        Me.GroupBox1.Controls.Add(Me.BtnSyncCatalog)
        Me.GroupBox1.Controls.Add(Me.BtnSyncPriceAndCount)
        Me.GroupBox1.Controls.Add(Me.BtnSync)
        Me.GroupBox1.Controls.Add(Me.BtnAddKala)
        Me.GroupBox1.Controls.Add(Me.ChkAll)
        Me.GroupBox1.Location = New System.Drawing.Point(7, 568)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1172, 79)
        Me.GroupBox1.TabIndex = 98
        Me.GroupBox1.TabStop = False
        '
        'BtnTotalSale
        '
        Me.BtnTotalSale.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnTotalSale.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.BtnTotalSale.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.BtnTotalSale.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnTotalSale.ForeColor = System.Drawing.Color.White
        Me.BtnTotalSale.Location = New System.Drawing.Point(779, 31)
        Me.BtnTotalSale.Name = "BtnTotalSale"
        Me.BtnTotalSale.Size = New System.Drawing.Size(130, 33)
        Me.BtnTotalSale.TabIndex = 104
        Me.BtnTotalSale.Text = "کالاهای عمده فروش"
        Me.BtnTotalSale.UseVisualStyleBackColor = False
        '
        'BtnEditVraibleProduct
        '
        Me.BtnEditVraibleProduct.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnEditVraibleProduct.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.BtnEditVraibleProduct.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.BtnEditVraibleProduct.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnEditVraibleProduct.ForeColor = System.Drawing.Color.White
        Me.BtnEditVraibleProduct.Location = New System.Drawing.Point(104, 31)
        Me.BtnEditVraibleProduct.Name = "BtnEditVraibleProduct"
        Me.BtnEditVraibleProduct.Size = New System.Drawing.Size(130, 33)
        Me.BtnEditVraibleProduct.TabIndex = 103
        Me.BtnEditVraibleProduct.Text = "ویرایش کالای متغیر"
        Me.BtnEditVraibleProduct.UseVisualStyleBackColor = False
        '
        'BtnAddVriable
        '
        Me.BtnAddVriable.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnAddVriable.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.BtnAddVriable.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.BtnAddVriable.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnAddVriable.ForeColor = System.Drawing.Color.White
        Me.BtnAddVriable.Location = New System.Drawing.Point(909, 31)
        Me.BtnAddVriable.Name = "BtnAddVriable"
        Me.BtnAddVriable.Size = New System.Drawing.Size(130, 33)
        Me.BtnAddVriable.TabIndex = 102
        Me.BtnAddVriable.Text = "افزودن کالای متغیر"
        Me.BtnAddVriable.UseVisualStyleBackColor = False
        '
        'BtnSyncCatalog
        '
        Me.BtnSyncCatalog.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSyncCatalog.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.BtnSyncCatalog.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.BtnSyncCatalog.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnSyncCatalog.ForeColor = System.Drawing.Color.White
        Me.BtnSyncCatalog.Location = New System.Drawing.Point(234, 31)
        Me.BtnSyncCatalog.Name = "BtnSyncCatalog"
        Me.BtnSyncCatalog.Size = New System.Drawing.Size(130, 33)
        Me.BtnSyncCatalog.TabIndex = 101
        Me.BtnSyncCatalog.Text = "بروزرسانی کاتالوگ"
        Me.BtnSyncCatalog.UseVisualStyleBackColor = False
        '
        'BtnSyncPriceAndCount
        '
        Me.BtnSyncPriceAndCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSyncPriceAndCount.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.BtnSyncPriceAndCount.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.BtnSyncPriceAndCount.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnSyncPriceAndCount.ForeColor = System.Drawing.Color.White
        Me.BtnSyncPriceAndCount.Location = New System.Drawing.Point(364, 31)
        Me.BtnSyncPriceAndCount.Name = "BtnSyncPriceAndCount"
        Me.BtnSyncPriceAndCount.Size = New System.Drawing.Size(144, 33)
        Me.BtnSyncPriceAndCount.TabIndex = 100
        Me.BtnSyncPriceAndCount.Text = "بروزرسانی قیمت و موجودی"
        Me.BtnSyncPriceAndCount.UseVisualStyleBackColor = False
        '
        'BtnSync
        '
        Me.BtnSync.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSync.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.BtnSync.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.BtnSync.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnSync.ForeColor = System.Drawing.Color.White
        Me.BtnSync.Location = New System.Drawing.Point(508, 31)
        Me.BtnSync.Name = "BtnSync"
        Me.BtnSync.Size = New System.Drawing.Size(130, 33)
        Me.BtnSync.TabIndex = 99
        Me.BtnSync.Text = "همگام سازی با وب سایت"
        Me.BtnSync.UseVisualStyleBackColor = False
        '
        'BtnAddKala
        '
        Me.BtnAddKala.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnAddKala.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.BtnAddKala.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.BtnAddKala.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnAddKala.ForeColor = System.Drawing.Color.White
        Me.BtnAddKala.Location = New System.Drawing.Point(1039, 31)
        Me.BtnAddKala.Name = "BtnAddKala"
        Me.BtnAddKala.Size = New System.Drawing.Size(130, 33)
        Me.BtnAddKala.TabIndex = 98
        Me.BtnAddKala.Text = "افزودن کالا به فروشگاه"
        Me.BtnAddKala.UseVisualStyleBackColor = False
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel1.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(234, 25)
        Me.ToolStripStatusLabel1.Text = "F6 ویرایش قیمت در کالا و قیمت در شهرستان"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.Transparent
        Me.StatusStrip1.Font = New System.Drawing.Font("B Traffic", 9.0!)
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 645)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.ManagerRenderMode
        Me.StatusStrip1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StatusStrip1.Size = New System.Drawing.Size(1184, 30)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 99
        '
        'BtnCategoryR
        '
        Me.BtnCategoryR.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnCategoryR.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.BtnCategoryR.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.BtnCategoryR.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnCategoryR.ForeColor = System.Drawing.Color.White
        Me.BtnCategoryR.Location = New System.Drawing.Point(638, 31)
        Me.BtnCategoryR.Name = "BtnCategoryR"
        Me.BtnCategoryR.Size = New System.Drawing.Size(141, 33)
        Me.BtnCategoryR.TabIndex = 105
        Me.BtnCategoryR.Text = "رابطه دسته بندی و فروشگاه"
        Me.BtnCategoryR.UseVisualStyleBackColor = False
        '
        'FrmStoreProducts
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1184, 675)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ChkMulti)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ChkFilter)
        Me.Controls.Add(Me.GrbFilter)
        Me.Controls.Add(Me.GrBoxDgv)
        Me.Controls.Add(Me.GrbMulti)
        Me.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "FrmStoreProducts"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "مدیریت کالاها"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GrBoxDgv.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrbFilter.ResumeLayout(False)
        Me.GrbFilter.PerformLayout()
        Me.GrbMulti.ResumeLayout(False)
        Me.GrbMulti.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GrBoxDgv As System.Windows.Forms.GroupBox
    Public WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents GrbFilter As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtIdSite As System.Windows.Forms.TextBox
    Friend WithEvents ChkFilter As System.Windows.Forms.CheckBox
    Friend WithEvents BtnFilter As System.Windows.Forms.Button
    Friend WithEvents GrbMulti As System.Windows.Forms.GroupBox
    Friend WithEvents ChkMulti As System.Windows.Forms.CheckBox
    Friend WithEvents BtnMulti As System.Windows.Forms.Button
    Public WithEvents CmbMultiAction As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents CmbCount As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents CmbPrice As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents CmbMultiValue As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ChkComCategory As Janus.Windows.GridEX.EditControls.CheckedComboBox
    Friend WithEvents ChkAll As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents CmbSpecialPrice As System.Windows.Forms.ComboBox
    Friend WithEvents BtnAddKala As System.Windows.Forms.Button
    Friend WithEvents ChkSearch As System.Windows.Forms.CheckBox
    Friend WithEvents TxtSearcProduct As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents CmbSend As System.Windows.Forms.ComboBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TxtSumCountProduct As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TxtProductNotSend As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtProductSend As System.Windows.Forms.TextBox
    Friend WithEvents TxtProductCountAll As System.Windows.Forms.TextBox
    Friend WithEvents BtnSync As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents CmbShow As System.Windows.Forms.ComboBox
    Friend WithEvents BtnSyncPriceAndCount As System.Windows.Forms.Button
    Friend WithEvents BtnSyncCatalog As System.Windows.Forms.Button
    Friend WithEvents BtnAddVriable As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents CmbProductType As System.Windows.Forms.ComboBox
    Friend WithEvents BtnEditVraibleProduct As System.Windows.Forms.Button
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents BtnTotalSale As System.Windows.Forms.Button
    Friend WithEvents ClnRow As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnIdKala As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnSpecialPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnCount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnStockStat As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents ClnPublishStat As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents ClnDefineProductId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnIdWp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnDescription As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnIdVariable As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnIdWpV As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnHasPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnSelect As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents BtnCategoryR As Button
End Class
