Partial Class FrmDarsadCostKala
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
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmDarsadCostKala))
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btnCalcEndCostbuy = New System.Windows.Forms.Button()
        Me.btnCalcEndCost = New System.Windows.Forms.Button()
        Me.BtnSearch = New System.Windows.Forms.Button()
        Me.BtnDel = New System.Windows.Forms.Button()
        Me.btnCalc = New System.Windows.Forms.Button()
        Me.BtnAdvance = New System.Windows.Forms.Button()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.Cln_Manualid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Name = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_EndFe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Buy = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnCostDesc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_PackagingCost = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Buy_Bazar = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_CostFinal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnDarsad1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnDarsad2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnDarsad3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Clndarsad4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnDarsad5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Cost = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_BCost = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_EndCost = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_CostLevel_4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Costlevel_5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_One = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Two = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Idkala = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_IdCodeOne = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_IdCodeTwo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_IdSabad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel9 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel7 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel8 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.RdoVizheh = New System.Windows.Forms.RadioButton()
        Me.RdoFifo = New System.Windows.Forms.RadioButton()
        Me.RdoMozon = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.ChkMultiKala = New System.Windows.Forms.CheckBox()
        Me.BtnMultiSelectKala = New System.Windows.Forms.Button()
        Me.ChkComSabad = New Janus.Windows.GridEX.EditControls.CheckedComboBox()
        Me.ChkSabad = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtSearch = New System.Windows.Forms.TextBox()
        Me.ChkOneGroup = New System.Windows.Forms.CheckBox()
        Me.ChkTwoGroup = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnFilter = New System.Windows.Forms.Button()
        Me.cmbTwoGroup = New System.Windows.Forms.ComboBox()
        Me.cmbOneGroup = New System.Windows.Forms.ComboBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.RdoFifoWMA = New System.Windows.Forms.RadioButton()
        Me.GroupBox2.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.btnCalcEndCostbuy)
        Me.GroupBox2.Controls.Add(Me.btnCalcEndCost)
        Me.GroupBox2.Controls.Add(Me.BtnSearch)
        Me.GroupBox2.Controls.Add(Me.BtnDel)
        Me.GroupBox2.Controls.Add(Me.btnCalc)
        Me.GroupBox2.Controls.Add(Me.BtnAdvance)
        Me.GroupBox2.Controls.Add(Me.DGV)
        Me.GroupBox2.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(3, 122)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox2.Size = New System.Drawing.Size(1118, 462)
        Me.GroupBox2.TabIndex = 34
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "انتخاب کالا"
        '
        'btnCalcEndCostbuy
        '
        Me.btnCalcEndCostbuy.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCalcEndCostbuy.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnCalcEndCostbuy.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCalcEndCostbuy.Location = New System.Drawing.Point(156, 423)
        Me.btnCalcEndCostbuy.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnCalcEndCostbuy.Name = "btnCalcEndCostbuy"
        Me.btnCalcEndCostbuy.Size = New System.Drawing.Size(150, 31)
        Me.btnCalcEndCostbuy.TabIndex = 23
        Me.btnCalcEndCostbuy.Text = "محاسبه قیمت آخرین خرید"
        Me.btnCalcEndCostbuy.UseVisualStyleBackColor = True
        '
        'btnCalcEndCost
        '
        Me.btnCalcEndCost.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCalcEndCost.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnCalcEndCost.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCalcEndCost.Location = New System.Drawing.Point(16, 423)
        Me.btnCalcEndCost.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnCalcEndCost.Name = "btnCalcEndCost"
        Me.btnCalcEndCost.Size = New System.Drawing.Size(132, 31)
        Me.btnCalcEndCost.TabIndex = 5
        Me.btnCalcEndCost.Text = "محاسبه قیمت تمام شده"
        Me.btnCalcEndCost.UseVisualStyleBackColor = True
        '
        'BtnSearch
        '
        Me.BtnSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSearch.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BtnSearch.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSearch.Location = New System.Drawing.Point(700, 423)
        Me.BtnSearch.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.BtnSearch.Name = "BtnSearch"
        Me.BtnSearch.Size = New System.Drawing.Size(132, 31)
        Me.BtnSearch.TabIndex = 3
        Me.BtnSearch.Text = "جستجو"
        Me.BtnSearch.UseVisualStyleBackColor = True
        Me.BtnSearch.Visible = False
        '
        'BtnDel
        '
        Me.BtnDel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnDel.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BtnDel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnDel.Location = New System.Drawing.Point(840, 423)
        Me.BtnDel.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.BtnDel.Name = "BtnDel"
        Me.BtnDel.Size = New System.Drawing.Size(132, 31)
        Me.BtnDel.TabIndex = 4
        Me.BtnDel.Text = "حذف همه"
        Me.BtnDel.UseVisualStyleBackColor = True
        '
        'btnCalc
        '
        Me.btnCalc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCalc.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnCalc.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCalc.Location = New System.Drawing.Point(126, 741)
        Me.btnCalc.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnCalc.Name = "btnCalc"
        Me.btnCalc.Size = New System.Drawing.Size(161, 45)
        Me.btnCalc.TabIndex = 22
        Me.btnCalc.Text = "محاسبه مجدد قیمت"
        Me.btnCalc.UseVisualStyleBackColor = True
        Me.btnCalc.Visible = False
        '
        'BtnAdvance
        '
        Me.BtnAdvance.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnAdvance.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BtnAdvance.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnAdvance.Location = New System.Drawing.Point(976, 423)
        Me.BtnAdvance.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.BtnAdvance.Name = "BtnAdvance"
        Me.BtnAdvance.Size = New System.Drawing.Size(132, 31)
        Me.BtnAdvance.TabIndex = 2
        Me.BtnAdvance.Text = "انتخاب پیشرفته"
        Me.BtnAdvance.UseVisualStyleBackColor = True
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_Manualid, Me.Cln_Name, Me.Cln_EndFe, Me.Cln_Buy, Me.ClnCostDesc, Me.Cln_PackagingCost, Me.Cln_Buy_Bazar, Me.Cln_CostFinal, Me.ClnDarsad1, Me.ClnDarsad2, Me.ClnDarsad3, Me.Clndarsad4, Me.ClnDarsad5, Me.Cln_Cost, Me.Cln_BCost, Me.Cln_EndCost, Me.Cln_CostLevel_4, Me.Cln_Costlevel_5, Me.Cln_One, Me.Cln_Two, Me.Cln_Idkala, Me.Cln_IdCodeOne, Me.Cln_IdCodeTwo, Me.Cln_Id, Me.Cln_IdSabad})
        Me.DGV.Location = New System.Drawing.Point(8, 25)
        Me.DGV.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.DGV.MultiSelect = False
        Me.DGV.Name = "DGV"
        Me.DGV.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DGV.Size = New System.Drawing.Size(1102, 390)
        Me.DGV.TabIndex = 1
        '
        'Cln_Manualid
        '
        Me.Cln_Manualid.DataPropertyName = "Manualid"
        Me.Cln_Manualid.HeaderText = "کد دستی"
        Me.Cln_Manualid.Name = "Cln_Manualid"
        Me.Cln_Manualid.ReadOnly = True
        '
        'Cln_Name
        '
        Me.Cln_Name.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Cln_Name.DataPropertyName = "Nam"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Cln_Name.DefaultCellStyle = DataGridViewCellStyle2
        Me.Cln_Name.HeaderText = "نام کالا"
        Me.Cln_Name.MaxInputLength = 100
        Me.Cln_Name.MinimumWidth = 220
        Me.Cln_Name.Name = "Cln_Name"
        Me.Cln_Name.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'Cln_EndFe
        '
        Me.Cln_EndFe.DataPropertyName = "EndFe"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.Format = "N0"
        DataGridViewCellStyle3.NullValue = "0"
        Me.Cln_EndFe.DefaultCellStyle = DataGridViewCellStyle3
        Me.Cln_EndFe.HeaderText = "قیمت تمام شده"
        Me.Cln_EndFe.Name = "Cln_EndFe"
        Me.Cln_EndFe.ReadOnly = True
        '
        'Cln_Buy
        '
        Me.Cln_Buy.DataPropertyName = "costBuy"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.Format = "N0"
        DataGridViewCellStyle4.NullValue = "0"
        Me.Cln_Buy.DefaultCellStyle = DataGridViewCellStyle4
        Me.Cln_Buy.HeaderText = "قیمت خرید"
        Me.Cln_Buy.Name = "Cln_Buy"
        Me.Cln_Buy.ReadOnly = True
        Me.Cln_Buy.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Cln_Buy.Width = 90
        '
        'ClnCostDesc
        '
        Me.ClnCostDesc.DataPropertyName = "CostDesc"
        Me.ClnCostDesc.HeaderText = "توضیحات"
        Me.ClnCostDesc.Name = "ClnCostDesc"
        Me.ClnCostDesc.Width = 160
        '
        'Cln_PackagingCost
        '
        Me.Cln_PackagingCost.DataPropertyName = "PackagingCost"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.Format = "N0"
        DataGridViewCellStyle5.NullValue = "0"
        Me.Cln_PackagingCost.DefaultCellStyle = DataGridViewCellStyle5
        Me.Cln_PackagingCost.HeaderText = "هزینه بسته بندی"
        Me.Cln_PackagingCost.Name = "Cln_PackagingCost"
        '
        'Cln_Buy_Bazar
        '
        Me.Cln_Buy_Bazar.DataPropertyName = "CostBazar"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.Format = "N0"
        DataGridViewCellStyle6.NullValue = "0"
        Me.Cln_Buy_Bazar.DefaultCellStyle = DataGridViewCellStyle6
        Me.Cln_Buy_Bazar.HeaderText = "قیمت بازار"
        Me.Cln_Buy_Bazar.Name = "Cln_Buy_Bazar"
        '
        'Cln_CostFinal
        '
        Me.Cln_CostFinal.DataPropertyName = "CostFinal"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.Format = "N0"
        DataGridViewCellStyle7.NullValue = "0"
        Me.Cln_CostFinal.DefaultCellStyle = DataGridViewCellStyle7
        Me.Cln_CostFinal.HeaderText = "قیمت نهایی"
        Me.Cln_CostFinal.Name = "Cln_CostFinal"
        '
        'ClnDarsad1
        '
        Me.ClnDarsad1.DataPropertyName = "Darsad1"
        DataGridViewCellStyle8.NullValue = "0"
        Me.ClnDarsad1.DefaultCellStyle = DataGridViewCellStyle8
        Me.ClnDarsad1.HeaderText = "درصد1"
        Me.ClnDarsad1.Name = "ClnDarsad1"
        Me.ClnDarsad1.Width = 45
        '
        'ClnDarsad2
        '
        Me.ClnDarsad2.DataPropertyName = "Darsad2"
        DataGridViewCellStyle9.NullValue = "0"
        Me.ClnDarsad2.DefaultCellStyle = DataGridViewCellStyle9
        Me.ClnDarsad2.HeaderText = "درصد2"
        Me.ClnDarsad2.Name = "ClnDarsad2"
        Me.ClnDarsad2.Width = 45
        '
        'ClnDarsad3
        '
        Me.ClnDarsad3.DataPropertyName = "Darsad3"
        DataGridViewCellStyle10.NullValue = "0"
        Me.ClnDarsad3.DefaultCellStyle = DataGridViewCellStyle10
        Me.ClnDarsad3.HeaderText = "درصد3"
        Me.ClnDarsad3.Name = "ClnDarsad3"
        Me.ClnDarsad3.Width = 45
        '
        'Clndarsad4
        '
        Me.Clndarsad4.DataPropertyName = "Darsad4"
        DataGridViewCellStyle11.NullValue = "0"
        Me.Clndarsad4.DefaultCellStyle = DataGridViewCellStyle11
        Me.Clndarsad4.HeaderText = "درصد4"
        Me.Clndarsad4.Name = "Clndarsad4"
        Me.Clndarsad4.Width = 45
        '
        'ClnDarsad5
        '
        Me.ClnDarsad5.DataPropertyName = "Darsad5"
        DataGridViewCellStyle12.NullValue = "0"
        Me.ClnDarsad5.DefaultCellStyle = DataGridViewCellStyle12
        Me.ClnDarsad5.HeaderText = "درصد5"
        Me.ClnDarsad5.Name = "ClnDarsad5"
        Me.ClnDarsad5.Width = 50
        '
        'Cln_Cost
        '
        Me.Cln_Cost.DataPropertyName = "CostSmalKala"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle13.Format = "N0"
        DataGridViewCellStyle13.NullValue = "0"
        Me.Cln_Cost.DefaultCellStyle = DataGridViewCellStyle13
        Me.Cln_Cost.HeaderText = "سطح1"
        Me.Cln_Cost.MaxInputLength = 20
        Me.Cln_Cost.Name = "Cln_Cost"
        Me.Cln_Cost.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'Cln_BCost
        '
        Me.Cln_BCost.DataPropertyName = "CostBigKala"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle14.Format = "N0"
        DataGridViewCellStyle14.NullValue = "0"
        Me.Cln_BCost.DefaultCellStyle = DataGridViewCellStyle14
        Me.Cln_BCost.HeaderText = "سطح2"
        Me.Cln_BCost.Name = "Cln_BCost"
        Me.Cln_BCost.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Cln_BCost.Width = 117
        '
        'Cln_EndCost
        '
        Me.Cln_EndCost.DataPropertyName = "EndCost"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle15.Format = "N0"
        DataGridViewCellStyle15.NullValue = "0"
        Me.Cln_EndCost.DefaultCellStyle = DataGridViewCellStyle15
        Me.Cln_EndCost.HeaderText = "سطح3"
        Me.Cln_EndCost.Name = "Cln_EndCost"
        Me.Cln_EndCost.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'Cln_CostLevel_4
        '
        Me.Cln_CostLevel_4.DataPropertyName = "CostLevel_4"
        DataGridViewCellStyle16.Format = "N0"
        DataGridViewCellStyle16.NullValue = "0"
        Me.Cln_CostLevel_4.DefaultCellStyle = DataGridViewCellStyle16
        Me.Cln_CostLevel_4.HeaderText = "سطح 4"
        Me.Cln_CostLevel_4.Name = "Cln_CostLevel_4"
        Me.Cln_CostLevel_4.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'Cln_Costlevel_5
        '
        Me.Cln_Costlevel_5.DataPropertyName = "CostLevel_5"
        DataGridViewCellStyle17.Format = "N0"
        DataGridViewCellStyle17.NullValue = "0"
        Me.Cln_Costlevel_5.DefaultCellStyle = DataGridViewCellStyle17
        Me.Cln_Costlevel_5.HeaderText = "سطح 5"
        Me.Cln_Costlevel_5.Name = "Cln_CostLevel_5"
        Me.Cln_Costlevel_5.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'Cln_One
        '
        Me.Cln_One.DataPropertyName = "NamOne"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle18.BackColor = System.Drawing.Color.Gainsboro
        Me.Cln_One.DefaultCellStyle = DataGridViewCellStyle18
        Me.Cln_One.HeaderText = "گروه اصلی"
        Me.Cln_One.Name = "Cln_One"
        Me.Cln_One.ReadOnly = True
        Me.Cln_One.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Cln_One.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Cln_One.Visible = False
        Me.Cln_One.Width = 107
        '
        'Cln_Two
        '
        Me.Cln_Two.DataPropertyName = "NamTwo"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle19.BackColor = System.Drawing.Color.Gainsboro
        Me.Cln_Two.DefaultCellStyle = DataGridViewCellStyle19
        Me.Cln_Two.HeaderText = "گروه فرعی"
        Me.Cln_Two.Name = "Cln_Two"
        Me.Cln_Two.ReadOnly = True
        Me.Cln_Two.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Cln_Two.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Cln_Two.Visible = False
        Me.Cln_Two.Width = 107
        '
        'Cln_Idkala
        '
        Me.Cln_Idkala.DataPropertyName = "IdKala"
        Me.Cln_Idkala.HeaderText = "IdKala"
        Me.Cln_Idkala.Name = "Cln_Idkala"
        Me.Cln_Idkala.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Cln_Idkala.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Cln_Idkala.Visible = False
        '
        'Cln_IdCodeOne
        '
        Me.Cln_IdCodeOne.DataPropertyName = "IdCodeOne"
        Me.Cln_IdCodeOne.HeaderText = "کدگروه اصلی"
        Me.Cln_IdCodeOne.Name = "Cln_IdCodeOne"
        Me.Cln_IdCodeOne.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Cln_IdCodeOne.Visible = False
        '
        'Cln_IdCodeTwo
        '
        Me.Cln_IdCodeTwo.DataPropertyName = "IdCodeTwo"
        Me.Cln_IdCodeTwo.HeaderText = "کدگروه فرعی"
        Me.Cln_IdCodeTwo.Name = "Cln_IdCodeTwo"
        Me.Cln_IdCodeTwo.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Cln_IdCodeTwo.Visible = False
        '
        'Cln_Id
        '
        Me.Cln_Id.DataPropertyName = "Id"
        Me.Cln_Id.HeaderText = "Id"
        Me.Cln_Id.Name = "Cln_Id"
        Me.Cln_Id.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Cln_Id.Visible = False
        '
        'Cln_IdSabad
        '
        Me.Cln_IdSabad.DataPropertyName = "IdSabad"
        Me.Cln_IdSabad.HeaderText = "IdSabad"
        Me.Cln_IdSabad.Name = "Cln_IdSabad"
        Me.Cln_IdSabad.Visible = False
        '
        'BtnSave
        '
        Me.BtnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSave.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BtnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSave.Location = New System.Drawing.Point(1016, 596)
        Me.BtnSave.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(100, 33)
        Me.BtnSave.TabIndex = 10
        Me.BtnSave.Text = "ذخیره"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'BtnCancel
        '
        Me.BtnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnCancel.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BtnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnCancel.Location = New System.Drawing.Point(908, 596)
        Me.BtnCancel.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(100, 33)
        Me.BtnCancel.TabIndex = 11
        Me.BtnCancel.Text = "انصراف"
        Me.BtnCancel.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.Transparent
        Me.StatusStrip1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2, Me.ToolStripStatusLabel3, Me.ToolStripStatusLabel4, Me.ToolStripStatusLabel5, Me.ToolStripStatusLabel9, Me.ToolStripStatusLabel7, Me.ToolStripStatusLabel8})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 632)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.ManagerRenderMode
        Me.StatusStrip1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StatusStrip1.Size = New System.Drawing.Size(1125, 29)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 35
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel1.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(54, 24)
        Me.ToolStripStatusLabel1.Text = "F1 راهنما"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel2.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(55, 24)
        Me.ToolStripStatusLabel2.Text = "F2 ذخیره"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel3.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(60, 24)
        Me.ToolStripStatusLabel3.Text = "F3 انصراف"
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel4.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(73, 24)
        Me.ToolStripStatusLabel4.Text = "F4 حذف همه"
        '
        'ToolStripStatusLabel5
        '
        Me.ToolStripStatusLabel5.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel5.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        Me.ToolStripStatusLabel5.Size = New System.Drawing.Size(63, 24)
        Me.ToolStripStatusLabel5.Text = "F5 بازخوانی"
        '
        'ToolStripStatusLabel9
        '
        Me.ToolStripStatusLabel9.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel9.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel9.Name = "ToolStripStatusLabel9"
        Me.ToolStripStatusLabel9.Size = New System.Drawing.Size(92, 24)
        Me.ToolStripStatusLabel9.Text = "F6 انتخاب پیشرفته"
        '
        'ToolStripStatusLabel7
        '
        Me.ToolStripStatusLabel7.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel7.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel7.Name = "ToolStripStatusLabel7"
        Me.ToolStripStatusLabel7.Size = New System.Drawing.Size(103, 24)
        Me.ToolStripStatusLabel7.Text = "Delete حذف سطر "
        '
        'ToolStripStatusLabel8
        '
        Me.ToolStripStatusLabel8.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel8.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel8.Name = "ToolStripStatusLabel8"
        Me.ToolStripStatusLabel8.Size = New System.Drawing.Size(64, 24)
        Me.ToolStripStatusLabel8.Text = "ESC خروج"
        '
        'RdoVizheh
        '
        Me.RdoVizheh.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RdoVizheh.AutoSize = True
        Me.RdoVizheh.Location = New System.Drawing.Point(510, 598)
        Me.RdoVizheh.Name = "RdoVizheh"
        Me.RdoVizheh.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RdoVizheh.Size = New System.Drawing.Size(92, 25)
        Me.RdoVizheh.TabIndex = 95
        Me.RdoVizheh.Text = "شناسایی ویژه"
        Me.RdoVizheh.UseVisualStyleBackColor = True
        Me.RdoVizheh.Visible = False
        '
        'RdoFifo
        '
        Me.RdoFifo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RdoFifo.AutoSize = True
        Me.RdoFifo.Location = New System.Drawing.Point(608, 598)
        Me.RdoFifo.Name = "RdoFifo"
        Me.RdoFifo.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RdoFifo.Size = New System.Drawing.Size(58, 25)
        Me.RdoFifo.TabIndex = 94
        Me.RdoFifo.Text = "FIFO"
        Me.RdoFifo.UseVisualStyleBackColor = True
        Me.RdoFifo.Visible = False
        '
        'RdoMozon
        '
        Me.RdoMozon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RdoMozon.AutoSize = True
        Me.RdoMozon.Checked = True
        Me.RdoMozon.Location = New System.Drawing.Point(672, 598)
        Me.RdoMozon.Name = "RdoMozon"
        Me.RdoMozon.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RdoMozon.Size = New System.Drawing.Size(96, 25)
        Me.RdoMozon.TabIndex = 93
        Me.RdoMozon.TabStop = True
        Me.RdoMozon.Text = "میانگین موزون"
        Me.RdoMozon.UseVisualStyleBackColor = True
        Me.RdoMozon.Visible = False
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(774, 600)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(113, 21)
        Me.Label1.TabIndex = 92
        Me.Label1.Text = "فرمول محاسبه قیمت:"
        Me.Label1.Visible = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.ChkMultiKala)
        Me.GroupBox3.Controls.Add(Me.BtnMultiSelectKala)
        Me.GroupBox3.Controls.Add(Me.ChkComSabad)
        Me.GroupBox3.Controls.Add(Me.ChkSabad)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.TxtSearch)
        Me.GroupBox3.Controls.Add(Me.ChkOneGroup)
        Me.GroupBox3.Controls.Add(Me.ChkTwoGroup)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.btnFilter)
        Me.GroupBox3.Controls.Add(Me.cmbTwoGroup)
        Me.GroupBox3.Controls.Add(Me.cmbOneGroup)
        Me.GroupBox3.Controls.Add(Me.TextBox2)
        Me.GroupBox3.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(6, 16)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox3.Size = New System.Drawing.Size(1110, 98)
        Me.GroupBox3.TabIndex = 96
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "محدودیت گروه کالا"
        '
        'ChkMultiKala
        '
        Me.ChkMultiKala.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkMultiKala.AutoSize = True
        Me.ChkMultiKala.Location = New System.Drawing.Point(713, 61)
        Me.ChkMultiKala.Name = "ChkMultiKala"
        Me.ChkMultiKala.Size = New System.Drawing.Size(67, 25)
        Me.ChkMultiKala.TabIndex = 114
        Me.ChkMultiKala.Text = "چند کالا"
        Me.ChkMultiKala.UseVisualStyleBackColor = True
        '
        'BtnMultiSelectKala
        '
        Me.BtnMultiSelectKala.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnMultiSelectKala.Enabled = False
        Me.BtnMultiSelectKala.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BtnMultiSelectKala.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnMultiSelectKala.Location = New System.Drawing.Point(487, 57)
        Me.BtnMultiSelectKala.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.BtnMultiSelectKala.Name = "BtnMultiSelectKala"
        Me.BtnMultiSelectKala.Size = New System.Drawing.Size(209, 31)
        Me.BtnMultiSelectKala.TabIndex = 113
        Me.BtnMultiSelectKala.Text = "لیست جستجوی پیشرفته"
        Me.BtnMultiSelectKala.UseVisualStyleBackColor = True
        '
        'ChkComSabad
        '
        Me.ChkComSabad.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkComSabad.ComboStyle = CType(1, Janus.Windows.GridEX.ComboStyle)
        Me.ChkComSabad.ControlStyle.ButtonAppearance = CType(3, Janus.Windows.GridEX.ButtonAppearance)
        GridEXLayout1.LayoutString = resources.GetString("ChkComSabad_DesignTimeLayout.LayoutString")
        Me.ChkComSabad.DesignTimeLayout = GridEXLayout1
        Me.ChkComSabad.DropDownButtonsVisible = False
        Me.ChkComSabad.DropDownDisplayMember = "SabadName"
        Me.ChkComSabad.DropDownValueMember = "IdSabad"
        Me.ChkComSabad.Enabled = False
        Me.ChkComSabad.FlatBorderColor = System.Drawing.SystemColors.ActiveBorder
        Me.ChkComSabad.HoverMode = CType(1, Janus.Windows.GridEX.HoverMode)
        Me.ChkComSabad.Location = New System.Drawing.Point(811, 61)
        Me.ChkComSabad.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ChkComSabad.Name = "ChkComSabad"
        Me.ChkComSabad.SaveSettings = False
        Me.ChkComSabad.Size = New System.Drawing.Size(199, 29)
        Me.ChkComSabad.TabIndex = 112
        Me.ChkComSabad.ValueItemDataMember = "(None)"
        Me.ChkComSabad.ValuesDataMember = Nothing
        '
        'ChkSabad
        '
        Me.ChkSabad.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkSabad.AutoSize = True
        Me.ChkSabad.Location = New System.Drawing.Point(1023, 61)
        Me.ChkSabad.Name = "ChkSabad"
        Me.ChkSabad.Size = New System.Drawing.Size(69, 25)
        Me.ChkSabad.TabIndex = 111
        Me.ChkSabad.Text = "سبد کالا"
        Me.ChkSabad.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(401, 31)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(43, 21)
        Me.Label3.TabIndex = 28
        Me.Label3.Text = "نام کالا"
        '
        'TxtSearch
        '
        Me.TxtSearch.Location = New System.Drawing.Point(124, 26)
        Me.TxtSearch.Name = "TxtSearch"
        Me.TxtSearch.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtSearch.Size = New System.Drawing.Size(271, 29)
        Me.TxtSearch.TabIndex = 27
        '
        'ChkOneGroup
        '
        Me.ChkOneGroup.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkOneGroup.AutoSize = True
        Me.ChkOneGroup.Location = New System.Drawing.Point(1013, 26)
        Me.ChkOneGroup.Name = "ChkOneGroup"
        Me.ChkOneGroup.Size = New System.Drawing.Size(79, 25)
        Me.ChkOneGroup.TabIndex = 26
        Me.ChkOneGroup.Text = "گروه اصلی"
        Me.ChkOneGroup.UseVisualStyleBackColor = True
        '
        'ChkTwoGroup
        '
        Me.ChkTwoGroup.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkTwoGroup.AutoSize = True
        Me.ChkTwoGroup.Enabled = False
        Me.ChkTwoGroup.Location = New System.Drawing.Point(699, 28)
        Me.ChkTwoGroup.Name = "ChkTwoGroup"
        Me.ChkTwoGroup.Size = New System.Drawing.Size(81, 25)
        Me.ChkTwoGroup.TabIndex = 25
        Me.ChkTwoGroup.Text = "گروه فرعی"
        Me.ChkTwoGroup.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.Location = New System.Drawing.Point(961, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(0, 21)
        Me.Label2.TabIndex = 24
        Me.Label2.Visible = False
        '
        'btnFilter
        '
        Me.btnFilter.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnFilter.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnFilter.Location = New System.Drawing.Point(36, 25)
        Me.btnFilter.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnFilter.Name = "btnFilter"
        Me.btnFilter.Size = New System.Drawing.Size(71, 30)
        Me.btnFilter.TabIndex = 22
        Me.btnFilter.Text = "نمایش"
        Me.btnFilter.UseVisualStyleBackColor = True
        '
        'cmbTwoGroup
        '
        Me.cmbTwoGroup.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbTwoGroup.Enabled = False
        Me.cmbTwoGroup.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmbTwoGroup.FormattingEnabled = True
        Me.cmbTwoGroup.Location = New System.Drawing.Point(487, 26)
        Me.cmbTwoGroup.Name = "cmbTwoGroup"
        Me.cmbTwoGroup.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmbTwoGroup.Size = New System.Drawing.Size(209, 29)
        Me.cmbTwoGroup.TabIndex = 1
        '
        'cmbOneGroup
        '
        Me.cmbOneGroup.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbOneGroup.Enabled = False
        Me.cmbOneGroup.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmbOneGroup.FormattingEnabled = True
        Me.cmbOneGroup.Location = New System.Drawing.Point(811, 26)
        Me.cmbOneGroup.Name = "cmbOneGroup"
        Me.cmbOneGroup.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmbOneGroup.Size = New System.Drawing.Size(199, 29)
        Me.cmbOneGroup.TabIndex = 0
        '
        'TextBox2
        '
        Me.TextBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox2.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBox2.Location = New System.Drawing.Point(874, 26)
        Me.TextBox2.MaxLength = 30
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(50, 29)
        Me.TextBox2.TabIndex = 16
        '
        'RdoFifoWMA
        '
        Me.RdoFifoWMA.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RdoFifoWMA.AutoSize = True
        Me.RdoFifoWMA.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.RdoFifoWMA.Location = New System.Drawing.Point(368, 600)
        Me.RdoFifoWMA.Name = "RdoFifoWMA"
        Me.RdoFifoWMA.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RdoFifoWMA.Size = New System.Drawing.Size(136, 25)
        Me.RdoFifoWMA.TabIndex = 97
        Me.RdoFifoWMA.Text = "میانگین موزون متحرک"
        Me.RdoFifoWMA.UseVisualStyleBackColor = True
        '
        'FrmDarsadCostKala
        '
        Me.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1125, 661)
        Me.Controls.Add(Me.RdoFifoWMA)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.RdoVizheh)
        Me.Controls.Add(Me.RdoFifo)
        Me.Controls.Add(Me.RdoMozon)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.BtnCancel)
        Me.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "FrmDarsadCostKala"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "قیمت گذاری کالا"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
