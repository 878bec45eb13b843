Partial Class FrmConvertSanad
    Inherits System.Windows.Forms.Form

    'توجه: برنامه فرعی زیر برای طراح فرم ویندوز Forms مورد نیاز است
    'ممکن است با استفاده از طراح فرم ویندوز تغییر یابد.  
    'با استفاده از ویرایشگر کد آن را تغییر ندهید.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmConvertSanad))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.TxtIdName = New System.Windows.Forms.TextBox()
        Me.ChkIdName = New System.Windows.Forms.CheckBox()
        Me.GBoxAcceptedSanad = New System.Windows.Forms.GroupBox()
        Me.ChkConvert = New System.Windows.Forms.CheckBox()
        Me.CmbConvert = New System.Windows.Forms.ComboBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.btnShow = New System.Windows.Forms.Button()
        Me.txtSearch = New System.Windows.Forms.TextBox()
        Me.RdoConvertId = New System.Windows.Forms.RadioButton()
        Me.RdoUser = New System.Windows.Forms.RadioButton()
        Me.RdoAutoId = New System.Windows.Forms.RadioButton()
        Me.RdoAllSanad = New System.Windows.Forms.RadioButton()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtTypeSanad = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ChkSanad = New System.Windows.Forms.CheckBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.CmboListMon = New System.Windows.Forms.ComboBox()
        Me.ChkDate = New System.Windows.Forms.CheckBox()
        Me.FarsiDate2 = New FarsiDate.FarsiDate()
        Me.ChkTaDate = New System.Windows.Forms.CheckBox()
        Me.FarsiDate1 = New FarsiDate.FarsiDate()
        Me.ChkAzDate = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.Cln_Select = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Cln_AutoId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_typeSanad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_NameUser = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Date = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_IdSanad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_IdUser = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_IdTypeSanad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_AllDesc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnIdName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel8 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.ChkAllSanad = New System.Windows.Forms.CheckBox()
        Me.btnPreview = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GBoxAcceptedSanad.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.GroupBox4)
        Me.GroupBox1.Controls.Add(Me.GBoxAcceptedSanad)
        Me.GroupBox1.Controls.Add(Me.GroupBox6)
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Controls.Add(Me.GroupBox5)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1101, 157)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "عملیات"
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.TxtIdName)
        Me.GroupBox4.Controls.Add(Me.ChkIdName)
        Me.GroupBox4.Location = New System.Drawing.Point(334, 20)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(184, 119)
        Me.GroupBox4.TabIndex = 110
        Me.GroupBox4.TabStop = False
        '
        'TxtIdName
        '
        Me.TxtIdName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtIdName.Enabled = False
        Me.TxtIdName.Location = New System.Drawing.Point(13, 51)
        Me.TxtIdName.Name = "TxtIdName"
        Me.TxtIdName.Size = New System.Drawing.Size(163, 27)
        Me.TxtIdName.TabIndex = 106
        '
        'ChkIdName
        '
        Me.ChkIdName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkIdName.AutoSize = True
        Me.ChkIdName.Location = New System.Drawing.Point(91, 2)
        Me.ChkIdName.Name = "ChkIdName"
        Me.ChkIdName.Size = New System.Drawing.Size(83, 23)
        Me.ChkIdName.TabIndex = 1
        Me.ChkIdName.Text = "طرف حساب"
        Me.ChkIdName.UseVisualStyleBackColor = True
        '
        'GBoxAcceptedSanad
        '
        Me.GBoxAcceptedSanad.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GBoxAcceptedSanad.Controls.Add(Me.ChkConvert)
        Me.GBoxAcceptedSanad.Controls.Add(Me.CmbConvert)
        Me.GBoxAcceptedSanad.Location = New System.Drawing.Point(722, 20)
        Me.GBoxAcceptedSanad.Name = "GBoxAcceptedSanad"
        Me.GBoxAcceptedSanad.Size = New System.Drawing.Size(156, 119)
        Me.GBoxAcceptedSanad.TabIndex = 109
        Me.GBoxAcceptedSanad.TabStop = False
        '
        'ChkConvert
        '
        Me.ChkConvert.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkConvert.AutoSize = True
        Me.ChkConvert.Location = New System.Drawing.Point(95, 0)
        Me.ChkConvert.Name = "ChkConvert"
        Me.ChkConvert.Size = New System.Drawing.Size(53, 23)
        Me.ChkConvert.TabIndex = 1
        Me.ChkConvert.Text = "تبدیل"
        Me.ChkConvert.UseVisualStyleBackColor = True
        '
        'CmbConvert
        '
        Me.CmbConvert.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmbConvert.FormattingEnabled = True
        Me.CmbConvert.Items.AddRange(New Object() {"تبدیل شده", "تبدیل نشده"})
        Me.CmbConvert.Location = New System.Drawing.Point(10, 52)
        Me.CmbConvert.Name = "CmbConvert"
        Me.CmbConvert.Size = New System.Drawing.Size(136, 27)
        Me.CmbConvert.TabIndex = 0
        '
        'GroupBox6
        '
        Me.GroupBox6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox6.Controls.Add(Me.btnShow)
        Me.GroupBox6.Controls.Add(Me.txtSearch)
        Me.GroupBox6.Controls.Add(Me.RdoConvertId)
        Me.GroupBox6.Controls.Add(Me.RdoUser)
        Me.GroupBox6.Controls.Add(Me.RdoAutoId)
        Me.GroupBox6.Controls.Add(Me.RdoAllSanad)
        Me.GroupBox6.Location = New System.Drawing.Point(7, 20)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox6.Size = New System.Drawing.Size(321, 119)
        Me.GroupBox6.TabIndex = 106
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "محدودیت انتخاب سند"
        '
        'btnShow
        '
        Me.btnShow.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnShow.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnShow.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnShow.Location = New System.Drawing.Point(19, 75)
        Me.btnShow.Name = "btnShow"
        Me.btnShow.Size = New System.Drawing.Size(113, 28)
        Me.btnShow.TabIndex = 107
        Me.btnShow.Text = "نمایش اسناد"
        Me.btnShow.UseVisualStyleBackColor = False
        '
        'txtSearch
        '
        Me.txtSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSearch.Location = New System.Drawing.Point(19, 26)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(113, 27)
        Me.txtSearch.TabIndex = 106
        '
        'RdoConvertId
        '
        Me.RdoConvertId.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RdoConvertId.AutoSize = True
        Me.RdoConvertId.Location = New System.Drawing.Point(139, 78)
        Me.RdoConvertId.Name = "RdoConvertId"
        Me.RdoConvertId.Size = New System.Drawing.Size(76, 23)
        Me.RdoConvertId.TabIndex = 30
        Me.RdoConvertId.Text = "شماره سند"
        Me.RdoConvertId.UseVisualStyleBackColor = True
        '
        'RdoUser
        '
        Me.RdoUser.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RdoUser.AutoSize = True
        Me.RdoUser.Location = New System.Drawing.Point(165, 31)
        Me.RdoUser.Name = "RdoUser"
        Me.RdoUser.Size = New System.Drawing.Size(50, 23)
        Me.RdoUser.TabIndex = 28
        Me.RdoUser.Text = "کاربر"
        Me.RdoUser.UseVisualStyleBackColor = True
        '
        'RdoAutoId
        '
        Me.RdoAutoId.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RdoAutoId.AutoSize = True
        Me.RdoAutoId.Location = New System.Drawing.Point(219, 79)
        Me.RdoAutoId.Name = "RdoAutoId"
        Me.RdoAutoId.Size = New System.Drawing.Size(94, 23)
        Me.RdoAutoId.TabIndex = 23
        Me.RdoAutoId.Text = "شماره اتوماتیک"
        Me.RdoAutoId.UseVisualStyleBackColor = True
        '
        'RdoAllSanad
        '
        Me.RdoAllSanad.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RdoAllSanad.AutoSize = True
        Me.RdoAllSanad.Location = New System.Drawing.Point(243, 29)
        Me.RdoAllSanad.Name = "RdoAllSanad"
        Me.RdoAllSanad.Size = New System.Drawing.Size(70, 23)
        Me.RdoAllSanad.TabIndex = 22
        Me.RdoAllSanad.Text = "همه اسناد"
        Me.RdoAllSanad.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.txtTypeSanad)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.ChkSanad)
        Me.GroupBox3.Location = New System.Drawing.Point(882, 20)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox3.Size = New System.Drawing.Size(213, 119)
        Me.GroupBox3.TabIndex = 105
        Me.GroupBox3.TabStop = False
        '
        'txtTypeSanad
        '
        Me.txtTypeSanad.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTypeSanad.Enabled = False
        Me.txtTypeSanad.Location = New System.Drawing.Point(6, 52)
        Me.txtTypeSanad.Name = "txtTypeSanad"
        Me.txtTypeSanad.Size = New System.Drawing.Size(153, 27)
        Me.txtTypeSanad.TabIndex = 105
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(163, 57)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 19)
        Me.Label1.TabIndex = 103
        Me.Label1.Text = "نوع سند"
        '
        'ChkSanad
        '
        Me.ChkSanad.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkSanad.AutoSize = True
        Me.ChkSanad.Location = New System.Drawing.Point(154, 0)
        Me.ChkSanad.Name = "ChkSanad"
        Me.ChkSanad.Size = New System.Drawing.Size(50, 23)
        Me.ChkSanad.TabIndex = 59
        Me.ChkSanad.Text = "اسناد"
        Me.ChkSanad.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.CmboListMon)
        Me.GroupBox5.Controls.Add(Me.ChkDate)
        Me.GroupBox5.Controls.Add(Me.FarsiDate2)
        Me.GroupBox5.Controls.Add(Me.ChkTaDate)
        Me.GroupBox5.Controls.Add(Me.FarsiDate1)
        Me.GroupBox5.Controls.Add(Me.ChkAzDate)
        Me.GroupBox5.Location = New System.Drawing.Point(524, 20)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox5.Size = New System.Drawing.Size(194, 119)
        Me.GroupBox5.TabIndex = 103
        Me.GroupBox5.TabStop = False
        '
        'CmboListMon
        '
        Me.CmboListMon.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmboListMon.Enabled = False
        Me.CmboListMon.FormattingEnabled = True
        Me.CmboListMon.Items.AddRange(New Object() {"فروردین", "اردیبهشت", "خرداد", "تیر", "مرداد", "شهریور", "مهر", "آبان", "آذر", "دی", "بهمن", "اسفند"})
        Me.CmboListMon.Location = New System.Drawing.Point(12, 25)
        Me.CmboListMon.Name = "CmboListMon"
        Me.CmboListMon.Size = New System.Drawing.Size(133, 27)
        Me.CmboListMon.TabIndex = 75
        '
        'ChkDate
        '
        Me.ChkDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkDate.AutoSize = True
        Me.ChkDate.Location = New System.Drawing.Point(85, 0)
        Me.ChkDate.Name = "ChkDate"
        Me.ChkDate.Size = New System.Drawing.Size(100, 23)
        Me.ChkDate.TabIndex = 59
        Me.ChkDate.Text = "محدودیت زمانی"
        Me.ChkDate.UseVisualStyleBackColor = True
        '
        'FarsiDate2
        '
        Me.FarsiDate2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FarsiDate2.Enabled = False
        Me.FarsiDate2.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FarsiDate2.Location = New System.Drawing.Point(12, 84)
        Me.FarsiDate2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FarsiDate2.Name = "FarsiDate2"
        Me.FarsiDate2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FarsiDate2.Size = New System.Drawing.Size(133, 29)
        Me.FarsiDate2.TabIndex = 30
        Me.FarsiDate2.ThisText = Nothing
        '
        'ChkTaDate
        '
        Me.ChkTaDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkTaDate.AutoSize = True
        Me.ChkTaDate.Enabled = False
        Me.ChkTaDate.Location = New System.Drawing.Point(153, 90)
        Me.ChkTaDate.Name = "ChkTaDate"
        Me.ChkTaDate.Size = New System.Drawing.Size(34, 23)
        Me.ChkTaDate.TabIndex = 33
        Me.ChkTaDate.Text = "تا"
        Me.ChkTaDate.UseVisualStyleBackColor = True
        '
        'FarsiDate1
        '
        Me.FarsiDate1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FarsiDate1.Enabled = False
        Me.FarsiDate1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FarsiDate1.Location = New System.Drawing.Point(12, 55)
        Me.FarsiDate1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FarsiDate1.Name = "FarsiDate1"
        Me.FarsiDate1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FarsiDate1.Size = New System.Drawing.Size(133, 29)
        Me.FarsiDate1.TabIndex = 31
        Me.FarsiDate1.ThisText = Nothing
        '
        'ChkAzDate
        '
        Me.ChkAzDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkAzDate.AutoSize = True
        Me.ChkAzDate.Enabled = False
        Me.ChkAzDate.Location = New System.Drawing.Point(150, 61)
        Me.ChkAzDate.Name = "ChkAzDate"
        Me.ChkAzDate.Size = New System.Drawing.Size(35, 23)
        Me.ChkAzDate.TabIndex = 32
        Me.ChkAzDate.Text = "از"
        Me.ChkAzDate.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.DGV)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 175)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(1101, 411)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "لیست اسناد"
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.AllowUserToOrderColumns = True
        Me.DGV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_Select, Me.Cln_AutoId, Me.Cln_typeSanad, Me.Cln_NameUser, Me.Cln_Date, Me.Cln_IdSanad, Me.Cln_IdUser, Me.Cln_IdTypeSanad, Me.Cln_AllDesc, Me.ClnIdName})
        Me.DGV.Location = New System.Drawing.Point(6, 20)
        Me.DGV.Name = "DGV"
        Me.DGV.Size = New System.Drawing.Size(1089, 382)
        Me.DGV.TabIndex = 0
        '
        'Cln_Select
        '
        Me.Cln_Select.HeaderText = "انتخاب"
        Me.Cln_Select.Name = "Cln_Select"
        Me.Cln_Select.Width = 50
        '
        'Cln_AutoId
        '
        Me.Cln_AutoId.DataPropertyName = "AutoId"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Cln_AutoId.DefaultCellStyle = DataGridViewCellStyle1
        Me.Cln_AutoId.HeaderText = "شماره اتوماتیک"
        Me.Cln_AutoId.Name = "Cln_AutoId"
        Me.Cln_AutoId.ReadOnly = True
        Me.Cln_AutoId.Width = 150
        '
        'Cln_typeSanad
        '
        Me.Cln_typeSanad.DataPropertyName = "TypeSanad"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Cln_typeSanad.DefaultCellStyle = DataGridViewCellStyle2
        Me.Cln_typeSanad.HeaderText = "نوع سند"
        Me.Cln_typeSanad.Name = "Cln_typeSanad"
        Me.Cln_typeSanad.ReadOnly = True
        Me.Cln_typeSanad.Width = 180
        '
        'Cln_NameUser
        '
        Me.Cln_NameUser.DataPropertyName = "NameUser"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Cln_NameUser.DefaultCellStyle = DataGridViewCellStyle3
        Me.Cln_NameUser.HeaderText = "کاربر"
        Me.Cln_NameUser.Name = "Cln_NameUser"
        Me.Cln_NameUser.ReadOnly = True
        Me.Cln_NameUser.Width = 120
        '
        'Cln_Date
        '
        Me.Cln_Date.DataPropertyName = "D_date"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Cln_Date.DefaultCellStyle = DataGridViewCellStyle4
        Me.Cln_Date.HeaderText = "تاریخ"
        Me.Cln_Date.Name = "Cln_Date"
        Me.Cln_Date.ReadOnly = True
        Me.Cln_Date.Width = 120
        '
        'Cln_IdSanad
        '
        Me.Cln_IdSanad.DataPropertyName = "IdSanad"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Cln_IdSanad.DefaultCellStyle = DataGridViewCellStyle5
        Me.Cln_IdSanad.HeaderText = "شماره سند"
        Me.Cln_IdSanad.Name = "Cln_IdSanad"
        Me.Cln_IdSanad.ReadOnly = True
        '
        'Cln_IdUser
        '
        Me.Cln_IdUser.DataPropertyName = "IdUser"
        Me.Cln_IdUser.HeaderText = "IdUser"
        Me.Cln_IdUser.Name = "Cln_IdUser"
        Me.Cln_IdUser.ReadOnly = True
        Me.Cln_IdUser.Visible = False
        '
        'Cln_IdTypeSanad
        '
        Me.Cln_IdTypeSanad.DataPropertyName = "IdTypeSanad"
        Me.Cln_IdTypeSanad.HeaderText = "شماره نوع سند"
        Me.Cln_IdTypeSanad.Name = "Cln_IdTypeSanad"
        Me.Cln_IdTypeSanad.ReadOnly = True
        Me.Cln_IdTypeSanad.Visible = False
        '
        'Cln_AllDesc
        '
        Me.Cln_AllDesc.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Cln_AllDesc.DataPropertyName = "AllDesc"
        Me.Cln_AllDesc.HeaderText = "توضیحات"
        Me.Cln_AllDesc.Name = "Cln_AllDesc"
        '
        'ClnIdName
        '
        Me.ClnIdName.DataPropertyName = "IdName"
        Me.ClnIdName.HeaderText = "ClnIdName"
        Me.ClnIdName.Name = "ClnIdName"
        Me.ClnIdName.Visible = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.Transparent
        Me.StatusStrip1.Font = New System.Drawing.Font("B Traffic", 9.0!)
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel3, Me.ToolStripStatusLabel2, Me.ToolStripStatusLabel8})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 645)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.ManagerRenderMode
        Me.StatusStrip1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StatusStrip1.Size = New System.Drawing.Size(1125, 29)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 53
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel1.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(54, 24)
        Me.ToolStripStatusLabel1.Text = "F1 راهنما"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel3.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(45, 24)
        Me.ToolStripStatusLabel3.Text = "F2 ثبت"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel2.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(63, 24)
        Me.ToolStripStatusLabel2.Text = "F5 بازخوانی"
        '
        'ToolStripStatusLabel8
        '
        Me.ToolStripStatusLabel8.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel8.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel8.Name = "ToolStripStatusLabel8"
        Me.ToolStripStatusLabel8.Size = New System.Drawing.Size(64, 24)
        Me.ToolStripStatusLabel8.Text = "ESC خروج"
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSave.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSave.Location = New System.Drawing.Point(12, 591)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(148, 28)
        Me.btnSave.TabIndex = 54
        Me.btnSave.Text = "ثبت سند اتوماتیک"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'ChkAllSanad
        '
        Me.ChkAllSanad.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkAllSanad.AutoSize = True
        Me.ChkAllSanad.Location = New System.Drawing.Point(1029, 595)
        Me.ChkAllSanad.Name = "ChkAllSanad"
        Me.ChkAllSanad.Size = New System.Drawing.Size(78, 23)
        Me.ChkAllSanad.TabIndex = 60
        Me.ChkAllSanad.Text = "انتخاب همه"
        Me.ChkAllSanad.UseVisualStyleBackColor = True
        '
        'btnPreview
        '
        Me.btnPreview.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnPreview.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnPreview.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnPreview.Location = New System.Drawing.Point(166, 591)
        Me.btnPreview.Name = "btnPreview"
        Me.btnPreview.Size = New System.Drawing.Size(148, 28)
        Me.btnPreview.TabIndex = 61
        Me.btnPreview.Text = "پیش نمایش"
        Me.btnPreview.UseVisualStyleBackColor = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "success_icon.png")
        Me.ImageList1.Images.SetKeyName(1, "unsuccess-icon.png")
        '
        'FrmConvertSanad
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1125, 674)
        Me.Controls.Add(Me.btnPreview)
        Me.Controls.Add(Me.ChkAllSanad)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Bold)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "FrmConvertSanad"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "تبدیل سند"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GBoxAcceptedSanad.ResumeLayout(False)
        Me.GBoxAcceptedSanad.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
