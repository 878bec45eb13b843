Partial Class FrmStoreOrder
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmStoreOrder))
        Me.GrbAll = New System.Windows.Forms.GroupBox()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.BtnShow = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.BtnSaveCustomer = New System.Windows.Forms.Button()
        Me.BtnGetOrders = New System.Windows.Forms.Button()
        Me.BtnConfirmCustomer = New System.Windows.Forms.Button()
        Me.BtnConfirmOrder = New System.Windows.Forms.Button()
        Me.BtnShowOrder = New System.Windows.Forms.Button()
        Me.BtnDel = New System.Windows.Forms.Button()
        Me.CmbClearing = New System.Windows.Forms.ComboBox()
        Me.LblOrderNumber = New System.Windows.Forms.Label()
        Me.LblClearing = New System.Windows.Forms.Label()
        Me.LblPeople = New System.Windows.Forms.Label()
        Me.LblMonOrder = New System.Windows.Forms.Label()
        Me.TxtMonOrder = New System.Windows.Forms.TextBox()
        Me.GrbStat = New System.Windows.Forms.GroupBox()
        Me.CmbStat = New System.Windows.Forms.ComboBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.RdoClearing = New System.Windows.Forms.RadioButton()
        Me.RdoOrderNumber = New System.Windows.Forms.RadioButton()
        Me.RdoPeople = New System.Windows.Forms.RadioButton()
        Me.RdoAll = New System.Windows.Forms.RadioButton()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.ChkDate = New System.Windows.Forms.CheckBox()
        Me.FarsiDate2 = New FarsiDate.FarsiDate()
        Me.FarsiDate1 = New FarsiDate.FarsiDate()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.TxtOrderNumber = New System.Windows.Forms.TextBox()
        Me.TxtPeople = New System.Windows.Forms.TextBox()
        Me.TxtIdPeople = New System.Windows.Forms.TextBox()
        Me.LblDiscountOrder = New System.Windows.Forms.Label()
        Me.TxtDiscountOrder = New System.Windows.Forms.TextBox()
        Me.ChkStat = New System.Windows.Forms.CheckBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.LblConfirmedCustomer = New System.Windows.Forms.Label()
        Me.LblNewCustomer = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.ClnId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnPeopleName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnCustomerName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClmAmount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnDiscount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnPaymentMethod = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnTell = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnCustomerAddress = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnDesc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnState = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnState1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnCustomerId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnCustomerStat = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnPaymentType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GrbAll.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.GrbStat.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        'GrbAll
        Me.GrbAll.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrbAll.CausesValidation = False
        Me.GrbAll.Controls.Add(Me.DGV)
        Me.GrbAll.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GrbAll.ForeColor = System.Drawing.Color.Black
        Me.GrbAll.Location = New System.Drawing.Point(10, 165)
        Me.GrbAll.Name = "GrbAll"
        Me.GrbAll.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GrbAll.Size = New System.Drawing.Size(1256, 472)
        Me.GrbAll.TabIndex = 80
        Me.GrbAll.TabStop = False
        Me.GrbAll.Text = "لیست سفارشات"
        'DGV
        Me.DGV.AllowDrop = True
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.AllowUserToOrderColumns = True
        Me.DGV.BackgroundColor = System.Drawing.Color.White
        Me.DGV.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGV.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ClnId, Me.ClnDate, Me.ClnPeopleName, Me.ClnCustomerName, Me.ClmAmount, Me.ClnDiscount, Me.ClnPaymentMethod, Me.ClnTell, Me.ClnCustomerAddress, Me.ClnDesc, Me.ClnState, Me.ClnState1, Me.ClnCustomerId, Me.ClnCustomerStat, Me.ClnPaymentType})
        Me.DGV.Cursor = System.Windows.Forms.Cursors.Default
        Me.DGV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV.GridColor = System.Drawing.SystemColors.ButtonFace
        Me.DGV.Location = New System.Drawing.Point(3, 25)
        Me.DGV.MultiSelect = False
        Me.DGV.Name = "DGV"
        Me.DGV.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DGV.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGV.RowTemplate.Height = 25
        Me.DGV.RowTemplate.ReadOnly = True
        Me.DGV.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DGV.Size = New System.Drawing.Size(1250, 444)
        Me.DGV.TabIndex = 18
        'BtnShow
        Me.BtnShow.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnShow.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(186, Byte), Integer))
        Me.BtnShow.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.BtnShow.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnShow.ForeColor = System.Drawing.Color.White
        Me.BtnShow.Location = New System.Drawing.Point(9, 26)
        Me.BtnShow.Name = "BtnShow"
        Me.BtnShow.Size = New System.Drawing.Size(80, 34)
        Me.BtnShow.TabIndex = 79
        Me.BtnShow.Text = "نمایش"
        Me.BtnShow.UseVisualStyleBackColor = False
        'GroupBox4
        Me.GroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.BtnSaveCustomer)
        Me.GroupBox4.Controls.Add(Me.BtnGetOrders)
        Me.GroupBox4.Controls.Add(Me.BtnConfirmCustomer)
        Me.GroupBox4.Controls.Add(Me.BtnConfirmOrder)
        Me.GroupBox4.Controls.Add(Me.BtnShowOrder)
        Me.GroupBox4.Controls.Add(Me.BtnDel)
        Me.GroupBox4.Location = New System.Drawing.Point(10, 91)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox4.Size = New System.Drawing.Size(1256, 70)
        Me.GroupBox4.TabIndex = 81
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "عملیات"
        'BtnSaveCustomer
        Me.BtnSaveCustomer.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSaveCustomer.Location = New System.Drawing.Point(702, 25)
        Me.BtnSaveCustomer.Name = "BtnSaveCustomer"
        Me.BtnSaveCustomer.Size = New System.Drawing.Size(107, 32)
        Me.BtnSaveCustomer.TabIndex = 87
        Me.BtnSaveCustomer.Text = "ثبت مشتری"
        Me.BtnSaveCustomer.UseVisualStyleBackColor = True
        Me.BtnSaveCustomer.Visible = False
        'BtnGetOrders
        Me.BtnGetOrders.Location = New System.Drawing.Point(9, 25)
        Me.BtnGetOrders.Name = "BtnGetOrders"
        Me.BtnGetOrders.Size = New System.Drawing.Size(107, 32)
        Me.BtnGetOrders.TabIndex = 86
        Me.BtnGetOrders.Text = "بروزرسانی"
        Me.BtnGetOrders.UseVisualStyleBackColor = True
        'BtnConfirmCustomer
        Me.BtnConfirmCustomer.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnConfirmCustomer.Location = New System.Drawing.Point(811, 25)
        Me.BtnConfirmCustomer.Name = "BtnConfirmCustomer"
        Me.BtnConfirmCustomer.Size = New System.Drawing.Size(107, 32)
        Me.BtnConfirmCustomer.TabIndex = 85
        Me.BtnConfirmCustomer.Text = "تایید مشتری"
        Me.BtnConfirmCustomer.UseVisualStyleBackColor = True
        'BtnConfirmOrder
        Me.BtnConfirmOrder.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnConfirmOrder.Location = New System.Drawing.Point(920, 25)
        Me.BtnConfirmOrder.Name = "BtnConfirmOrder"
        Me.BtnConfirmOrder.Size = New System.Drawing.Size(107, 32)
        Me.BtnConfirmOrder.TabIndex = 8
        Me.BtnConfirmOrder.Text = "تایید سفارش"
        Me.BtnConfirmOrder.UseVisualStyleBackColor = True
        'BtnShowOrder
        Me.BtnShowOrder.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnShowOrder.Location = New System.Drawing.Point(1138, 25)
        Me.BtnShowOrder.Name = "BtnShowOrder"
        Me.BtnShowOrder.Size = New System.Drawing.Size(107, 32)
        Me.BtnShowOrder.TabIndex = 7
        Me.BtnShowOrder.Text = "ریز سفارش"
        Me.BtnShowOrder.UseVisualStyleBackColor = True
        'BtnDel
        Me.BtnDel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnDel.Location = New System.Drawing.Point(1029, 25)
        Me.BtnDel.Name = "BtnDel"
        Me.BtnDel.Size = New System.Drawing.Size(107, 32)
        Me.BtnDel.TabIndex = 6
        Me.BtnDel.Text = "حذف سفارش"
        Me.BtnDel.UseVisualStyleBackColor = True
        'CmbClearing
        Me.CmbClearing.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmbClearing.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbClearing.FormattingEnabled = True
        Me.CmbClearing.Location = New System.Drawing.Point(108, 30)
        Me.CmbClearing.Name = "CmbClearing"
        Me.CmbClearing.Size = New System.Drawing.Size(237, 29)
        Me.CmbClearing.TabIndex = 83
        Me.CmbClearing.Visible = False
        'LblOrderNumber
        Me.LblOrderNumber.AutoSize = True
        Me.LblOrderNumber.Location = New System.Drawing.Point(349, 34)
        Me.LblOrderNumber.Name = "LblOrderNumber"
        Me.LblOrderNumber.Size = New System.Drawing.Size(86, 21)
        Me.LblOrderNumber.TabIndex = 82
        Me.LblOrderNumber.Text = "شماره سفارش :"
        Me.LblOrderNumber.Visible = False
        'LblClearing
        Me.LblClearing.AutoSize = True
        Me.LblClearing.Location = New System.Drawing.Point(357, 35)
        Me.LblClearing.Name = "LblClearing"
        Me.LblClearing.Size = New System.Drawing.Size(64, 21)
        Me.LblClearing.TabIndex = 84
        Me.LblClearing.Text = "نوع تسویه :"
        Me.LblClearing.Visible = False
        'LblPeople
        Me.LblPeople.AutoSize = True
        Me.LblPeople.Location = New System.Drawing.Point(354, 33)
        Me.LblPeople.Name = "LblPeople"
        Me.LblPeople.Size = New System.Drawing.Size(77, 21)
        Me.LblPeople.TabIndex = 41
        Me.LblPeople.Text = "طرف حساب :"
        Me.LblPeople.Visible = False
        'LblMonOrder
        Me.LblMonOrder.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LblMonOrder.AutoSize = True
        Me.LblMonOrder.Location = New System.Drawing.Point(419, 660)
        Me.LblMonOrder.Name = "LblMonOrder"
        Me.LblMonOrder.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.LblMonOrder.Size = New System.Drawing.Size(108, 21)
        Me.LblMonOrder.TabIndex = 100
        Me.LblMonOrder.Text = "جمع مبلغ سفارشات :"
        'TxtMonOrder
        Me.TxtMonOrder.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TxtMonOrder.Location = New System.Drawing.Point(274, 656)
        Me.TxtMonOrder.Name = "TxtMonOrder"
        Me.TxtMonOrder.ReadOnly = True
        Me.TxtMonOrder.Size = New System.Drawing.Size(142, 29)
        Me.TxtMonOrder.TabIndex = 99
        Me.TxtMonOrder.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'GrbStat
        Me.GrbStat.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrbStat.Controls.Add(Me.CmbStat)
        Me.GrbStat.Location = New System.Drawing.Point(1102, 7)
        Me.GrbStat.Name = "GrbStat"
        Me.GrbStat.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GrbStat.Size = New System.Drawing.Size(164, 81)
        Me.GrbStat.TabIndex = 101
        Me.GrbStat.TabStop = False
        'CmbStat
        Me.CmbStat.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmbStat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbStat.Enabled = False
        Me.CmbStat.FormattingEnabled = True
        Me.CmbStat.Location = New System.Drawing.Point(6, 30)
        Me.CmbStat.Name = "CmbStat"
        Me.CmbStat.Size = New System.Drawing.Size(152, 29)
        Me.CmbStat.TabIndex = 85
        'GroupBox6
        Me.GroupBox6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox6.Controls.Add(Me.RdoClearing)
        Me.GroupBox6.Controls.Add(Me.RdoOrderNumber)
        Me.GroupBox6.Controls.Add(Me.RdoPeople)
        Me.GroupBox6.Controls.Add(Me.RdoAll)
        Me.GroupBox6.Location = New System.Drawing.Point(741, 7)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox6.Size = New System.Drawing.Size(355, 81)
        Me.GroupBox6.TabIndex = 102
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "محدودیت انتخاب فاکتور"
        'RdoClearing
        Me.RdoClearing.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RdoClearing.AutoSize = True
        Me.RdoClearing.Location = New System.Drawing.Point(8, 32)
        Me.RdoClearing.Name = "RdoClearing"
        Me.RdoClearing.Size = New System.Drawing.Size(57, 25)
        Me.RdoClearing.TabIndex = 31
        Me.RdoClearing.Text = "تسویه"
        Me.RdoClearing.UseVisualStyleBackColor = True
        'RdoOrderNumber
        Me.RdoOrderNumber.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RdoOrderNumber.AutoSize = True
        Me.RdoOrderNumber.Location = New System.Drawing.Point(156, 33)
        Me.RdoOrderNumber.Name = "RdoOrderNumber"
        Me.RdoOrderNumber.Size = New System.Drawing.Size(98, 25)
        Me.RdoOrderNumber.TabIndex = 30
        Me.RdoOrderNumber.Text = "شماره سفارش"
        Me.RdoOrderNumber.UseVisualStyleBackColor = True
        'RdoPeople
        Me.RdoPeople.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RdoPeople.AutoSize = True
        Me.RdoPeople.Location = New System.Drawing.Point(67, 33)
        Me.RdoPeople.Name = "RdoPeople"
        Me.RdoPeople.Size = New System.Drawing.Size(89, 25)
        Me.RdoPeople.TabIndex = 25
        Me.RdoPeople.Text = "طرف حساب"
        Me.RdoPeople.UseVisualStyleBackColor = True
        'RdoAll
        Me.RdoAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RdoAll.AutoSize = True
        Me.RdoAll.Checked = True
        Me.RdoAll.Location = New System.Drawing.Point(254, 34)
        Me.RdoAll.Name = "RdoAll"
        Me.RdoAll.Size = New System.Drawing.Size(90, 25)
        Me.RdoAll.TabIndex = 22
        Me.RdoAll.TabStop = True
        Me.RdoAll.Text = "همه فاکتورها"
        Me.RdoAll.UseVisualStyleBackColor = True
        'GroupBox5
        Me.GroupBox5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.ChkDate)
        Me.GroupBox5.Controls.Add(Me.FarsiDate2)
        Me.GroupBox5.Controls.Add(Me.FarsiDate1)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(454, 7)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox5.Size = New System.Drawing.Size(281, 81)
        Me.GroupBox5.TabIndex = 103
        Me.GroupBox5.TabStop = False
        'ChkDate
        Me.ChkDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkDate.AutoSize = True
        Me.ChkDate.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ChkDate.Location = New System.Drawing.Point(163, 0)
        Me.ChkDate.Name = "ChkDate"
        Me.ChkDate.Size = New System.Drawing.Size(109, 25)
        Me.ChkDate.TabIndex = 59
        Me.ChkDate.Text = "محدودیت زمانی"
        Me.ChkDate.UseVisualStyleBackColor = True
        'FarsiDate2
        Me.FarsiDate2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FarsiDate2.Enabled = False
        Me.FarsiDate2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.FarsiDate2.Location = New System.Drawing.Point(12, 38)
        Me.FarsiDate2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FarsiDate2.Name = "FarsiDate2"
        Me.FarsiDate2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FarsiDate2.Size = New System.Drawing.Size(125, 22)
        Me.FarsiDate2.TabIndex = 30
        Me.FarsiDate2.ThisText = Nothing
        'FarsiDate1
        Me.FarsiDate1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FarsiDate1.Enabled = False
        Me.FarsiDate1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.FarsiDate1.Location = New System.Drawing.Point(145, 37)
        Me.FarsiDate1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FarsiDate1.Name = "FarsiDate1"
        Me.FarsiDate1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FarsiDate1.Size = New System.Drawing.Size(125, 22)
        Me.FarsiDate1.TabIndex = 31
        Me.FarsiDate1.ThisText = Nothing
        'GroupBox3
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.TxtOrderNumber)
        Me.GroupBox3.Controls.Add(Me.CmbClearing)
        Me.GroupBox3.Controls.Add(Me.TxtPeople)
        Me.GroupBox3.Controls.Add(Me.LblPeople)
        Me.GroupBox3.Controls.Add(Me.LblClearing)
        Me.GroupBox3.Controls.Add(Me.LblOrderNumber)
        Me.GroupBox3.Controls.Add(Me.BtnShow)
        Me.GroupBox3.Controls.Add(Me.TxtIdPeople)
        Me.GroupBox3.Location = New System.Drawing.Point(10, 7)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox3.Size = New System.Drawing.Size(438, 81)
        Me.GroupBox3.TabIndex = 104
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "پارامترهای جستجو"
        'TxtOrderNumber
        Me.TxtOrderNumber.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtOrderNumber.BackColor = System.Drawing.SystemColors.Window
        Me.TxtOrderNumber.Location = New System.Drawing.Point(108, 29)
        Me.TxtOrderNumber.MaxLength = 20
        Me.TxtOrderNumber.Name = "TxtOrderNumber"
        Me.TxtOrderNumber.ShortcutsEnabled = False
        Me.TxtOrderNumber.Size = New System.Drawing.Size(241, 29)
        Me.TxtOrderNumber.TabIndex = 81
        Me.TxtOrderNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TxtOrderNumber.Visible = False
        'TxtPeople
        Me.TxtPeople.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtPeople.BackColor = System.Drawing.SystemColors.Window
        Me.TxtPeople.Location = New System.Drawing.Point(108, 29)
        Me.TxtPeople.MaxLength = 20
        Me.TxtPeople.Name = "TxtPeople"
        Me.TxtPeople.ShortcutsEnabled = False
        Me.TxtPeople.Size = New System.Drawing.Size(241, 29)
        Me.TxtPeople.TabIndex = 80
        Me.TxtPeople.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TxtPeople.Visible = False
        'TxtIdPeople
        Me.TxtIdPeople.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtIdPeople.BackColor = System.Drawing.SystemColors.Window
        Me.TxtIdPeople.Location = New System.Drawing.Point(108, 29)
        Me.TxtIdPeople.MaxLength = 20
        Me.TxtIdPeople.Name = "TxtIdPeople"
        Me.TxtIdPeople.ShortcutsEnabled = False
        Me.TxtIdPeople.Size = New System.Drawing.Size(53, 29)
        Me.TxtIdPeople.TabIndex = 85
        Me.TxtIdPeople.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TxtIdPeople.Visible = False
        'LblDiscountOrder
        Me.LblDiscountOrder.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LblDiscountOrder.AutoSize = True
        Me.LblDiscountOrder.Location = New System.Drawing.Point(160, 661)
        Me.LblDiscountOrder.Name = "LblDiscountOrder"
        Me.LblDiscountOrder.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.LblDiscountOrder.Size = New System.Drawing.Size(108, 21)
        Me.LblDiscountOrder.TabIndex = 107
        Me.LblDiscountOrder.Text = "جمع مبلف تخفیفات :"
        'TxtDiscountOrder
        Me.TxtDiscountOrder.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TxtDiscountOrder.Location = New System.Drawing.Point(15, 656)
        Me.TxtDiscountOrder.Name = "TxtDiscountOrder"
        Me.TxtDiscountOrder.ReadOnly = True
        Me.TxtDiscountOrder.Size = New System.Drawing.Size(142, 29)
        Me.TxtDiscountOrder.TabIndex = 106
        Me.TxtDiscountOrder.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'ChkStat
        Me.ChkStat.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkStat.AutoSize = True
        Me.ChkStat.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkStat.Location = New System.Drawing.Point(1138, 5)
        Me.ChkStat.Name = "ChkStat"
        Me.ChkStat.Size = New System.Drawing.Size(119, 25)
        Me.ChkStat.TabIndex = 108
        Me.ChkStat.Text = "محدویدت وضعیت"
        Me.ChkStat.UseVisualStyleBackColor = True
        'TextBox2
        Me.TextBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox2.BackColor = System.Drawing.Color.CadetBlue
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox2.Enabled = False
        Me.TextBox2.Location = New System.Drawing.Point(1243, 661)
        Me.TextBox2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.TextBox2.Multiline = True
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TextBox2.Size = New System.Drawing.Size(20, 20)
        Me.TextBox2.TabIndex = 109
        Me.TextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'LblConfirmedCustomer
        Me.LblConfirmedCustomer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblConfirmedCustomer.AutoSize = True
        Me.LblConfirmedCustomer.Location = New System.Drawing.Point(1143, 660)
        Me.LblConfirmedCustomer.Name = "LblConfirmedCustomer"
        Me.LblConfirmedCustomer.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.LblConfirmedCustomer.Size = New System.Drawing.Size(102, 21)
        Me.LblConfirmedCustomer.TabIndex = 110
        Me.LblConfirmedCustomer.Text = "مشتری تایید نشده"
        'LblNewCustomer
        Me.LblNewCustomer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblNewCustomer.AutoSize = True
        Me.LblNewCustomer.Location = New System.Drawing.Point(1043, 660)
        Me.LblNewCustomer.Name = "LblNewCustomer"
        Me.LblNewCustomer.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.LblNewCustomer.Size = New System.Drawing.Size(76, 21)
        Me.LblNewCustomer.TabIndex = 112
        Me.LblNewCustomer.Text = "مشتری مهمان"
        'TextBox3
        Me.TextBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox3.BackColor = System.Drawing.Color.Chocolate
        Me.TextBox3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox3.Enabled = False
        Me.TextBox3.Location = New System.Drawing.Point(1118, 661)
        Me.TextBox3.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.TextBox3.Multiline = True
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TextBox3.Size = New System.Drawing.Size(20, 20)
        Me.TextBox3.TabIndex = 114
        Me.TextBox3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'ClnId
        Me.ClnId.DataPropertyName = "id"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ClnId.DefaultCellStyle = DataGridViewCellStyle3
        Me.ClnId.HeaderText = "شماره سفارش"
        Me.ClnId.Name = "ClnId"
        Me.ClnId.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ClnId.Width = 90
        'ClnDate
        Me.ClnDate.DataPropertyName = "created_at"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ClnDate.DefaultCellStyle = DataGridViewCellStyle4
        Me.ClnDate.HeaderText = "تاریخ ثبت"
        Me.ClnDate.Name = "ClnDate"
        'ClnPeopleName
        Me.ClnPeopleName.DataPropertyName = "PeopleName"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.ClnPeopleName.DefaultCellStyle = DataGridViewCellStyle5
        Me.ClnPeopleName.HeaderText = "طرف حساب"
        Me.ClnPeopleName.Name = "ClnPeopleName"
        Me.ClnPeopleName.Width = 160
        'ClnCustomerName
        Me.ClnCustomerName.DataPropertyName = "CustomerName"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.ClnCustomerName.DefaultCellStyle = DataGridViewCellStyle6
        Me.ClnCustomerName.HeaderText = "مشخصات سفارش دهنده"
        Me.ClnCustomerName.Name = "ClnCustomerName"
        Me.ClnCustomerName.Width = 240
        'ClmAmount
        Me.ClmAmount.DataPropertyName = "total"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.Format = "N0"
        Me.ClmAmount.DefaultCellStyle = DataGridViewCellStyle7
        Me.ClmAmount.HeaderText = "مبلغ"
        Me.ClmAmount.Name = "ClmAmount"
        Me.ClmAmount.Width = 120
        'ClnDiscount
        Me.ClnDiscount.DataPropertyName = "total_discount"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.Format = "N0"
        Me.ClnDiscount.DefaultCellStyle = DataGridViewCellStyle8
        Me.ClnDiscount.HeaderText = "تخفیف"
        Me.ClnDiscount.Name = "ClnDiscount"
        Me.ClnDiscount.Width = 90
        'ClnPaymentMethod
        Me.ClnPaymentMethod.DataPropertyName = "PaymentMethod"
        Me.ClnPaymentMethod.HeaderText = "نحوه پرداخت"
        Me.ClnPaymentMethod.Name = "ClnPaymentMethod"
        Me.ClnPaymentMethod.Width = 130
        'ClnTell
        Me.ClnTell.DataPropertyName = "phone"
        Me.ClnTell.HeaderText = "تلفن"
        Me.ClnTell.Name = "ClnTell"
        Me.ClnTell.Width = 110
        'ClnCustomerAddress
        Me.ClnCustomerAddress.DataPropertyName = "CustomerAddress"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.ClnCustomerAddress.DefaultCellStyle = DataGridViewCellStyle9
        Me.ClnCustomerAddress.HeaderText = "آدرس"
        Me.ClnCustomerAddress.Name = "ClnCustomerAddress"
        Me.ClnCustomerAddress.Width = 400
        'ClnDesc
        Me.ClnDesc.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ClnDesc.DataPropertyName = "note"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.ClnDesc.DefaultCellStyle = DataGridViewCellStyle10
        Me.ClnDesc.HeaderText = "توضیحات"
        Me.ClnDesc.Name = "ClnDesc"
        'ClnState
        Me.ClnState.DataPropertyName = "status"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ClnState.DefaultCellStyle = DataGridViewCellStyle11
        Me.ClnState.HeaderText = "وضعیت"
        Me.ClnState.Name = "ClnState"
        Me.ClnState.Width = 110
        'ClnState1
        Me.ClnState1.DataPropertyName = "status1"
        Me.ClnState1.HeaderText = "ClnState1"
        Me.ClnState1.Name = "ClnState1"
        Me.ClnState1.Visible = False
        'ClnCustomerId
        Me.ClnCustomerId.DataPropertyName = "customer_id"
        Me.ClnCustomerId.HeaderText = "ClnCustomerId"
        Me.ClnCustomerId.Name = "ClnCustomerId"
        Me.ClnCustomerId.Visible = False
        'ClnCustomerStat
        Me.ClnCustomerStat.DataPropertyName = "CustomerStat"
        Me.ClnCustomerStat.HeaderText = "ClnCustomerStat"
        Me.ClnCustomerStat.Name = "ClnCustomerStat"
        Me.ClnCustomerStat.Visible = False
        Me.ClnCustomerStat.Width = 50
        'ClnPaymentType
        Me.ClnPaymentType.HeaderText = "ClnPaymentType"
        Me.ClnPaymentType.Name = "ClnPaymentType"
        Me.ClnPaymentType.Visible = False
        'FrmStoreOrder
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1273, 697)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.LblNewCustomer)
        Me.Controls.Add(Me.LblConfirmedCustomer)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.ChkStat)
        Me.Controls.Add(Me.LblDiscountOrder)
        Me.Controls.Add(Me.TxtDiscountOrder)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GrbStat)
        Me.Controls.Add(Me.LblMonOrder)
        Me.Controls.Add(Me.TxtMonOrder)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GrbAll)
        Me.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "FrmStoreOrder"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "سفارشات وب سایت"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GrbAll.ResumeLayout(False)
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GrbStat.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
