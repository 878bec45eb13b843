Partial Class FrmTTMSExport
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmTTMSExport))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.CbSeasons = New System.Windows.Forms.ComboBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.BtnUp = New System.Windows.Forms.PictureBox()
        Me.BtnDown = New System.Windows.Forms.PictureBox()
        Me.Txtyear = New System.Windows.Forms.MaskedTextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TxtDate1 = New System.Windows.Forms.TextBox()
        Me.TxtDate2 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ChkBuy = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ChkSel = New System.Windows.Forms.CheckBox()
        Me.TabTTMS = New System.Windows.Forms.TabControl()
        Me.TBuy = New System.Windows.Forms.TabPage()
        Me.LblBuy = New System.Windows.Forms.Label()
        Me.DGVBuy = New System.Windows.Forms.DataGridView()
        Me.ClnIdFactor_B = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnName_B = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnPeopleType_B = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnAmount_B = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnDiscount_B = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnMonAddedValue_b = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnDate_B = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnTypeTTMS_B = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnKind_B = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnIdName_B = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Clnless5_B = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ClnSelect_B = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.TBackBuy = New System.Windows.Forms.TabPage()
        Me.LblBackBuy = New System.Windows.Forms.Label()
        Me.DGVBackBuy = New System.Windows.Forms.DataGridView()
        Me.ClnIdFactor_BB = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnName_BB = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnPeopleType_BB = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnAmount_BB = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnDiscount_BB = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnMonAddedValue_BB = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnTypeTTMS_BB = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnIdName_BB = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnKind_BB = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnLess5_BB = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ClnSelect_BB = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.TSel = New System.Windows.Forms.TabPage()
        Me.LblSel = New System.Windows.Forms.Label()
        Me.DGVSel = New System.Windows.Forms.DataGridView()
        Me.ClnIdFactor_S = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnName_S = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnPeopleType_S = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnAmount_S = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnDiscount_S = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnMonAddedValue_S = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnDate_S = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnTypeTTMS_S = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnIdName_S = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnKind_S = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnLess5_S = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ClnSelect_S = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.TBackSel = New System.Windows.Forms.TabPage()
        Me.LblBackSel = New System.Windows.Forms.Label()
        Me.DGVBackSel = New System.Windows.Forms.DataGridView()
        Me.ClnIdFactor_BS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnName_BS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnPeopleType_BS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnAmount_BS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnDiscount_BS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnMonAddedValue_BS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnDate_BS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnTypeTTMS_BS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnIdName_BS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnKind_BS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnLess5_BS = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ClnSelect_BS = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.GrbSearch = New System.Windows.Forms.GroupBox()
        Me.TxtMonAddedValue = New System.Windows.Forms.TextBox()
        Me.TxtMonFac = New System.Windows.Forms.TextBox()
        Me.TxtDiscountC = New System.Windows.Forms.TextBox()
        Me.ChkAllLess5 = New System.Windows.Forms.CheckBox()
        Me.ChkSelectAll = New System.Windows.Forms.CheckBox()
        Me.TxtSearch = New System.Windows.Forms.TextBox()
        Me.BtnExport = New System.Windows.Forms.Button()
        Me.BtnExcelExport = New System.Windows.Forms.Button()
        Me.SaveFileD = New System.Windows.Forms.SaveFileDialog()
        Me.ChkGroupByPeople = New System.Windows.Forms.CheckBox()
        Me.ChkJustkalaAddedValue = New System.Windows.Forms.CheckBox()
        Me.BtnExcelExportKala = New System.Windows.Forms.Button()
        Me.GroupBox3.SuspendLayout()
        CType(Me.BtnUp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BtnDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabTTMS.SuspendLayout()
        Me.TBuy.SuspendLayout()
        CType(Me.DGVBuy, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TBackBuy.SuspendLayout()
        CType(Me.DGVBackBuy, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TSel.SuspendLayout()
        CType(Me.DGVSel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TBackSel.SuspendLayout()
        CType(Me.DGVBackSel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrbSearch.SuspendLayout()
        Me.SuspendLayout()
        '
        'CbSeasons
        '
        Me.CbSeasons.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CbSeasons.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbSeasons.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CbSeasons.FormattingEnabled = True
        Me.CbSeasons.Items.AddRange(New Object() {"بهار", "تابستان", "پاییز", "زمستان"})
        Me.CbSeasons.Location = New System.Drawing.Point(315, 36)
        Me.CbSeasons.Name = "CbSeasons"
        Me.CbSeasons.Size = New System.Drawing.Size(111, 29)
        Me.CbSeasons.TabIndex = 3
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.BtnUp)
        Me.GroupBox3.Controls.Add(Me.BtnDown)
        Me.GroupBox3.Controls.Add(Me.Txtyear)
        Me.GroupBox3.Location = New System.Drawing.Point(876, 2)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox3.Size = New System.Drawing.Size(196, 86)
        Me.GroupBox3.TabIndex = 96
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "اطلاعات سال"
        '
        'BtnUp
        '
        Me.BtnUp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnUp.Image = CType(resources.GetObject("BtnUp.Image"), System.Drawing.Image)
        Me.BtnUp.Location = New System.Drawing.Point(146, 40)
        Me.BtnUp.Name = "BtnUp"
        Me.BtnUp.Size = New System.Drawing.Size(24, 24)
        Me.BtnUp.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.BtnUp.TabIndex = 2
        Me.BtnUp.TabStop = False
        '
        'BtnDown
        '
        Me.BtnDown.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnDown.Image = CType(resources.GetObject("BtnDown.Image"), System.Drawing.Image)
        Me.BtnDown.Location = New System.Drawing.Point(25, 40)
        Me.BtnDown.Name = "BtnDown"
        Me.BtnDown.Size = New System.Drawing.Size(24, 24)
        Me.BtnDown.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.BtnDown.TabIndex = 1
        Me.BtnDown.TabStop = False
        '
        'Txtyear
        '
        Me.Txtyear.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Txtyear.Location = New System.Drawing.Point(51, 37)
        Me.Txtyear.Mask = "0000"
        Me.Txtyear.Name = "Txtyear"
        Me.Txtyear.ReadOnly = True
        Me.Txtyear.Size = New System.Drawing.Size(93, 29)
        Me.Txtyear.TabIndex = 0
        Me.Txtyear.Text = "1397"
        Me.Txtyear.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.TxtDate1)
        Me.GroupBox1.Controls.Add(Me.TxtDate2)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.CbSeasons)
        Me.GroupBox1.Location = New System.Drawing.Point(365, 2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox1.Size = New System.Drawing.Size(504, 86)
        Me.GroupBox1.TabIndex = 97
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "اطلاعات فصل"
        '
        'TxtDate1
        '
        Me.TxtDate1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtDate1.Location = New System.Drawing.Point(161, 36)
        Me.TxtDate1.Name = "TxtDate1"
        Me.TxtDate1.ReadOnly = True
        Me.TxtDate1.Size = New System.Drawing.Size(100, 29)
        Me.TxtDate1.TabIndex = 52
        Me.TxtDate1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtDate2
        '
        Me.TxtDate2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtDate2.Location = New System.Drawing.Point(24, 36)
        Me.TxtDate2.Name = "TxtDate2"
        Me.TxtDate2.ReadOnly = True
        Me.TxtDate2.Size = New System.Drawing.Size(100, 29)
        Me.TxtDate2.TabIndex = 51
        Me.TxtDate2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(127, 40)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(23, 21)
        Me.Label4.TabIndex = 50
        Me.Label4.Text = "تا :"
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(263, 41)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(24, 21)
        Me.Label3.TabIndex = 41
        Me.Label3.Text = "از :"
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(430, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 21)
        Me.Label1.TabIndex = 40
        Me.Label1.Text = "فصل :"
        '
        'ChkBuy
        '
        Me.ChkBuy.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkBuy.AutoSize = True
        Me.ChkBuy.Checked = True
        Me.ChkBuy.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkBuy.Location = New System.Drawing.Point(194, 40)
        Me.ChkBuy.Name = "ChkBuy"
        Me.ChkBuy.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkBuy.Size = New System.Drawing.Size(142, 25)
        Me.ChkBuy.TabIndex = 98
        Me.ChkBuy.Text = "خرید و برگشت از خرید"
        Me.ChkBuy.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.ChkSel)
        Me.GroupBox2.Controls.Add(Me.ChkBuy)
        Me.GroupBox2.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox2.Size = New System.Drawing.Size(356, 86)
        Me.GroupBox2.TabIndex = 98
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "نوع خروجی"
        '
        'ChkSel
        '
        Me.ChkSel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkSel.AutoSize = True
        Me.ChkSel.Checked = True
        Me.ChkSel.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkSel.Location = New System.Drawing.Point(20, 40)
        Me.ChkSel.Name = "ChkSel"
        Me.ChkSel.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkSel.Size = New System.Drawing.Size(154, 25)
        Me.ChkSel.TabIndex = 99
        Me.ChkSel.Text = "فروش و برگشت از فروش"
        Me.ChkSel.UseVisualStyleBackColor = True
        '
        'TabTTMS
        '
        Me.TabTTMS.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabTTMS.Controls.Add(Me.TBuy)
        Me.TabTTMS.Controls.Add(Me.TBackBuy)
        Me.TabTTMS.Controls.Add(Me.TSel)
        Me.TabTTMS.Controls.Add(Me.TBackSel)
        Me.TabTTMS.Location = New System.Drawing.Point(3, 90)
        Me.TabTTMS.Name = "TabTTMS"
        Me.TabTTMS.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TabTTMS.RightToLeftLayout = True
        Me.TabTTMS.SelectedIndex = 0
        Me.TabTTMS.Size = New System.Drawing.Size(1071, 474)
        Me.TabTTMS.TabIndex = 99
        '
        'TBuy
        '
        Me.TBuy.Controls.Add(Me.LblBuy)
        Me.TBuy.Controls.Add(Me.DGVBuy)
        Me.TBuy.Location = New System.Drawing.Point(4, 30)
        Me.TBuy.Name = "TBuy"
        Me.TBuy.Padding = New System.Windows.Forms.Padding(3)
        Me.TBuy.Size = New System.Drawing.Size(1063, 440)
        Me.TBuy.TabIndex = 0
        Me.TBuy.Text = "خرید"
        Me.TBuy.UseVisualStyleBackColor = True
        '
        'LblBuy
        '
        Me.LblBuy.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblBuy.AutoSize = True
        Me.LblBuy.BackColor = System.Drawing.Color.Gainsboro
        Me.LblBuy.Font = New System.Drawing.Font("B Traffic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.LblBuy.ForeColor = System.Drawing.Color.Red
        Me.LblBuy.Location = New System.Drawing.Point(219, 206)
        Me.LblBuy.Name = "LblBuy"
        Me.LblBuy.Size = New System.Drawing.Size(70, 27)
        Me.LblBuy.TabIndex = 41
        Me.LblBuy.Text = "LblBuy"
        Me.LblBuy.Visible = False
        '
        'DGVBuy
        '
        Me.DGVBuy.AllowUserToAddRows = False
        Me.DGVBuy.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVBuy.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGVBuy.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVBuy.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ClnIdFactor_B, Me.ClnName_B, Me.ClnPeopleType_B, Me.ClnAmount_B, Me.ClnDiscount_B, Me.ClnMonAddedValue_b, Me.ClnDate_B, Me.ClnTypeTTMS_B, Me.ClnKind_B, Me.ClnIdName_B, Me.Clnless5_B, Me.ClnSelect_B})
        Me.DGVBuy.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGVBuy.Location = New System.Drawing.Point(3, 3)
        Me.DGVBuy.MultiSelect = False
        Me.DGVBuy.Name = "DGVBuy"
        Me.DGVBuy.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DGVBuy.Size = New System.Drawing.Size(1057, 434)
        Me.DGVBuy.TabIndex = 5
        '
        'ClnIdFactor_B
        '
        Me.ClnIdFactor_B.DataPropertyName = "IdFactor"
        Me.ClnIdFactor_B.HeaderText = "شماره فاکتور"
        Me.ClnIdFactor_B.Name = "ClnIdFactor_B"
        Me.ClnIdFactor_B.ReadOnly = True
        '
        'ClnName_B
        '
        Me.ClnName_B.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ClnName_B.DataPropertyName = "PName"
        Me.ClnName_B.HeaderText = "نام طرف حساب"
        Me.ClnName_B.Name = "ClnName_B"
        Me.ClnName_B.ReadOnly = True
        '
        'ClnPeopleType_B
        '
        Me.ClnPeopleType_B.DataPropertyName = "TypePeople"
        Me.ClnPeopleType_B.HeaderText = "نوع طرف حساب"
        Me.ClnPeopleType_B.Name = "ClnPeopleType_B"
        Me.ClnPeopleType_B.ReadOnly = True
        Me.ClnPeopleType_B.Width = 80
        '
        'ClnAmount_B
        '
        Me.ClnAmount_B.DataPropertyName = "MonFac"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.Format = "N0"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.ClnAmount_B.DefaultCellStyle = DataGridViewCellStyle2
        Me.ClnAmount_B.HeaderText = "مبلغ فاکتور"
        Me.ClnAmount_B.Name = "ClnAmount_B"
        Me.ClnAmount_B.ReadOnly = True
        '
        'ClnDiscount_B
        '
        Me.ClnDiscount_B.DataPropertyName = "Discount"
        DataGridViewCellStyle3.Format = "N0"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.ClnDiscount_B.DefaultCellStyle = DataGridViewCellStyle3
        Me.ClnDiscount_B.HeaderText = "مبلغ تخفیف-حجمی"
        Me.ClnDiscount_B.Name = "ClnDiscount_B"
        Me.ClnDiscount_B.ReadOnly = True
        '
        'ClnMonAddedValue_b
        '
        Me.ClnMonAddedValue_b.DataPropertyName = "MonAddedValue"
        DataGridViewCellStyle4.Format = "N0"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.ClnMonAddedValue_b.DefaultCellStyle = DataGridViewCellStyle4
        Me.ClnMonAddedValue_b.HeaderText = "ارزش افزوده"
        Me.ClnMonAddedValue_b.Name = "ClnMonAddedValue_b"
        Me.ClnMonAddedValue_b.ReadOnly = True
        '
        'ClnDate_B
        '
        Me.ClnDate_B.DataPropertyName = "D_Date"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ClnDate_B.DefaultCellStyle = DataGridViewCellStyle5
        Me.ClnDate_B.HeaderText = "تاریخ"
        Me.ClnDate_B.Name = "ClnDate_B"
        Me.ClnDate_B.ReadOnly = True
        '
        'ClnTypeTTMS_B
        '
        Me.ClnTypeTTMS_B.DataPropertyName = "TypeTTMS"
        Me.ClnTypeTTMS_B.HeaderText = "TypeTTMS"
        Me.ClnTypeTTMS_B.Name = "ClnTypeTTMS_B"
        Me.ClnTypeTTMS_B.ReadOnly = True
        Me.ClnTypeTTMS_B.Visible = False
        '
        'ClnKind_B
        '
        Me.ClnKind_B.DataPropertyName = "Kind"
        Me.ClnKind_B.HeaderText = "Kind"
        Me.ClnKind_B.Name = "ClnKind_B"
        Me.ClnKind_B.ReadOnly = True
        Me.ClnKind_B.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ClnKind_B.Visible = False
        '
        'ClnIdName_B
        '
        Me.ClnIdName_B.DataPropertyName = "IdName"
        Me.ClnIdName_B.HeaderText = "IdName"
        Me.ClnIdName_B.Name = "ClnIdName_B"
        Me.ClnIdName_B.ReadOnly = True
        Me.ClnIdName_B.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ClnIdName_B.Visible = False
        '
        'Clnless5_B
        '
        Me.Clnless5_B.HeaderText = "کمتر از 5 درصد حد نصاب"
        Me.Clnless5_B.Name = "Clnless5_B"
        Me.Clnless5_B.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'ClnSelect_B
        '
        Me.ClnSelect_B.HeaderText = "انتخاب"
        Me.ClnSelect_B.Name = "ClnSelect_B"
        Me.ClnSelect_B.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'TBackBuy
        '
        Me.TBackBuy.Controls.Add(Me.LblBackBuy)
        Me.TBackBuy.Controls.Add(Me.DGVBackBuy)
        Me.TBackBuy.Location = New System.Drawing.Point(4, 30)
        Me.TBackBuy.Name = "TBackBuy"
        Me.TBackBuy.Size = New System.Drawing.Size(1063, 440)
        Me.TBackBuy.TabIndex = 3
        Me.TBackBuy.Text = "برگشت از خرید"
        Me.TBackBuy.UseVisualStyleBackColor = True
        '
        'LblBackBuy
        '
        Me.LblBackBuy.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblBackBuy.AutoSize = True
        Me.LblBackBuy.BackColor = System.Drawing.Color.Gainsboro
        Me.LblBackBuy.Font = New System.Drawing.Font("B Traffic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.LblBackBuy.ForeColor = System.Drawing.Color.Red
        Me.LblBackBuy.Location = New System.Drawing.Point(225, 196)
        Me.LblBackBuy.Name = "LblBackBuy"
        Me.LblBackBuy.Size = New System.Drawing.Size(112, 27)
        Me.LblBackBuy.TabIndex = 44
        Me.LblBackBuy.Text = "LblBackBuy"
        Me.LblBackBuy.Visible = False
        '
        'DGVBackBuy
        '
        Me.DGVBackBuy.AllowUserToAddRows = False
        Me.DGVBackBuy.AllowUserToDeleteRows = False
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVBackBuy.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.DGVBackBuy.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVBackBuy.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ClnIdFactor_BB, Me.ClnName_BB, Me.ClnPeopleType_BB, Me.ClnAmount_BB, Me.ClnDiscount_BB, Me.ClnMonAddedValue_BB, Me.DataGridViewTextBoxColumn4, Me.ClnTypeTTMS_BB, Me.ClnIdName_BB, Me.ClnKind_BB, Me.ClnLess5_BB, Me.ClnSelect_BB})
        Me.DGVBackBuy.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGVBackBuy.Location = New System.Drawing.Point(0, 0)
        Me.DGVBackBuy.MultiSelect = False
        Me.DGVBackBuy.Name = "DGVBackBuy"
        Me.DGVBackBuy.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DGVBackBuy.Size = New System.Drawing.Size(1063, 440)
        Me.DGVBackBuy.TabIndex = 43
        '
        'ClnIdFactor_BB
        '
        Me.ClnIdFactor_BB.DataPropertyName = "IdFactor"
        Me.ClnIdFactor_BB.HeaderText = "شماره فاکتور"
        Me.ClnIdFactor_BB.Name = "ClnIdFactor_BB"
        Me.ClnIdFactor_BB.ReadOnly = True
        '
        'ClnName_BB
        '
        Me.ClnName_BB.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ClnName_BB.DataPropertyName = "PName"
        Me.ClnName_BB.HeaderText = "نام طرف حساب"
        Me.ClnName_BB.Name = "ClnName_BB"
        Me.ClnName_BB.ReadOnly = True
        '
        'ClnPeopleType_BB
        '
        Me.ClnPeopleType_BB.DataPropertyName = "TypePeople"
        Me.ClnPeopleType_BB.HeaderText = "نوع طرف حساب"
        Me.ClnPeopleType_BB.Name = "ClnPeopleType_BB"
        Me.ClnPeopleType_BB.Width = 80
        '
        'ClnAmount_BB
        '
        Me.ClnAmount_BB.DataPropertyName = "MonFac"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ClnAmount_BB.DefaultCellStyle = DataGridViewCellStyle7
        Me.ClnAmount_BB.HeaderText = "مبلغ فاکتور"
        Me.ClnAmount_BB.Name = "ClnAmount_BB"
        Me.ClnAmount_BB.ReadOnly = True
        '
        'ClnDiscount_BB
        '
        Me.ClnDiscount_BB.DataPropertyName = "Discount"
        DataGridViewCellStyle8.Format = "N0"
        DataGridViewCellStyle8.NullValue = Nothing
        Me.ClnDiscount_BB.DefaultCellStyle = DataGridViewCellStyle8
        Me.ClnDiscount_BB.HeaderText = "مبلغ تخفیف-حجمی"
        Me.ClnDiscount_BB.Name = "ClnDiscount_BB"
        '
        'ClnMonAddedValue_BB
        '
        Me.ClnMonAddedValue_BB.DataPropertyName = "MonAddedValue"
        DataGridViewCellStyle9.Format = "N0"
        DataGridViewCellStyle9.NullValue = Nothing
        Me.ClnMonAddedValue_BB.DefaultCellStyle = DataGridViewCellStyle9
        Me.ClnMonAddedValue_BB.HeaderText = "ارزش افزوده"
        Me.ClnMonAddedValue_BB.Name = "ClnMonAddedValue_BB"
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "D_Date"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle10
        Me.DataGridViewTextBoxColumn4.HeaderText = "تاریخ"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        '
        'ClnTypeTTMS_BB
        '
        Me.ClnTypeTTMS_BB.DataPropertyName = "TypeTTMS"
        Me.ClnTypeTTMS_BB.HeaderText = "TypeTTMS"
        Me.ClnTypeTTMS_BB.Name = "ClnTypeTTMS_BB"
        Me.ClnTypeTTMS_BB.Visible = False
        '
        'ClnIdName_BB
        '
        Me.ClnIdName_BB.DataPropertyName = "IdName"
        Me.ClnIdName_BB.HeaderText = "IdName"
        Me.ClnIdName_BB.Name = "ClnIdName_BB"
        Me.ClnIdName_BB.ReadOnly = True
        Me.ClnIdName_BB.Visible = False
        '
        'ClnKind_BB
        '
        Me.ClnKind_BB.DataPropertyName = "Kind"
        Me.ClnKind_BB.HeaderText = "Kind"
        Me.ClnKind_BB.Name = "ClnKind_BB"
        Me.ClnKind_BB.ReadOnly = True
        Me.ClnKind_BB.Visible = False
        '
        'ClnLess5_BB
        '
        Me.ClnLess5_BB.HeaderText = "کمتر از 5 درصد حد نصاب"
        Me.ClnLess5_BB.Name = "Clnless5_BB"
        Me.ClnLess5_BB.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'ClnSelect_BB
        '
        Me.ClnSelect_BB.HeaderText = "انتخاب"
        Me.ClnSelect_BB.Name = "ClnSelect_BB"
        Me.ClnSelect_BB.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'TSel
        '
        Me.TSel.Controls.Add(Me.LblSel)
        Me.TSel.Controls.Add(Me.DGVSel)
        Me.TSel.Location = New System.Drawing.Point(4, 30)
        Me.TSel.Name = "TSel"
        Me.TSel.Padding = New System.Windows.Forms.Padding(3)
        Me.TSel.Size = New System.Drawing.Size(1063, 440)
        Me.TSel.TabIndex = 1
        Me.TSel.Text = "فروش"
        Me.TSel.UseVisualStyleBackColor = True
        '
        'LblSel
        '
        Me.LblSel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblSel.AutoSize = True
        Me.LblSel.BackColor = System.Drawing.Color.Gainsboro
        Me.LblSel.Font = New System.Drawing.Font("B Traffic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.LblSel.ForeColor = System.Drawing.Color.Red
        Me.LblSel.Location = New System.Drawing.Point(211, 200)
        Me.LblSel.Name = "LblSel"
        Me.LblSel.Size = New System.Drawing.Size(65, 27)
        Me.LblSel.TabIndex = 45
        Me.LblSel.Text = "LblSel"
        Me.LblSel.Visible = False
        '
        'DGVSel
        '
        Me.DGVSel.AllowUserToAddRows = False
        Me.DGVSel.AllowUserToDeleteRows = False
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle11.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVSel.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.DGVSel.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVSel.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ClnIdFactor_S, Me.ClnName_S, Me.ClnPeopleType_S, Me.ClnAmount_S, Me.ClnDiscount_S, Me.ClnMonAddedValue_S, Me.ClnDate_S, Me.ClnTypeTTMS_S, Me.ClnIdName_S, Me.ClnKind_S, Me.ClnLess5_S, Me.ClnSelect_S})
        Me.DGVSel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGVSel.Location = New System.Drawing.Point(3, 3)
        Me.DGVSel.MultiSelect = False
        Me.DGVSel.Name = "DGVSel"
        Me.DGVSel.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DGVSel.Size = New System.Drawing.Size(1057, 434)
        Me.DGVSel.TabIndex = 44
        '
        'ClnIdFactor_S
        '
        Me.ClnIdFactor_S.DataPropertyName = "IdFactor"
        Me.ClnIdFactor_S.HeaderText = "شماره فاکتور"
        Me.ClnIdFactor_S.Name = "ClnIdFactor_S"
        Me.ClnIdFactor_S.ReadOnly = True
        '
        'ClnName_S
        '
        Me.ClnName_S.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ClnName_S.DataPropertyName = "PName"
        Me.ClnName_S.HeaderText = "نام طرف حساب"
        Me.ClnName_S.Name = "ClnName_S"
        Me.ClnName_S.ReadOnly = True
        '
        'ClnPeopleType_S
        '
        Me.ClnPeopleType_S.DataPropertyName = "TypePeople"
        Me.ClnPeopleType_S.HeaderText = "نوع طرف حساب"
        Me.ClnPeopleType_S.Name = "ClnPeopleType_S"
        Me.ClnPeopleType_S.Width = 80
        '
        'ClnAmount_S
        '
        Me.ClnAmount_S.DataPropertyName = "MonFac"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.Format = "N0"
        DataGridViewCellStyle12.NullValue = Nothing
        Me.ClnAmount_S.DefaultCellStyle = DataGridViewCellStyle12
        Me.ClnAmount_S.HeaderText = "مبلغ فاکتور"
        Me.ClnAmount_S.Name = "ClnAmount_S"
        Me.ClnAmount_S.ReadOnly = True
        '
        'ClnDiscount_S
        '
        Me.ClnDiscount_S.DataPropertyName = "Discount"
        DataGridViewCellStyle13.Format = "N0"
        DataGridViewCellStyle13.NullValue = Nothing
        Me.ClnDiscount_S.DefaultCellStyle = DataGridViewCellStyle13
        Me.ClnDiscount_S.HeaderText = "مبلغ تخفیف-حجمی"
        Me.ClnDiscount_S.Name = "ClnDiscount_S"
        '
        'ClnMonAddedValue_S
        '
        Me.ClnMonAddedValue_S.DataPropertyName = "MonAddedValue"
        DataGridViewCellStyle14.Format = "N0"
        DataGridViewCellStyle14.NullValue = Nothing
        Me.ClnMonAddedValue_S.DefaultCellStyle = DataGridViewCellStyle14
        Me.ClnMonAddedValue_S.HeaderText = "ارزش افزوده"
        Me.ClnMonAddedValue_S.Name = "ClnMonAddedValue_S"
        '
        'ClnDate_S
        '
        Me.ClnDate_S.DataPropertyName = "D_Date"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ClnDate_S.DefaultCellStyle = DataGridViewCellStyle15
        Me.ClnDate_S.HeaderText = "تاریخ"
        Me.ClnDate_S.Name = "ClnDate_S"
        Me.ClnDate_S.ReadOnly = True
        '
        'ClnTypeTTMS_S
        '
        Me.ClnTypeTTMS_S.DataPropertyName = "TypeTTMS"
        Me.ClnTypeTTMS_S.HeaderText = "TypeTTMS"
        Me.ClnTypeTTMS_S.Name = "ClnTypeTTMS_S"
        Me.ClnTypeTTMS_S.Visible = False
        '
        'ClnIdName_S
        '
        Me.ClnIdName_S.DataPropertyName = "IdName"
        Me.ClnIdName_S.HeaderText = "IdName"
        Me.ClnIdName_S.Name = "ClnIdName_S"
        Me.ClnIdName_S.ReadOnly = True
        Me.ClnIdName_S.Visible = False
        '
        'ClnKind_S
        '
        Me.ClnKind_S.DataPropertyName = "Kind"
        Me.ClnKind_S.HeaderText = "Kind"
        Me.ClnKind_S.Name = "ClnKind_S"
        Me.ClnKind_S.ReadOnly = True
        Me.ClnKind_S.Visible = False
        '
        'ClnLess5_S
        '
        Me.ClnLess5_S.HeaderText = "کمتر از 5 درصد حد نصاب"
        Me.ClnLess5_S.Name = "Clnless5_S"
        Me.ClnLess5_S.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'ClnSelect_S
        '
        Me.ClnSelect_S.HeaderText = "انتخاب"
        Me.ClnSelect_S.Name = "ClnSelect_S"
        Me.ClnSelect_S.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'TBackSel
        '
        Me.TBackSel.Controls.Add(Me.LblBackSel)
        Me.TBackSel.Controls.Add(Me.DGVBackSel)
        Me.TBackSel.Location = New System.Drawing.Point(4, 30)
        Me.TBackSel.Name = "TBackSel"
        Me.TBackSel.Padding = New System.Windows.Forms.Padding(3)
        Me.TBackSel.Size = New System.Drawing.Size(1063, 440)
        Me.TBackSel.TabIndex = 2
        Me.TBackSel.Text = "برگشت از فروش"
        Me.TBackSel.UseVisualStyleBackColor = True
        '
        'LblBackSel
        '
        Me.LblBackSel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblBackSel.AutoSize = True
        Me.LblBackSel.BackColor = System.Drawing.Color.Gainsboro
        Me.LblBackSel.Font = New System.Drawing.Font("B Traffic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.LblBackSel.ForeColor = System.Drawing.Color.Red
        Me.LblBackSel.Location = New System.Drawing.Point(201, 196)
        Me.LblBackSel.Name = "LblBackSel"
        Me.LblBackSel.Size = New System.Drawing.Size(107, 27)
        Me.LblBackSel.TabIndex = 44
        Me.LblBackSel.Text = "LblBackSel"
        Me.LblBackSel.Visible = False
        '
        'DGVBackSel
        '
        Me.DGVBackSel.AllowUserToAddRows = False
        Me.DGVBackSel.AllowUserToDeleteRows = False
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle16.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVBackSel.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle16
        Me.DGVBackSel.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVBackSel.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ClnIdFactor_BS, Me.ClnName_BS, Me.ClnPeopleType_BS, Me.ClnAmount_BS, Me.ClnDiscount_BS, Me.ClnMonAddedValue_BS, Me.ClnDate_BS, Me.ClnTypeTTMS_BS, Me.ClnIdName_BS, Me.ClnKind_BS, Me.ClnLess5_BS, Me.ClnSelect_BS})
        Me.DGVBackSel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGVBackSel.Location = New System.Drawing.Point(3, 3)
        Me.DGVBackSel.MultiSelect = False
        Me.DGVBackSel.Name = "DGVBackSel"
        Me.DGVBackSel.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DGVBackSel.Size = New System.Drawing.Size(1057, 434)
        Me.DGVBackSel.TabIndex = 45
        '
        'ClnIdFactor_BS
        '
        Me.ClnIdFactor_BS.DataPropertyName = "IdFactor"
        Me.ClnIdFactor_BS.HeaderText = "شماره فاکتور"
        Me.ClnIdFactor_BS.Name = "ClnIdFactor_BS"
        Me.ClnIdFactor_BS.ReadOnly = True
        '
        'ClnName_BS
        '
        Me.ClnName_BS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ClnName_BS.DataPropertyName = "PName"
        Me.ClnName_BS.HeaderText = "نام طرف حساب"
        Me.ClnName_BS.Name = "ClnName_BS"
        Me.ClnName_BS.ReadOnly = True
        '
        'ClnPeopleType_BS
        '
        Me.ClnPeopleType_BS.DataPropertyName = "TypePeople"
        Me.ClnPeopleType_BS.HeaderText = "نوع طرف حساب"
        Me.ClnPeopleType_BS.Name = "ClnPeopleType_BS"
        Me.ClnPeopleType_BS.Width = 80
        '
        'ClnAmount_BS
        '
        Me.ClnAmount_BS.DataPropertyName = "MonFac"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle17.Format = "N0"
        DataGridViewCellStyle17.NullValue = Nothing
        Me.ClnAmount_BS.DefaultCellStyle = DataGridViewCellStyle17
        Me.ClnAmount_BS.HeaderText = "مبلغ فاکتور"
        Me.ClnAmount_BS.Name = "ClnAmount_BS"
        Me.ClnAmount_BS.ReadOnly = True
        '
        'ClnDiscount_BS
        '
        Me.ClnDiscount_BS.DataPropertyName = "Discount"
        DataGridViewCellStyle18.Format = "N0"
        DataGridViewCellStyle18.NullValue = Nothing
        Me.ClnDiscount_BS.DefaultCellStyle = DataGridViewCellStyle18
        Me.ClnDiscount_BS.HeaderText = "مبلغ تخفیف-حجمی"
        Me.ClnDiscount_BS.Name = "ClnDiscount_BS"
        '
        'ClnMonAddedValue_BS
        '
        Me.ClnMonAddedValue_BS.DataPropertyName = "MonAddedValue"
        DataGridViewCellStyle19.Format = "N0"
        DataGridViewCellStyle19.NullValue = Nothing
        Me.ClnMonAddedValue_BS.DefaultCellStyle = DataGridViewCellStyle19
        Me.ClnMonAddedValue_BS.HeaderText = "ارزش افزوده"
        Me.ClnMonAddedValue_BS.Name = "ClnMonAddedValue_BS"
        '
        'ClnDate_BS
        '
        Me.ClnDate_BS.DataPropertyName = "D_Date"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ClnDate_BS.DefaultCellStyle = DataGridViewCellStyle20
        Me.ClnDate_BS.HeaderText = "تاریخ"
        Me.ClnDate_BS.Name = "ClnDate_BS"
        Me.ClnDate_BS.ReadOnly = True
        '
        'ClnTypeTTMS_BS
        '
        Me.ClnTypeTTMS_BS.DataPropertyName = "TypeTTMS"
        Me.ClnTypeTTMS_BS.HeaderText = "TypeTTMS"
        Me.ClnTypeTTMS_BS.Name = "ClnTypeTTMS_BS"
        Me.ClnTypeTTMS_BS.Visible = False
        '
        'ClnIdName_BS
        '
        Me.ClnIdName_BS.DataPropertyName = "IdName"
        Me.ClnIdName_BS.HeaderText = "IdName"
        Me.ClnIdName_BS.Name = "ClnIdName_BS"
        Me.ClnIdName_BS.ReadOnly = True
        Me.ClnIdName_BS.Visible = False
        '
        'ClnKind_BS
        '
        Me.ClnKind_BS.DataPropertyName = "Kind"
        Me.ClnKind_BS.HeaderText = "Kind"
        Me.ClnKind_BS.Name = "ClnKind_BS"
        Me.ClnKind_BS.ReadOnly = True
        Me.ClnKind_BS.Visible = False
        '
        'ClnLess5_BS
        '
        Me.ClnLess5_BS.HeaderText = "کمتر از 5 درصد حد نصاب"
        Me.ClnLess5_BS.Name = "Clnless5_BS"
        Me.ClnLess5_BS.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'ClnSelect_BS
        '
        Me.ClnSelect_BS.HeaderText = "انتخاب"
        Me.ClnSelect_BS.Name = "ClnSelect_BS"
        Me.ClnSelect_BS.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'GrbSearch
        '
        Me.GrbSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrbSearch.Controls.Add(Me.TxtMonAddedValue)
        Me.GrbSearch.Controls.Add(Me.TxtMonFac)
        Me.GrbSearch.Controls.Add(Me.TxtDiscountC)
        Me.GrbSearch.Controls.Add(Me.ChkAllLess5)
        Me.GrbSearch.Controls.Add(Me.ChkSelectAll)
        Me.GrbSearch.Controls.Add(Me.TxtSearch)
        Me.GrbSearch.Location = New System.Drawing.Point(3, 565)
        Me.GrbSearch.Name = "GrbSearch"
        Me.GrbSearch.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GrbSearch.Size = New System.Drawing.Size(1069, 66)
        Me.GrbSearch.TabIndex = 101
        Me.GrbSearch.TabStop = False
        '
        'TxtMonAddedValue
        '
        Me.TxtMonAddedValue.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtMonAddedValue.BackColor = System.Drawing.Color.MistyRose
        Me.TxtMonAddedValue.Location = New System.Drawing.Point(318, 22)
        Me.TxtMonAddedValue.MaxLength = 20
        Me.TxtMonAddedValue.Name = "TxtMonAddedValue"
        Me.TxtMonAddedValue.ReadOnly = True
        Me.TxtMonAddedValue.ShortcutsEnabled = False
        Me.TxtMonAddedValue.Size = New System.Drawing.Size(94, 29)
        Me.TxtMonAddedValue.TabIndex = 122
        Me.TxtMonAddedValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtMonFac
        '
        Me.TxtMonFac.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtMonFac.BackColor = System.Drawing.Color.LightGreen
        Me.TxtMonFac.Location = New System.Drawing.Point(513, 22)
        Me.TxtMonFac.MaxLength = 20
        Me.TxtMonFac.Name = "TxtMonFac"
        Me.TxtMonFac.ReadOnly = True
        Me.TxtMonFac.ShortcutsEnabled = False
        Me.TxtMonFac.Size = New System.Drawing.Size(119, 29)
        Me.TxtMonFac.TabIndex = 120
        Me.TxtMonFac.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtDiscountC
        '
        Me.TxtDiscountC.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtDiscountC.BackColor = System.Drawing.Color.LemonChiffon
        Me.TxtDiscountC.Location = New System.Drawing.Point(416, 22)
        Me.TxtDiscountC.MaxLength = 20
        Me.TxtDiscountC.Name = "TxtDiscountC"
        Me.TxtDiscountC.ReadOnly = True
        Me.TxtDiscountC.ShortcutsEnabled = False
        Me.TxtDiscountC.Size = New System.Drawing.Size(94, 29)
        Me.TxtDiscountC.TabIndex = 119
        Me.TxtDiscountC.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ChkAllLess5
        '
        Me.ChkAllLess5.AutoSize = True
        Me.ChkAllLess5.Location = New System.Drawing.Point(110, 26)
        Me.ChkAllLess5.Name = "ChkAllLess5"
        Me.ChkAllLess5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkAllLess5.Size = New System.Drawing.Size(128, 25)
        Me.ChkAllLess5.TabIndex = 22
        Me.ChkAllLess5.Text = "انتخاب همه 5 درصد"
        Me.ChkAllLess5.UseVisualStyleBackColor = True
        '
        'ChkSelectAll
        '
        Me.ChkSelectAll.AutoSize = True
        Me.ChkSelectAll.Location = New System.Drawing.Point(20, 26)
        Me.ChkSelectAll.Name = "ChkSelectAll"
        Me.ChkSelectAll.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkSelectAll.Size = New System.Drawing.Size(84, 25)
        Me.ChkSelectAll.TabIndex = 1
        Me.ChkSelectAll.Text = "انتخاب همه"
        Me.ChkSelectAll.UseVisualStyleBackColor = True
        '
        'TxtSearch
        '
        Me.TxtSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtSearch.Location = New System.Drawing.Point(771, 26)
        Me.TxtSearch.MaxLength = 25
        Me.TxtSearch.Name = "TxtSearch"
        Me.TxtSearch.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtSearch.Size = New System.Drawing.Size(287, 29)
        Me.TxtSearch.TabIndex = 21
        Me.TxtSearch.Text = "جستجو"
        Me.TxtSearch.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'BtnExport
        '
        Me.BtnExport.Location = New System.Drawing.Point(13, 635)
        Me.BtnExport.Name = "BtnExport"
        Me.BtnExport.Size = New System.Drawing.Size(93, 32)
        Me.BtnExport.TabIndex = 102
        Me.BtnExport.Text = "تهیه فایل"
        Me.BtnExport.UseVisualStyleBackColor = True
        '
        'BtnExcelExport
        '
        Me.BtnExcelExport.Location = New System.Drawing.Point(111, 635)
        Me.BtnExcelExport.Name = "BtnExcelExport"
        Me.BtnExcelExport.Size = New System.Drawing.Size(93, 32)
        Me.BtnExcelExport.TabIndex = 108
        Me.BtnExcelExport.Text = "خروجی اکسل"
        Me.BtnExcelExport.UseVisualStyleBackColor = True
        '
        'SaveFileD
        '
        Me.SaveFileD.Title = "انتخاب مسیر ذخیره فایل اکسل"
        '
        'ChkGroupByPeople
        '
        Me.ChkGroupByPeople.AutoSize = True
        Me.ChkGroupByPeople.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkGroupByPeople.Location = New System.Drawing.Point(338, 639)
        Me.ChkGroupByPeople.Name = "ChkGroupByPeople"
        Me.ChkGroupByPeople.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkGroupByPeople.Size = New System.Drawing.Size(259, 25)
        Me.ChkGroupByPeople.TabIndex = 23
        Me.ChkGroupByPeople.Text = "درج مجموع مبلغ فاکتورها بر اساس طرف حساب"
        Me.ChkGroupByPeople.UseVisualStyleBackColor = True
        '
        'ChkJustkalaAddedValue
        '
        Me.ChkJustkalaAddedValue.AutoSize = True
        Me.ChkJustkalaAddedValue.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkJustkalaAddedValue.Location = New System.Drawing.Point(612, 640)
        Me.ChkJustkalaAddedValue.Name = "ChkJustkalaAddedValue"
        Me.ChkJustkalaAddedValue.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkJustkalaAddedValue.Size = New System.Drawing.Size(245, 25)
        Me.ChkJustkalaAddedValue.TabIndex = 109
        Me.ChkJustkalaAddedValue.Text = "فقط کالاهای دارای ارزش افزوده محاسبه شود"
        Me.ChkJustkalaAddedValue.UseVisualStyleBackColor = True
        '
        'BtnExcelExportKala
        '
        Me.BtnExcelExportKala.Location = New System.Drawing.Point(210, 635)
        Me.BtnExcelExportKala.Name = "BtnExcelExportKala"
        Me.BtnExcelExportKala.Size = New System.Drawing.Size(104, 32)
        Me.BtnExcelExportKala.TabIndex = 110
        Me.BtnExcelExportKala.Text = "خروجی اکسل(کالا)"
        Me.BtnExcelExportKala.UseVisualStyleBackColor = True
        '
        'FrmTTMSExport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1077, 672)
        Me.Controls.Add(Me.BtnExcelExportKala)
        Me.Controls.Add(Me.ChkJustkalaAddedValue)
        Me.Controls.Add(Me.ChkGroupByPeople)
        Me.Controls.Add(Me.BtnExcelExport)
        Me.Controls.Add(Me.BtnExport)
        Me.Controls.Add(Me.GrbSearch)
        Me.Controls.Add(Me.TabTTMS)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.Name = "FrmTTMSExport"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "تهیه فایل خرید و فروش فصلی"
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.BtnUp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BtnDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabTTMS.ResumeLayout(False)
        Me.TBuy.ResumeLayout(False)
        Me.TBuy.PerformLayout()
        CType(Me.DGVBuy, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TBackBuy.ResumeLayout(False)
        Me.TBackBuy.PerformLayout()
        CType(Me.DGVBackBuy, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TSel.ResumeLayout(False)
        Me.TSel.PerformLayout()
        CType(Me.DGVSel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TBackSel.ResumeLayout(False)
        Me.TBackSel.PerformLayout()
        CType(Me.DGVBackSel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrbSearch.ResumeLayout(False)
        Me.GrbSearch.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
