Partial Class Frm_Mobile_setting_IMEI
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Mobile_setting_IMEI))
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.ChkApplyCustomerChequeCredit = New System.Windows.Forms.CheckBox()
        Me.chkControlMaxSellkala = New System.Windows.Forms.CheckBox()
        Me.ChkControlMinSellkala = New System.Windows.Forms.CheckBox()
        Me.ChkCreditVisitor_Wanted_Frosh = New System.Windows.Forms.CheckBox()
        Me.ChkCrediteVisitor_PerExitfactor = New System.Windows.Forms.CheckBox()
        Me.RdoPerVisitor = New System.Windows.Forms.RadioButton()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.ChkDisAllowDebtorCustomers = New System.Windows.Forms.CheckBox()
        Me.ChkCreditVisitor = New System.Windows.Forms.CheckBox()
        Me.ChkCreditPeopleOpenFactorLimit = New System.Windows.Forms.CheckBox()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.RdoPerAllVisitor = New System.Windows.Forms.RadioButton()
        Me.ChkCreditVisitorBased_Delay = New System.Windows.Forms.CheckBox()
        Me.ChkCreditVisitorChek = New System.Windows.Forms.CheckBox()
        Me.BtnDiscountGetPaySanad = New System.Windows.Forms.Button()
        Me.ChkShowDiffJozCount = New System.Windows.Forms.CheckBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.ChkShowOnlineCount = New System.Windows.Forms.CheckBox()
        Me.ChKGifts = New System.Windows.Forms.CheckBox()
        Me.ChkSelectPriceLevel = New System.Windows.Forms.CheckBox()
        Me.ChkS3 = New System.Windows.Forms.CheckBox()
        Me.ChkS4 = New System.Windows.Forms.CheckBox()
        Me.ChkEnableJozCount = New System.Windows.Forms.CheckBox()
        Me.ChkS5 = New System.Windows.Forms.CheckBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.ChkAlwaysShowMoein = New System.Windows.Forms.CheckBox()
        Me.ChkS6 = New System.Windows.Forms.CheckBox()
        Me.ChBoxAllowToAccessMoein = New System.Windows.Forms.CheckBox()
        Me.ChkShowCostLevel5 = New System.Windows.Forms.CheckBox()
        Me.ChkShowCostLevel4 = New System.Windows.Forms.CheckBox()
        Me.ChkShowEndCost = New System.Windows.Forms.CheckBox()
        Me.ChkShowProfile = New System.Windows.Forms.CheckBox()
        Me.ChkShowSmallCost = New System.Windows.Forms.CheckBox()
        Me.ChkS2 = New System.Windows.Forms.CheckBox()
        Me.ChkShowBigCost = New System.Windows.Forms.CheckBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.ChkDenyFactorEdit = New System.Windows.Forms.CheckBox()
        Me.ChkDenyFactorDelete = New System.Windows.Forms.CheckBox()
        Me.ChkKalaConfirmSelectAll = New System.Windows.Forms.CheckBox()
        Me.TxtMaxdeliveryday = New System.Windows.Forms.TextBox()
        Me.chkMaxdeliveryday = New System.Windows.Forms.CheckBox()
        Me.TxtCheckEXPDateInBacksell = New System.Windows.Forms.TextBox()
        Me.chkCheckEXPDateInBacksell = New System.Windows.Forms.CheckBox()
        Me.TxtMaxOrderAmount = New System.Windows.Forms.TextBox()
        Me.ChkMaxOrderAmount = New System.Windows.Forms.CheckBox()
        Me.ChkallowWaste = New System.Windows.Forms.CheckBox()
        Me.ChkallowReturn = New System.Windows.Forms.CheckBox()
        Me.ChkShowDeliveredButton = New System.Windows.Forms.CheckBox()
        Me.TxtMinOrderAmount = New System.Windows.Forms.TextBox()
        Me.ChkMinOrderAmount = New System.Windows.Forms.CheckBox()
        Me.ChkAllowSell_ByReturnedcheck = New System.Windows.Forms.CheckBox()
        Me.ChkShowLastFactor = New System.Windows.Forms.CheckBox()
        Me.ChkApplyAnbarRelInTransfer = New System.Windows.Forms.CheckBox()
        Me.ChkDenyDocEdit = New System.Windows.Forms.CheckBox()
        Me.ChkDenyDocDelete = New System.Windows.Forms.CheckBox()
        Me.ChkDenyNoPointSell = New System.Windows.Forms.CheckBox()
        Me.ChkDeleteStreamDocument = New System.Windows.Forms.CheckBox()
        Me.Chk_Save_Location_And_time_Factor = New System.Windows.Forms.CheckBox()
        Me.ChkCustomerQRPermision = New System.Windows.Forms.CheckBox()
        Me.ChkCustomerGeo = New System.Windows.Forms.CheckBox()
        Me.TxtCustomerGeo = New System.Windows.Forms.TextBox()
        Me.LblCustomerGeo = New System.Windows.Forms.Label()
        Me.ChkVisitorSharekalaPermission = New System.Windows.Forms.CheckBox()
        Me.ChkChangeCustomerPassword = New System.Windows.Forms.CheckBox()
        Me.ChkShowExitFactor = New System.Windows.Forms.CheckBox()
        Me.ChkCustomerInfoEdit = New System.Windows.Forms.CheckBox()
        Me.ChkCustomerAddPermission = New System.Windows.Forms.CheckBox()
        Me.ChkAllowProfileEdit = New System.Windows.Forms.CheckBox()
        Me.ChKTracing = New System.Windows.Forms.CheckBox()
        Me.ChkAllowEditCustomerPoint = New System.Windows.Forms.CheckBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ChkKalaGroupDiscount = New System.Windows.Forms.CheckBox()
        Me.ChkKalaDiscount = New System.Windows.Forms.CheckBox()
        Me.ChkPeopleDiscount = New System.Windows.Forms.CheckBox()
        Me.GrpBoxVisit = New System.Windows.Forms.GroupBox()
        Me.RdBtnVRP = New System.Windows.Forms.RadioButton()
        Me.ChkLimitFreeSell = New System.Windows.Forms.CheckBox()
        Me.RdBtnDayAndCustomer = New System.Windows.Forms.RadioButton()
        Me.RdBtnPathAndDay = New System.Windows.Forms.RadioButton()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.rb_cold = New System.Windows.Forms.RadioButton()
        Me.rb_hot = New System.Windows.Forms.RadioButton()
        Me.BtnQR_Driver = New System.Windows.Forms.Button()
        Me.BtnQR_User = New System.Windows.Forms.Button()
        Me.BtnQR_Distributer = New System.Windows.Forms.Button()
        Me.ChkForceUpdate = New System.Windows.Forms.CheckBox()
        Me.BtnQR_Visitor = New System.Windows.Forms.Button()
        Me.Chk_Driver = New System.Windows.Forms.CheckBox()
        Me.TxtDriver = New System.Windows.Forms.TextBox()
        Me.TxtIdDriver = New System.Windows.Forms.TextBox()
        Me.Txt_NamUser = New System.Windows.Forms.TextBox()
        Me.Chk_Moaze = New System.Windows.Forms.CheckBox()
        Me.Chk_SelectVisitorNam = New System.Windows.Forms.CheckBox()
        Me.Chk_User = New System.Windows.Forms.CheckBox()
        Me.Txt_NamMoaze = New System.Windows.Forms.TextBox()
        Me.Txt_NameVizitor = New System.Windows.Forms.TextBox()
        Me.TxtImei = New System.Windows.Forms.TextBox()
        Me.Txt_IdUser = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Txt_IdVizitor = New System.Windows.Forms.TextBox()
        Me.Txt_IdMoaze = New System.Windows.Forms.TextBox()
        Me.lblId = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.txtCompanyName = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtPort = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtIP = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblIdCompany = New System.Windows.Forms.Label()
        Me.LblUpdateTime = New System.Windows.Forms.Label()
        Me.TimeValue = New System.Windows.Forms.NumericUpDown()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.LblTypeMoney = New System.Windows.Forms.Label()
        Me.CmbMoneyType = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TxtIdPeople = New System.Windows.Forms.TextBox()
        Me.TxtPeopleName = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TxtIdGroup = New System.Windows.Forms.TextBox()
        Me.TxtGroupName = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.RdoOnline = New System.Windows.Forms.RadioButton()
        Me.RdoOfline = New System.Windows.Forms.RadioButton()
        Me.ChkInternetPay = New System.Windows.Forms.CheckBox()
        Me.ChkHybrid = New System.Windows.Forms.CheckBox()
        Me.ChkLend = New System.Windows.Forms.CheckBox()
        Me.ChkCheck = New System.Windows.Forms.CheckBox()
        Me.TxtOnlinePay = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TxtHybridPay = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TxtLendDay = New System.Windows.Forms.TextBox()
        Me.TxtDayChk = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.ChkCash = New System.Windows.Forms.CheckBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TxtZarinPalId = New System.Windows.Forms.TextBox()
        Me.BtnZarinPalBrowse = New System.Windows.Forms.Button()
        Me.TxtIdBank = New System.Windows.Forms.TextBox()
        Me.TxtIdDistribute = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TxtDistributeName = New System.Windows.Forms.TextBox()
        Me.TxtBankName = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TxtOldImei = New System.Windows.Forms.TextBox()
        Me.ChkPermitConfirm_NewPeople = New System.Windows.Forms.CheckBox()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GrpBoxVisit.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        CType(Me.TimeValue, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.GroupBox9)
        Me.GroupBox5.Controls.Add(Me.BtnDiscountGetPaySanad)
        Me.GroupBox5.Controls.Add(Me.ChkShowDiffJozCount)
        Me.GroupBox5.Controls.Add(Me.Button2)
        Me.GroupBox5.Controls.Add(Me.ChkShowOnlineCount)
        Me.GroupBox5.Controls.Add(Me.ChKGifts)
        Me.GroupBox5.Controls.Add(Me.ChkSelectPriceLevel)
        Me.GroupBox5.Controls.Add(Me.ChkS3)
        Me.GroupBox5.Controls.Add(Me.ChkS4)
        Me.GroupBox5.Controls.Add(Me.ChkEnableJozCount)
        Me.GroupBox5.Controls.Add(Me.ChkS5)
        Me.GroupBox5.Location = New System.Drawing.Point(6, 66)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox5.Size = New System.Drawing.Size(545, 361)
        Me.GroupBox5.TabIndex = 21
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "سیاست های فروش"
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.ChkApplyCustomerChequeCredit)
        Me.GroupBox9.Controls.Add(Me.chkControlMaxSellkala)
        Me.GroupBox9.Controls.Add(Me.ChkControlMinSellkala)
        Me.GroupBox9.Controls.Add(Me.ChkCreditVisitor_Wanted_Frosh)
        Me.GroupBox9.Controls.Add(Me.ChkCrediteVisitor_PerExitfactor)
        Me.GroupBox9.Controls.Add(Me.RdoPerVisitor)
        Me.GroupBox9.Controls.Add(Me.Button4)
        Me.GroupBox9.Controls.Add(Me.ChkDisAllowDebtorCustomers)
        Me.GroupBox9.Controls.Add(Me.ChkCreditVisitor)
        Me.GroupBox9.Controls.Add(Me.ChkCreditPeopleOpenFactorLimit)
        Me.GroupBox9.Controls.Add(Me.Button5)
        Me.GroupBox9.Controls.Add(Me.RdoPerAllVisitor)
        Me.GroupBox9.Controls.Add(Me.ChkCreditVisitorBased_Delay)
        Me.GroupBox9.Controls.Add(Me.ChkCreditVisitorChek)
        Me.GroupBox9.Location = New System.Drawing.Point(5, 153)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox9.Size = New System.Drawing.Size(534, 202)
        Me.GroupBox9.TabIndex = 158
        Me.GroupBox9.TabStop = False
        '
        'ChkApplyCustomerChequeCredit
        '
        Me.ChkApplyCustomerChequeCredit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkApplyCustomerChequeCredit.AutoSize = True
        Me.ChkApplyCustomerChequeCredit.Location = New System.Drawing.Point(372, 170)
        Me.ChkApplyCustomerChequeCredit.Name = "ChkApplyCustomerChequeCredit"
        Me.ChkApplyCustomerChequeCredit.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkApplyCustomerChequeCredit.Size = New System.Drawing.Size(151, 25)
        Me.ChkApplyCustomerChequeCredit.TabIndex = 160
        Me.ChkApplyCustomerChequeCredit.Text = "کنترل اعتبار چکی مشتریان"
        Me.ChkApplyCustomerChequeCredit.UseVisualStyleBackColor = True
        '
        'chkControlMaxSellkala
        '
        Me.chkControlMaxSellkala.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkControlMaxSellkala.AutoSize = True
        Me.chkControlMaxSellkala.Location = New System.Drawing.Point(25, 143)
        Me.chkControlMaxSellkala.Name = "chkControlMaxSellkala"
        Me.chkControlMaxSellkala.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkControlMaxSellkala.Size = New System.Drawing.Size(204, 25)
        Me.chkControlMaxSellkala.TabIndex = 158
        Me.chkControlMaxSellkala.Text = "کنترل حداکثر تعداد فروش در فاکتور"
        Me.chkControlMaxSellkala.UseVisualStyleBackColor = True
        '
        'ChkControlMinSellkala
        '
        Me.ChkControlMinSellkala.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkControlMinSellkala.AutoSize = True
        Me.ChkControlMinSellkala.Location = New System.Drawing.Point(323, 143)
        Me.ChkControlMinSellkala.Name = "ChkControlMinSellkala"
        Me.ChkControlMinSellkala.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkControlMinSellkala.Size = New System.Drawing.Size(202, 25)
        Me.ChkControlMinSellkala.TabIndex = 157
        Me.ChkControlMinSellkala.Text = "کنترل حداقل تعداد فروش در فاکتور"
        Me.ChkControlMinSellkala.UseVisualStyleBackColor = True
        '
        'ChkCreditVisitor_Wanted_Frosh
        '
        Me.ChkCreditVisitor_Wanted_Frosh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkCreditVisitor_Wanted_Frosh.AutoSize = True
        Me.ChkCreditVisitor_Wanted_Frosh.Location = New System.Drawing.Point(98, 81)
        Me.ChkCreditVisitor_Wanted_Frosh.Name = "ChkCreditVisitor_Wanted_Frosh"
        Me.ChkCreditVisitor_Wanted_Frosh.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkCreditVisitor_Wanted_Frosh.Size = New System.Drawing.Size(131, 25)
        Me.ChkCreditVisitor_Wanted_Frosh.TabIndex = 156
        Me.ChkCreditVisitor_Wanted_Frosh.Text = "کنترل وعده اول دوره "
        Me.ChkCreditVisitor_Wanted_Frosh.UseVisualStyleBackColor = True
        '
        'ChkCrediteVisitor_PerExitfactor
        '
        Me.ChkCrediteVisitor_PerExitfactor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkCrediteVisitor_PerExitfactor.AutoSize = True
        Me.ChkCrediteVisitor_PerExitfactor.Location = New System.Drawing.Point(82, 114)
        Me.ChkCrediteVisitor_PerExitfactor.Name = "ChkCrediteVisitor_PerExitfactor"
        Me.ChkCrediteVisitor_PerExitfactor.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkCrediteVisitor_PerExitfactor.Size = New System.Drawing.Size(147, 25)
        Me.ChkCrediteVisitor_PerExitfactor.TabIndex = 140
        Me.ChkCrediteVisitor_PerExitfactor.Text = "به ازای فاکتور خارج شده"
        Me.ChkCrediteVisitor_PerExitfactor.UseVisualStyleBackColor = True
        Me.ChkCrediteVisitor_PerExitfactor.Visible = False
        '
        'RdoPerVisitor
        '
        Me.RdoPerVisitor.AutoSize = True
        Me.RdoPerVisitor.Location = New System.Drawing.Point(23, 50)
        Me.RdoPerVisitor.Name = "RdoPerVisitor"
        Me.RdoPerVisitor.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RdoPerVisitor.Size = New System.Drawing.Size(113, 25)
        Me.RdoPerVisitor.TabIndex = 84
        Me.RdoPerVisitor.Text = "به ازای هر ویزیتور"
        Me.RdoPerVisitor.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button4.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button4.Location = New System.Drawing.Point(290, 113)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(25, 25)
        Me.Button4.TabIndex = 139
        Me.Button4.Text = "؟"
        Me.ToolTip1.SetToolTip(Me.Button4, "بررسی اعتبار ویزیتور حین ثبت فاکتور")
        Me.Button4.UseVisualStyleBackColor = True
        '
        'ChkDisAllowDebtorCustomers
        '
        Me.ChkDisAllowDebtorCustomers.AutoSize = True
        Me.ChkDisAllowDebtorCustomers.Location = New System.Drawing.Point(43, 17)
        Me.ChkDisAllowDebtorCustomers.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ChkDisAllowDebtorCustomers.Name = "ChkDisAllowDebtorCustomers"
        Me.ChkDisAllowDebtorCustomers.Size = New System.Drawing.Size(186, 25)
        Me.ChkDisAllowDebtorCustomers.TabIndex = 151
        Me.ChkDisAllowDebtorCustomers.Text = "عدم ثبت فاکتور مشتریان بدهکار"
        Me.ChkDisAllowDebtorCustomers.UseVisualStyleBackColor = True
        '
        'ChkCreditVisitor
        '
        Me.ChkCreditVisitor.AutoSize = True
        Me.ChkCreditVisitor.Location = New System.Drawing.Point(323, 114)
        Me.ChkCreditVisitor.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ChkCreditVisitor.Name = "ChkCreditVisitor"
        Me.ChkCreditVisitor.Size = New System.Drawing.Size(202, 25)
        Me.ChkCreditVisitor.TabIndex = 138
        Me.ChkCreditVisitor.Text = "کنترل اعتبار ویزیتور براساس دفترکل"
        Me.ChkCreditVisitor.UseVisualStyleBackColor = True
        '
        'ChkCreditPeopleOpenFactorLimit
        '
        Me.ChkCreditPeopleOpenFactorLimit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkCreditPeopleOpenFactorLimit.AutoSize = True
        Me.ChkCreditPeopleOpenFactorLimit.Location = New System.Drawing.Point(313, 50)
        Me.ChkCreditPeopleOpenFactorLimit.Name = "ChkCreditPeopleOpenFactorLimit"
        Me.ChkCreditPeopleOpenFactorLimit.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkCreditPeopleOpenFactorLimit.Size = New System.Drawing.Size(212, 25)
        Me.ChkCreditPeopleOpenFactorLimit.TabIndex = 155
        Me.ChkCreditPeopleOpenFactorLimit.Text = "کنترل اعتبار تعداد  فاکتور باز  مشتریان"
        Me.ChkCreditPeopleOpenFactorLimit.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button5.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button5.Location = New System.Drawing.Point(308, 15)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(25, 25)
        Me.Button5.TabIndex = 150
        Me.Button5.Text = "؟"
        Me.ToolTip1.SetToolTip(Me.Button5, "بررسی اعتبارچکی ویزیتور حین ثبت فاکتور")
        Me.Button5.UseVisualStyleBackColor = True
        '
        'RdoPerAllVisitor
        '
        Me.RdoPerAllVisitor.AutoSize = True
        Me.RdoPerAllVisitor.Checked = True
        Me.RdoPerAllVisitor.Location = New System.Drawing.Point(144, 50)
        Me.RdoPerAllVisitor.Name = "RdoPerAllVisitor"
        Me.RdoPerAllVisitor.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RdoPerAllVisitor.Size = New System.Drawing.Size(85, 25)
        Me.RdoPerAllVisitor.TabIndex = 83
        Me.RdoPerAllVisitor.TabStop = True
        Me.RdoPerAllVisitor.Text = "به ازای همه "
        Me.RdoPerAllVisitor.UseVisualStyleBackColor = True
        '
        'ChkCreditVisitorBased_Delay
        '
        Me.ChkCreditVisitorBased_Delay.AutoSize = True
        Me.ChkCreditVisitorBased_Delay.Location = New System.Drawing.Point(234, 83)
        Me.ChkCreditVisitorBased_Delay.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ChkCreditVisitorBased_Delay.Name = "ChkCreditVisitorBased_Delay"
        Me.ChkCreditVisitorBased_Delay.Size = New System.Drawing.Size(291, 25)
        Me.ChkCreditVisitorBased_Delay.TabIndex = 154
        Me.ChkCreditVisitorBased_Delay.Text = "کنترل اعتبار ویزیتور براساس پیگیری وعده مهلت گذشته"
        Me.ChkCreditVisitorBased_Delay.UseVisualStyleBackColor = True
        '
        'ChkCreditVisitorChek
        '
        Me.ChkCreditVisitorChek.AutoSize = True
        Me.ChkCreditVisitorChek.Location = New System.Drawing.Point(342, 17)
        Me.ChkCreditVisitorChek.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ChkCreditVisitorChek.Name = "ChkCreditVisitorChek"
        Me.ChkCreditVisitorChek.Size = New System.Drawing.Size(183, 25)
        Me.ChkCreditVisitorChek.TabIndex = 149
        Me.ChkCreditVisitorChek.Text = "کنترل اعتبارچکی حین ثبت فاکتور"
        Me.ChkCreditVisitorChek.UseVisualStyleBackColor = True
        '
        'BtnDiscountGetPaySanad
        '
        Me.BtnDiscountGetPaySanad.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.BtnDiscountGetPaySanad.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnDiscountGetPaySanad.Location = New System.Drawing.Point(73, 119)
        Me.BtnDiscountGetPaySanad.Name = "BtnDiscountGetPaySanad"
        Me.BtnDiscountGetPaySanad.Size = New System.Drawing.Size(25, 25)
        Me.BtnDiscountGetPaySanad.TabIndex = 153
        Me.BtnDiscountGetPaySanad.Text = "؟"
        Me.ToolTip1.SetToolTip(Me.BtnDiscountGetPaySanad, "در این حالت موجودی انبارها از سفارشات در جریان کسر می گردد و به عنوان موجودی قابل" & _
        " سفارش در دسترس بازاریاب قرار میگیرد.")
        Me.BtnDiscountGetPaySanad.UseVisualStyleBackColor = True
        '
        'ChkShowDiffJozCount
        '
        Me.ChkShowDiffJozCount.AutoSize = True
        Me.ChkShowDiffJozCount.Location = New System.Drawing.Point(102, 120)
        Me.ChkShowDiffJozCount.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ChkShowDiffJozCount.Name = "ChkShowDiffJozCount"
        Me.ChkShowDiffJozCount.Size = New System.Drawing.Size(132, 25)
        Me.ChkShowDiffJozCount.TabIndex = 152
        Me.ChkShowDiffJozCount.Text = "موجودی قابل سفارش"
        Me.ChkShowDiffJozCount.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.Location = New System.Drawing.Point(361, 120)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(25, 25)
        Me.Button2.TabIndex = 148
        Me.Button2.Text = "؟"
        Me.ToolTip1.SetToolTip(Me.Button2, "فعال سازی این بخش باعث کندی در سرعت ارسال فاکتور می شود.")
        Me.Button2.UseVisualStyleBackColor = True
        '
        'ChkShowOnlineCount
        '
        Me.ChkShowOnlineCount.AutoSize = True
        Me.ChkShowOnlineCount.Location = New System.Drawing.Point(393, 120)
        Me.ChkShowOnlineCount.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ChkShowOnlineCount.Name = "ChkShowOnlineCount"
        Me.ChkShowOnlineCount.Size = New System.Drawing.Size(137, 25)
        Me.ChkShowOnlineCount.TabIndex = 147
        Me.ChkShowOnlineCount.Text = "استعلام آنلاین موجودی"
        Me.ChkShowOnlineCount.UseVisualStyleBackColor = True
        '
        'ChKGifts
        '
        Me.ChKGifts.AutoSize = True
        Me.ChKGifts.Location = New System.Drawing.Point(152, 88)
        Me.ChKGifts.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ChKGifts.Name = "ChKGifts"
        Me.ChKGifts.Size = New System.Drawing.Size(82, 25)
        Me.ChKGifts.TabIndex = 146
        Me.ChKGifts.Text = "کالا و جایزه"
        Me.ChKGifts.UseVisualStyleBackColor = True
        '
        'ChkSelectPriceLevel
        '
        Me.ChkSelectPriceLevel.AutoSize = True
        Me.ChkSelectPriceLevel.Location = New System.Drawing.Point(81, 59)
        Me.ChkSelectPriceLevel.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ChkSelectPriceLevel.Name = "ChkSelectPriceLevel"
        Me.ChkSelectPriceLevel.Size = New System.Drawing.Size(153, 25)
        Me.ChkSelectPriceLevel.TabIndex = 56
        Me.ChkSelectPriceLevel.Text = "امکان انتخاب سطوح قیمتی"
        Me.ChkSelectPriceLevel.UseVisualStyleBackColor = True
        '
        'ChkS3
        '
        Me.ChkS3.AutoSize = True
        Me.ChkS3.Checked = True
        Me.ChkS3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkS3.Location = New System.Drawing.Point(332, 30)
        Me.ChkS3.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ChkS3.Name = "ChkS3"
        Me.ChkS3.Size = New System.Drawing.Size(198, 25)
        Me.ChkS3.TabIndex = 2
        Me.ChkS3.Text = " امکان فروش کالاهای بدون موجودی"
        Me.ChkS3.UseVisualStyleBackColor = True
        '
        'ChkS4
        '
        Me.ChkS4.AutoSize = True
        Me.ChkS4.Checked = True
        Me.ChkS4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkS4.Location = New System.Drawing.Point(428, 59)
        Me.ChkS4.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ChkS4.Name = "ChkS4"
        Me.ChkS4.Size = New System.Drawing.Size(102, 25)
        Me.ChkS4.TabIndex = 5
        Me.ChkS4.Text = "تغییر قیمت کالا"
        Me.ChkS4.UseVisualStyleBackColor = True
        '
        'ChkEnableJozCount
        '
        Me.ChkEnableJozCount.AutoSize = True
        Me.ChkEnableJozCount.Location = New System.Drawing.Point(84, 30)
        Me.ChkEnableJozCount.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ChkEnableJozCount.Name = "ChkEnableJozCount"
        Me.ChkEnableJozCount.Size = New System.Drawing.Size(150, 25)
        Me.ChkEnableJozCount.TabIndex = 48
        Me.ChkEnableJozCount.Text = "فروش کالا به صورت جزء"
        Me.ChkEnableJozCount.UseVisualStyleBackColor = True
        '
        'ChkS5
        '
        Me.ChkS5.AutoSize = True
        Me.ChkS5.Checked = True
        Me.ChkS5.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkS5.Location = New System.Drawing.Point(356, 88)
        Me.ChkS5.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ChkS5.Name = "ChkS5"
        Me.ChkS5.Size = New System.Drawing.Size(174, 25)
        Me.ChkS5.TabIndex = 4
        Me.ChkS5.Text = " فروش به مشتریان فاقد اعتبار"
        Me.ChkS5.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.ChkAlwaysShowMoein)
        Me.GroupBox6.Controls.Add(Me.ChkS6)
        Me.GroupBox6.Controls.Add(Me.ChBoxAllowToAccessMoein)
        Me.GroupBox6.Controls.Add(Me.ChkShowCostLevel5)
        Me.GroupBox6.Controls.Add(Me.ChkShowCostLevel4)
        Me.GroupBox6.Controls.Add(Me.ChkShowEndCost)
        Me.GroupBox6.Controls.Add(Me.ChkShowProfile)
        Me.GroupBox6.Controls.Add(Me.ChkShowSmallCost)
        Me.GroupBox6.Controls.Add(Me.ChkS2)
        Me.GroupBox6.Controls.Add(Me.ChkShowBigCost)
        Me.GroupBox6.Location = New System.Drawing.Point(5, 11)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox6.Size = New System.Drawing.Size(548, 266)
        Me.GroupBox6.TabIndex = 54
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "امکان مشاهده"
        '
        'ChkAlwaysShowMoein
        '
        Me.ChkAlwaysShowMoein.AutoSize = True
        Me.ChkAlwaysShowMoein.Location = New System.Drawing.Point(85, 184)
        Me.ChkAlwaysShowMoein.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ChkAlwaysShowMoein.Name = "ChkAlwaysShowMoein"
        Me.ChkAlwaysShowMoein.Size = New System.Drawing.Size(167, 25)
        Me.ChkAlwaysShowMoein.TabIndex = 54
        Me.ChkAlwaysShowMoein.Text = " امکان مشاهده مانده مشتری"
        Me.ChkAlwaysShowMoein.UseVisualStyleBackColor = True
        '
        'ChkS6
        '
        Me.ChkS6.AutoSize = True
        Me.ChkS6.Checked = True
        Me.ChkS6.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkS6.Location = New System.Drawing.Point(334, 186)
        Me.ChkS6.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ChkS6.Name = "ChkS6"
        Me.ChkS6.Size = New System.Drawing.Size(207, 25)
        Me.ChkS6.TabIndex = 53
        Me.ChkS6.Text = " امکان مشاهده گزارش فروش ویزیتور"
        Me.ChkS6.UseVisualStyleBackColor = True
        '
        'ChBoxAllowToAccessMoein
        '
        Me.ChBoxAllowToAccessMoein.AutoSize = True
        Me.ChBoxAllowToAccessMoein.Checked = True
        Me.ChBoxAllowToAccessMoein.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChBoxAllowToAccessMoein.Location = New System.Drawing.Point(85, 149)
        Me.ChBoxAllowToAccessMoein.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ChBoxAllowToAccessMoein.Name = "ChBoxAllowToAccessMoein"
        Me.ChBoxAllowToAccessMoein.Size = New System.Drawing.Size(169, 25)
        Me.ChBoxAllowToAccessMoein.TabIndex = 52
        Me.ChBoxAllowToAccessMoein.Text = " امکان مشاهده گزارشات مالی"
        Me.ChBoxAllowToAccessMoein.UseVisualStyleBackColor = True
        '
        'ChkShowCostLevel5
        '
        Me.ChkShowCostLevel5.AutoSize = True
        Me.ChkShowCostLevel5.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ChkShowCostLevel5.Location = New System.Drawing.Point(373, 110)
        Me.ChkShowCostLevel5.Margin = New System.Windows.Forms.Padding(5, 7, 5, 7)
        Me.ChkShowCostLevel5.Name = "ChkShowCostLevel5"
        Me.ChkShowCostLevel5.Size = New System.Drawing.Size(168, 25)
        Me.ChkShowCostLevel5.TabIndex = 51
        Me.ChkShowCostLevel5.Text = " امکان مشاهده قیمت سطح 5"
        Me.ChkShowCostLevel5.UseVisualStyleBackColor = True
        '
        'ChkShowCostLevel4
        '
        Me.ChkShowCostLevel4.AutoSize = True
        Me.ChkShowCostLevel4.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ChkShowCostLevel4.Location = New System.Drawing.Point(91, 71)
        Me.ChkShowCostLevel4.Margin = New System.Windows.Forms.Padding(5, 7, 5, 7)
        Me.ChkShowCostLevel4.Name = "ChkShowCostLevel4"
        Me.ChkShowCostLevel4.Size = New System.Drawing.Size(163, 25)
        Me.ChkShowCostLevel4.TabIndex = 50
        Me.ChkShowCostLevel4.Text = "امکان مشاهده قیمت سطح 4"
        Me.ChkShowCostLevel4.UseVisualStyleBackColor = True
        '
        'ChkShowEndCost
        '
        Me.ChkShowEndCost.AutoSize = True
        Me.ChkShowEndCost.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ChkShowEndCost.Location = New System.Drawing.Point(343, 71)
        Me.ChkShowEndCost.Margin = New System.Windows.Forms.Padding(5, 7, 5, 7)
        Me.ChkShowEndCost.Name = "ChkShowEndCost"
        Me.ChkShowEndCost.Size = New System.Drawing.Size(198, 25)
        Me.ChkShowEndCost.TabIndex = 47
        Me.ChkShowEndCost.Text = " امکان مشاهده قیمت مصرف کننده"
        Me.ChkShowEndCost.UseVisualStyleBackColor = True
        '
        'ChkShowProfile
        '
        Me.ChkShowProfile.AutoSize = True
        Me.ChkShowProfile.Checked = True
        Me.ChkShowProfile.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkShowProfile.Location = New System.Drawing.Point(363, 149)
        Me.ChkShowProfile.Margin = New System.Windows.Forms.Padding(5, 7, 5, 7)
        Me.ChkShowProfile.Name = "ChkShowProfile"
        Me.ChkShowProfile.Size = New System.Drawing.Size(178, 25)
        Me.ChkShowProfile.TabIndex = 49
        Me.ChkShowProfile.Text = " امکان مشاهده  پروفایل ویزیتور"
        Me.ChkShowProfile.UseVisualStyleBackColor = True
        '
        'ChkShowSmallCost
        '
        Me.ChkShowSmallCost.AutoSize = True
        Me.ChkShowSmallCost.Location = New System.Drawing.Point(385, 32)
        Me.ChkShowSmallCost.Margin = New System.Windows.Forms.Padding(5, 7, 5, 7)
        Me.ChkShowSmallCost.Name = "ChkShowSmallCost"
        Me.ChkShowSmallCost.Size = New System.Drawing.Size(156, 25)
        Me.ChkShowSmallCost.TabIndex = 45
        Me.ChkShowSmallCost.Text = "امکان مشاهده قیمت خرده"
        Me.ChkShowSmallCost.UseVisualStyleBackColor = True
        '
        'ChkS2
        '
        Me.ChkS2.AutoSize = True
        Me.ChkS2.Checked = True
        Me.ChkS2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkS2.Location = New System.Drawing.Point(94, 110)
        Me.ChkS2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ChkS2.Name = "ChkS2"
        Me.ChkS2.Size = New System.Drawing.Size(160, 25)
        Me.ChkS2.TabIndex = 3
        Me.ChkS2.Text = " امکان مشاهده موجودی کالا"
        Me.ChkS2.UseVisualStyleBackColor = True
        '
        'ChkShowBigCost
        '
        Me.ChkShowBigCost.AutoSize = True
        Me.ChkShowBigCost.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ChkShowBigCost.Location = New System.Drawing.Point(98, 32)
        Me.ChkShowBigCost.Margin = New System.Windows.Forms.Padding(5, 7, 5, 7)
        Me.ChkShowBigCost.Name = "ChkShowBigCost"
        Me.ChkShowBigCost.Size = New System.Drawing.Size(156, 25)
        Me.ChkShowBigCost.TabIndex = 46
        Me.ChkShowBigCost.Text = "امکان مشاهده قیمت عمده"
        Me.ChkShowBigCost.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.ChkPermitConfirm_NewPeople)
        Me.GroupBox4.Controls.Add(Me.ChkDenyFactorEdit)
        Me.GroupBox4.Controls.Add(Me.ChkDenyFactorDelete)
        Me.GroupBox4.Controls.Add(Me.ChkKalaConfirmSelectAll)
        Me.GroupBox4.Controls.Add(Me.TxtMaxdeliveryday)
        Me.GroupBox4.Controls.Add(Me.chkMaxdeliveryday)
        Me.GroupBox4.Controls.Add(Me.TxtCheckEXPDateInBacksell)
        Me.GroupBox4.Controls.Add(Me.chkCheckEXPDateInBacksell)
        Me.GroupBox4.Controls.Add(Me.TxtMaxOrderAmount)
        Me.GroupBox4.Controls.Add(Me.ChkMaxOrderAmount)
        Me.GroupBox4.Controls.Add(Me.ChkallowWaste)
        Me.GroupBox4.Controls.Add(Me.ChkallowReturn)
        Me.GroupBox4.Controls.Add(Me.ChkShowDeliveredButton)
        Me.GroupBox4.Controls.Add(Me.TxtMinOrderAmount)
        Me.GroupBox4.Controls.Add(Me.ChkMinOrderAmount)
        Me.GroupBox4.Controls.Add(Me.ChkAllowSell_ByReturnedcheck)
        Me.GroupBox4.Controls.Add(Me.ChkShowLastFactor)
        Me.GroupBox4.Controls.Add(Me.ChkApplyAnbarRelInTransfer)
        Me.GroupBox4.Controls.Add(Me.ChkDenyDocEdit)
        Me.GroupBox4.Controls.Add(Me.ChkDenyDocDelete)
        Me.GroupBox4.Controls.Add(Me.ChkDenyNoPointSell)
        Me.GroupBox4.Controls.Add(Me.ChkDeleteStreamDocument)
        Me.GroupBox4.Controls.Add(Me.Chk_Save_Location_And_time_Factor)
        Me.GroupBox4.Controls.Add(Me.ChkCustomerQRPermision)
        Me.GroupBox4.Controls.Add(Me.ChkCustomerGeo)
        Me.GroupBox4.Controls.Add(Me.TxtCustomerGeo)
        Me.GroupBox4.Controls.Add(Me.LblCustomerGeo)
        Me.GroupBox4.Controls.Add(Me.ChkVisitorSharekalaPermission)
        Me.GroupBox4.Controls.Add(Me.ChkChangeCustomerPassword)
        Me.GroupBox4.Controls.Add(Me.ChkShowExitFactor)
        Me.GroupBox4.Controls.Add(Me.ChkCustomerInfoEdit)
        Me.GroupBox4.Controls.Add(Me.ChkCustomerAddPermission)
        Me.GroupBox4.Controls.Add(Me.ChkAllowProfileEdit)
        Me.GroupBox4.Controls.Add(Me.ChKTracing)
        Me.GroupBox4.Controls.Add(Me.ChkAllowEditCustomerPoint)
        Me.GroupBox4.Location = New System.Drawing.Point(4, 6)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox4.Size = New System.Drawing.Size(551, 537)
        Me.GroupBox4.TabIndex = 53
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "حق دسترسی"
        '
        'ChkDenyFactorEdit
        '
        Me.ChkDenyFactorEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkDenyFactorEdit.AutoSize = True
        Me.ChkDenyFactorEdit.Location = New System.Drawing.Point(392, 317)
        Me.ChkDenyFactorEdit.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ChkDenyFactorEdit.Name = "ChkDenyFactorEdit"
        Me.ChkDenyFactorEdit.Size = New System.Drawing.Size(148, 25)
        Me.ChkDenyFactorEdit.TabIndex = 194
        Me.ChkDenyFactorEdit.Text = "عدم امکان ویرایش فاکتور"
        Me.ChkDenyFactorEdit.UseVisualStyleBackColor = True
        '
        'ChkDenyFactorDelete
        '
        Me.ChkDenyFactorDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkDenyFactorDelete.AutoSize = True
        Me.ChkDenyFactorDelete.Location = New System.Drawing.Point(85, 286)
        Me.ChkDenyFactorDelete.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ChkDenyFactorDelete.Name = "ChkDenyFactorDelete"
        Me.ChkDenyFactorDelete.Size = New System.Drawing.Size(140, 25)
        Me.ChkDenyFactorDelete.TabIndex = 193
        Me.ChkDenyFactorDelete.Text = "عدم امکان حذف فاکتور"
        Me.ChkDenyFactorDelete.UseVisualStyleBackColor = True
        '
        'ChkKalaConfirmSelectAll
        '
        Me.ChkKalaConfirmSelectAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkKalaConfirmSelectAll.AutoSize = True
        Me.ChkKalaConfirmSelectAll.Location = New System.Drawing.Point(26, 477)
        Me.ChkKalaConfirmSelectAll.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ChkKalaConfirmSelectAll.Name = "ChkKalaConfirmSelectAll"
        Me.ChkKalaConfirmSelectAll.Size = New System.Drawing.Size(199, 25)
        Me.ChkKalaConfirmSelectAll.TabIndex = 192
        Me.ChkKalaConfirmSelectAll.Text = "اجازه انتخاب همه در بخش تحول بار"
        Me.ChkKalaConfirmSelectAll.UseVisualStyleBackColor = True
        '
        'TxtMaxdeliveryday
        '
        Me.TxtMaxdeliveryday.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtMaxdeliveryday.Location = New System.Drawing.Point(252, 477)
        Me.TxtMaxdeliveryday.MaxLength = 15
        Me.TxtMaxdeliveryday.Name = "TxtMaxdeliveryday"
        Me.TxtMaxdeliveryday.Size = New System.Drawing.Size(74, 29)
        Me.TxtMaxdeliveryday.TabIndex = 191
        Me.TxtMaxdeliveryday.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TxtMaxdeliveryday.Visible = False
        '
        'chkMaxdeliveryday
        '
        Me.chkMaxdeliveryday.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkMaxdeliveryday.AutoSize = True
        Me.chkMaxdeliveryday.Location = New System.Drawing.Point(382, 481)
        Me.chkMaxdeliveryday.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.chkMaxdeliveryday.Name = "chkMaxdeliveryday"
        Me.chkMaxdeliveryday.Size = New System.Drawing.Size(159, 25)
        Me.chkMaxdeliveryday.TabIndex = 190
        Me.chkMaxdeliveryday.Text = "حداکثر تعداد روز تحویل بار"
        Me.chkMaxdeliveryday.UseVisualStyleBackColor = True
        '
        'TxtCheckEXPDateInBacksell
        '
        Me.TxtCheckEXPDateInBacksell.Location = New System.Drawing.Point(252, 444)
        Me.TxtCheckEXPDateInBacksell.MaxLength = 15
        Me.TxtCheckEXPDateInBacksell.Name = "TxtCheckEXPDateInBacksell"
        Me.TxtCheckEXPDateInBacksell.Size = New System.Drawing.Size(74, 29)
        Me.TxtCheckEXPDateInBacksell.TabIndex = 170
        Me.TxtCheckEXPDateInBacksell.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TxtCheckEXPDateInBacksell.Visible = False
        '
        'chkCheckEXPDateInBacksell
        '
        Me.chkCheckEXPDateInBacksell.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkCheckEXPDateInBacksell.AutoSize = True
        Me.chkCheckEXPDateInBacksell.Location = New System.Drawing.Point(342, 447)
        Me.chkCheckEXPDateInBacksell.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.chkCheckEXPDateInBacksell.Name = "chkCheckEXPDateInBacksell"
        Me.chkCheckEXPDateInBacksell.Size = New System.Drawing.Size(198, 25)
        Me.chkCheckEXPDateInBacksell.TabIndex = 169
        Me.chkCheckEXPDateInBacksell.Text = "کنترل تاریخ انقضا حین ثبت برگشتی"
        Me.chkCheckEXPDateInBacksell.UseVisualStyleBackColor = True
        '
        'TxtMaxOrderAmount
        '
        Me.TxtMaxOrderAmount.Location = New System.Drawing.Point(253, 414)
        Me.TxtMaxOrderAmount.MaxLength = 15
        Me.TxtMaxOrderAmount.Name = "TxtMaxOrderAmount"
        Me.TxtMaxOrderAmount.Size = New System.Drawing.Size(101, 29)
        Me.TxtMaxOrderAmount.TabIndex = 168
        Me.TxtMaxOrderAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TxtMaxOrderAmount.Visible = False
        '
        'ChkMaxOrderAmount
        '
        Me.ChkMaxOrderAmount.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkMaxOrderAmount.AutoSize = True
        Me.ChkMaxOrderAmount.Location = New System.Drawing.Point(382, 416)
        Me.ChkMaxOrderAmount.Name = "ChkMaxOrderAmount"
        Me.ChkMaxOrderAmount.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkMaxOrderAmount.Size = New System.Drawing.Size(158, 25)
        Me.ChkMaxOrderAmount.TabIndex = 167
        Me.ChkMaxOrderAmount.Text = "حداکثر مبلغ سفارش فاکتور"
        Me.ChkMaxOrderAmount.UseVisualStyleBackColor = True
        '
        'ChkallowWaste
        '
        Me.ChkallowWaste.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkallowWaste.AutoSize = True
        Me.ChkallowWaste.Location = New System.Drawing.Point(76, 414)
        Me.ChkallowWaste.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ChkallowWaste.Name = "ChkallowWaste"
        Me.ChkallowWaste.Size = New System.Drawing.Size(150, 25)
        Me.ChkallowWaste.TabIndex = 166
        Me.ChkallowWaste.Text = "مجوز ثبت فاکتور ضایعات"
        Me.ChkallowWaste.UseVisualStyleBackColor = True
        '
        'ChkallowReturn
        '
        Me.ChkallowReturn.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkallowReturn.AutoSize = True
        Me.ChkallowReturn.Location = New System.Drawing.Point(74, 444)
        Me.ChkallowReturn.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ChkallowReturn.Name = "ChkallowReturn"
        Me.ChkallowReturn.Size = New System.Drawing.Size(151, 25)
        Me.ChkallowReturn.TabIndex = 165
        Me.ChkallowReturn.Text = "مجوز ثبت فاکتور برگشتی"
        Me.ChkallowReturn.UseVisualStyleBackColor = True
        '
        'ChkShowDeliveredButton
        '
        Me.ChkShowDeliveredButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkShowDeliveredButton.AutoSize = True
        Me.ChkShowDeliveredButton.Location = New System.Drawing.Point(-1, 383)
        Me.ChkShowDeliveredButton.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ChkShowDeliveredButton.Name = "ChkShowDeliveredButton"
        Me.ChkShowDeliveredButton.Size = New System.Drawing.Size(228, 25)
        Me.ChkShowDeliveredButton.TabIndex = 164
        Me.ChkShowDeliveredButton.Text = "نمایش دکمه تحویل بار  در دستگاه موبایل "
        Me.ChkShowDeliveredButton.UseVisualStyleBackColor = True
        '
        'TxtMinOrderAmount
        '
        Me.TxtMinOrderAmount.Location = New System.Drawing.Point(253, 381)
        Me.TxtMinOrderAmount.MaxLength = 15
        Me.TxtMinOrderAmount.Name = "TxtMinOrderAmount"
        Me.TxtMinOrderAmount.Size = New System.Drawing.Size(101, 29)
        Me.TxtMinOrderAmount.TabIndex = 163
        Me.TxtMinOrderAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TxtMinOrderAmount.Visible = False
        '
        'ChkMinOrderAmount
        '
        Me.ChkMinOrderAmount.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkMinOrderAmount.AutoSize = True
        Me.ChkMinOrderAmount.Location = New System.Drawing.Point(384, 383)
        Me.ChkMinOrderAmount.Name = "ChkMinOrderAmount"
        Me.ChkMinOrderAmount.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkMinOrderAmount.Size = New System.Drawing.Size(156, 25)
        Me.ChkMinOrderAmount.TabIndex = 162
        Me.ChkMinOrderAmount.Text = "حداقل مبلغ سفارش فاکتور"
        Me.ChkMinOrderAmount.UseVisualStyleBackColor = True
        '
        'ChkAllowSell_ByReturnedcheck
        '
        Me.ChkAllowSell_ByReturnedcheck.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkAllowSell_ByReturnedcheck.AutoSize = True
        Me.ChkAllowSell_ByReturnedcheck.Location = New System.Drawing.Point(271, 352)
        Me.ChkAllowSell_ByReturnedcheck.Name = "ChkAllowSell_ByReturnedcheck"
        Me.ChkAllowSell_ByReturnedcheck.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkAllowSell_ByReturnedcheck.Size = New System.Drawing.Size(269, 25)
        Me.ChkAllowSell_ByReturnedcheck.TabIndex = 161
        Me.ChkAllowSell_ByReturnedcheck.Text = "اجازه ثبت فاکتور برای مشتریان دارای چک برگشتی"
        Me.ChkAllowSell_ByReturnedcheck.UseVisualStyleBackColor = True
        '
        'ChkShowLastFactor
        '
        Me.ChkShowLastFactor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkShowLastFactor.AutoSize = True
        Me.ChkShowLastFactor.Location = New System.Drawing.Point(28, 319)
        Me.ChkShowLastFactor.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ChkShowLastFactor.Name = "ChkShowLastFactor"
        Me.ChkShowLastFactor.Size = New System.Drawing.Size(198, 25)
        Me.ChkShowLastFactor.TabIndex = 160
        Me.ChkShowLastFactor.Text = "اجازه مشاهده اخرین فاکتور مشتری"
        Me.ChkShowLastFactor.UseVisualStyleBackColor = True
        '
        'ChkApplyAnbarRelInTransfer
        '
        Me.ChkApplyAnbarRelInTransfer.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkApplyAnbarRelInTransfer.AutoSize = True
        Me.ChkApplyAnbarRelInTransfer.Location = New System.Drawing.Point(0, 350)
        Me.ChkApplyAnbarRelInTransfer.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ChkApplyAnbarRelInTransfer.Name = "ChkApplyAnbarRelInTransfer"
        Me.ChkApplyAnbarRelInTransfer.Size = New System.Drawing.Size(227, 25)
        Me.ChkApplyAnbarRelInTransfer.TabIndex = 159
        Me.ChkApplyAnbarRelInTransfer.Text = "اعمال رابطه ویزیتور و انبار در انتقالات انبار"
        Me.ChkApplyAnbarRelInTransfer.UseVisualStyleBackColor = True
        '
        'ChkDenyDocEdit
        '
        Me.ChkDenyDocEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkDenyDocEdit.AutoSize = True
        Me.ChkDenyDocEdit.Location = New System.Drawing.Point(401, 286)
        Me.ChkDenyDocEdit.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ChkDenyDocEdit.Name = "ChkDenyDocEdit"
        Me.ChkDenyDocEdit.Size = New System.Drawing.Size(139, 25)
        Me.ChkDenyDocEdit.TabIndex = 158
        Me.ChkDenyDocEdit.Text = "عدم امکان ویرایش سند"
        Me.ChkDenyDocEdit.UseVisualStyleBackColor = True
        '
        'ChkDenyDocDelete
        '
        Me.ChkDenyDocDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkDenyDocDelete.AutoSize = True
        Me.ChkDenyDocDelete.Location = New System.Drawing.Point(95, 258)
        Me.ChkDenyDocDelete.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ChkDenyDocDelete.Name = "ChkDenyDocDelete"
        Me.ChkDenyDocDelete.Size = New System.Drawing.Size(131, 25)
        Me.ChkDenyDocDelete.TabIndex = 157
        Me.ChkDenyDocDelete.Text = "عدم امکان حذف سند"
        Me.ChkDenyDocDelete.UseVisualStyleBackColor = True
        '
        'ChkDenyNoPointSell
        '
        Me.ChkDenyNoPointSell.AutoSize = True
        Me.ChkDenyNoPointSell.Location = New System.Drawing.Point(345, 258)
        Me.ChkDenyNoPointSell.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ChkDenyNoPointSell.Name = "ChkDenyNoPointSell"
        Me.ChkDenyNoPointSell.Size = New System.Drawing.Size(195, 25)
        Me.ChkDenyNoPointSell.TabIndex = 156
        Me.ChkDenyNoPointSell.Text = "عدم فروش به مشتریان بدون نقطه"
        Me.ChkDenyNoPointSell.UseVisualStyleBackColor = True
        '
        'ChkDeleteStreamDocument
        '
        Me.ChkDeleteStreamDocument.AutoSize = True
        Me.ChkDeleteStreamDocument.Location = New System.Drawing.Point(65, 146)
        Me.ChkDeleteStreamDocument.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ChkDeleteStreamDocument.Name = "ChkDeleteStreamDocument"
        Me.ChkDeleteStreamDocument.Size = New System.Drawing.Size(161, 25)
        Me.ChkDeleteStreamDocument.TabIndex = 155
        Me.ChkDeleteStreamDocument.Text = "اجازه حذف اسناد در جریان "
        Me.ChkDeleteStreamDocument.UseVisualStyleBackColor = True
        '
        'Chk_Save_Location_And_time_Factor
        '
        Me.Chk_Save_Location_And_time_Factor.AutoSize = True
        Me.Chk_Save_Location_And_time_Factor.Location = New System.Drawing.Point(51, 184)
        Me.Chk_Save_Location_And_time_Factor.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Chk_Save_Location_And_time_Factor.Name = "Chk_Save_Location_And_time_Factor"
        Me.Chk_Save_Location_And_time_Factor.Size = New System.Drawing.Size(175, 25)
        Me.Chk_Save_Location_And_time_Factor.TabIndex = 154
        Me.Chk_Save_Location_And_time_Factor.Text = "ذخیره نقطه و زمان ثبت فاکتور"
        Me.Chk_Save_Location_And_time_Factor.UseVisualStyleBackColor = True
        '
        'ChkCustomerQRPermision
        '
        Me.ChkCustomerQRPermision.AutoSize = True
        Me.ChkCustomerQRPermision.Location = New System.Drawing.Point(271, 109)
        Me.ChkCustomerQRPermision.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ChkCustomerQRPermision.Name = "ChkCustomerQRPermision"
        Me.ChkCustomerQRPermision.Size = New System.Drawing.Size(269, 25)
        Me.ChkCustomerQRPermision.TabIndex = 153
        Me.ChkCustomerQRPermision.Text = "اعمال محدودیت نمایش لیست مشتریان با QR کد "
        Me.ChkCustomerQRPermision.UseVisualStyleBackColor = True
        '
        'ChkCustomerGeo
        '
        Me.ChkCustomerGeo.AutoSize = True
        Me.ChkCustomerGeo.Location = New System.Drawing.Point(313, 220)
        Me.ChkCustomerGeo.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ChkCustomerGeo.Name = "ChkCustomerGeo"
        Me.ChkCustomerGeo.Size = New System.Drawing.Size(228, 25)
        Me.ChkCustomerGeo.TabIndex = 150
        Me.ChkCustomerGeo.Text = "فروش فقط در محدوده جغرافیایی مشتری"
        Me.ChkCustomerGeo.UseVisualStyleBackColor = True
        '
        'TxtCustomerGeo
        '
        Me.TxtCustomerGeo.Location = New System.Drawing.Point(277, 217)
        Me.TxtCustomerGeo.MaxLength = 4
        Me.TxtCustomerGeo.Name = "TxtCustomerGeo"
        Me.TxtCustomerGeo.Size = New System.Drawing.Size(35, 29)
        Me.TxtCustomerGeo.TabIndex = 151
        Me.TxtCustomerGeo.Text = "50"
        Me.TxtCustomerGeo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TxtCustomerGeo.Visible = False
        '
        'LblCustomerGeo
        '
        Me.LblCustomerGeo.AutoSize = True
        Me.LblCustomerGeo.Location = New System.Drawing.Point(252, 221)
        Me.LblCustomerGeo.Name = "LblCustomerGeo"
        Me.LblCustomerGeo.Size = New System.Drawing.Size(26, 21)
        Me.LblCustomerGeo.TabIndex = 152
        Me.LblCustomerGeo.Text = "متر"
        Me.LblCustomerGeo.Visible = False
        '
        'ChkVisitorSharekalaPermission
        '
        Me.ChkVisitorSharekalaPermission.AutoSize = True
        Me.ChkVisitorSharekalaPermission.Location = New System.Drawing.Point(321, 146)
        Me.ChkVisitorSharekalaPermission.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ChkVisitorSharekalaPermission.Name = "ChkVisitorSharekalaPermission"
        Me.ChkVisitorSharekalaPermission.Size = New System.Drawing.Size(219, 25)
        Me.ChkVisitorSharekalaPermission.TabIndex = 149
        Me.ChkVisitorSharekalaPermission.Text = "کنترل موجودی براساس سهمیه بندی کالا"
        Me.ChkVisitorSharekalaPermission.UseVisualStyleBackColor = True
        '
        'ChkChangeCustomerPassword
        '
        Me.ChkChangeCustomerPassword.AutoSize = True
        Me.ChkChangeCustomerPassword.Location = New System.Drawing.Point(366, 71)
        Me.ChkChangeCustomerPassword.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ChkChangeCustomerPassword.Name = "ChkChangeCustomerPassword"
        Me.ChkChangeCustomerPassword.Size = New System.Drawing.Size(174, 25)
        Me.ChkChangeCustomerPassword.TabIndex = 148
        Me.ChkChangeCustomerPassword.Text = "امکان ویرایش رمز عبور مشتری"
        Me.ChkChangeCustomerPassword.UseVisualStyleBackColor = True
        '
        'ChkShowExitFactor
        '
        Me.ChkShowExitFactor.AutoSize = True
        Me.ChkShowExitFactor.Location = New System.Drawing.Point(42, 220)
        Me.ChkShowExitFactor.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ChkShowExitFactor.Name = "ChkShowExitFactor"
        Me.ChkShowExitFactor.Size = New System.Drawing.Size(184, 25)
        Me.ChkShowExitFactor.TabIndex = 143
        Me.ChkShowExitFactor.Text = "امکان دسترسی به  خروجی فاکتور"
        Me.ChkShowExitFactor.UseVisualStyleBackColor = True
        '
        'ChkCustomerInfoEdit
        '
        Me.ChkCustomerInfoEdit.AutoSize = True
        Me.ChkCustomerInfoEdit.Location = New System.Drawing.Point(56, 32)
        Me.ChkCustomerInfoEdit.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ChkCustomerInfoEdit.Name = "ChkCustomerInfoEdit"
        Me.ChkCustomerInfoEdit.Size = New System.Drawing.Size(170, 25)
        Me.ChkCustomerInfoEdit.TabIndex = 142
        Me.ChkCustomerInfoEdit.Text = "امکان ویرایش اطلاعات مشتری"
        Me.ChkCustomerInfoEdit.UseVisualStyleBackColor = True
        '
        'ChkCustomerAddPermission
        '
        Me.ChkCustomerAddPermission.AutoSize = True
        Me.ChkCustomerAddPermission.Location = New System.Drawing.Point(68, 71)
        Me.ChkCustomerAddPermission.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ChkCustomerAddPermission.Name = "ChkCustomerAddPermission"
        Me.ChkCustomerAddPermission.Size = New System.Drawing.Size(158, 25)
        Me.ChkCustomerAddPermission.TabIndex = 141
        Me.ChkCustomerAddPermission.Text = "امکان افزودن مشتری جدید"
        Me.ChkCustomerAddPermission.UseVisualStyleBackColor = True
        '
        'ChkAllowProfileEdit
        '
        Me.ChkAllowProfileEdit.AutoSize = True
        Me.ChkAllowProfileEdit.Location = New System.Drawing.Point(58, 109)
        Me.ChkAllowProfileEdit.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ChkAllowProfileEdit.Name = "ChkAllowProfileEdit"
        Me.ChkAllowProfileEdit.Size = New System.Drawing.Size(168, 25)
        Me.ChkAllowProfileEdit.TabIndex = 140
        Me.ChkAllowProfileEdit.Text = "امکان ویرایش پروفایل مشتری"
        Me.ChkAllowProfileEdit.UseVisualStyleBackColor = True
        '
        'ChKTracing
        '
        Me.ChKTracing.AutoSize = True
        Me.ChKTracing.Location = New System.Drawing.Point(452, 184)
        Me.ChKTracing.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ChKTracing.Name = "ChKTracing"
        Me.ChKTracing.Size = New System.Drawing.Size(88, 25)
        Me.ChKTracing.TabIndex = 51
        Me.ChKTracing.Text = "امکان ردیابی"
        Me.ChKTracing.UseVisualStyleBackColor = True
        '
        'ChkAllowEditCustomerPoint
        '
        Me.ChkAllowEditCustomerPoint.AutoSize = True
        Me.ChkAllowEditCustomerPoint.Checked = True
        Me.ChkAllowEditCustomerPoint.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkAllowEditCustomerPoint.Location = New System.Drawing.Point(408, 32)
        Me.ChkAllowEditCustomerPoint.Margin = New System.Windows.Forms.Padding(5, 7, 5, 7)
        Me.ChkAllowEditCustomerPoint.Name = "ChkAllowEditCustomerPoint"
        Me.ChkAllowEditCustomerPoint.Size = New System.Drawing.Size(132, 25)
        Me.ChkAllowEditCustomerPoint.TabIndex = 50
        Me.ChkAllowEditCustomerPoint.Text = "ویرایش نقاط مشتریان"
        Me.ChkAllowEditCustomerPoint.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button3.Location = New System.Drawing.Point(108, 585)
        Me.Button3.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(88, 30)
        Me.Button3.TabIndex = 7
        Me.Button3.Text = "ثبت"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCancel.Location = New System.Drawing.Point(12, 585)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(88, 30)
        Me.btnCancel.TabIndex = 8
        Me.btnCancel.Text = "انصراف"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox4)
        Me.TabPage2.Location = New System.Drawing.Point(4, 30)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(559, 548)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "حق دسترسی"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.GroupBox2)
        Me.TabPage3.Controls.Add(Me.GrpBoxVisit)
        Me.TabPage3.Controls.Add(Me.GroupBox5)
        Me.TabPage3.Location = New System.Drawing.Point(4, 30)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(559, 548)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "سیاست ها"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ChkKalaGroupDiscount)
        Me.GroupBox2.Controls.Add(Me.ChkKalaDiscount)
        Me.GroupBox2.Controls.Add(Me.ChkPeopleDiscount)
        Me.GroupBox2.Location = New System.Drawing.Point(13, 429)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox2.Size = New System.Drawing.Size(538, 53)
        Me.GroupBox2.TabIndex = 57
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "اعمال سیاست تخفیف فروش"
        '
        'ChkKalaGroupDiscount
        '
        Me.ChkKalaGroupDiscount.AutoSize = True
        Me.ChkKalaGroupDiscount.Location = New System.Drawing.Point(214, 22)
        Me.ChkKalaGroupDiscount.Name = "ChkKalaGroupDiscount"
        Me.ChkKalaGroupDiscount.Size = New System.Drawing.Size(134, 25)
        Me.ChkKalaGroupDiscount.TabIndex = 54
        Me.ChkKalaGroupDiscount.Text = "گروه کالا و قیمت ویژه"
        Me.ChkKalaGroupDiscount.UseVisualStyleBackColor = True
        '
        'ChkKalaDiscount
        '
        Me.ChkKalaDiscount.AutoSize = True
        Me.ChkKalaDiscount.Location = New System.Drawing.Point(24, 22)
        Me.ChkKalaDiscount.Name = "ChkKalaDiscount"
        Me.ChkKalaDiscount.Size = New System.Drawing.Size(108, 25)
        Me.ChkKalaDiscount.TabIndex = 53
        Me.ChkKalaDiscount.Text = "کالا و قیمت ویژه"
        Me.ChkKalaDiscount.UseVisualStyleBackColor = True
        '
        'ChkPeopleDiscount
        '
        Me.ChkPeopleDiscount.AutoSize = True
        Me.ChkPeopleDiscount.Location = New System.Drawing.Point(384, 22)
        Me.ChkPeopleDiscount.Name = "ChkPeopleDiscount"
        Me.ChkPeopleDiscount.Size = New System.Drawing.Size(126, 25)
        Me.ChkPeopleDiscount.TabIndex = 52
        Me.ChkPeopleDiscount.Text = "تخفیف گروه مشتری"
        Me.ChkPeopleDiscount.UseVisualStyleBackColor = True
        '
        'GrpBoxVisit
        '
        Me.GrpBoxVisit.Controls.Add(Me.RdBtnVRP)
        Me.GrpBoxVisit.Controls.Add(Me.ChkLimitFreeSell)
        Me.GrpBoxVisit.Controls.Add(Me.RdBtnDayAndCustomer)
        Me.GrpBoxVisit.Controls.Add(Me.RdBtnPathAndDay)
        Me.GrpBoxVisit.Location = New System.Drawing.Point(13, 6)
        Me.GrpBoxVisit.Name = "GrpBoxVisit"
        Me.GrpBoxVisit.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GrpBoxVisit.Size = New System.Drawing.Size(538, 58)
        Me.GrpBoxVisit.TabIndex = 56
        Me.GrpBoxVisit.TabStop = False
        Me.GrpBoxVisit.Text = "تور ویزیت"
        '
        'RdBtnVRP
        '
        Me.RdBtnVRP.AutoSize = True
        Me.RdBtnVRP.Location = New System.Drawing.Point(205, 21)
        Me.RdBtnVRP.Name = "RdBtnVRP"
        Me.RdBtnVRP.Size = New System.Drawing.Size(108, 25)
        Me.RdBtnVRP.TabIndex = 61
        Me.RdBtnVRP.Text = "ویزیتور و مشتری"
        Me.RdBtnVRP.UseVisualStyleBackColor = True
        '
        'ChkLimitFreeSell
        '
        Me.ChkLimitFreeSell.AutoSize = True
        Me.ChkLimitFreeSell.Location = New System.Drawing.Point(21, 22)
        Me.ChkLimitFreeSell.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ChkLimitFreeSell.Name = "ChkLimitFreeSell"
        Me.ChkLimitFreeSell.Size = New System.Drawing.Size(169, 25)
        Me.ChkLimitFreeSell.TabIndex = 60
        Me.ChkLimitFreeSell.Text = "فروش فقط به مشتریان مسیر"
        Me.ChkLimitFreeSell.UseVisualStyleBackColor = True
        '
        'RdBtnDayAndCustomer
        '
        Me.RdBtnDayAndCustomer.AutoSize = True
        Me.RdBtnDayAndCustomer.Location = New System.Drawing.Point(325, 21)
        Me.RdBtnDayAndCustomer.Name = "RdBtnDayAndCustomer"
        Me.RdBtnDayAndCustomer.Size = New System.Drawing.Size(91, 25)
        Me.RdBtnDayAndCustomer.TabIndex = 55
        Me.RdBtnDayAndCustomer.Text = "روز و مشتری"
        Me.RdBtnDayAndCustomer.UseVisualStyleBackColor = True
        '
        'RdBtnPathAndDay
        '
        Me.RdBtnPathAndDay.AutoSize = True
        Me.RdBtnPathAndDay.Checked = True
        Me.RdBtnPathAndDay.Location = New System.Drawing.Point(428, 21)
        Me.RdBtnPathAndDay.Name = "RdBtnPathAndDay"
        Me.RdBtnPathAndDay.Size = New System.Drawing.Size(82, 25)
        Me.RdBtnPathAndDay.TabIndex = 54
        Me.RdBtnPathAndDay.TabStop = True
        Me.RdBtnPathAndDay.Text = "مسیر و روز"
        Me.RdBtnPathAndDay.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TabControl1.RightToLeftLayout = True
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(567, 582)
        Me.TabControl1.TabIndex = 56
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox3)
        Me.TabPage1.Controls.Add(Me.lblId)
        Me.TabPage1.Location = New System.Drawing.Point(4, 30)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(559, 548)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "مشخصات دستگاه"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.GroupBox8)
        Me.GroupBox3.Controls.Add(Me.BtnQR_Driver)
        Me.GroupBox3.Controls.Add(Me.BtnQR_User)
        Me.GroupBox3.Controls.Add(Me.BtnQR_Distributer)
        Me.GroupBox3.Controls.Add(Me.ChkForceUpdate)
        Me.GroupBox3.Controls.Add(Me.BtnQR_Visitor)
        Me.GroupBox3.Controls.Add(Me.Chk_Driver)
        Me.GroupBox3.Controls.Add(Me.TxtDriver)
        Me.GroupBox3.Controls.Add(Me.TxtIdDriver)
        Me.GroupBox3.Controls.Add(Me.Txt_NamUser)
        Me.GroupBox3.Controls.Add(Me.Chk_Moaze)
        Me.GroupBox3.Controls.Add(Me.Chk_SelectVisitorNam)
        Me.GroupBox3.Controls.Add(Me.Chk_User)
        Me.GroupBox3.Controls.Add(Me.Txt_NamMoaze)
        Me.GroupBox3.Controls.Add(Me.Txt_NameVizitor)
        Me.GroupBox3.Controls.Add(Me.TxtImei)
        Me.GroupBox3.Controls.Add(Me.Txt_IdUser)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.Txt_IdVizitor)
        Me.GroupBox3.Controls.Add(Me.Txt_IdMoaze)
        Me.GroupBox3.Location = New System.Drawing.Point(9, 13)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox3.Size = New System.Drawing.Size(540, 429)
        Me.GroupBox3.TabIndex = 17
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "شناسه و ارتباط دستگاه موبابل"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.rb_cold)
        Me.GroupBox8.Controls.Add(Me.rb_hot)
        Me.GroupBox8.Location = New System.Drawing.Point(53, 333)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox8.Size = New System.Drawing.Size(478, 58)
        Me.GroupBox8.TabIndex = 66
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "نوع فروش"
        '
        'rb_cold
        '
        Me.rb_cold.AutoSize = True
        Me.rb_cold.Checked = True
        Me.rb_cold.Location = New System.Drawing.Point(280, 22)
        Me.rb_cold.Name = "rb_cold"
        Me.rb_cold.Size = New System.Drawing.Size(84, 25)
        Me.rb_cold.TabIndex = 61
        Me.rb_cold.TabStop = True
        Me.rb_cold.Text = "فروش سرد"
        Me.rb_cold.UseVisualStyleBackColor = True
        '
        'rb_hot
        '
        Me.rb_hot.AutoSize = True
        Me.rb_hot.Location = New System.Drawing.Point(75, 22)
        Me.rb_hot.Name = "rb_hot"
        Me.rb_hot.Size = New System.Drawing.Size(81, 25)
        Me.rb_hot.TabIndex = 60
        Me.rb_hot.Text = "فروش گرم"
        Me.rb_hot.UseVisualStyleBackColor = True
        '
        'BtnQR_Driver
        '
        Me.BtnQR_Driver.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnQR_Driver.Image = CType(resources.GetObject("BtnQR_Driver.Image"), System.Drawing.Image)
        Me.BtnQR_Driver.Location = New System.Drawing.Point(53, 248)
        Me.BtnQR_Driver.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.BtnQR_Driver.Name = "BtnQR_Driver"
        Me.BtnQR_Driver.Size = New System.Drawing.Size(34, 31)
        Me.BtnQR_Driver.TabIndex = 65
        Me.BtnQR_Driver.UseVisualStyleBackColor = True
        '
        'BtnQR_User
        '
        Me.BtnQR_User.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnQR_User.Image = CType(resources.GetObject("BtnQR_User.Image"), System.Drawing.Image)
        Me.BtnQR_User.Location = New System.Drawing.Point(53, 196)
        Me.BtnQR_User.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.BtnQR_User.Name = "BtnQR_User"
        Me.BtnQR_User.Size = New System.Drawing.Size(34, 31)
        Me.BtnQR_User.TabIndex = 64
        Me.BtnQR_User.UseVisualStyleBackColor = True
        '
        'BtnQR_Distributer
        '
        Me.BtnQR_Distributer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnQR_Distributer.Image = CType(resources.GetObject("BtnQR_Distributer.Image"), System.Drawing.Image)
        Me.BtnQR_Distributer.Location = New System.Drawing.Point(53, 142)
        Me.BtnQR_Distributer.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.BtnQR_Distributer.Name = "BtnQR_Distributer"
        Me.BtnQR_Distributer.Size = New System.Drawing.Size(34, 31)
        Me.BtnQR_Distributer.TabIndex = 63
        Me.BtnQR_Distributer.UseVisualStyleBackColor = True
        '
        'ChkForceUpdate
        '
        Me.ChkForceUpdate.AutoSize = True
        Me.ChkForceUpdate.Location = New System.Drawing.Point(405, 300)
        Me.ChkForceUpdate.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ChkForceUpdate.Name = "ChkForceUpdate"
        Me.ChkForceUpdate.Size = New System.Drawing.Size(126, 25)
        Me.ChkForceUpdate.TabIndex = 62
        Me.ChkForceUpdate.Text = "به روز رسانی اجباری"
        Me.ChkForceUpdate.UseVisualStyleBackColor = True
        '
        'BtnQR_Visitor
        '
        Me.BtnQR_Visitor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnQR_Visitor.Image = CType(resources.GetObject("BtnQR_Visitor.Image"), System.Drawing.Image)
        Me.BtnQR_Visitor.Location = New System.Drawing.Point(53, 90)
        Me.BtnQR_Visitor.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.BtnQR_Visitor.Name = "BtnQR_Visitor"
        Me.BtnQR_Visitor.Size = New System.Drawing.Size(34, 31)
        Me.BtnQR_Visitor.TabIndex = 58
        Me.BtnQR_Visitor.UseVisualStyleBackColor = True
        '
        'Chk_Driver
        '
        Me.Chk_Driver.AutoSize = True
        Me.Chk_Driver.Location = New System.Drawing.Point(472, 250)
        Me.Chk_Driver.Name = "Chk_Driver"
        Me.Chk_Driver.Size = New System.Drawing.Size(59, 25)
        Me.Chk_Driver.TabIndex = 20
        Me.Chk_Driver.Text = "راننده"
        Me.Chk_Driver.UseVisualStyleBackColor = True
        '
        'TxtDriver
        '
        Me.TxtDriver.Enabled = False
        Me.TxtDriver.Location = New System.Drawing.Point(95, 248)
        Me.TxtDriver.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtDriver.Name = "TxtDriver"
        Me.TxtDriver.Size = New System.Drawing.Size(304, 29)
        Me.TxtDriver.TabIndex = 19
        '
        'TxtIdDriver
        '
        Me.TxtIdDriver.Enabled = False
        Me.TxtIdDriver.Location = New System.Drawing.Point(407, 248)
        Me.TxtIdDriver.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtIdDriver.Name = "TxtIdDriver"
        Me.TxtIdDriver.Size = New System.Drawing.Size(47, 29)
        Me.TxtIdDriver.TabIndex = 21
        '
        'Txt_NamUser
        '
        Me.Txt_NamUser.Enabled = False
        Me.Txt_NamUser.Location = New System.Drawing.Point(95, 197)
        Me.Txt_NamUser.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Txt_NamUser.Name = "Txt_NamUser"
        Me.Txt_NamUser.Size = New System.Drawing.Size(306, 29)
        Me.Txt_NamUser.TabIndex = 17
        '
        'Chk_Moaze
        '
        Me.Chk_Moaze.AutoSize = True
        Me.Chk_Moaze.Location = New System.Drawing.Point(478, 149)
        Me.Chk_Moaze.Name = "Chk_Moaze"
        Me.Chk_Moaze.Size = New System.Drawing.Size(53, 25)
        Me.Chk_Moaze.TabIndex = 13
        Me.Chk_Moaze.Text = "موزع"
        Me.Chk_Moaze.UseVisualStyleBackColor = True
        '
        'Chk_SelectVisitorNam
        '
        Me.Chk_SelectVisitorNam.AutoSize = True
        Me.Chk_SelectVisitorNam.Location = New System.Drawing.Point(468, 92)
        Me.Chk_SelectVisitorNam.Name = "Chk_SelectVisitorNam"
        Me.Chk_SelectVisitorNam.Size = New System.Drawing.Size(63, 25)
        Me.Chk_SelectVisitorNam.TabIndex = 12
        Me.Chk_SelectVisitorNam.Text = "ویزیتور"
        Me.Chk_SelectVisitorNam.UseVisualStyleBackColor = True
        '
        'Chk_User
        '
        Me.Chk_User.AutoSize = True
        Me.Chk_User.Location = New System.Drawing.Point(477, 200)
        Me.Chk_User.Name = "Chk_User"
        Me.Chk_User.Size = New System.Drawing.Size(54, 25)
        Me.Chk_User.TabIndex = 16
        Me.Chk_User.Text = "کاربر"
        Me.Chk_User.UseVisualStyleBackColor = True
        '
        'Txt_NamMoaze
        '
        Me.Txt_NamMoaze.Enabled = False
        Me.Txt_NamMoaze.Location = New System.Drawing.Point(95, 144)
        Me.Txt_NamMoaze.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Txt_NamMoaze.Name = "Txt_NamMoaze"
        Me.Txt_NamMoaze.Size = New System.Drawing.Size(306, 29)
        Me.Txt_NamMoaze.TabIndex = 11
        '
        'Txt_NameVizitor
        '
        Me.Txt_NameVizitor.Enabled = False
        Me.Txt_NameVizitor.Location = New System.Drawing.Point(95, 90)
        Me.Txt_NameVizitor.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Txt_NameVizitor.Name = "Txt_NameVizitor"
        Me.Txt_NameVizitor.Size = New System.Drawing.Size(306, 29)
        Me.Txt_NameVizitor.TabIndex = 7
        '
        'TxtImei
        '
        Me.TxtImei.Location = New System.Drawing.Point(53, 36)
        Me.TxtImei.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtImei.Name = "TxtImei"
        Me.TxtImei.Size = New System.Drawing.Size(401, 29)
        Me.TxtImei.TabIndex = 1
        '
        'Txt_IdUser
        '
        Me.Txt_IdUser.Enabled = False
        Me.Txt_IdUser.Location = New System.Drawing.Point(407, 197)
        Me.Txt_IdUser.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Txt_IdUser.Name = "Txt_IdUser"
        Me.Txt_IdUser.Size = New System.Drawing.Size(47, 29)
        Me.Txt_IdUser.TabIndex = 18
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(465, 39)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(73, 21)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "شناسه IMEI"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(309, 148)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(14, 21)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "0"
        '
        'Txt_IdVizitor
        '
        Me.Txt_IdVizitor.Enabled = False
        Me.Txt_IdVizitor.Location = New System.Drawing.Point(407, 90)
        Me.Txt_IdVizitor.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Txt_IdVizitor.Name = "Txt_IdVizitor"
        Me.Txt_IdVizitor.Size = New System.Drawing.Size(47, 29)
        Me.Txt_IdVizitor.TabIndex = 14
        '
        'Txt_IdMoaze
        '
        Me.Txt_IdMoaze.Enabled = False
        Me.Txt_IdMoaze.Location = New System.Drawing.Point(407, 144)
        Me.Txt_IdMoaze.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Txt_IdMoaze.Name = "Txt_IdMoaze"
        Me.Txt_IdMoaze.Size = New System.Drawing.Size(47, 29)
        Me.Txt_IdMoaze.TabIndex = 15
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
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.GroupBox6)
        Me.TabPage4.Location = New System.Drawing.Point(4, 30)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(559, 548)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "امکان مشاهده"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'txtCompanyName
        '
        Me.txtCompanyName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCompanyName.Location = New System.Drawing.Point(42, 111)
        Me.txtCompanyName.Name = "txtCompanyName"
        Me.txtCompanyName.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtCompanyName.Size = New System.Drawing.Size(374, 20)
        Me.txtCompanyName.TabIndex = 2
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.Red
        Me.Label11.Location = New System.Drawing.Point(19, 113)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(17, 21)
        Me.Label11.TabIndex = 13
        '
        'txtPort
        '
        Me.txtPort.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPort.Location = New System.Drawing.Point(42, 69)
        Me.txtPort.Name = "txtPort"
        Me.txtPort.Size = New System.Drawing.Size(374, 20)
        Me.txtPort.TabIndex = 1
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.Red
        Me.Label10.Location = New System.Drawing.Point(19, 70)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(17, 21)
        Me.Label10.TabIndex = 12
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.Red
        Me.Label9.Location = New System.Drawing.Point(19, 25)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(17, 21)
        Me.Label9.TabIndex = 11
        '
        'txtIP
        '
        Me.txtIP.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtIP.Location = New System.Drawing.Point(42, 23)
        Me.txtIP.Name = "txtIP"
        Me.txtIP.Size = New System.Drawing.Size(374, 20)
        Me.txtIP.TabIndex = 0
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(428, 114)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(66, 21)
        Me.Label8.TabIndex = 5
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(428, 77)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(76, 21)
        Me.Label7.TabIndex = 6
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(424, 31)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(77, 21)
        Me.Label5.TabIndex = 7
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
        'LblUpdateTime
        '
        Me.LblUpdateTime.AutoSize = True
        Me.LblUpdateTime.Location = New System.Drawing.Point(197, 71)
        Me.LblUpdateTime.Name = "LblUpdateTime"
        Me.LblUpdateTime.Size = New System.Drawing.Size(65, 21)
        Me.LblUpdateTime.TabIndex = 29
        '
        'TimeValue
        '
        Me.TimeValue.Location = New System.Drawing.Point(267, 68)
        Me.TimeValue.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.TimeValue.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.TimeValue.Name = "TimeValue"
        Me.TimeValue.Size = New System.Drawing.Size(48, 20)
        Me.TimeValue.TabIndex = 24
        Me.TimeValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TimeValue.Value = New Decimal(New Integer() {12, 0, 0, 0})
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(320, 73)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 21)
        Me.Label4.TabIndex = 30
        '
        'LblTypeMoney
        '
        Me.LblTypeMoney.AutoSize = True
        Me.LblTypeMoney.Location = New System.Drawing.Point(428, 35)
        Me.LblTypeMoney.Name = "LblTypeMoney"
        Me.LblTypeMoney.Size = New System.Drawing.Size(61, 21)
        Me.LblTypeMoney.TabIndex = 31
        '
        'CmbMoneyType
        '
        Me.CmbMoneyType.FormattingEnabled = True
        Me.CmbMoneyType.Items.AddRange(New Object() {"ریال", "تومان"})
        Me.CmbMoneyType.Location = New System.Drawing.Point(42, 27)
        Me.CmbMoneyType.Name = "CmbMoneyType"
        Me.CmbMoneyType.Size = New System.Drawing.Size(374, 21)
        Me.CmbMoneyType.TabIndex = 32
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(425, 36)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(82, 21)
        Me.Label19.TabIndex = 0
        '
        'TxtIdPeople
        '
        Me.TxtIdPeople.Location = New System.Drawing.Point(110, 28)
        Me.TxtIdPeople.Name = "TxtIdPeople"
        Me.TxtIdPeople.Size = New System.Drawing.Size(90, 20)
        Me.TxtIdPeople.TabIndex = 6
        Me.TxtIdPeople.Visible = False
        '
        'TxtPeopleName
        '
        Me.TxtPeopleName.Location = New System.Drawing.Point(39, 28)
        Me.TxtPeopleName.Name = "TxtPeopleName"
        Me.TxtPeopleName.Size = New System.Drawing.Size(374, 20)
        Me.TxtPeopleName.TabIndex = 5
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(428, 32)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(80, 21)
        Me.Label20.TabIndex = 0
        '
        'TxtIdGroup
        '
        Me.TxtIdGroup.Location = New System.Drawing.Point(110, 28)
        Me.TxtIdGroup.Name = "TxtIdGroup"
        Me.TxtIdGroup.Size = New System.Drawing.Size(90, 20)
        Me.TxtIdGroup.TabIndex = 8
        Me.TxtIdGroup.Visible = False
        '
        'TxtGroupName
        '
        Me.TxtGroupName.Location = New System.Drawing.Point(42, 28)
        Me.TxtGroupName.Name = "TxtGroupName"
        Me.TxtGroupName.Size = New System.Drawing.Size(374, 20)
        Me.TxtGroupName.TabIndex = 7
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.ForeColor = System.Drawing.Color.Red
        Me.Label23.Location = New System.Drawing.Point(19, 31)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(17, 21)
        Me.Label23.TabIndex = 14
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
        'ChkInternetPay
        '
        Me.ChkInternetPay.AutoSize = True
        Me.ChkInternetPay.Location = New System.Drawing.Point(365, 31)
        Me.ChkInternetPay.Name = "ChkInternetPay"
        Me.ChkInternetPay.Size = New System.Drawing.Size(68, 25)
        Me.ChkInternetPay.TabIndex = 0
        Me.ChkInternetPay.Text = " اینترنتی"
        Me.ChkInternetPay.UseVisualStyleBackColor = True
        '
        'ChkHybrid
        '
        Me.ChkHybrid.AutoSize = True
        Me.ChkHybrid.Location = New System.Drawing.Point(369, 76)
        Me.ChkHybrid.Name = "ChkHybrid"
        Me.ChkHybrid.Size = New System.Drawing.Size(64, 25)
        Me.ChkHybrid.TabIndex = 1
        Me.ChkHybrid.Text = " ترکیبی"
        Me.ChkHybrid.UseVisualStyleBackColor = True
        '
        'ChkLend
        '
        Me.ChkLend.AutoSize = True
        Me.ChkLend.Location = New System.Drawing.Point(380, 127)
        Me.ChkLend.Name = "ChkLend"
        Me.ChkLend.Size = New System.Drawing.Size(53, 25)
        Me.ChkLend.TabIndex = 2
        Me.ChkLend.Text = "نسیه"
        Me.ChkLend.UseVisualStyleBackColor = True
        '
        'ChkCheck
        '
        Me.ChkCheck.AutoSize = True
        Me.ChkCheck.Location = New System.Drawing.Point(384, 174)
        Me.ChkCheck.Name = "ChkCheck"
        Me.ChkCheck.Size = New System.Drawing.Size(49, 25)
        Me.ChkCheck.TabIndex = 3
        Me.ChkCheck.Text = "چکی"
        Me.ChkCheck.UseVisualStyleBackColor = True
        '
        'TxtOnlinePay
        '
        Me.TxtOnlinePay.Location = New System.Drawing.Point(90, 29)
        Me.TxtOnlinePay.Name = "TxtOnlinePay"
        Me.TxtOnlinePay.Size = New System.Drawing.Size(58, 20)
        Me.TxtOnlinePay.TabIndex = 4
        Me.TxtOnlinePay.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(70, 32)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(18, 21)
        Me.Label28.TabIndex = 5
        '
        'TxtHybridPay
        '
        Me.TxtHybridPay.Location = New System.Drawing.Point(90, 74)
        Me.TxtHybridPay.Name = "TxtHybridPay"
        Me.TxtHybridPay.Size = New System.Drawing.Size(58, 20)
        Me.TxtHybridPay.TabIndex = 6
        Me.TxtHybridPay.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(70, 78)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(18, 21)
        Me.Label27.TabIndex = 7
        '
        'TxtLendDay
        '
        Me.TxtLendDay.Location = New System.Drawing.Point(90, 125)
        Me.TxtLendDay.Name = "TxtLendDay"
        Me.TxtLendDay.Size = New System.Drawing.Size(58, 20)
        Me.TxtLendDay.TabIndex = 8
        Me.TxtLendDay.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtDayChk
        '
        Me.TxtDayChk.Location = New System.Drawing.Point(90, 172)
        Me.TxtDayChk.Name = "TxtDayChk"
        Me.TxtDayChk.Size = New System.Drawing.Size(58, 20)
        Me.TxtDayChk.TabIndex = 10
        Me.TxtDayChk.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(248, 32)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(77, 21)
        Me.Label26.TabIndex = 11
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(180, 79)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(145, 21)
        Me.Label21.TabIndex = 12
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(230, 128)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(95, 21)
        Me.Label14.TabIndex = 13
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(230, 175)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(95, 21)
        Me.Label15.TabIndex = 14
        '
        'ChkCash
        '
        Me.ChkCash.AutoSize = True
        Me.ChkCash.Location = New System.Drawing.Point(343, 219)
        Me.ChkCash.Name = "ChkCash"
        Me.ChkCash.Size = New System.Drawing.Size(90, 25)
        Me.ChkCash.TabIndex = 15
        Me.ChkCash.Text = "نقدی پای بار"
        Me.ChkCash.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(395, 31)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(92, 21)
        Me.Label16.TabIndex = 0
        '
        'TxtZarinPalId
        '
        Me.TxtZarinPalId.Location = New System.Drawing.Point(126, 28)
        Me.TxtZarinPalId.Name = "TxtZarinPalId"
        Me.TxtZarinPalId.Size = New System.Drawing.Size(253, 20)
        Me.TxtZarinPalId.TabIndex = 1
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
        'TxtIdBank
        '
        Me.TxtIdBank.Location = New System.Drawing.Point(163, 72)
        Me.TxtIdBank.Name = "TxtIdBank"
        Me.TxtIdBank.Size = New System.Drawing.Size(39, 20)
        Me.TxtIdBank.TabIndex = 5
        '
        'TxtIdDistribute
        '
        Me.TxtIdDistribute.Location = New System.Drawing.Point(163, 27)
        Me.TxtIdDistribute.Name = "TxtIdDistribute"
        Me.TxtIdDistribute.Size = New System.Drawing.Size(42, 20)
        Me.TxtIdDistribute.TabIndex = 4
        Me.TxtIdDistribute.Visible = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(386, 32)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(90, 21)
        Me.Label17.TabIndex = 0
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(384, 77)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(115, 21)
        Me.Label18.TabIndex = 1
        '
        'TxtDistributeName
        '
        Me.TxtDistributeName.Location = New System.Drawing.Point(126, 27)
        Me.TxtDistributeName.Name = "TxtDistributeName"
        Me.TxtDistributeName.Size = New System.Drawing.Size(253, 20)
        Me.TxtDistributeName.TabIndex = 2
        '
        'TxtBankName
        '
        Me.TxtBankName.Location = New System.Drawing.Point(126, 72)
        Me.TxtBankName.Name = "TxtBankName"
        Me.TxtBankName.Size = New System.Drawing.Size(253, 20)
        Me.TxtBankName.TabIndex = 3
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.ForeColor = System.Drawing.Color.Red
        Me.Label24.Location = New System.Drawing.Point(101, 75)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(17, 21)
        Me.Label24.TabIndex = 14
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.ForeColor = System.Drawing.Color.Red
        Me.Label25.Location = New System.Drawing.Point(101, 30)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(17, 21)
        Me.Label25.TabIndex = 15
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.SystemColors.Control
        Me.StatusStrip1.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2, Me.ToolStripStatusLabel3})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 617)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StatusStrip1.Size = New System.Drawing.Size(567, 23)
        Me.StatusStrip1.TabIndex = 57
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
        'TxtOldImei
        '
        Me.TxtOldImei.Location = New System.Drawing.Point(265, 585)
        Me.TxtOldImei.Name = "TxtOldImei"
        Me.TxtOldImei.Size = New System.Drawing.Size(100, 29)
        Me.TxtOldImei.TabIndex = 58
        Me.TxtOldImei.Visible = False
        '
        'ChkPermitConfirm_NewPeople
        '
        Me.ChkPermitConfirm_NewPeople.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkPermitConfirm_NewPeople.AutoSize = True
        Me.ChkPermitConfirm_NewPeople.Location = New System.Drawing.Point(294, 507)
        Me.ChkPermitConfirm_NewPeople.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ChkPermitConfirm_NewPeople.Name = "ChkPermitConfirm_NewPeople"
        Me.ChkPermitConfirm_NewPeople.Size = New System.Drawing.Size(247, 25)
        Me.ChkPermitConfirm_NewPeople.TabIndex = 198
        Me.ChkPermitConfirm_NewPeople.Text = "امکان تایید طرف حساب موقت هنگام ایجاد آن"
        Me.ChkPermitConfirm_NewPeople.UseVisualStyleBackColor = True
        '
        'Frm_Mobile_setting_IMEI
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(567, 640)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.TxtOldImei)
        Me.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_Mobile_setting_IMEI"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ثبت شناسه IMEI"
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GrpBoxVisit.ResumeLayout(False)
        Me.GrpBoxVisit.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        CType(Me.TimeValue, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
