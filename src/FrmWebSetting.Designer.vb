Partial Class FrmWebSetting
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ChkComLanguage_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmWebSetting))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.txtIP = New System.Windows.Forms.TextBox()
        Me.txtPort = New System.Windows.Forms.TextBox()
        Me.txtCompanyName = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblState = New System.Windows.Forms.Label()
        Me.PicProccess = New System.Windows.Forms.PictureBox()
        Me.lblId = New System.Windows.Forms.Label()
        Me.lblIdCompany = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LblUpdateTime = New System.Windows.Forms.Label()
        Me.TimeValue = New System.Windows.Forms.NumericUpDown()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox25 = New System.Windows.Forms.GroupBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.TxtForceUpdateVersion = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.GroupBox17 = New System.Windows.Forms.GroupBox()
        Me.RdoOfline = New System.Windows.Forms.RadioButton()
        Me.RdoOnline = New System.Windows.Forms.RadioButton()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.TxtGroupName = New System.Windows.Forms.TextBox()
        Me.TxtIdGroup = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.TxtPeopleName = New System.Windows.Forms.TextBox()
        Me.TxtIdPeople = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.CmbMoneyType = New System.Windows.Forms.ComboBox()
        Me.LblTypeMoney = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.GroupBox23 = New System.Windows.Forms.GroupBox()
        Me.RdoKolBase = New System.Windows.Forms.RadioButton()
        Me.RdoJozBase = New System.Windows.Forms.RadioButton()
        Me.ChkDiscountType = New System.Windows.Forms.CheckBox()
        Me.GroupBox16 = New System.Windows.Forms.GroupBox()
        Me.RdologinByUser = New System.Windows.Forms.RadioButton()
        Me.RdoLoginBySMS = New System.Windows.Forms.RadioButton()
        Me.ChkAutoLogin = New System.Windows.Forms.CheckBox()
        Me.GrBoxDiscount = New System.Windows.Forms.GroupBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.CmbDiscountLevel = New System.Windows.Forms.ComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TxtAllowedDeactiveDays = New System.Windows.Forms.TextBox()
        Me.ChkAllowedDeactiveDays = New System.Windows.Forms.CheckBox()
        Me.ChkShowTextCost = New System.Windows.Forms.CheckBox()
        Me.TxtShowTextCost = New System.Windows.Forms.TextBox()
        Me.ChkQuickFactorSubmit = New System.Windows.Forms.CheckBox()
        Me.ChkRelationCustomerWithAnbar = New System.Windows.Forms.CheckBox()
        Me.ChkSelectGroupInregistration = New System.Windows.Forms.CheckBox()
        Me.ChkcheckCustomerCredit = New System.Windows.Forms.CheckBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.TxtkalaCountPerPage = New System.Windows.Forms.TextBox()
        Me.ChkControlCount = New System.Windows.Forms.CheckBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.ChkCheckPic = New System.Windows.Forms.CheckBox()
        Me.BtnDiscountGetPaySanad = New System.Windows.Forms.Button()
        Me.ChkShowOnlineCount = New System.Windows.Forms.CheckBox()
        Me.ChkShowDiffJozCount = New System.Windows.Forms.CheckBox()
        Me.ChkAutoGift = New System.Windows.Forms.CheckBox()
        Me.ChkEditInfo = New System.Windows.Forms.CheckBox()
        Me.ChkEditPoint = New System.Windows.Forms.CheckBox()
        Me.ChkEnableJozSell = New System.Windows.Forms.CheckBox()
        Me.ChkShowCustomerCost = New System.Windows.Forms.CheckBox()
        Me.ChkForcedUpdate = New System.Windows.Forms.CheckBox()
        Me.ChkShowMojody = New System.Windows.Forms.CheckBox()
        Me.ChkShowCost = New System.Windows.Forms.CheckBox()
        Me.chkMojodyMosbat = New System.Windows.Forms.CheckBox()
        Me.chkHaveCost = New System.Windows.Forms.CheckBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox24 = New System.Windows.Forms.GroupBox()
        Me.ChkComLanguage = New Janus.Windows.GridEX.EditControls.CheckedComboBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.GroupBox22 = New System.Windows.Forms.GroupBox()
        Me.ChkActiveSplash = New System.Windows.Forms.CheckBox()
        Me.BtnSplash = New System.Windows.Forms.Button()
        Me.GroupBox21 = New System.Windows.Forms.GroupBox()
        Me.ChkVahed2 = New System.Windows.Forms.CheckBox()
        Me.ChkVahed1 = New System.Windows.Forms.CheckBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.TxtVahed1 = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.TxtVahed2 = New System.Windows.Forms.TextBox()
        Me.GroupBox19 = New System.Windows.Forms.GroupBox()
        Me.ComboSortKala = New System.Windows.Forms.ComboBox()
        Me.GroupBox18 = New System.Windows.Forms.GroupBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.TxtTellWhatsapp = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.TxtinsagramLink = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.TxtWebSiteLink = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.TxtTelegramLink = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.TxtUpdateLink = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TxtVideoLink = New System.Windows.Forms.TextBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.BtnThemeName = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TxtIdSelectTheme = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.BtnBanner = New System.Windows.Forms.Button()
        Me.ChkBaner1 = New System.Windows.Forms.CheckBox()
        Me.ChkBaner2 = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ChkPopularKala = New System.Windows.Forms.CheckBox()
        Me.ChkProfitMariginKala = New System.Windows.Forms.CheckBox()
        Me.ChkNewKala = New System.Windows.Forms.CheckBox()
        Me.ChkCluster = New System.Windows.Forms.CheckBox()
        Me.ChkProposedKala = New System.Windows.Forms.CheckBox()
        Me.ChkBestSellKala = New System.Windows.Forms.CheckBox()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.TxtBankName = New System.Windows.Forms.TextBox()
        Me.TxtDistributeName = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TxtIdDistribute = New System.Windows.Forms.TextBox()
        Me.TxtIdBank = New System.Windows.Forms.TextBox()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.BtnZarinPalBrowse = New System.Windows.Forms.Button()
        Me.TxtZarinPalId = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.ChkCash = New System.Windows.Forms.CheckBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TxtDayChk = New System.Windows.Forms.TextBox()
        Me.TxtLendDay = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TxtHybridPay = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TxtOnlinePay = New System.Windows.Forms.TextBox()
        Me.ChkCheck = New System.Windows.Forms.CheckBox()
        Me.ChkLend = New System.Windows.Forms.CheckBox()
        Me.ChkHybrid = New System.Windows.Forms.CheckBox()
        Me.ChkInternetPay = New System.Windows.Forms.CheckBox()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.TxtRules = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.GroupBox20 = New System.Windows.Forms.GroupBox()
        Me.ChkSMSInSavaFactor = New System.Windows.Forms.CheckBox()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.BtnSMSPanel = New System.Windows.Forms.Button()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.TxtSMSNumber2 = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TxtSMSNumber1 = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.TxtSMSPass = New System.Windows.Forms.TextBox()
        Me.TxtSMSUser = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.CachedCrp_Accounting_SodKhales1 = New CYVOVO.CachedCrp_Accounting_SodKhales()
        Me.BtnSave1 = New System.Windows.Forms.Button()
        Me.BtnDel1 = New System.Windows.Forms.Button()
        Me.BtnCancel1 = New System.Windows.Forms.Button()
        Me.BtnAdd1 = New System.Windows.Forms.Button()
        Me.btnEdit1 = New System.Windows.Forms.Button()
        Me.Btndefault1 = New System.Windows.Forms.Button()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.Cln_Active = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Cln_OrderIndex = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_ContentId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_ContentType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_RowType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_NameStructure = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.Cln_Id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BtnUp1 = New System.Windows.Forms.Button()
        Me.BtnDown1 = New System.Windows.Forms.Button()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.CmbRowType = New System.Windows.Forms.ComboBox()
        Me.ChkActive = New System.Windows.Forms.CheckBox()
        Me.LblContentType = New System.Windows.Forms.Label()
        Me.CmbContentType = New System.Windows.Forms.ComboBox()
        Me.LblContentId = New System.Windows.Forms.Label()
        Me.TxtContentName = New System.Windows.Forms.TextBox()
        Me.TxtContentId = New System.Windows.Forms.TextBox()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.PicProccess, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TimeValue, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox25.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox23.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.GrBoxDiscount.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox24.SuspendLayout()
        Me.GroupBox22.SuspendLayout()
        Me.GroupBox21.SuspendLayout()
        Me.GroupBox19.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.GroupBox20.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtIP
        '
        Me.txtIP.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtIP.Location = New System.Drawing.Point(42, 23)
        Me.txtIP.Name = "txtIP"
        Me.txtIP.Size = New System.Drawing.Size(374, 29)
        Me.txtIP.TabIndex = 0
        '
        'txtPort
        '
        Me.txtPort.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPort.Location = New System.Drawing.Point(42, 69)
        Me.txtPort.Name = "txtPort"
        Me.txtPort.Size = New System.Drawing.Size(374, 29)
        Me.txtPort.TabIndex = 1
        '
        'txtCompanyName
        '
        Me.txtCompanyName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCompanyName.Location = New System.Drawing.Point(42, 111)
        Me.txtCompanyName.Name = "txtCompanyName"
        Me.txtCompanyName.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtCompanyName.Size = New System.Drawing.Size(374, 29)
        Me.txtCompanyName.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(428, 114)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(66, 21)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "نام شرکت :"
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(428, 77)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(76, 21)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "شماره پورت :"
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(424, 31)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(77, 21)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "آدرس سرور :"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(4, 557)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(92, 31)
        Me.btnCancel.TabIndex = 9
        Me.btnCancel.Text = "لغو"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2, Me.ToolStripStatusLabel3})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 593)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StatusStrip1.Size = New System.Drawing.Size(556, 23)
        Me.StatusStrip1.TabIndex = 10
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(47, 18)
        Me.ToolStripStatusLabel1.Text = "F2 ذخیره"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(35, 18)
        Me.ToolStripStatusLabel2.Text = "F7 لغو"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(52, 18)
        Me.ToolStripStatusLabel3.Text = "Esc خروج"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Red
        Me.Label5.Location = New System.Drawing.Point(19, 25)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(17, 21)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "*"
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.Red
        Me.Label6.Location = New System.Drawing.Point(19, 70)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(17, 21)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "*"
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.Red
        Me.Label7.Location = New System.Drawing.Point(19, 113)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(17, 21)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "*"
        '
        'lblState
        '
        Me.lblState.AutoSize = True
        Me.lblState.Location = New System.Drawing.Point(236, 244)
        Me.lblState.Name = "lblState"
        Me.lblState.Size = New System.Drawing.Size(0, 21)
        Me.lblState.TabIndex = 14
        Me.lblState.Visible = False
        '
        'PicProccess
        '
        Me.PicProccess.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PicProccess.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PicProccess.Image = My.Resources.Resources.GreenLoading
        Me.PicProccess.Location = New System.Drawing.Point(515, 553)
        Me.PicProccess.Name = "PicProccess"
        Me.PicProccess.Size = New System.Drawing.Size(38, 38)
        Me.PicProccess.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicProccess.TabIndex = 15
        Me.PicProccess.TabStop = False
        Me.PicProccess.Visible = False
        '
        'lblId
        '
        Me.lblId.AutoSize = True
        Me.lblId.Location = New System.Drawing.Point(306, 94)
        Me.lblId.Name = "lblId"
        Me.lblId.Size = New System.Drawing.Size(0, 21)
        Me.lblId.TabIndex = 16
        Me.lblId.Visible = False
        '
        'lblIdCompany
        '
        Me.lblIdCompany.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblIdCompany.AutoSize = True
        Me.lblIdCompany.Location = New System.Drawing.Point(154, 30)
        Me.lblIdCompany.Name = "lblIdCompany"
        Me.lblIdCompany.Size = New System.Drawing.Size(0, 21)
        Me.lblIdCompany.TabIndex = 17
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(320, 63)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 21)
        Me.Label1.TabIndex = 30
        Me.Label1.Text = "هشدار بروز رسانی"
        '
        'LblUpdateTime
        '
        Me.LblUpdateTime.AutoSize = True
        Me.LblUpdateTime.Location = New System.Drawing.Point(197, 61)
        Me.LblUpdateTime.Name = "LblUpdateTime"
        Me.LblUpdateTime.Size = New System.Drawing.Size(65, 21)
        Me.LblUpdateTime.TabIndex = 29
        Me.LblUpdateTime.Text = "ساعت یکبار"
        '
        'TimeValue
        '
        Me.TimeValue.Location = New System.Drawing.Point(267, 58)
        Me.TimeValue.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.TimeValue.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.TimeValue.Name = "TimeValue"
        Me.TimeValue.Size = New System.Drawing.Size(48, 29)
        Me.TimeValue.TabIndex = 24
        Me.TimeValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TimeValue.Value = New Decimal(New Integer() {12, 0, 0, 0})
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TabControl1.RightToLeftLayout = True
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(556, 558)
        Me.TabControl1.TabIndex = 24
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox25)
        Me.TabPage1.Controls.Add(Me.GroupBox17)
        Me.TabPage1.Controls.Add(Me.GroupBox12)
        Me.TabPage1.Controls.Add(Me.GroupBox11)
        Me.TabPage1.Controls.Add(Me.GroupBox5)
        Me.TabPage1.Controls.Add(Me.GroupBox4)
        Me.TabPage1.Controls.Add(Me.lblId)
        Me.TabPage1.Controls.Add(Me.GroupBox6)
        Me.TabPage1.Location = New System.Drawing.Point(4, 30)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(548, 524)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "تنظیمات "
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox25
        '
        Me.GroupBox25.Controls.Add(Me.Label42)
        Me.GroupBox25.Controls.Add(Me.TxtForceUpdateVersion)
        Me.GroupBox25.Controls.Add(Me.Label41)
        Me.GroupBox25.Location = New System.Drawing.Point(8, 456)
        Me.GroupBox25.Name = "GroupBox25"
        Me.GroupBox25.Size = New System.Drawing.Size(529, 59)
        Me.GroupBox25.TabIndex = 35
        Me.GroupBox25.TabStop = False
        '
        'Label42
        '
        Me.Label42.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label42.AutoSize = True
        Me.Label42.ForeColor = System.Drawing.Color.Red
        Me.Label42.Location = New System.Drawing.Point(141, 22)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(73, 21)
        Me.Label42.TabIndex = 39
        Me.Label42.Text = "نمونه: 3.2.26"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtForceUpdateVersion
        '
        Me.TxtForceUpdateVersion.Location = New System.Drawing.Point(217, 18)
        Me.TxtForceUpdateVersion.Name = "TxtForceUpdateVersion"
        Me.TxtForceUpdateVersion.Size = New System.Drawing.Size(149, 29)
        Me.TxtForceUpdateVersion.TabIndex = 5
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(377, 23)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(135, 21)
        Me.Label41.TabIndex = 0
        Me.Label41.Text = "ورژن اجباری برای آپدیت :"
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.RdoOfline)
        Me.GroupBox17.Controls.Add(Me.RdoOnline)
        Me.GroupBox17.Location = New System.Drawing.Point(252, 387)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(288, 66)
        Me.GroupBox17.TabIndex = 32
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "نوع ارتباط"
        '
        'RdoOfline
        '
        Me.RdoOfline.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RdoOfline.AutoSize = True
        Me.RdoOfline.Location = New System.Drawing.Point(41, 28)
        Me.RdoOfline.Name = "RdoOfline"
        Me.RdoOfline.Size = New System.Drawing.Size(56, 25)
        Me.RdoOfline.TabIndex = 39
        Me.RdoOfline.Text = "افلاین"
        Me.RdoOfline.UseVisualStyleBackColor = True
        '
        'RdoOnline
        '
        Me.RdoOnline.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RdoOnline.AutoSize = True
        Me.RdoOnline.Location = New System.Drawing.Point(139, 28)
        Me.RdoOnline.Name = "RdoOnline"
        Me.RdoOnline.Size = New System.Drawing.Size(111, 25)
        Me.RdoOnline.TabIndex = 38
        Me.RdoOnline.Text = "انلاین (پیشنهادی)"
        Me.RdoOnline.UseVisualStyleBackColor = True
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.Label23)
        Me.GroupBox12.Controls.Add(Me.TxtGroupName)
        Me.GroupBox12.Controls.Add(Me.TxtIdGroup)
        Me.GroupBox12.Controls.Add(Me.Label20)
        Me.GroupBox12.Location = New System.Drawing.Point(8, 321)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(532, 66)
        Me.GroupBox12.TabIndex = 35
        Me.GroupBox12.TabStop = False
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.ForeColor = System.Drawing.Color.Red
        Me.Label23.Location = New System.Drawing.Point(19, 31)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(17, 21)
        Me.Label23.TabIndex = 14
        Me.Label23.Text = "*"
        '
        'TxtGroupName
        '
        Me.TxtGroupName.Location = New System.Drawing.Point(42, 25)
        Me.TxtGroupName.Name = "TxtGroupName"
        Me.TxtGroupName.Size = New System.Drawing.Size(374, 29)
        Me.TxtGroupName.TabIndex = 7
        '
        'TxtIdGroup
        '
        Me.TxtIdGroup.Location = New System.Drawing.Point(110, 25)
        Me.TxtIdGroup.Name = "TxtIdGroup"
        Me.TxtIdGroup.Size = New System.Drawing.Size(90, 29)
        Me.TxtIdGroup.TabIndex = 8
        Me.TxtIdGroup.Visible = False
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(428, 29)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(80, 21)
        Me.Label20.TabIndex = 0
        Me.Label20.Text = "گروه مشتری  :"
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.TxtPeopleName)
        Me.GroupBox11.Controls.Add(Me.TxtIdPeople)
        Me.GroupBox11.Controls.Add(Me.Label19)
        Me.GroupBox11.Location = New System.Drawing.Point(11, 251)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(529, 71)
        Me.GroupBox11.TabIndex = 34
        Me.GroupBox11.TabStop = False
        '
        'TxtPeopleName
        '
        Me.TxtPeopleName.Location = New System.Drawing.Point(39, 25)
        Me.TxtPeopleName.Name = "TxtPeopleName"
        Me.TxtPeopleName.Size = New System.Drawing.Size(374, 29)
        Me.TxtPeopleName.TabIndex = 5
        '
        'TxtIdPeople
        '
        Me.TxtIdPeople.Location = New System.Drawing.Point(110, 25)
        Me.TxtIdPeople.Name = "TxtIdPeople"
        Me.TxtIdPeople.Size = New System.Drawing.Size(90, 29)
        Me.TxtIdPeople.TabIndex = 6
        Me.TxtIdPeople.Visible = False
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(425, 31)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(82, 21)
        Me.Label19.TabIndex = 0
        Me.Label19.Text = "مشتری مهمان :"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.CmbMoneyType)
        Me.GroupBox5.Controls.Add(Me.LblTypeMoney)
        Me.GroupBox5.Controls.Add(Me.Label1)
        Me.GroupBox5.Controls.Add(Me.TimeValue)
        Me.GroupBox5.Controls.Add(Me.LblUpdateTime)
        Me.GroupBox5.Location = New System.Drawing.Point(8, 157)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(532, 95)
        Me.GroupBox5.TabIndex = 32
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "واحد پول - بروزرسانی"
        '
        'CmbMoneyType
        '
        Me.CmbMoneyType.FormattingEnabled = True
        Me.CmbMoneyType.Items.AddRange(New Object() {"ریال", "تومان"})
        Me.CmbMoneyType.Location = New System.Drawing.Point(42, 22)
        Me.CmbMoneyType.Name = "CmbMoneyType"
        Me.CmbMoneyType.Size = New System.Drawing.Size(374, 29)
        Me.CmbMoneyType.TabIndex = 32
        '
        'LblTypeMoney
        '
        Me.LblTypeMoney.AutoSize = True
        Me.LblTypeMoney.Location = New System.Drawing.Point(428, 30)
        Me.LblTypeMoney.Name = "LblTypeMoney"
        Me.LblTypeMoney.Size = New System.Drawing.Size(61, 21)
        Me.LblTypeMoney.TabIndex = 31
        Me.LblTypeMoney.Text = "واحد پولی :"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.lblIdCompany)
        Me.GroupBox4.ForeColor = System.Drawing.Color.Red
        Me.GroupBox4.Location = New System.Drawing.Point(8, 387)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(238, 66)
        Me.GroupBox4.TabIndex = 31
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "کد شرکت"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label4)
        Me.GroupBox6.Controls.Add(Me.Label3)
        Me.GroupBox6.Controls.Add(Me.Label2)
        Me.GroupBox6.Controls.Add(Me.txtIP)
        Me.GroupBox6.Controls.Add(Me.Label5)
        Me.GroupBox6.Controls.Add(Me.Label6)
        Me.GroupBox6.Controls.Add(Me.txtPort)
        Me.GroupBox6.Controls.Add(Me.Label7)
        Me.GroupBox6.Controls.Add(Me.txtCompanyName)
        Me.GroupBox6.Location = New System.Drawing.Point(8, 4)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(532, 152)
        Me.GroupBox6.TabIndex = 33
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "اتصال"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.GroupBox23)
        Me.TabPage3.Controls.Add(Me.ChkDiscountType)
        Me.TabPage3.Controls.Add(Me.GroupBox16)
        Me.TabPage3.Controls.Add(Me.GrBoxDiscount)
        Me.TabPage3.Controls.Add(Me.GroupBox1)
        Me.TabPage3.Location = New System.Drawing.Point(4, 30)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(548, 524)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "دسترسی"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'GroupBox23
        '
        Me.GroupBox23.Controls.Add(Me.RdoKolBase)
        Me.GroupBox23.Controls.Add(Me.RdoJozBase)
        Me.GroupBox23.Location = New System.Drawing.Point(8, 332)
        Me.GroupBox23.Name = "GroupBox23"
        Me.GroupBox23.Size = New System.Drawing.Size(534, 57)
        Me.GroupBox23.TabIndex = 39
        Me.GroupBox23.TabStop = False
        Me.GroupBox23.Text = "نوع اضافه کردن سریع کالا "
        '
        'RdoKolBase
        '
        Me.RdoKolBase.AutoSize = True
        Me.RdoKolBase.Checked = True
        Me.RdoKolBase.Location = New System.Drawing.Point(346, 22)
        Me.RdoKolBase.Name = "RdoKolBase"
        Me.RdoKolBase.Size = New System.Drawing.Size(86, 25)
        Me.RdoKolBase.TabIndex = 37
        Me.RdoKolBase.TabStop = True
        Me.RdoKolBase.Text = "بر اساس کل"
        Me.RdoKolBase.UseVisualStyleBackColor = True
        '
        'RdoJozBase
        '
        Me.RdoJozBase.AutoSize = True
        Me.RdoJozBase.Location = New System.Drawing.Point(167, 22)
        Me.RdoJozBase.Name = "RdoJozBase"
        Me.RdoJozBase.Size = New System.Drawing.Size(85, 25)
        Me.RdoJozBase.TabIndex = 36
        Me.RdoJozBase.Text = "بر اساس جز"
        Me.RdoJozBase.UseVisualStyleBackColor = True
        '
        'ChkDiscountType
        '
        Me.ChkDiscountType.AutoSize = True
        Me.ChkDiscountType.Location = New System.Drawing.Point(422, 455)
        Me.ChkDiscountType.Name = "ChkDiscountType"
        Me.ChkDiscountType.Size = New System.Drawing.Size(110, 25)
        Me.ChkDiscountType.TabIndex = 40
        Me.ChkDiscountType.Text = "سیاست تخفیفات"
        Me.ChkDiscountType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkDiscountType.UseVisualStyleBackColor = True
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me.RdologinByUser)
        Me.GroupBox16.Controls.Add(Me.RdoLoginBySMS)
        Me.GroupBox16.Controls.Add(Me.ChkAutoLogin)
        Me.GroupBox16.Location = New System.Drawing.Point(6, 389)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(534, 64)
        Me.GroupBox16.TabIndex = 38
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Text = "نحوه ورود"
        '
        'RdologinByUser
        '
        Me.RdologinByUser.AutoSize = True
        Me.RdologinByUser.Checked = True
        Me.RdologinByUser.Location = New System.Drawing.Point(371, 26)
        Me.RdologinByUser.Name = "RdologinByUser"
        Me.RdologinByUser.Size = New System.Drawing.Size(144, 25)
        Me.RdologinByUser.TabIndex = 37
        Me.RdologinByUser.TabStop = True
        Me.RdologinByUser.Text = "ورود با نام کاربری و رمز"
        Me.RdologinByUser.UseVisualStyleBackColor = True
        '
        'RdoLoginBySMS
        '
        Me.RdoLoginBySMS.AutoSize = True
        Me.RdoLoginBySMS.Location = New System.Drawing.Point(230, 26)
        Me.RdoLoginBySMS.Name = "RdoLoginBySMS"
        Me.RdoLoginBySMS.Size = New System.Drawing.Size(93, 25)
        Me.RdoLoginBySMS.TabIndex = 36
        Me.RdoLoginBySMS.Text = "ورود با پیامک"
        Me.RdoLoginBySMS.UseVisualStyleBackColor = True
        '
        'ChkAutoLogin
        '
        Me.ChkAutoLogin.AutoSize = True
        Me.ChkAutoLogin.Location = New System.Drawing.Point(70, 27)
        Me.ChkAutoLogin.Name = "ChkAutoLogin"
        Me.ChkAutoLogin.Size = New System.Drawing.Size(95, 25)
        Me.ChkAutoLogin.TabIndex = 35
        Me.ChkAutoLogin.Text = "ورود اتوماتیک"
        Me.ChkAutoLogin.UseVisualStyleBackColor = True
        '
        'GrBoxDiscount
        '
        Me.GrBoxDiscount.Controls.Add(Me.Label33)
        Me.GrBoxDiscount.Controls.Add(Me.CmbDiscountLevel)
        Me.GrBoxDiscount.Enabled = False
        Me.GrBoxDiscount.Location = New System.Drawing.Point(6, 461)
        Me.GrBoxDiscount.Name = "GrBoxDiscount"
        Me.GrBoxDiscount.Size = New System.Drawing.Size(534, 57)
        Me.GrBoxDiscount.TabIndex = 39
        Me.GrBoxDiscount.TabStop = False
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(307, 25)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(108, 21)
        Me.Label33.TabIndex = 1
        Me.Label33.Text = "سطح قیمت تخفیف :"
        '
        'CmbDiscountLevel
        '
        Me.CmbDiscountLevel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbDiscountLevel.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CmbDiscountLevel.FormattingEnabled = True
        Me.CmbDiscountLevel.Items.AddRange(New Object() {"عمده", "خرده", "مصرف کننده", "سطح چهار", "سطح پنج"})
        Me.CmbDiscountLevel.Location = New System.Drawing.Point(135, 22)
        Me.CmbDiscountLevel.Name = "CmbDiscountLevel"
        Me.CmbDiscountLevel.Size = New System.Drawing.Size(165, 29)
        Me.CmbDiscountLevel.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.TxtAllowedDeactiveDays)
        Me.GroupBox1.Controls.Add(Me.ChkAllowedDeactiveDays)
        Me.GroupBox1.Controls.Add(Me.ChkShowTextCost)
        Me.GroupBox1.Controls.Add(Me.TxtShowTextCost)
        Me.GroupBox1.Controls.Add(Me.ChkQuickFactorSubmit)
        Me.GroupBox1.Controls.Add(Me.ChkRelationCustomerWithAnbar)
        Me.GroupBox1.Controls.Add(Me.ChkSelectGroupInregistration)
        Me.GroupBox1.Controls.Add(Me.ChkcheckCustomerCredit)
        Me.GroupBox1.Controls.Add(Me.Label40)
        Me.GroupBox1.Controls.Add(Me.Label22)
        Me.GroupBox1.Controls.Add(Me.TxtkalaCountPerPage)
        Me.GroupBox1.Controls.Add(Me.ChkControlCount)
        Me.GroupBox1.Controls.Add(Me.Button2)
        Me.GroupBox1.Controls.Add(Me.ChkCheckPic)
        Me.GroupBox1.Controls.Add(Me.BtnDiscountGetPaySanad)
        Me.GroupBox1.Controls.Add(Me.ChkShowOnlineCount)
        Me.GroupBox1.Controls.Add(Me.ChkShowDiffJozCount)
        Me.GroupBox1.Controls.Add(Me.ChkAutoGift)
        Me.GroupBox1.Controls.Add(Me.ChkEditInfo)
        Me.GroupBox1.Controls.Add(Me.ChkEditPoint)
        Me.GroupBox1.Controls.Add(Me.ChkEnableJozSell)
        Me.GroupBox1.Controls.Add(Me.ChkShowCustomerCost)
        Me.GroupBox1.Controls.Add(Me.ChkForcedUpdate)
        Me.GroupBox1.Controls.Add(Me.ChkShowMojody)
        Me.GroupBox1.Controls.Add(Me.ChkShowCost)
        Me.GroupBox1.Controls.Add(Me.chkMojodyMosbat)
        Me.GroupBox1.Controls.Add(Me.chkHaveCost)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox1.Size = New System.Drawing.Size(522, 324)
        Me.GroupBox1.TabIndex = 24
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "محدودیت ها"
        '
        'TxtAllowedDeactiveDays
        '
        Me.TxtAllowedDeactiveDays.Location = New System.Drawing.Point(216, 291)
        Me.TxtAllowedDeactiveDays.MaxLength = 3
        Me.TxtAllowedDeactiveDays.Name = "TxtAllowedDeactiveDays"
        Me.TxtAllowedDeactiveDays.Size = New System.Drawing.Size(37, 29)
        Me.TxtAllowedDeactiveDays.TabIndex = 154
        Me.TxtAllowedDeactiveDays.Text = "90"
        Me.TxtAllowedDeactiveDays.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TxtAllowedDeactiveDays.Visible = False
        '
        'ChkAllowedDeactiveDays
        '
        Me.ChkAllowedDeactiveDays.AutoSize = True
        Me.ChkAllowedDeactiveDays.Location = New System.Drawing.Point(255, 293)
        Me.ChkAllowedDeactiveDays.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ChkAllowedDeactiveDays.Name = "ChkAllowedDeactiveDays"
        Me.ChkAllowedDeactiveDays.Size = New System.Drawing.Size(260, 25)
        Me.ChkAllowedDeactiveDays.TabIndex = 153
        Me.ChkAllowedDeactiveDays.Text = "تعداد روز مجاز عدم فعالیت مشتری در اپلیکیشن"
        Me.ChkAllowedDeactiveDays.UseVisualStyleBackColor = True
        '
        'ChkShowTextCost
        '
        Me.ChkShowTextCost.AutoSize = True
        Me.ChkShowTextCost.Location = New System.Drawing.Point(126, 260)
        Me.ChkShowTextCost.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ChkShowTextCost.Name = "ChkShowTextCost"
        Me.ChkShowTextCost.Size = New System.Drawing.Size(120, 25)
        Me.ChkShowTextCost.TabIndex = 152
        Me.ChkShowTextCost.Text = "متن جایگزین قیمت"
        Me.ChkShowTextCost.UseVisualStyleBackColor = True
        '
        'TxtShowTextCost
        '
        Me.TxtShowTextCost.ForeColor = System.Drawing.Color.Maroon
        Me.TxtShowTextCost.Location = New System.Drawing.Point(1, 258)
        Me.TxtShowTextCost.MaxLength = 22
        Me.TxtShowTextCost.Name = "TxtShowTextCost"
        Me.TxtShowTextCost.Size = New System.Drawing.Size(124, 29)
        Me.TxtShowTextCost.TabIndex = 151
        Me.TxtShowTextCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TxtShowTextCost.Visible = False
        '
        'ChkQuickFactorSubmit
        '
        Me.ChkQuickFactorSubmit.AutoSize = True
        Me.ChkQuickFactorSubmit.Location = New System.Drawing.Point(369, 234)
        Me.ChkQuickFactorSubmit.Name = "ChkQuickFactorSubmit"
        Me.ChkQuickFactorSubmit.Size = New System.Drawing.Size(146, 25)
        Me.ChkQuickFactorSubmit.TabIndex = 150
        Me.ChkQuickFactorSubmit.Text = "امکان تسویه سریع فاکتور"
        Me.ChkQuickFactorSubmit.UseVisualStyleBackColor = True
        '
        'ChkRelationCustomerWithAnbar
        '
        Me.ChkRelationCustomerWithAnbar.AutoSize = True
        Me.ChkRelationCustomerWithAnbar.Location = New System.Drawing.Point(23, 233)
        Me.ChkRelationCustomerWithAnbar.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ChkRelationCustomerWithAnbar.Name = "ChkRelationCustomerWithAnbar"
        Me.ChkRelationCustomerWithAnbar.Size = New System.Drawing.Size(224, 25)
        Me.ChkRelationCustomerWithAnbar.TabIndex = 149
        Me.ChkRelationCustomerWithAnbar.Text = "اعمال رابطه گروه ویژه و انبار برای مشتری"
        Me.ChkRelationCustomerWithAnbar.UseVisualStyleBackColor = True
        '
        'ChkSelectGroupInregistration
        '
        Me.ChkSelectGroupInregistration.AutoSize = True
        Me.ChkSelectGroupInregistration.Location = New System.Drawing.Point(251, 208)
        Me.ChkSelectGroupInregistration.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ChkSelectGroupInregistration.Name = "ChkSelectGroupInregistration"
        Me.ChkSelectGroupInregistration.Size = New System.Drawing.Size(264, 25)
        Me.ChkSelectGroupInregistration.TabIndex = 148
        Me.ChkSelectGroupInregistration.Text = "انتخاب گروه ویژه توسط مشتری در لحظه ثبت نام"
        Me.ChkSelectGroupInregistration.UseVisualStyleBackColor = True
        '
        'ChkcheckCustomerCredit
        '
        Me.ChkcheckCustomerCredit.AutoSize = True
        Me.ChkcheckCustomerCredit.Location = New System.Drawing.Point(126, 205)
        Me.ChkcheckCustomerCredit.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ChkcheckCustomerCredit.Name = "ChkcheckCustomerCredit"
        Me.ChkcheckCustomerCredit.Size = New System.Drawing.Size(122, 25)
        Me.ChkcheckCustomerCredit.TabIndex = 147
        Me.ChkcheckCustomerCredit.Text = "کنترل اعتبار مشتری"
        Me.ChkcheckCustomerCredit.UseVisualStyleBackColor = True
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(285, 264)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(31, 21)
        Me.Label40.TabIndex = 146
        Me.Label40.Text = "عدد"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(361, 265)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(153, 21)
        Me.Label22.TabIndex = 145
        Me.Label22.Text = "نمایش تعداد کالا در هر صفحه"
        '
        'TxtkalaCountPerPage
        '
        Me.TxtkalaCountPerPage.Location = New System.Drawing.Point(320, 260)
        Me.TxtkalaCountPerPage.MaxLength = 3
        Me.TxtkalaCountPerPage.Name = "TxtkalaCountPerPage"
        Me.TxtkalaCountPerPage.Size = New System.Drawing.Size(37, 29)
        Me.TxtkalaCountPerPage.TabIndex = 144
        Me.TxtkalaCountPerPage.Text = "30"
        Me.TxtkalaCountPerPage.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ChkControlCount
        '
        Me.ChkControlCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkControlCount.AutoSize = True
        Me.ChkControlCount.Location = New System.Drawing.Point(418, 78)
        Me.ChkControlCount.Name = "ChkControlCount"
        Me.ChkControlCount.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkControlCount.Size = New System.Drawing.Size(98, 25)
        Me.ChkControlCount.TabIndex = 142
        Me.ChkControlCount.Text = "کنترل موجودی"
        Me.ChkControlCount.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.Location = New System.Drawing.Point(91, 179)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(25, 25)
        Me.Button2.TabIndex = 141
        Me.Button2.Text = "؟"
        Me.ToolTip1.SetToolTip(Me.Button2, "فعال سازی این بخش باعث کندی در سرعت ارسال فاکتور می شود.")
        Me.Button2.UseVisualStyleBackColor = True
        '
        'ChkCheckPic
        '
        Me.ChkCheckPic.AutoSize = True
        Me.ChkCheckPic.Location = New System.Drawing.Point(19, 28)
        Me.ChkCheckPic.Name = "ChkCheckPic"
        Me.ChkCheckPic.Size = New System.Drawing.Size(229, 25)
        Me.ChkCheckPic.TabIndex = 37
        Me.ChkCheckPic.Text = "اجباری بودن ارسال عکس چک در حین ثبت"
        Me.ChkCheckPic.UseVisualStyleBackColor = True
        '
        'BtnDiscountGetPaySanad
        '
        Me.BtnDiscountGetPaySanad.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.BtnDiscountGetPaySanad.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnDiscountGetPaySanad.Location = New System.Drawing.Point(356, 180)
        Me.BtnDiscountGetPaySanad.Name = "BtnDiscountGetPaySanad"
        Me.BtnDiscountGetPaySanad.Size = New System.Drawing.Size(25, 25)
        Me.BtnDiscountGetPaySanad.TabIndex = 140
        Me.BtnDiscountGetPaySanad.Text = "؟"
        Me.ToolTip1.SetToolTip(Me.BtnDiscountGetPaySanad, "در این حالت موجودی انبارها از سفارشات در جریان کسر می گردد و به عنوان موجودی قابل" & _
        " سفارش در دسترس بازاریاب قرار میگیرد.")
        Me.BtnDiscountGetPaySanad.UseVisualStyleBackColor = True
        '
        'ChkShowOnlineCount
        '
        Me.ChkShowOnlineCount.AutoSize = True
        Me.ChkShowOnlineCount.Location = New System.Drawing.Point(111, 180)
        Me.ChkShowOnlineCount.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ChkShowOnlineCount.Name = "ChkShowOnlineCount"
        Me.ChkShowOnlineCount.Size = New System.Drawing.Size(137, 25)
        Me.ChkShowOnlineCount.TabIndex = 139
        Me.ChkShowOnlineCount.Text = "استعلام آنلاین موجودی"
        Me.ChkShowOnlineCount.UseVisualStyleBackColor = True
        '
        'ChkShowDiffJozCount
        '
        Me.ChkShowDiffJozCount.AutoSize = True
        Me.ChkShowDiffJozCount.Location = New System.Drawing.Point(384, 181)
        Me.ChkShowDiffJozCount.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ChkShowDiffJozCount.Name = "ChkShowDiffJozCount"
        Me.ChkShowDiffJozCount.Size = New System.Drawing.Size(132, 25)
        Me.ChkShowDiffJozCount.TabIndex = 138
        Me.ChkShowDiffJozCount.Text = "موجودی قابل سفارش"
        Me.ChkShowDiffJozCount.UseVisualStyleBackColor = True
        '
        'ChkAutoGift
        '
        Me.ChkAutoGift.AutoSize = True
        Me.ChkAutoGift.Location = New System.Drawing.Point(123, 154)
        Me.ChkAutoGift.Name = "ChkAutoGift"
        Me.ChkAutoGift.Size = New System.Drawing.Size(125, 25)
        Me.ChkAutoGift.TabIndex = 36
        Me.ChkAutoGift.Text = "اعمال اتوماتیک جایزه"
        Me.ChkAutoGift.UseVisualStyleBackColor = True
        '
        'ChkEditInfo
        '
        Me.ChkEditInfo.AutoSize = True
        Me.ChkEditInfo.Location = New System.Drawing.Point(373, 155)
        Me.ChkEditInfo.Name = "ChkEditInfo"
        Me.ChkEditInfo.Size = New System.Drawing.Size(143, 25)
        Me.ChkEditInfo.TabIndex = 34
        Me.ChkEditInfo.Text = "ویرایش اطلاعات مشتری"
        Me.ChkEditInfo.UseVisualStyleBackColor = True
        '
        'ChkEditPoint
        '
        Me.ChkEditPoint.AutoSize = True
        Me.ChkEditPoint.Location = New System.Drawing.Point(120, 128)
        Me.ChkEditPoint.Name = "ChkEditPoint"
        Me.ChkEditPoint.Size = New System.Drawing.Size(128, 25)
        Me.ChkEditPoint.TabIndex = 33
        Me.ChkEditPoint.Text = "ویرایش نقطه مشتری"
        Me.ChkEditPoint.UseVisualStyleBackColor = True
        '
        'ChkEnableJozSell
        '
        Me.ChkEnableJozSell.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkEnableJozSell.AutoSize = True
        Me.ChkEnableJozSell.Location = New System.Drawing.Point(366, 130)
        Me.ChkEnableJozSell.Name = "ChkEnableJozSell"
        Me.ChkEnableJozSell.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkEnableJozSell.Size = New System.Drawing.Size(150, 25)
        Me.ChkEnableJozSell.TabIndex = 32
        Me.ChkEnableJozSell.Text = "فروش کالا به صورت جزء"
        Me.ChkEnableJozSell.UseVisualStyleBackColor = True
        '
        'ChkShowCustomerCost
        '
        Me.ChkShowCustomerCost.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkShowCustomerCost.AutoSize = True
        Me.ChkShowCustomerCost.Location = New System.Drawing.Point(89, 101)
        Me.ChkShowCustomerCost.Name = "ChkShowCustomerCost"
        Me.ChkShowCustomerCost.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkShowCustomerCost.Size = New System.Drawing.Size(159, 25)
        Me.ChkShowCustomerCost.TabIndex = 31
        Me.ChkShowCustomerCost.Text = "نمایش قیمت مصرف کننده"
        Me.ChkShowCustomerCost.UseVisualStyleBackColor = True
        '
        'ChkForcedUpdate
        '
        Me.ChkForcedUpdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkForcedUpdate.AutoSize = True
        Me.ChkForcedUpdate.Location = New System.Drawing.Point(396, 104)
        Me.ChkForcedUpdate.Name = "ChkForcedUpdate"
        Me.ChkForcedUpdate.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkForcedUpdate.Size = New System.Drawing.Size(120, 25)
        Me.ChkForcedUpdate.TabIndex = 27
        Me.ChkForcedUpdate.Text = " بروز رسانی اجباری"
        Me.ChkForcedUpdate.UseVisualStyleBackColor = True
        '
        'ChkShowMojody
        '
        Me.ChkShowMojody.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkShowMojody.AutoSize = True
        Me.ChkShowMojody.Location = New System.Drawing.Point(395, 52)
        Me.ChkShowMojody.Name = "ChkShowMojody"
        Me.ChkShowMojody.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkShowMojody.Size = New System.Drawing.Size(121, 25)
        Me.ChkShowMojody.TabIndex = 26
        Me.ChkShowMojody.Text = "نمایش موجودی کالا"
        Me.ChkShowMojody.UseVisualStyleBackColor = True
        '
        'ChkShowCost
        '
        Me.ChkShowCost.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkShowCost.AutoSize = True
        Me.ChkShowCost.Location = New System.Drawing.Point(138, 77)
        Me.ChkShowCost.Name = "ChkShowCost"
        Me.ChkShowCost.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkShowCost.Size = New System.Drawing.Size(110, 25)
        Me.ChkShowCost.TabIndex = 25
        Me.ChkShowCost.Text = "نمایش قیمت کالا"
        Me.ChkShowCost.UseVisualStyleBackColor = True
        '
        'chkMojodyMosbat
        '
        Me.chkMojodyMosbat.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkMojodyMosbat.AutoSize = True
        Me.chkMojodyMosbat.Location = New System.Drawing.Point(379, 27)
        Me.chkMojodyMosbat.Name = "chkMojodyMosbat"
        Me.chkMojodyMosbat.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkMojodyMosbat.Size = New System.Drawing.Size(137, 25)
        Me.chkMojodyMosbat.TabIndex = 24
        Me.chkMojodyMosbat.Text = "فقط کالای موجودی دار"
        Me.chkMojodyMosbat.UseVisualStyleBackColor = True
        '
        'chkHaveCost
        '
        Me.chkHaveCost.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkHaveCost.AutoSize = True
        Me.chkHaveCost.Location = New System.Drawing.Point(122, 52)
        Me.chkHaveCost.Name = "chkHaveCost"
        Me.chkHaveCost.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkHaveCost.Size = New System.Drawing.Size(126, 25)
        Me.chkHaveCost.TabIndex = 23
        Me.chkHaveCost.Text = "فقط کالای قیمت دار"
        Me.chkHaveCost.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox24)
        Me.TabPage2.Controls.Add(Me.GroupBox22)
        Me.TabPage2.Controls.Add(Me.GroupBox21)
        Me.TabPage2.Controls.Add(Me.GroupBox19)
        Me.TabPage2.Controls.Add(Me.GroupBox18)
        Me.TabPage2.Controls.Add(Me.GroupBox7)
        Me.TabPage2.Controls.Add(Me.GroupBox3)
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 30)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(548, 524)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "سفارشی سازی"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox24
        '
        Me.GroupBox24.Controls.Add(Me.ChkComLanguage)
        Me.GroupBox24.Controls.Add(Me.Label39)
        Me.GroupBox24.Location = New System.Drawing.Point(12, 70)
        Me.GroupBox24.Name = "GroupBox24"
        Me.GroupBox24.Size = New System.Drawing.Size(264, 63)
        Me.GroupBox24.TabIndex = 31
        Me.GroupBox24.TabStop = False
        Me.GroupBox24.Text = "تنظیمات زبان"
        '
        'ChkComLanguage
        '
        Me.ChkComLanguage.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkComLanguage.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        Me.ChkComLanguage.ControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        ChkComLanguage_DesignTimeLayout.LayoutString = resources.GetString("ChkComLanguage_DesignTimeLayout.LayoutString")
        Me.ChkComLanguage.DesignTimeLayout = ChkComLanguage_DesignTimeLayout
        Me.ChkComLanguage.DropDownButtonsVisible = False
        Me.ChkComLanguage.DropDownDisplayMember = "nam"
        Me.ChkComLanguage.DropDownValueMember = "id"
        Me.ChkComLanguage.FlatBorderColor = System.Drawing.SystemColors.ActiveBorder
        Me.ChkComLanguage.HoverMode = Janus.Windows.GridEX.HoverMode.Highlight
        Me.ChkComLanguage.Location = New System.Drawing.Point(7, 23)
        Me.ChkComLanguage.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ChkComLanguage.Name = "ChkComLanguage"
        Me.ChkComLanguage.SaveSettings = False
        Me.ChkComLanguage.Size = New System.Drawing.Size(155, 29)
        Me.ChkComLanguage.TabIndex = 103
        Me.ChkComLanguage.ValueItemDataMember = "(None)"
        Me.ChkComLanguage.ValuesDataMember = Nothing
        '
        'Label39
        '
        Me.Label39.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(159, 26)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(102, 21)
        Me.Label39.TabIndex = 0
        Me.Label39.Text = "انتخاب زبان برنامه "
        '
        'GroupBox22
        '
        Me.GroupBox22.Controls.Add(Me.ChkActiveSplash)
        Me.GroupBox22.Controls.Add(Me.BtnSplash)
        Me.GroupBox22.Location = New System.Drawing.Point(285, 71)
        Me.GroupBox22.Name = "GroupBox22"
        Me.GroupBox22.Size = New System.Drawing.Size(257, 63)
        Me.GroupBox22.TabIndex = 27
        Me.GroupBox22.TabStop = False
        Me.GroupBox22.Text = "صفحه خوش آمدگویی"
        '
        'ChkActiveSplash
        '
        Me.ChkActiveSplash.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkActiveSplash.AutoSize = True
        Me.ChkActiveSplash.Location = New System.Drawing.Point(159, 28)
        Me.ChkActiveSplash.Name = "ChkActiveSplash"
        Me.ChkActiveSplash.Size = New System.Drawing.Size(80, 25)
        Me.ChkActiveSplash.TabIndex = 26
        Me.ChkActiveSplash.Text = "فعال سازی"
        Me.ChkActiveSplash.UseVisualStyleBackColor = True
        '
        'BtnSplash
        '
        Me.BtnSplash.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSplash.BackColor = System.Drawing.Color.White
        Me.BtnSplash.Location = New System.Drawing.Point(25, 22)
        Me.BtnSplash.Name = "BtnSplash"
        Me.BtnSplash.Size = New System.Drawing.Size(113, 31)
        Me.BtnSplash.TabIndex = 26
        Me.BtnSplash.Text = "سفارشی سازی"
        Me.BtnSplash.UseVisualStyleBackColor = False
        '
        'GroupBox21
        '
        Me.GroupBox21.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox21.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.GroupBox21.Controls.Add(Me.ChkVahed2)
        Me.GroupBox21.Controls.Add(Me.ChkVahed1)
        Me.GroupBox21.Controls.Add(Me.Label36)
        Me.GroupBox21.Controls.Add(Me.TxtVahed1)
        Me.GroupBox21.Controls.Add(Me.Label35)
        Me.GroupBox21.Controls.Add(Me.TxtVahed2)
        Me.GroupBox21.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox21.Location = New System.Drawing.Point(201, 219)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.Size = New System.Drawing.Size(340, 84)
        Me.GroupBox21.TabIndex = 8
        Me.GroupBox21.TabStop = False
        '
        'ChkVahed2
        '
        Me.ChkVahed2.AutoSize = True
        Me.ChkVahed2.Location = New System.Drawing.Point(6, 53)
        Me.ChkVahed2.Name = "ChkVahed2"
        Me.ChkVahed2.Size = New System.Drawing.Size(111, 25)
        Me.ChkVahed2.TabIndex = 43
        Me.ChkVahed2.Text = "واحد تعریف شده"
        Me.ChkVahed2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkVahed2.UseVisualStyleBackColor = True
        '
        'ChkVahed1
        '
        Me.ChkVahed1.AutoSize = True
        Me.ChkVahed1.Location = New System.Drawing.Point(6, 20)
        Me.ChkVahed1.Name = "ChkVahed1"
        Me.ChkVahed1.Size = New System.Drawing.Size(111, 25)
        Me.ChkVahed1.TabIndex = 42
        Me.ChkVahed1.Text = "واحد تعریف شده"
        Me.ChkVahed1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkVahed1.UseVisualStyleBackColor = True
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(276, 56)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(60, 21)
        Me.Label36.TabIndex = 38
        Me.Label36.Text = "واحد دوم :"
        '
        'TxtVahed1
        '
        Me.TxtVahed1.Location = New System.Drawing.Point(123, 18)
        Me.TxtVahed1.Name = "TxtVahed1"
        Me.TxtVahed1.Size = New System.Drawing.Size(150, 29)
        Me.TxtVahed1.TabIndex = 50
        Me.TxtVahed1.Text = "واحد یک"
        Me.TxtVahed1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(277, 22)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(55, 21)
        Me.Label35.TabIndex = 36
        Me.Label35.Text = "واحد اول :"
        '
        'TxtVahed2
        '
        Me.TxtVahed2.Location = New System.Drawing.Point(123, 51)
        Me.TxtVahed2.Name = "TxtVahed2"
        Me.TxtVahed2.Size = New System.Drawing.Size(150, 29)
        Me.TxtVahed2.TabIndex = 50
        Me.TxtVahed2.Text = "واحد دوم"
        Me.TxtVahed2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox19
        '
        Me.GroupBox19.Controls.Add(Me.ComboSortKala)
        Me.GroupBox19.Location = New System.Drawing.Point(8, 218)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(187, 85)
        Me.GroupBox19.TabIndex = 26
        Me.GroupBox19.TabStop = False
        Me.GroupBox19.Text = "مرتب سازی کالا بر اساس"
        '
        'ComboSortKala
        '
        Me.ComboSortKala.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboSortKala.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboSortKala.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ComboSortKala.FormattingEnabled = True
        Me.ComboSortKala.Items.AddRange(New Object() {"عمده", "خرده", "مصرف کننده", "سطح چهار", "سطح پنج"})
        Me.ComboSortKala.Location = New System.Drawing.Point(7, 32)
        Me.ComboSortKala.Name = "ComboSortKala"
        Me.ComboSortKala.Size = New System.Drawing.Size(173, 29)
        Me.ComboSortKala.TabIndex = 1
        '
        'GroupBox18
        '
        Me.GroupBox18.Controls.Add(Me.Label38)
        Me.GroupBox18.Controls.Add(Me.Label37)
        Me.GroupBox18.Controls.Add(Me.TxtTellWhatsapp)
        Me.GroupBox18.Controls.Add(Me.Label34)
        Me.GroupBox18.Controls.Add(Me.TxtinsagramLink)
        Me.GroupBox18.Controls.Add(Me.Label32)
        Me.GroupBox18.Controls.Add(Me.TxtWebSiteLink)
        Me.GroupBox18.Controls.Add(Me.Label31)
        Me.GroupBox18.Controls.Add(Me.TxtTelegramLink)
        Me.GroupBox18.Controls.Add(Me.Label30)
        Me.GroupBox18.Controls.Add(Me.TxtUpdateLink)
        Me.GroupBox18.Controls.Add(Me.Label8)
        Me.GroupBox18.Controls.Add(Me.TxtVideoLink)
        Me.GroupBox18.Location = New System.Drawing.Point(6, 303)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(535, 218)
        Me.GroupBox18.TabIndex = 26
        Me.GroupBox18.TabStop = False
        Me.GroupBox18.Text = "سفارش سازی لینک ها"
        '
        'Label38
        '
        Me.Label38.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label38.AutoSize = True
        Me.Label38.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label38.Location = New System.Drawing.Point(83, 187)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(174, 21)
        Me.Label38.TabIndex = 38
        Me.Label38.Text = "فرمت قابل قبول  ******** 0912"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(432, 189)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(85, 21)
        Me.Label37.TabIndex = 37
        Me.Label37.Text = "شماره واتساپ :"
        '
        'TxtTellWhatsapp
        '
        Me.TxtTellWhatsapp.Location = New System.Drawing.Point(263, 184)
        Me.TxtTellWhatsapp.MaxLength = 11
        Me.TxtTellWhatsapp.Name = "TxtTellWhatsapp"
        Me.TxtTellWhatsapp.Size = New System.Drawing.Size(146, 29)
        Me.TxtTellWhatsapp.TabIndex = 36
        Me.TxtTellWhatsapp.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(430, 158)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(90, 21)
        Me.Label34.TabIndex = 35
        Me.Label34.Text = "لینک اینستاگرام :"
        '
        'TxtinsagramLink
        '
        Me.TxtinsagramLink.Location = New System.Drawing.Point(20, 153)
        Me.TxtinsagramLink.Name = "TxtinsagramLink"
        Me.TxtinsagramLink.Size = New System.Drawing.Size(390, 29)
        Me.TxtinsagramLink.TabIndex = 34
        Me.TxtinsagramLink.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(430, 126)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(90, 21)
        Me.Label32.TabIndex = 33
        Me.Label32.Text = "لینک وب سایت :"
        '
        'TxtWebSiteLink
        '
        Me.TxtWebSiteLink.Location = New System.Drawing.Point(20, 121)
        Me.TxtWebSiteLink.Name = "TxtWebSiteLink"
        Me.TxtWebSiteLink.Size = New System.Drawing.Size(390, 29)
        Me.TxtWebSiteLink.TabIndex = 32
        Me.TxtWebSiteLink.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(438, 94)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(70, 21)
        Me.Label31.TabIndex = 31
        Me.Label31.Text = "لینک تلگرام :"
        '
        'TxtTelegramLink
        '
        Me.TxtTelegramLink.Location = New System.Drawing.Point(20, 88)
        Me.TxtTelegramLink.Name = "TxtTelegramLink"
        Me.TxtTelegramLink.Size = New System.Drawing.Size(390, 29)
        Me.TxtTelegramLink.TabIndex = 30
        Me.TxtTelegramLink.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(421, 61)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(110, 21)
        Me.Label30.TabIndex = 29
        Me.Label30.Text = "دانلود اپدیت برنامه :"
        '
        'TxtUpdateLink
        '
        Me.TxtUpdateLink.Location = New System.Drawing.Point(20, 55)
        Me.TxtUpdateLink.Name = "TxtUpdateLink"
        Me.TxtUpdateLink.Size = New System.Drawing.Size(390, 29)
        Me.TxtUpdateLink.TabIndex = 28
        Me.TxtUpdateLink.Text = "https://store.example/app/com.example.orderapp"
        Me.TxtUpdateLink.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(433, 29)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(84, 21)
        Me.Label8.TabIndex = 27
        Me.Label8.Text = "ویدیو آموزشی :"
        '
        'TxtVideoLink
        '
        Me.TxtVideoLink.Location = New System.Drawing.Point(20, 21)
        Me.TxtVideoLink.Name = "TxtVideoLink"
        Me.TxtVideoLink.Size = New System.Drawing.Size(390, 29)
        Me.TxtVideoLink.TabIndex = 3
        Me.TxtVideoLink.Text = "http://media.example/uploads/orderapp_v2.mp4"
        Me.TxtVideoLink.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.BtnThemeName)
        Me.GroupBox7.Controls.Add(Me.Label9)
        Me.GroupBox7.Controls.Add(Me.TxtIdSelectTheme)
        Me.GroupBox7.Location = New System.Drawing.Point(285, 3)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(256, 66)
        Me.GroupBox7.TabIndex = 9
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "تنظیمات برنامه"
        '
        'BtnThemeName
        '
        Me.BtnThemeName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnThemeName.BackColor = System.Drawing.Color.White
        Me.BtnThemeName.Location = New System.Drawing.Point(39, 23)
        Me.BtnThemeName.Name = "BtnThemeName"
        Me.BtnThemeName.Size = New System.Drawing.Size(92, 31)
        Me.BtnThemeName.TabIndex = 26
        Me.BtnThemeName.Text = "انتخاب"
        Me.BtnThemeName.UseVisualStyleBackColor = False
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(140, 29)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(100, 21)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "انتخاب رنگ برنامه"
        '
        'TxtIdSelectTheme
        '
        Me.TxtIdSelectTheme.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtIdSelectTheme.Location = New System.Drawing.Point(45, 24)
        Me.TxtIdSelectTheme.Name = "TxtIdSelectTheme"
        Me.TxtIdSelectTheme.Size = New System.Drawing.Size(34, 29)
        Me.TxtIdSelectTheme.TabIndex = 2
        Me.TxtIdSelectTheme.Visible = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.BtnBanner)
        Me.GroupBox3.Controls.Add(Me.ChkBaner1)
        Me.GroupBox3.Controls.Add(Me.ChkBaner2)
        Me.GroupBox3.Location = New System.Drawing.Point(11, 3)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(264, 60)
        Me.GroupBox3.TabIndex = 8
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "انتخاب بنر"
        '
        'BtnBanner
        '
        Me.BtnBanner.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnBanner.BackColor = System.Drawing.Color.White
        Me.BtnBanner.Location = New System.Drawing.Point(37, 22)
        Me.BtnBanner.Name = "BtnBanner"
        Me.BtnBanner.Size = New System.Drawing.Size(165, 31)
        Me.BtnBanner.TabIndex = 25
        Me.BtnBanner.Text = "انتخاب بنر"
        Me.BtnBanner.UseVisualStyleBackColor = False
        '
        'ChkBaner1
        '
        Me.ChkBaner1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkBaner1.AutoSize = True
        Me.ChkBaner1.Location = New System.Drawing.Point(152, 25)
        Me.ChkBaner1.Name = "ChkBaner1"
        Me.ChkBaner1.Size = New System.Drawing.Size(50, 25)
        Me.ChkBaner1.TabIndex = 0
        Me.ChkBaner1.Text = "بنر ۱"
        Me.ChkBaner1.UseVisualStyleBackColor = True
        Me.ChkBaner1.Visible = False
        '
        'ChkBaner2
        '
        Me.ChkBaner2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkBaner2.AutoSize = True
        Me.ChkBaner2.Location = New System.Drawing.Point(123, 28)
        Me.ChkBaner2.Name = "ChkBaner2"
        Me.ChkBaner2.Size = New System.Drawing.Size(52, 25)
        Me.ChkBaner2.TabIndex = 1
        Me.ChkBaner2.Text = "بنر 2"
        Me.ChkBaner2.UseVisualStyleBackColor = True
        Me.ChkBaner2.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ChkPopularKala)
        Me.GroupBox2.Controls.Add(Me.ChkProfitMariginKala)
        Me.GroupBox2.Controls.Add(Me.ChkNewKala)
        Me.GroupBox2.Controls.Add(Me.ChkCluster)
        Me.GroupBox2.Controls.Add(Me.ChkProposedKala)
        Me.GroupBox2.Controls.Add(Me.ChkBestSellKala)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 132)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(535, 87)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "صفحه اصلی"
        '
        'ChkPopularKala
        '
        Me.ChkPopularKala.AutoSize = True
        Me.ChkPopularKala.Location = New System.Drawing.Point(423, 58)
        Me.ChkPopularKala.Name = "ChkPopularKala"
        Me.ChkPopularKala.Size = New System.Drawing.Size(102, 25)
        Me.ChkPopularKala.TabIndex = 7
        Me.ChkPopularKala.Text = "کالاهای محبوب"
        Me.ChkPopularKala.UseVisualStyleBackColor = True
        '
        'ChkProfitMariginKala
        '
        Me.ChkProfitMariginKala.AutoSize = True
        Me.ChkProfitMariginKala.Location = New System.Drawing.Point(42, 23)
        Me.ChkProfitMariginKala.Name = "ChkProfitMariginKala"
        Me.ChkProfitMariginKala.Size = New System.Drawing.Size(128, 25)
        Me.ChkProfitMariginKala.TabIndex = 3
        Me.ChkProfitMariginKala.Text = "کالا با حاشیه سود بالا"
        Me.ChkProfitMariginKala.UseVisualStyleBackColor = True
        '
        'ChkNewKala
        '
        Me.ChkNewKala.AutoSize = True
        Me.ChkNewKala.Location = New System.Drawing.Point(176, 23)
        Me.ChkNewKala.Name = "ChkNewKala"
        Me.ChkNewKala.Size = New System.Drawing.Size(94, 25)
        Me.ChkNewKala.TabIndex = 6
        Me.ChkNewKala.Text = "کالاهای جدید"
        Me.ChkNewKala.UseVisualStyleBackColor = True
        '
        'ChkCluster
        '
        Me.ChkCluster.AutoSize = True
        Me.ChkCluster.Location = New System.Drawing.Point(304, 58)
        Me.ChkCluster.Name = "ChkCluster"
        Me.ChkCluster.Size = New System.Drawing.Size(83, 25)
        Me.ChkCluster.TabIndex = 2
        Me.ChkCluster.Text = "دسته بندی"
        Me.ChkCluster.UseVisualStyleBackColor = True
        '
        'ChkProposedKala
        '
        Me.ChkProposedKala.AutoSize = True
        Me.ChkProposedKala.Location = New System.Drawing.Point(412, 23)
        Me.ChkProposedKala.Name = "ChkProposedKala"
        Me.ChkProposedKala.Size = New System.Drawing.Size(113, 25)
        Me.ChkProposedKala.TabIndex = 5
        Me.ChkProposedKala.Text = "کالاهای پیشنهادی"
        Me.ChkProposedKala.UseVisualStyleBackColor = True
        '
        'ChkBestSellKala
        '
        Me.ChkBestSellKala.AutoSize = True
        Me.ChkBestSellKala.Location = New System.Drawing.Point(276, 23)
        Me.ChkBestSellKala.Name = "ChkBestSellKala"
        Me.ChkBestSellKala.Size = New System.Drawing.Size(111, 25)
        Me.ChkBestSellKala.TabIndex = 4
        Me.ChkBestSellKala.Text = "کالاهای پر فروش"
        Me.ChkBestSellKala.UseVisualStyleBackColor = True
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.GroupBox10)
        Me.TabPage4.Controls.Add(Me.GroupBox9)
        Me.TabPage4.Controls.Add(Me.GroupBox8)
        Me.TabPage4.Location = New System.Drawing.Point(4, 30)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(548, 524)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "پرداخت"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.Label25)
        Me.GroupBox10.Controls.Add(Me.Label24)
        Me.GroupBox10.Controls.Add(Me.TxtBankName)
        Me.GroupBox10.Controls.Add(Me.TxtDistributeName)
        Me.GroupBox10.Controls.Add(Me.Label18)
        Me.GroupBox10.Controls.Add(Me.Label17)
        Me.GroupBox10.Controls.Add(Me.TxtIdDistribute)
        Me.GroupBox10.Controls.Add(Me.TxtIdBank)
        Me.GroupBox10.Location = New System.Drawing.Point(8, 342)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(532, 123)
        Me.GroupBox10.TabIndex = 5
        Me.GroupBox10.TabStop = False
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.ForeColor = System.Drawing.Color.Red
        Me.Label25.Location = New System.Drawing.Point(101, 30)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(17, 21)
        Me.Label25.TabIndex = 15
        Me.Label25.Text = "*"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.ForeColor = System.Drawing.Color.Red
        Me.Label24.Location = New System.Drawing.Point(101, 75)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(17, 21)
        Me.Label24.TabIndex = 14
        Me.Label24.Text = "*"
        '
        'TxtBankName
        '
        Me.TxtBankName.Location = New System.Drawing.Point(126, 72)
        Me.TxtBankName.Name = "TxtBankName"
        Me.TxtBankName.Size = New System.Drawing.Size(253, 29)
        Me.TxtBankName.TabIndex = 3
        '
        'TxtDistributeName
        '
        Me.TxtDistributeName.Location = New System.Drawing.Point(126, 27)
        Me.TxtDistributeName.Name = "TxtDistributeName"
        Me.TxtDistributeName.Size = New System.Drawing.Size(253, 29)
        Me.TxtDistributeName.TabIndex = 2
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(384, 77)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(115, 21)
        Me.Label18.TabIndex = 1
        Me.Label18.Text = "بانک مرتبط با شناسه :"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(386, 32)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(90, 21)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "موزع سفارشگیر :"
        '
        'TxtIdDistribute
        '
        Me.TxtIdDistribute.Location = New System.Drawing.Point(163, 27)
        Me.TxtIdDistribute.Name = "TxtIdDistribute"
        Me.TxtIdDistribute.Size = New System.Drawing.Size(42, 29)
        Me.TxtIdDistribute.TabIndex = 4
        Me.TxtIdDistribute.Visible = False
        '
        'TxtIdBank
        '
        Me.TxtIdBank.Location = New System.Drawing.Point(163, 72)
        Me.TxtIdBank.Name = "TxtIdBank"
        Me.TxtIdBank.Size = New System.Drawing.Size(39, 29)
        Me.TxtIdBank.TabIndex = 5
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.BtnZarinPalBrowse)
        Me.GroupBox9.Controls.Add(Me.TxtZarinPalId)
        Me.GroupBox9.Controls.Add(Me.Label16)
        Me.GroupBox9.Location = New System.Drawing.Point(8, 264)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(532, 74)
        Me.GroupBox9.TabIndex = 4
        Me.GroupBox9.TabStop = False
        '
        'BtnZarinPalBrowse
        '
        Me.BtnZarinPalBrowse.BackColor = System.Drawing.Color.White
        Me.BtnZarinPalBrowse.Location = New System.Drawing.Point(32, 27)
        Me.BtnZarinPalBrowse.Name = "BtnZarinPalBrowse"
        Me.BtnZarinPalBrowse.Size = New System.Drawing.Size(86, 29)
        Me.BtnZarinPalBrowse.TabIndex = 2
        Me.BtnZarinPalBrowse.Text = "دریافت"
        Me.BtnZarinPalBrowse.UseVisualStyleBackColor = False
        '
        'TxtZarinPalId
        '
        Me.TxtZarinPalId.Location = New System.Drawing.Point(126, 28)
        Me.TxtZarinPalId.Name = "TxtZarinPalId"
        Me.TxtZarinPalId.Size = New System.Drawing.Size(253, 29)
        Me.TxtZarinPalId.TabIndex = 1
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(395, 31)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(92, 21)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "شناسه زرین پال :"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.ChkCash)
        Me.GroupBox8.Controls.Add(Me.Label15)
        Me.GroupBox8.Controls.Add(Me.Label14)
        Me.GroupBox8.Controls.Add(Me.Label13)
        Me.GroupBox8.Controls.Add(Me.Label12)
        Me.GroupBox8.Controls.Add(Me.TxtDayChk)
        Me.GroupBox8.Controls.Add(Me.TxtLendDay)
        Me.GroupBox8.Controls.Add(Me.Label11)
        Me.GroupBox8.Controls.Add(Me.TxtHybridPay)
        Me.GroupBox8.Controls.Add(Me.Label10)
        Me.GroupBox8.Controls.Add(Me.TxtOnlinePay)
        Me.GroupBox8.Controls.Add(Me.ChkCheck)
        Me.GroupBox8.Controls.Add(Me.ChkLend)
        Me.GroupBox8.Controls.Add(Me.ChkHybrid)
        Me.GroupBox8.Controls.Add(Me.ChkInternetPay)
        Me.GroupBox8.Location = New System.Drawing.Point(8, 3)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(532, 259)
        Me.GroupBox8.TabIndex = 3
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "نحوه پرداخت"
        '
        'ChkCash
        '
        Me.ChkCash.AutoSize = True
        Me.ChkCash.Location = New System.Drawing.Point(375, 219)
        Me.ChkCash.Name = "ChkCash"
        Me.ChkCash.Size = New System.Drawing.Size(90, 25)
        Me.ChkCash.TabIndex = 15
        Me.ChkCash.Text = "نقدی پای بار"
        Me.ChkCash.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(262, 175)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(95, 21)
        Me.Label15.TabIndex = 14
        Me.Label15.Text = "حداکثر روز تسویه"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(262, 128)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(95, 21)
        Me.Label14.TabIndex = 13
        Me.Label14.Text = "حداکثر روز تسویه"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(212, 79)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(145, 21)
        Me.Label13.TabIndex = 12
        Me.Label13.Text = "درصد حداقل میزان پرداخت"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(280, 32)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(77, 21)
        Me.Label12.TabIndex = 11
        Me.Label12.Text = "درصد تخفیف"
        '
        'TxtDayChk
        '
        Me.TxtDayChk.Location = New System.Drawing.Point(122, 172)
        Me.TxtDayChk.Name = "TxtDayChk"
        Me.TxtDayChk.Size = New System.Drawing.Size(58, 29)
        Me.TxtDayChk.TabIndex = 10
        Me.TxtDayChk.Text = "0"
        Me.TxtDayChk.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtLendDay
        '
        Me.TxtLendDay.Location = New System.Drawing.Point(122, 125)
        Me.TxtLendDay.Name = "TxtLendDay"
        Me.TxtLendDay.Size = New System.Drawing.Size(58, 29)
        Me.TxtLendDay.TabIndex = 8
        Me.TxtLendDay.Text = "0"
        Me.TxtLendDay.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(102, 78)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(18, 21)
        Me.Label11.TabIndex = 7
        Me.Label11.Text = "٪"
        '
        'TxtHybridPay
        '
        Me.TxtHybridPay.Location = New System.Drawing.Point(122, 74)
        Me.TxtHybridPay.Name = "TxtHybridPay"
        Me.TxtHybridPay.Size = New System.Drawing.Size(58, 29)
        Me.TxtHybridPay.TabIndex = 6
        Me.TxtHybridPay.Text = "0"
        Me.TxtHybridPay.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(102, 32)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(18, 21)
        Me.Label10.TabIndex = 5
        Me.Label10.Text = "٪"
        '
        'TxtOnlinePay
        '
        Me.TxtOnlinePay.Location = New System.Drawing.Point(122, 29)
        Me.TxtOnlinePay.Name = "TxtOnlinePay"
        Me.TxtOnlinePay.Size = New System.Drawing.Size(58, 29)
        Me.TxtOnlinePay.TabIndex = 4
        Me.TxtOnlinePay.Text = "0"
        Me.TxtOnlinePay.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ChkCheck
        '
        Me.ChkCheck.AutoSize = True
        Me.ChkCheck.Location = New System.Drawing.Point(416, 174)
        Me.ChkCheck.Name = "ChkCheck"
        Me.ChkCheck.Size = New System.Drawing.Size(49, 25)
        Me.ChkCheck.TabIndex = 3
        Me.ChkCheck.Text = "چکی"
        Me.ChkCheck.UseVisualStyleBackColor = True
        '
        'ChkLend
        '
        Me.ChkLend.AutoSize = True
        Me.ChkLend.Location = New System.Drawing.Point(412, 127)
        Me.ChkLend.Name = "ChkLend"
        Me.ChkLend.Size = New System.Drawing.Size(53, 25)
        Me.ChkLend.TabIndex = 2
        Me.ChkLend.Text = "نسیه"
        Me.ChkLend.UseVisualStyleBackColor = True
        '
        'ChkHybrid
        '
        Me.ChkHybrid.AutoSize = True
        Me.ChkHybrid.Location = New System.Drawing.Point(401, 76)
        Me.ChkHybrid.Name = "ChkHybrid"
        Me.ChkHybrid.Size = New System.Drawing.Size(64, 25)
        Me.ChkHybrid.TabIndex = 1
        Me.ChkHybrid.Text = " ترکیبی"
        Me.ChkHybrid.UseVisualStyleBackColor = True
        '
        'ChkInternetPay
        '
        Me.ChkInternetPay.AutoSize = True
        Me.ChkInternetPay.Location = New System.Drawing.Point(397, 31)
        Me.ChkInternetPay.Name = "ChkInternetPay"
        Me.ChkInternetPay.Size = New System.Drawing.Size(68, 25)
        Me.ChkInternetPay.TabIndex = 0
        Me.ChkInternetPay.Text = " اینترنتی"
        Me.ChkInternetPay.UseVisualStyleBackColor = True
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.GroupBox13)
        Me.TabPage5.Location = New System.Drawing.Point(4, 30)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(548, 524)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "قوانین"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.TxtRules)
        Me.GroupBox13.Controls.Add(Me.Label21)
        Me.GroupBox13.Location = New System.Drawing.Point(8, 6)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(532, 482)
        Me.GroupBox13.TabIndex = 0
        Me.GroupBox13.TabStop = False
        '
        'TxtRules
        '
        Me.TxtRules.BackColor = System.Drawing.Color.White
        Me.TxtRules.Location = New System.Drawing.Point(7, 51)
        Me.TxtRules.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtRules.MaxLength = 100000
        Me.TxtRules.Multiline = True
        Me.TxtRules.Name = "TxtRules"
        Me.TxtRules.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtRules.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TxtRules.Size = New System.Drawing.Size(518, 409)
        Me.TxtRules.TabIndex = 5
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(441, 21)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(83, 21)
        Me.Label21.TabIndex = 1
        Me.Label21.Text = "قوانین فروشگاه"
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.GroupBox20)
        Me.TabPage6.Controls.Add(Me.GroupBox15)
        Me.TabPage6.Controls.Add(Me.GroupBox14)
        Me.TabPage6.Location = New System.Drawing.Point(4, 30)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(548, 524)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "پیامک"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'GroupBox20
        '
        Me.GroupBox20.Controls.Add(Me.ChkSMSInSavaFactor)
        Me.GroupBox20.Location = New System.Drawing.Point(17, 238)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.Size = New System.Drawing.Size(523, 74)
        Me.GroupBox20.TabIndex = 8
        Me.GroupBox20.TabStop = False
        Me.GroupBox20.Text = "تنظیمات ارسال"
        '
        'ChkSMSInSavaFactor
        '
        Me.ChkSMSInSavaFactor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkSMSInSavaFactor.AutoSize = True
        Me.ChkSMSInSavaFactor.Location = New System.Drawing.Point(182, 28)
        Me.ChkSMSInSavaFactor.Name = "ChkSMSInSavaFactor"
        Me.ChkSMSInSavaFactor.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkSMSInSavaFactor.Size = New System.Drawing.Size(168, 25)
        Me.ChkSMSInSavaFactor.TabIndex = 28
        Me.ChkSMSInSavaFactor.Text = "ارسال SMS حین ثبت فاکتور"
        Me.ChkSMSInSavaFactor.UseVisualStyleBackColor = True
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.BtnSMSPanel)
        Me.GroupBox15.Location = New System.Drawing.Point(13, 316)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(527, 74)
        Me.GroupBox15.TabIndex = 7
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "پنل کاربری"
        '
        'BtnSMSPanel
        '
        Me.BtnSMSPanel.BackColor = System.Drawing.Color.White
        Me.BtnSMSPanel.Location = New System.Drawing.Point(202, 28)
        Me.BtnSMSPanel.Name = "BtnSMSPanel"
        Me.BtnSMSPanel.Size = New System.Drawing.Size(123, 29)
        Me.BtnSMSPanel.TabIndex = 2
        Me.BtnSMSPanel.Text = "ورود به پنل کاربری"
        Me.BtnSMSPanel.UseVisualStyleBackColor = False
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.TxtSMSNumber2)
        Me.GroupBox14.Controls.Add(Me.Label27)
        Me.GroupBox14.Controls.Add(Me.TxtSMSNumber1)
        Me.GroupBox14.Controls.Add(Me.Label26)
        Me.GroupBox14.Controls.Add(Me.TxtSMSPass)
        Me.GroupBox14.Controls.Add(Me.TxtSMSUser)
        Me.GroupBox14.Controls.Add(Me.Label28)
        Me.GroupBox14.Controls.Add(Me.Label29)
        Me.GroupBox14.Controls.Add(Me.TextBox3)
        Me.GroupBox14.Controls.Add(Me.TextBox4)
        Me.GroupBox14.Location = New System.Drawing.Point(8, 11)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(532, 224)
        Me.GroupBox14.TabIndex = 6
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "تنظیمات پنل"
        '
        'TxtSMSNumber2
        '
        Me.TxtSMSNumber2.Location = New System.Drawing.Point(50, 171)
        Me.TxtSMSNumber2.Name = "TxtSMSNumber2"
        Me.TxtSMSNumber2.Size = New System.Drawing.Size(332, 29)
        Me.TxtSMSNumber2.TabIndex = 9
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(388, 180)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(79, 21)
        Me.Label27.TabIndex = 8
        Me.Label27.Text = "شماره پیامکی :"
        '
        'TxtSMSNumber1
        '
        Me.TxtSMSNumber1.Location = New System.Drawing.Point(50, 128)
        Me.TxtSMSNumber1.Name = "TxtSMSNumber1"
        Me.TxtSMSNumber1.Size = New System.Drawing.Size(332, 29)
        Me.TxtSMSNumber1.TabIndex = 7
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(388, 137)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(80, 21)
        Me.Label26.TabIndex = 6
        Me.Label26.Text = "شناسه پیامکی :"
        '
        'TxtSMSPass
        '
        Me.TxtSMSPass.Location = New System.Drawing.Point(50, 79)
        Me.TxtSMSPass.Name = "TxtSMSPass"
        Me.TxtSMSPass.Size = New System.Drawing.Size(332, 29)
        Me.TxtSMSPass.TabIndex = 3
        '
        'TxtSMSUser
        '
        Me.TxtSMSUser.Location = New System.Drawing.Point(50, 34)
        Me.TxtSMSUser.Name = "TxtSMSUser"
        Me.TxtSMSUser.Size = New System.Drawing.Size(332, 29)
        Me.TxtSMSUser.TabIndex = 2
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(404, 87)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(34, 21)
        Me.Label28.TabIndex = 1
        Me.Label28.Text = "رمز :"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(388, 42)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(67, 21)
        Me.Label29.TabIndex = 0
        Me.Label29.Text = "نام کاربری :"
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(160, 34)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(42, 29)
        Me.TextBox3.TabIndex = 4
        Me.TextBox3.Visible = False
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(160, 79)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(39, 29)
        Me.TextBox4.TabIndex = 5
        '
        'BtnSave
        '
        Me.BtnSave.Location = New System.Drawing.Point(100, 558)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(92, 31)
        Me.BtnSave.TabIndex = 25
        Me.BtnSave.Text = "ذخیره"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'BtnSave1
        '
        Me.BtnSave1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSave1.Enabled = False
        Me.BtnSave1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSave1.Location = New System.Drawing.Point(213, 27)
        Me.BtnSave1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnSave1.Name = "BtnSave1"
        Me.BtnSave1.Size = New System.Drawing.Size(78, 30)
        Me.BtnSave1.TabIndex = 18
        Me.BtnSave1.Text = "ذخيره"
        Me.BtnSave1.UseVisualStyleBackColor = True
        '
        'BtnDel1
        '
        Me.BtnDel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnDel1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnDel1.Location = New System.Drawing.Point(292, 27)
        Me.BtnDel1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnDel1.Name = "BtnDel1"
        Me.BtnDel1.Size = New System.Drawing.Size(78, 30)
        Me.BtnDel1.TabIndex = 16
        Me.BtnDel1.Text = "حذف"
        Me.BtnDel1.UseVisualStyleBackColor = True
        '
        'BtnCancel1
        '
        Me.BtnCancel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnCancel1.Enabled = False
        Me.BtnCancel1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnCancel1.Location = New System.Drawing.Point(134, 27)
        Me.BtnCancel1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnCancel1.Name = "BtnCancel1"
        Me.BtnCancel1.Size = New System.Drawing.Size(78, 30)
        Me.BtnCancel1.TabIndex = 21
        Me.BtnCancel1.Text = "لغو"
        Me.BtnCancel1.UseVisualStyleBackColor = True
        '
        'BtnAdd1
        '
        Me.BtnAdd1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnAdd1.Location = New System.Drawing.Point(452, 27)
        Me.BtnAdd1.Margin = New System.Windows.Forms.Padding(5)
        Me.BtnAdd1.Name = "BtnAdd1"
        Me.BtnAdd1.Size = New System.Drawing.Size(78, 30)
        Me.BtnAdd1.TabIndex = 15
        Me.BtnAdd1.Text = "جديد"
        Me.BtnAdd1.UseVisualStyleBackColor = True
        '
        'btnEdit1
        '
        Me.btnEdit1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEdit1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnEdit1.Location = New System.Drawing.Point(371, 27)
        Me.btnEdit1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnEdit1.Name = "btnEdit1"
        Me.btnEdit1.Size = New System.Drawing.Size(78, 30)
        Me.btnEdit1.TabIndex = 22
        Me.btnEdit1.Text = "ویرایش"
        Me.btnEdit1.UseVisualStyleBackColor = True
        '
        'Btndefault1
        '
        Me.Btndefault1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Btndefault1.Enabled = False
        Me.Btndefault1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btndefault1.Location = New System.Drawing.Point(40, 27)
        Me.Btndefault1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Btndefault1.Name = "Btndefault1"
        Me.Btndefault1.Size = New System.Drawing.Size(90, 30)
        Me.Btndefault1.TabIndex = 23
        Me.Btndefault1.Text = "قالب پیشفرض"
        Me.Btndefault1.UseVisualStyleBackColor = True
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToDeleteRows = False
        Me.DGV1.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.DGV1.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.MistyRose
        DataGridViewCellStyle1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.NullValue = Nothing
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.GradientActiveCaption
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.ColumnHeadersVisible = False
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.GradientActiveCaption
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV1.DefaultCellStyle = DataGridViewCellStyle2
        Me.DGV1.Dock = System.Windows.Forms.DockStyle.Right
        Me.DGV1.Location = New System.Drawing.Point(33, 25)
        Me.DGV1.MultiSelect = False
        Me.DGV1.Name = "DGV1"
        Me.DGV1.ReadOnly = True
        Me.DGV1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DGV1.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Single
        Me.DGV1.RowHeadersVisible = False
        Me.DGV1.Size = New System.Drawing.Size(257, 403)
        Me.DGV1.TabIndex = 31
        '
        'Cln_Active
        '
        Me.Cln_Active.DataPropertyName = "Active"
        Me.Cln_Active.HeaderText = "فعال"
        Me.Cln_Active.Name = "Cln_Active"
        Me.Cln_Active.ReadOnly = True
        Me.Cln_Active.Visible = False
        Me.Cln_Active.Width = 35
        '
        'Cln_OrderIndex
        '
        Me.Cln_OrderIndex.DataPropertyName = "OrderIndex"
        Me.Cln_OrderIndex.HeaderText = "ترتیب"
        Me.Cln_OrderIndex.Name = "Cln_OrderIndex"
        Me.Cln_OrderIndex.ReadOnly = True
        Me.Cln_OrderIndex.Visible = False
        Me.Cln_OrderIndex.Width = 40
        '
        'Cln_ContentId
        '
        Me.Cln_ContentId.DataPropertyName = "ContentId"
        Me.Cln_ContentId.HeaderText = "ContentId"
        Me.Cln_ContentId.Name = "Cln_ContentId"
        Me.Cln_ContentId.ReadOnly = True
        Me.Cln_ContentId.Visible = False
        Me.Cln_ContentId.Width = 65
        '
        'Cln_ContentType
        '
        Me.Cln_ContentType.DataPropertyName = "ContentType"
        Me.Cln_ContentType.HeaderText = "ContentType"
        Me.Cln_ContentType.Name = "Cln_ContentType"
        Me.Cln_ContentType.ReadOnly = True
        Me.Cln_ContentType.Visible = False
        Me.Cln_ContentType.Width = 80
        '
        'Cln_RowType
        '
        Me.Cln_RowType.DataPropertyName = "RowType"
        Me.Cln_RowType.HeaderText = "RowType"
        Me.Cln_RowType.Name = "Cln_RowType"
        Me.Cln_RowType.ReadOnly = True
        Me.Cln_RowType.Visible = False
        Me.Cln_RowType.Width = 29
        '
        'Cln_NameStructure
        '
        Me.Cln_NameStructure.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Cln_NameStructure.DataPropertyName = "NameStructure"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.MistyRose
        DataGridViewCellStyle3.Font = New System.Drawing.Font("B Traffic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        DataGridViewCellStyle3.Padding = New System.Windows.Forms.Padding(1, 2, 1, 2)
        Me.Cln_NameStructure.DefaultCellStyle = DataGridViewCellStyle3
        Me.Cln_NameStructure.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cln_NameStructure.HeaderText = "نام"
        Me.Cln_NameStructure.Name = "Cln_NameStructure"
        Me.Cln_NameStructure.ReadOnly = True
        Me.Cln_NameStructure.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'Cln_Id
        '
        Me.Cln_Id.DataPropertyName = "Id"
        Me.Cln_Id.HeaderText = "Id"
        Me.Cln_Id.Name = "Cln_Id"
        Me.Cln_Id.ReadOnly = True
        Me.Cln_Id.Visible = False
        '
        'BtnUp1
        '
        Me.BtnUp1.BackgroundImage = CType(resources.GetObject("BtnUp1.BackgroundImage"), System.Drawing.Image)
        Me.BtnUp1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.BtnUp1.FlatAppearance.BorderSize = 0
        Me.BtnUp1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnUp1.Location = New System.Drawing.Point(1, 173)
        Me.BtnUp1.Name = "BtnUp1"
        Me.BtnUp1.Size = New System.Drawing.Size(30, 31)
        Me.BtnUp1.TabIndex = 34
        Me.BtnUp1.UseVisualStyleBackColor = True
        '
        'BtnDown1
        '
        Me.BtnDown1.BackgroundImage = CType(resources.GetObject("BtnDown1.BackgroundImage"), System.Drawing.Image)
        Me.BtnDown1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.BtnDown1.FlatAppearance.BorderSize = 0
        Me.BtnDown1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnDown1.Location = New System.Drawing.Point(2, 213)
        Me.BtnDown1.Name = "BtnDown1"
        Me.BtnDown1.Size = New System.Drawing.Size(30, 31)
        Me.BtnDown1.TabIndex = 35
        Me.BtnDown1.UseVisualStyleBackColor = True
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(164, 34)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(58, 21)
        Me.Label44.TabIndex = 105
        '
        'CmbRowType
        '
        Me.CmbRowType.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmbRowType.FormattingEnabled = True
        Me.CmbRowType.Items.AddRange(New Object() {"سرچ باکس", "اسلایدر", "دسته بندی", "کاروسل", "برند", "لوگو"})
        Me.CmbRowType.Location = New System.Drawing.Point(6, 58)
        Me.CmbRowType.Name = "CmbRowType"
        Me.CmbRowType.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmbRowType.Size = New System.Drawing.Size(219, 21)
        Me.CmbRowType.TabIndex = 53
        '
        'ChkActive
        '
        Me.ChkActive.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkActive.AutoSize = True
        Me.ChkActive.Location = New System.Drawing.Point(175, 265)
        Me.ChkActive.Name = "ChkActive"
        Me.ChkActive.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkActive.Size = New System.Drawing.Size(50, 25)
        Me.ChkActive.TabIndex = 143
        Me.ChkActive.Text = "فعال"
        Me.ChkActive.UseVisualStyleBackColor = True
        '
        'LblContentType
        '
        Me.LblContentType.AutoSize = True
        Me.LblContentType.Location = New System.Drawing.Point(149, 110)
        Me.LblContentType.Name = "LblContentType"
        Me.LblContentType.Size = New System.Drawing.Size(76, 21)
        Me.LblContentType.TabIndex = 144
        '
        'CmbContentType
        '
        Me.CmbContentType.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmbContentType.FormattingEnabled = True
        Me.CmbContentType.Items.AddRange(New Object() {"سرچ باکس", "اسلایدر", "دسته بندی", "کاروسل", "برند", "لوگو"})
        Me.CmbContentType.Location = New System.Drawing.Point(6, 134)
        Me.CmbContentType.Name = "CmbContentType"
        Me.CmbContentType.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmbContentType.Size = New System.Drawing.Size(219, 21)
        Me.CmbContentType.TabIndex = 145
        '
        'LblContentId
        '
        Me.LblContentId.AutoSize = True
        Me.LblContentId.Location = New System.Drawing.Point(182, 185)
        Me.LblContentId.Name = "LblContentId"
        Me.LblContentId.Size = New System.Drawing.Size(41, 21)
        Me.LblContentId.TabIndex = 146
        '
        'TxtContentName
        '
        Me.TxtContentName.Location = New System.Drawing.Point(52, 208)
        Me.TxtContentName.Name = "TxtContentName"
        Me.TxtContentName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtContentName.Size = New System.Drawing.Size(173, 20)
        Me.TxtContentName.TabIndex = 148
        Me.TxtContentName.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtContentId
        '
        Me.TxtContentId.Location = New System.Drawing.Point(5, 208)
        Me.TxtContentId.Name = "TxtContentId"
        Me.TxtContentId.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtContentId.Size = New System.Drawing.Size(44, 20)
        Me.TxtContentId.TabIndex = 149
        Me.TxtContentId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'FrmWebSetting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(556, 616)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.PicProccess)
        Me.Controls.Add(Me.lblState)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmWebSetting"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "تنظیمات سفارشگیر ورژن 3"
        Me.AddHomeStructureTab()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.PicProccess, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TimeValue, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.GroupBox25.ResumeLayout(False)
        Me.GroupBox25.PerformLayout()
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox17.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.GroupBox23.ResumeLayout(False)
        Me.GroupBox23.PerformLayout()
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        Me.GrBoxDiscount.ResumeLayout(False)
        Me.GrBoxDiscount.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox24.ResumeLayout(False)
        Me.GroupBox24.PerformLayout()
        Me.GroupBox22.ResumeLayout(False)
        Me.GroupBox22.PerformLayout()
        Me.GroupBox21.ResumeLayout(False)
        Me.GroupBox21.PerformLayout()
        Me.GroupBox19.ResumeLayout(False)
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox18.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.GroupBox20.ResumeLayout(False)
        Me.GroupBox20.PerformLayout()
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
