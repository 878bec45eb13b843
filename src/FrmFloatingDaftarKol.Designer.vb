Partial Class FrmFloatingDaftarKol
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmFloatingDaftarKol))
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.ChkFloatingCenter = New System.Windows.Forms.CheckBox()
        Me.CmbCenter = New System.Windows.Forms.ComboBox()
        Me.GroupBox16 = New System.Windows.Forms.GroupBox()
        Me.CmbSarFasl = New System.Windows.Forms.ComboBox()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.RBtTaraz8 = New System.Windows.Forms.RadioButton()
        Me.RBtTaraz6 = New System.Windows.Forms.RadioButton()
        Me.RBtTaraz4 = New System.Windows.Forms.RadioButton()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.TxtTaSanad = New System.Windows.Forms.TextBox()
        Me.TxtAzSanad = New System.Windows.Forms.TextBox()
        Me.ChkTaSanad = New System.Windows.Forms.CheckBox()
        Me.ChkAzSanad = New System.Windows.Forms.CheckBox()
        Me.ChkMahdodiatsanad = New System.Windows.Forms.CheckBox()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.CmboListMon = New System.Windows.Forms.ComboBox()
        Me.ChkDate = New System.Windows.Forms.CheckBox()
        Me.FarsiDateta = New FarsiDate.FarsiDate()
        Me.ChkTaDate = New System.Windows.Forms.CheckBox()
        Me.FarsiDateaz = New FarsiDate.FarsiDate()
        Me.ChkAzDate = New System.Windows.Forms.CheckBox()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.CmbKol = New System.Windows.Forms.ComboBox()
        Me.CmbMoein = New System.Windows.Forms.ComboBox()
        Me.CmbTafsil = New System.Windows.Forms.ComboBox()
        Me.TxtTafsilId = New System.Windows.Forms.TextBox()
        Me.ChkTafsil = New System.Windows.Forms.CheckBox()
        Me.ChkMoeinCoding = New System.Windows.Forms.CheckBox()
        Me.ChkKolCoding = New System.Windows.Forms.CheckBox()
        Me.ChkGroupCoding = New System.Windows.Forms.CheckBox()
        Me.ChkDouble = New System.Windows.Forms.CheckBox()
        Me.TxtIdmoein = New System.Windows.Forms.TextBox()
        Me.TxtIdTafsil = New System.Windows.Forms.TextBox()
        Me.TxtIdkol = New System.Windows.Forms.TextBox()
        Me.TxtIdGroupDouble = New System.Windows.Forms.TextBox()
        Me.CmbGroup = New System.Windows.Forms.ComboBox()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel8 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.GroupBox10)
        Me.GroupBox12.Controls.Add(Me.GroupBox16)
        Me.GroupBox12.Controls.Add(Me.GroupBox15)
        Me.GroupBox12.Controls.Add(Me.GroupBox13)
        Me.GroupBox12.Controls.Add(Me.GroupBox14)
        Me.GroupBox12.Controls.Add(Me.GroupBox11)
        Me.GroupBox12.Location = New System.Drawing.Point(12, 0)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(316, 561)
        Me.GroupBox12.TabIndex = 108
        Me.GroupBox12.TabStop = False
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.ChkFloatingCenter)
        Me.GroupBox10.Controls.Add(Me.CmbCenter)
        Me.GroupBox10.Location = New System.Drawing.Point(7, 185)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox10.Size = New System.Drawing.Size(303, 60)
        Me.GroupBox10.TabIndex = 117
        Me.GroupBox10.TabStop = False
        '
        'ChkFloatingCenter
        '
        Me.ChkFloatingCenter.AutoSize = True
        Me.ChkFloatingCenter.Location = New System.Drawing.Point(215, -5)
        Me.ChkFloatingCenter.Name = "ChkFloatingCenter"
        Me.ChkFloatingCenter.Size = New System.Drawing.Size(83, 25)
        Me.ChkFloatingCenter.TabIndex = 116
        Me.ChkFloatingCenter.Text = "مرکز شناور"
        Me.ChkFloatingCenter.UseVisualStyleBackColor = True
        '
        'CmbCenter
        '
        Me.CmbCenter.FormattingEnabled = True
        Me.CmbCenter.Location = New System.Drawing.Point(14, 21)
        Me.CmbCenter.Name = "CmbCenter"
        Me.CmbCenter.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmbCenter.Size = New System.Drawing.Size(226, 29)
        Me.CmbCenter.TabIndex = 115
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me.CmbSarFasl)
        Me.GroupBox16.Location = New System.Drawing.Point(8, 243)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox16.Size = New System.Drawing.Size(302, 68)
        Me.GroupBox16.TabIndex = 109
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Text = "سر فصل حساب"
        '
        'CmbSarFasl
        '
        Me.CmbSarFasl.FormattingEnabled = True
        Me.CmbSarFasl.Items.AddRange(New Object() {"گروه", "کل ", "معین", "تفصیلی", "کل / معین", "معین / تفصیلی", "تفصیلی / معین", "کل / معین / تفصیلی", "گروه / کل / معین / تفصیل"})
        Me.CmbSarFasl.Location = New System.Drawing.Point(13, 28)
        Me.CmbSarFasl.Name = "CmbSarFasl"
        Me.CmbSarFasl.Size = New System.Drawing.Size(226, 29)
        Me.CmbSarFasl.TabIndex = 0
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.RBtTaraz8)
        Me.GroupBox15.Controls.Add(Me.RBtTaraz6)
        Me.GroupBox15.Controls.Add(Me.RBtTaraz4)
        Me.GroupBox15.Location = New System.Drawing.Point(7, 481)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox15.Size = New System.Drawing.Size(303, 74)
        Me.GroupBox15.TabIndex = 108
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "نوع تراز آزمایشی"
        '
        'RBtTaraz8
        '
        Me.RBtTaraz8.AutoSize = True
        Me.RBtTaraz8.Location = New System.Drawing.Point(12, 28)
        Me.RBtTaraz8.Name = "RBtTaraz8"
        Me.RBtTaraz8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RBtTaraz8.Size = New System.Drawing.Size(88, 25)
        Me.RBtTaraz8.TabIndex = 113
        Me.RBtTaraz8.Text = "هشت ستونه"
        Me.RBtTaraz8.UseVisualStyleBackColor = True
        '
        'RBtTaraz6
        '
        Me.RBtTaraz6.AutoSize = True
        Me.RBtTaraz6.Location = New System.Drawing.Point(115, 28)
        Me.RBtTaraz6.Name = "RBtTaraz6"
        Me.RBtTaraz6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RBtTaraz6.Size = New System.Drawing.Size(82, 25)
        Me.RBtTaraz6.TabIndex = 112
        Me.RBtTaraz6.Text = "شش ستونه"
        Me.RBtTaraz6.UseVisualStyleBackColor = True
        '
        'RBtTaraz4
        '
        Me.RBtTaraz4.AutoSize = True
        Me.RBtTaraz4.Checked = True
        Me.RBtTaraz4.Location = New System.Drawing.Point(213, 28)
        Me.RBtTaraz4.Name = "RBtTaraz4"
        Me.RBtTaraz4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RBtTaraz4.Size = New System.Drawing.Size(80, 25)
        Me.RBtTaraz4.TabIndex = 111
        Me.RBtTaraz4.TabStop = True
        Me.RBtTaraz4.Text = "چهار ستونه"
        Me.RBtTaraz4.UseVisualStyleBackColor = True
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.TxtTaSanad)
        Me.GroupBox13.Controls.Add(Me.TxtAzSanad)
        Me.GroupBox13.Controls.Add(Me.ChkTaSanad)
        Me.GroupBox13.Controls.Add(Me.ChkAzSanad)
        Me.GroupBox13.Controls.Add(Me.ChkMahdodiatsanad)
        Me.GroupBox13.Location = New System.Drawing.Point(7, 110)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(302, 57)
        Me.GroupBox13.TabIndex = 107
        Me.GroupBox13.TabStop = False
        '
        'TxtTaSanad
        '
        Me.TxtTaSanad.Location = New System.Drawing.Point(14, 21)
        Me.TxtTaSanad.Name = "TxtTaSanad"
        Me.TxtTaSanad.Size = New System.Drawing.Size(92, 29)
        Me.TxtTaSanad.TabIndex = 64
        Me.TxtTaSanad.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtAzSanad
        '
        Me.TxtAzSanad.Location = New System.Drawing.Point(148, 21)
        Me.TxtAzSanad.Name = "TxtAzSanad"
        Me.TxtAzSanad.Size = New System.Drawing.Size(92, 29)
        Me.TxtAzSanad.TabIndex = 63
        Me.TxtAzSanad.Text = "0"
        Me.TxtAzSanad.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ChkTaSanad
        '
        Me.ChkTaSanad.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkTaSanad.AutoSize = True
        Me.ChkTaSanad.Enabled = False
        Me.ChkTaSanad.Location = New System.Drawing.Point(107, 23)
        Me.ChkTaSanad.Name = "ChkTaSanad"
        Me.ChkTaSanad.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkTaSanad.Size = New System.Drawing.Size(36, 25)
        Me.ChkTaSanad.TabIndex = 62
        Me.ChkTaSanad.Text = "تا"
        Me.ChkTaSanad.UseVisualStyleBackColor = True
        '
        'ChkAzSanad
        '
        Me.ChkAzSanad.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkAzSanad.AutoSize = True
        Me.ChkAzSanad.Enabled = False
        Me.ChkAzSanad.Location = New System.Drawing.Point(248, 23)
        Me.ChkAzSanad.Name = "ChkAzSanad"
        Me.ChkAzSanad.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkAzSanad.Size = New System.Drawing.Size(37, 25)
        Me.ChkAzSanad.TabIndex = 61
        Me.ChkAzSanad.Text = "از"
        Me.ChkAzSanad.UseVisualStyleBackColor = True
        '
        'ChkMahdodiatsanad
        '
        Me.ChkMahdodiatsanad.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkMahdodiatsanad.AutoSize = True
        Me.ChkMahdodiatsanad.Location = New System.Drawing.Point(197, -3)
        Me.ChkMahdodiatsanad.Name = "ChkMahdodiatsanad"
        Me.ChkMahdodiatsanad.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkMahdodiatsanad.Size = New System.Drawing.Size(103, 25)
        Me.ChkMahdodiatsanad.TabIndex = 60
        Me.ChkMahdodiatsanad.Text = "محدودیت سند"
        Me.ChkMahdodiatsanad.UseVisualStyleBackColor = True
        '
        'GroupBox14
        '
        Me.GroupBox14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox14.Controls.Add(Me.CmboListMon)
        Me.GroupBox14.Controls.Add(Me.ChkDate)
        Me.GroupBox14.Controls.Add(Me.FarsiDateta)
        Me.GroupBox14.Controls.Add(Me.ChkTaDate)
        Me.GroupBox14.Controls.Add(Me.FarsiDateaz)
        Me.GroupBox14.Controls.Add(Me.ChkAzDate)
        Me.GroupBox14.Location = New System.Drawing.Point(6, 17)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox14.Size = New System.Drawing.Size(304, 87)
        Me.GroupBox14.TabIndex = 106
        Me.GroupBox14.TabStop = False
        '
        'CmboListMon
        '
        Me.CmboListMon.Enabled = False
        Me.CmboListMon.FormattingEnabled = True
        Me.CmboListMon.Items.AddRange(New Object() {"فروردین", "اردیبهشت", "خرداد", "تیر", "مرداد", "شهریور", "مهر", "آبان", "آذر", "دی", "بهمن", "اسفند"})
        Me.CmboListMon.Location = New System.Drawing.Point(15, 20)
        Me.CmboListMon.Name = "CmboListMon"
        Me.CmboListMon.Size = New System.Drawing.Size(226, 29)
        Me.CmboListMon.TabIndex = 115
        '
        'ChkDate
        '
        Me.ChkDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkDate.AutoSize = True
        Me.ChkDate.Location = New System.Drawing.Point(192, -5)
        Me.ChkDate.Name = "ChkDate"
        Me.ChkDate.Size = New System.Drawing.Size(109, 25)
        Me.ChkDate.TabIndex = 59
        Me.ChkDate.Text = "محدودیت زمانی"
        Me.ChkDate.UseVisualStyleBackColor = True
        '
        'FarsiDateta
        '
        Me.FarsiDateta.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FarsiDateta.Enabled = False
        Me.FarsiDateta.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FarsiDateta.Location = New System.Drawing.Point(15, 53)
        Me.FarsiDateta.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FarsiDateta.Name = "FarsiDateta"
        Me.FarsiDateta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FarsiDateta.Size = New System.Drawing.Size(93, 29)
        Me.FarsiDateta.TabIndex = 30
        Me.FarsiDateta.ThisText = Nothing
        '
        'ChkTaDate
        '
        Me.ChkTaDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkTaDate.AutoSize = True
        Me.ChkTaDate.Enabled = False
        Me.ChkTaDate.Location = New System.Drawing.Point(110, 55)
        Me.ChkTaDate.Name = "ChkTaDate"
        Me.ChkTaDate.Size = New System.Drawing.Size(36, 25)
        Me.ChkTaDate.TabIndex = 33
        Me.ChkTaDate.Text = "تا"
        Me.ChkTaDate.UseVisualStyleBackColor = True
        '
        'FarsiDateaz
        '
        Me.FarsiDateaz.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FarsiDateaz.Enabled = False
        Me.FarsiDateaz.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FarsiDateaz.Location = New System.Drawing.Point(151, 53)
        Me.FarsiDateaz.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FarsiDateaz.Name = "FarsiDateaz"
        Me.FarsiDateaz.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FarsiDateaz.Size = New System.Drawing.Size(90, 29)
        Me.FarsiDateaz.TabIndex = 31
        Me.FarsiDateaz.ThisText = Nothing
        '
        'ChkAzDate
        '
        Me.ChkAzDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkAzDate.AutoSize = True
        Me.ChkAzDate.Enabled = False
        Me.ChkAzDate.Location = New System.Drawing.Point(251, 55)
        Me.ChkAzDate.Name = "ChkAzDate"
        Me.ChkAzDate.Size = New System.Drawing.Size(37, 25)
        Me.ChkAzDate.TabIndex = 32
        Me.ChkAzDate.Text = "از"
        Me.ChkAzDate.UseVisualStyleBackColor = True
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.CmbKol)
        Me.GroupBox11.Controls.Add(Me.CmbMoein)
        Me.GroupBox11.Controls.Add(Me.CmbTafsil)
        Me.GroupBox11.Controls.Add(Me.TxtTafsilId)
        Me.GroupBox11.Controls.Add(Me.ChkTafsil)
        Me.GroupBox11.Controls.Add(Me.ChkMoeinCoding)
        Me.GroupBox11.Controls.Add(Me.ChkKolCoding)
        Me.GroupBox11.Controls.Add(Me.ChkGroupCoding)
        Me.GroupBox11.Controls.Add(Me.ChkDouble)
        Me.GroupBox11.Controls.Add(Me.TxtIdmoein)
        Me.GroupBox11.Controls.Add(Me.TxtIdTafsil)
        Me.GroupBox11.Controls.Add(Me.TxtIdkol)
        Me.GroupBox11.Controls.Add(Me.TxtIdGroupDouble)
        Me.GroupBox11.Controls.Add(Me.CmbGroup)
        Me.GroupBox11.Location = New System.Drawing.Point(6, 313)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox11.Size = New System.Drawing.Size(301, 167)
        Me.GroupBox11.TabIndex = 105
        Me.GroupBox11.TabStop = False
        '
        'CmbKol
        '
        Me.CmbKol.Enabled = False
        Me.CmbKol.FormattingEnabled = True
        Me.CmbKol.Location = New System.Drawing.Point(15, 60)
        Me.CmbKol.Name = "CmbKol"
        Me.CmbKol.Size = New System.Drawing.Size(161, 29)
        Me.CmbKol.TabIndex = 116
        '
        'CmbMoein
        '
        Me.CmbMoein.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CmbMoein.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbMoein.Enabled = False
        Me.CmbMoein.Font = New System.Drawing.Font("B Traffic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CmbMoein.FormattingEnabled = True
        Me.CmbMoein.Location = New System.Drawing.Point(15, 95)
        Me.CmbMoein.Name = "CmbMoein"
        Me.CmbMoein.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmbMoein.Size = New System.Drawing.Size(161, 29)
        Me.CmbMoein.TabIndex = 114
        '
        'CmbTafsil
        '
        Me.CmbTafsil.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CmbTafsil.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbTafsil.Enabled = False
        Me.CmbTafsil.Font = New System.Drawing.Font("B Traffic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CmbTafsil.FormattingEnabled = True
        Me.CmbTafsil.Location = New System.Drawing.Point(15, 130)
        Me.CmbTafsil.Name = "CmbTafsil"
        Me.CmbTafsil.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmbTafsil.Size = New System.Drawing.Size(161, 29)
        Me.CmbTafsil.TabIndex = 113
        '
        'TxtTafsilId
        '
        Me.TxtTafsilId.Enabled = False
        Me.TxtTafsilId.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.TxtTafsilId.Location = New System.Drawing.Point(181, 130)
        Me.TxtTafsilId.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.TxtTafsilId.MaxLength = 10
        Me.TxtTafsilId.Name = "TxtTafsilId"
        Me.TxtTafsilId.Size = New System.Drawing.Size(60, 29)
        Me.TxtTafsilId.TabIndex = 112
        '
        'ChkTafsil
        '
        Me.ChkTafsil.AutoSize = True
        Me.ChkTafsil.Enabled = False
        Me.ChkTafsil.Location = New System.Drawing.Point(237, 136)
        Me.ChkTafsil.Name = "ChkTafsil"
        Me.ChkTafsil.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkTafsil.Size = New System.Drawing.Size(60, 25)
        Me.ChkTafsil.TabIndex = 111
        Me.ChkTafsil.Text = "تفصیل"
        Me.ChkTafsil.UseVisualStyleBackColor = True
        '
        'ChkMoeinCoding
        '
        Me.ChkMoeinCoding.AutoSize = True
        Me.ChkMoeinCoding.Location = New System.Drawing.Point(244, 97)
        Me.ChkMoeinCoding.Name = "ChkMoeinCoding"
        Me.ChkMoeinCoding.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkMoeinCoding.Size = New System.Drawing.Size(53, 25)
        Me.ChkMoeinCoding.TabIndex = 108
        Me.ChkMoeinCoding.Text = "معین"
        Me.ChkMoeinCoding.UseVisualStyleBackColor = True
        '
        'ChkKolCoding
        '
        Me.ChkKolCoding.AutoSize = True
        Me.ChkKolCoding.Location = New System.Drawing.Point(254, 62)
        Me.ChkKolCoding.Name = "ChkKolCoding"
        Me.ChkKolCoding.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkKolCoding.Size = New System.Drawing.Size(43, 25)
        Me.ChkKolCoding.TabIndex = 107
        Me.ChkKolCoding.Text = "کل"
        Me.ChkKolCoding.UseVisualStyleBackColor = True
        '
        'ChkGroupCoding
        '
        Me.ChkGroupCoding.AutoSize = True
        Me.ChkGroupCoding.Location = New System.Drawing.Point(245, 27)
        Me.ChkGroupCoding.Name = "ChkGroupCoding"
        Me.ChkGroupCoding.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkGroupCoding.Size = New System.Drawing.Size(52, 25)
        Me.ChkGroupCoding.TabIndex = 106
        Me.ChkGroupCoding.Text = "گروه"
        Me.ChkGroupCoding.UseVisualStyleBackColor = True
        '
        'ChkDouble
        '
        Me.ChkDouble.AutoSize = True
        Me.ChkDouble.Location = New System.Drawing.Point(183, -4)
        Me.ChkDouble.Name = "ChkDouble"
        Me.ChkDouble.Size = New System.Drawing.Size(116, 25)
        Me.ChkDouble.TabIndex = 90
        Me.ChkDouble.Text = "محدوديت کدینگ"
        Me.ChkDouble.UseVisualStyleBackColor = True
        '
        'TxtIdmoein
        '
        Me.TxtIdmoein.Enabled = False
        Me.TxtIdmoein.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.TxtIdmoein.Location = New System.Drawing.Point(181, 95)
        Me.TxtIdmoein.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.TxtIdmoein.MaxLength = 3
        Me.TxtIdmoein.Name = "TxtIdmoein"
        Me.TxtIdmoein.Size = New System.Drawing.Size(60, 29)
        Me.TxtIdmoein.TabIndex = 110
        '
        'TxtIdTafsil
        '
        Me.TxtIdTafsil.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.TxtIdTafsil.Location = New System.Drawing.Point(50, 95)
        Me.TxtIdTafsil.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.TxtIdTafsil.MaxLength = 4
        Me.TxtIdTafsil.Name = "TxtIdTafsil"
        Me.TxtIdTafsil.Size = New System.Drawing.Size(63, 29)
        Me.TxtIdTafsil.TabIndex = 108
        '
        'TxtIdkol
        '
        Me.TxtIdkol.Enabled = False
        Me.TxtIdkol.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.TxtIdkol.Location = New System.Drawing.Point(181, 60)
        Me.TxtIdkol.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.TxtIdkol.MaxLength = 2
        Me.TxtIdkol.Name = "TxtIdkol"
        Me.TxtIdkol.Size = New System.Drawing.Size(60, 29)
        Me.TxtIdkol.TabIndex = 106
        '
        'TxtIdGroupDouble
        '
        Me.TxtIdGroupDouble.Enabled = False
        Me.TxtIdGroupDouble.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.TxtIdGroupDouble.Location = New System.Drawing.Point(181, 25)
        Me.TxtIdGroupDouble.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.TxtIdGroupDouble.MaxLength = 2
        Me.TxtIdGroupDouble.Name = "TxtIdGroupDouble"
        Me.TxtIdGroupDouble.Size = New System.Drawing.Size(60, 29)
        Me.TxtIdGroupDouble.TabIndex = 103
        '
        'CmbGroup
        '
        Me.CmbGroup.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CmbGroup.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbGroup.Enabled = False
        Me.CmbGroup.Font = New System.Drawing.Font("B Traffic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CmbGroup.FormattingEnabled = True
        Me.CmbGroup.Location = New System.Drawing.Point(15, 25)
        Me.CmbGroup.Name = "CmbGroup"
        Me.CmbGroup.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmbGroup.Size = New System.Drawing.Size(161, 29)
        Me.CmbGroup.TabIndex = 102
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.Transparent
        Me.StatusStrip1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel3, Me.ToolStripStatusLabel8})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 600)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.ManagerRenderMode
        Me.StatusStrip1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StatusStrip1.Size = New System.Drawing.Size(331, 29)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 110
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
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(80, 24)
        Me.ToolStripStatusLabel3.Text = "F2 تهیه گزارش"
        '
        'ToolStripStatusLabel8
        '
        Me.ToolStripStatusLabel8.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel8.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel8.Name = "ToolStripStatusLabel8"
        Me.ToolStripStatusLabel8.Size = New System.Drawing.Size(64, 24)
        Me.ToolStripStatusLabel8.Text = "ESC خروج"
        '
        'BtnSave
        '
        Me.BtnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSave.Location = New System.Drawing.Point(12, 567)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(97, 30)
        Me.BtnSave.TabIndex = 109
        Me.BtnSave.Text = "تهیه گزارش"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'FrmFloatingDaftarKol
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(331, 629)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.GroupBox12)
        Me.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "FrmFloatingDaftarKol"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "گزارش دفاتر"
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
