Partial Class FrmPilotTaraz
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim ChkComOstan_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmPilotTaraz))
        Dim ChkComCity_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim ChkComPart_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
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
        Me.ChkDate = New System.Windows.Forms.CheckBox()
        Me.FarsiDateta = New FarsiDate.FarsiDate()
        Me.ChkTaDate = New System.Windows.Forms.CheckBox()
        Me.FarsiDateaz = New FarsiDate.FarsiDate()
        Me.ChkAzDate = New System.Windows.Forms.CheckBox()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.TxtId2 = New System.Windows.Forms.TextBox()
        Me.TxtId1 = New System.Windows.Forms.TextBox()
        Me.ChkTaId = New System.Windows.Forms.CheckBox()
        Me.ChkAzId = New System.Windows.Forms.CheckBox()
        Me.ChkId = New System.Windows.Forms.CheckBox()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ChkTime = New System.Windows.Forms.CheckBox()
        Me.FarsiDate2 = New FarsiDate.FarsiDate()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.ChkComOstan = New Janus.Windows.GridEX.EditControls.CheckedComboBox()
        Me.ChkComCity = New Janus.Windows.GridEX.EditControls.CheckedComboBox()
        Me.ChkComPart = New Janus.Windows.GridEX.EditControls.CheckedComboBox()
        Me.ChkP = New System.Windows.Forms.CheckBox()
        Me.ChkCity = New System.Windows.Forms.CheckBox()
        Me.ChkPart = New System.Windows.Forms.CheckBox()
        Me.CmbPart = New System.Windows.Forms.ComboBox()
        Me.CmbCity = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.CmbOstan = New System.Windows.Forms.ComboBox()
        Me.TxtOstan = New System.Windows.Forms.TextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.TxtMon2 = New System.Windows.Forms.TextBox()
        Me.TxtMon1 = New System.Windows.Forms.TextBox()
        Me.ChkTaMon = New System.Windows.Forms.CheckBox()
        Me.ChkAzMon = New System.Windows.Forms.CheckBox()
        Me.ChKMon = New System.Windows.Forms.CheckBox()
        Me.CmboListMon = New System.Windows.Forms.ComboBox()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.GroupBox16)
        Me.GroupBox12.Controls.Add(Me.GroupBox15)
        Me.GroupBox12.Controls.Add(Me.GroupBox13)
        Me.GroupBox12.Controls.Add(Me.GroupBox14)
        Me.GroupBox12.Location = New System.Drawing.Point(7, 12)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(316, 385)
        Me.GroupBox12.TabIndex = 113
        Me.GroupBox12.TabStop = False
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me.CmbSarFasl)
        Me.GroupBox16.Location = New System.Drawing.Point(8, 228)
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
        Me.CmbSarFasl.Items.AddRange(New Object() {"گروه", "کل ", "معین", "تفصیلی", "کل / معین", "معین / تفصیلی", "تفصیلی / معین", "کل / معین / تفصیلی"})
        Me.CmbSarFasl.Location = New System.Drawing.Point(28, 28)
        Me.CmbSarFasl.Name = "CmbSarFasl"
        Me.CmbSarFasl.Size = New System.Drawing.Size(227, 29)
        Me.CmbSarFasl.TabIndex = 0
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.RBtTaraz8)
        Me.GroupBox15.Controls.Add(Me.RBtTaraz6)
        Me.GroupBox15.Controls.Add(Me.RBtTaraz4)
        Me.GroupBox15.Location = New System.Drawing.Point(6, 302)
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
        Me.GroupBox13.Location = New System.Drawing.Point(8, 148)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(302, 74)
        Me.GroupBox13.TabIndex = 107
        Me.GroupBox13.TabStop = False
        '
        'TxtTaSanad
        '
        Me.TxtTaSanad.Location = New System.Drawing.Point(28, 24)
        Me.TxtTaSanad.Name = "TxtTaSanad"
        Me.TxtTaSanad.Size = New System.Drawing.Size(90, 29)
        Me.TxtTaSanad.TabIndex = 64
        Me.TxtTaSanad.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtAzSanad
        '
        Me.TxtAzSanad.Location = New System.Drawing.Point(165, 27)
        Me.TxtAzSanad.Name = "TxtAzSanad"
        Me.TxtAzSanad.Size = New System.Drawing.Size(90, 29)
        Me.TxtAzSanad.TabIndex = 63
        Me.TxtAzSanad.Text = "0"
        Me.TxtAzSanad.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ChkTaSanad
        '
        Me.ChkTaSanad.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkTaSanad.AutoSize = True
        Me.ChkTaSanad.Enabled = False
        Me.ChkTaSanad.Location = New System.Drawing.Point(123, 32)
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
        Me.ChkAzSanad.Location = New System.Drawing.Point(258, 32)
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
        Me.GroupBox14.Location = New System.Drawing.Point(9, 17)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox14.Size = New System.Drawing.Size(301, 114)
        Me.GroupBox14.TabIndex = 106
        Me.GroupBox14.TabStop = False
        '
        'ChkDate
        '
        Me.ChkDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkDate.AutoSize = True
        Me.ChkDate.Location = New System.Drawing.Point(190, -1)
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
        Me.FarsiDateta.Location = New System.Drawing.Point(27, 73)
        Me.FarsiDateta.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FarsiDateta.Name = "FarsiDateta"
        Me.FarsiDateta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FarsiDateta.Size = New System.Drawing.Size(90, 29)
        Me.FarsiDateta.TabIndex = 30
        Me.FarsiDateta.ThisText = Nothing
        '
        'ChkTaDate
        '
        Me.ChkTaDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkTaDate.AutoSize = True
        Me.ChkTaDate.Enabled = False
        Me.ChkTaDate.Location = New System.Drawing.Point(123, 76)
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
        Me.FarsiDateaz.Location = New System.Drawing.Point(164, 72)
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
        Me.ChkAzDate.Location = New System.Drawing.Point(257, 74)
        Me.ChkAzDate.Name = "ChkAzDate"
        Me.ChkAzDate.Size = New System.Drawing.Size(37, 25)
        Me.ChkAzDate.TabIndex = 32
        Me.ChkAzDate.Text = "از"
        Me.ChkAzDate.UseVisualStyleBackColor = True
        '
        'BtnSave
        '
        Me.BtnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSave.Location = New System.Drawing.Point(7, 403)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(97, 30)
        Me.BtnSave.TabIndex = 111
        Me.BtnSave.Text = "تهیه گزارش"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.TxtId2)
        Me.GroupBox5.Controls.Add(Me.TxtId1)
        Me.GroupBox5.Controls.Add(Me.ChkTaId)
        Me.GroupBox5.Controls.Add(Me.ChkAzId)
        Me.GroupBox5.Controls.Add(Me.ChkId)
        Me.GroupBox5.Enabled = False
        Me.GroupBox5.Location = New System.Drawing.Point(9, 85)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox5.Size = New System.Drawing.Size(301, 64)
        Me.GroupBox5.TabIndex = 110
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Visible = False
        '
        'TxtId2
        '
        Me.TxtId2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtId2.BackColor = System.Drawing.SystemColors.Window
        Me.TxtId2.Enabled = False
        Me.TxtId2.Location = New System.Drawing.Point(25, 26)
        Me.TxtId2.MaxLength = 18
        Me.TxtId2.Name = "TxtId2"
        Me.TxtId2.ShortcutsEnabled = False
        Me.TxtId2.Size = New System.Drawing.Size(90, 29)
        Me.TxtId2.TabIndex = 22
        Me.TxtId2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtId1
        '
        Me.TxtId1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtId1.BackColor = System.Drawing.SystemColors.Window
        Me.TxtId1.Enabled = False
        Me.TxtId1.Location = New System.Drawing.Point(163, 26)
        Me.TxtId1.MaxLength = 18
        Me.TxtId1.Name = "TxtId1"
        Me.TxtId1.ShortcutsEnabled = False
        Me.TxtId1.Size = New System.Drawing.Size(90, 29)
        Me.TxtId1.TabIndex = 20
        Me.TxtId1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ChkTaId
        '
        Me.ChkTaId.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkTaId.AutoSize = True
        Me.ChkTaId.Enabled = False
        Me.ChkTaId.Location = New System.Drawing.Point(120, 27)
        Me.ChkTaId.Name = "ChkTaId"
        Me.ChkTaId.Size = New System.Drawing.Size(36, 25)
        Me.ChkTaId.TabIndex = 21
        Me.ChkTaId.Text = "تا"
        Me.ChkTaId.UseVisualStyleBackColor = True
        '
        'ChkAzId
        '
        Me.ChkAzId.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkAzId.AutoSize = True
        Me.ChkAzId.Enabled = False
        Me.ChkAzId.Location = New System.Drawing.Point(256, 27)
        Me.ChkAzId.Name = "ChkAzId"
        Me.ChkAzId.Size = New System.Drawing.Size(37, 25)
        Me.ChkAzId.TabIndex = 19
        Me.ChkAzId.Text = "از"
        Me.ChkAzId.UseVisualStyleBackColor = True
        '
        'ChkId
        '
        Me.ChkId.AutoSize = True
        Me.ChkId.Location = New System.Drawing.Point(180, -2)
        Me.ChkId.Name = "ChkId"
        Me.ChkId.Size = New System.Drawing.Size(96, 25)
        Me.ChkId.TabIndex = 18
        Me.ChkId.Text = "محدوديت کد"
        Me.ChkId.UseVisualStyleBackColor = True
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.Label4)
        Me.GroupBox10.Controls.Add(Me.ChkTime)
        Me.GroupBox10.Controls.Add(Me.FarsiDate2)
        Me.GroupBox10.Enabled = False
        Me.GroupBox10.Location = New System.Drawing.Point(11, 155)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox10.Size = New System.Drawing.Size(140, 68)
        Me.GroupBox10.TabIndex = 112
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Visible = False
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(111, 32)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(17, 21)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "تا"
        '
        'ChkTime
        '
        Me.ChkTime.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkTime.AutoSize = True
        Me.ChkTime.Location = New System.Drawing.Point(19, 2)
        Me.ChkTime.Name = "ChkTime"
        Me.ChkTime.Size = New System.Drawing.Size(109, 25)
        Me.ChkTime.TabIndex = 25
        Me.ChkTime.Text = "محدودیت زمانی"
        Me.ChkTime.UseVisualStyleBackColor = True
        '
        'FarsiDate2
        '
        Me.FarsiDate2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FarsiDate2.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FarsiDate2.Location = New System.Drawing.Point(8, 29)
        Me.FarsiDate2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FarsiDate2.Name = "FarsiDate2"
        Me.FarsiDate2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FarsiDate2.Size = New System.Drawing.Size(90, 29)
        Me.FarsiDate2.TabIndex = 26
        Me.FarsiDate2.ThisText = Nothing
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.ChkComOstan)
        Me.GroupBox3.Controls.Add(Me.ChkComCity)
        Me.GroupBox3.Controls.Add(Me.ChkComPart)
        Me.GroupBox3.Controls.Add(Me.ChkP)
        Me.GroupBox3.Controls.Add(Me.ChkCity)
        Me.GroupBox3.Controls.Add(Me.ChkPart)
        Me.GroupBox3.Controls.Add(Me.CmbPart)
        Me.GroupBox3.Controls.Add(Me.CmbCity)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.CmbOstan)
        Me.GroupBox3.Controls.Add(Me.TxtOstan)
        Me.GroupBox3.Enabled = False
        Me.GroupBox3.Location = New System.Drawing.Point(9, 229)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox3.Size = New System.Drawing.Size(301, 95)
        Me.GroupBox3.TabIndex = 108
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Visible = False
        '
        'ChkComOstan
        '
        Me.ChkComOstan.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkComOstan.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        Me.ChkComOstan.ControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        ChkComOstan_DesignTimeLayout.LayoutString = resources.GetString("ChkComOstan_DesignTimeLayout.LayoutString")
        Me.ChkComOstan.DesignTimeLayout = ChkComOstan_DesignTimeLayout
        Me.ChkComOstan.DropDownButtonsVisible = False
        Me.ChkComOstan.DropDownDisplayMember = "namO"
        Me.ChkComOstan.DropDownValueMember = "Code"
        Me.ChkComOstan.FlatBorderColor = System.Drawing.SystemColors.ActiveBorder
        Me.ChkComOstan.Location = New System.Drawing.Point(6, 24)
        Me.ChkComOstan.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ChkComOstan.Name = "ChkComOstan"
        Me.ChkComOstan.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkComOstan.SaveSettings = False
        Me.ChkComOstan.Size = New System.Drawing.Size(238, 29)
        Me.ChkComOstan.TabIndex = 101
        Me.ChkComOstan.ValueItemDataMember = "(None)"
        Me.ChkComOstan.ValuesDataMember = Nothing
        '
        'ChkComCity
        '
        Me.ChkComCity.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkComCity.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        Me.ChkComCity.ControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        ChkComCity_DesignTimeLayout.LayoutString = resources.GetString("ChkComCity_DesignTimeLayout.LayoutString")
        Me.ChkComCity.DesignTimeLayout = ChkComCity_DesignTimeLayout
        Me.ChkComCity.DropDownButtonsVisible = False
        Me.ChkComCity.DropDownDisplayMember = "NamCi"
        Me.ChkComCity.DropDownValueMember = "Code"
        Me.ChkComCity.FlatBorderColor = System.Drawing.SystemColors.ActiveBorder
        Me.ChkComCity.Location = New System.Drawing.Point(158, 55)
        Me.ChkComCity.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ChkComCity.Name = "ChkComCity"
        Me.ChkComCity.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkComCity.SaveSettings = False
        Me.ChkComCity.Size = New System.Drawing.Size(86, 29)
        Me.ChkComCity.TabIndex = 100
        Me.ChkComCity.ValueItemDataMember = "(None)"
        Me.ChkComCity.ValuesDataMember = Nothing
        '
        'ChkComPart
        '
        Me.ChkComPart.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkComPart.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        Me.ChkComPart.ControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        ChkComPart_DesignTimeLayout.LayoutString = resources.GetString("ChkComPart_DesignTimeLayout.LayoutString")
        Me.ChkComPart.DesignTimeLayout = ChkComPart_DesignTimeLayout
        Me.ChkComPart.DropDownButtonsVisible = False
        Me.ChkComPart.DropDownDisplayMember = "namP"
        Me.ChkComPart.DropDownValueMember = "Code"
        Me.ChkComPart.FlatBorderColor = System.Drawing.SystemColors.ActiveBorder
        Me.ChkComPart.Location = New System.Drawing.Point(5, 55)
        Me.ChkComPart.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ChkComPart.Name = "ChkComPart"
        Me.ChkComPart.SaveSettings = False
        Me.ChkComPart.Size = New System.Drawing.Size(94, 29)
        Me.ChkComPart.TabIndex = 99
        Me.ChkComPart.ValueItemDataMember = "(None)"
        Me.ChkComPart.ValuesDataMember = Nothing
        '
        'ChkP
        '
        Me.ChkP.AutoSize = True
        Me.ChkP.Location = New System.Drawing.Point(99, 57)
        Me.ChkP.Name = "ChkP"
        Me.ChkP.Size = New System.Drawing.Size(55, 25)
        Me.ChkP.TabIndex = 31
        Me.ChkP.Text = "مسیر"
        Me.ChkP.UseVisualStyleBackColor = True
        '
        'ChkCity
        '
        Me.ChkCity.AutoSize = True
        Me.ChkCity.Location = New System.Drawing.Point(246, 59)
        Me.ChkCity.Name = "ChkCity"
        Me.ChkCity.Size = New System.Drawing.Size(49, 25)
        Me.ChkCity.TabIndex = 29
        Me.ChkCity.Text = "شهر"
        Me.ChkCity.UseVisualStyleBackColor = True
        '
        'ChkPart
        '
        Me.ChkPart.AutoSize = True
        Me.ChkPart.Location = New System.Drawing.Point(164, -2)
        Me.ChkPart.Name = "ChkPart"
        Me.ChkPart.Size = New System.Drawing.Size(112, 25)
        Me.ChkPart.TabIndex = 27
        Me.ChkPart.Text = "محدوديت مناطق"
        Me.ChkPart.UseVisualStyleBackColor = True
        '
        'CmbPart
        '
        Me.CmbPart.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbPart.Enabled = False
        Me.CmbPart.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CmbPart.FormattingEnabled = True
        Me.CmbPart.Location = New System.Drawing.Point(6, 55)
        Me.CmbPart.Name = "CmbPart"
        Me.CmbPart.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmbPart.Size = New System.Drawing.Size(76, 29)
        Me.CmbPart.TabIndex = 32
        Me.CmbPart.Visible = False
        '
        'CmbCity
        '
        Me.CmbCity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCity.Enabled = False
        Me.CmbCity.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CmbCity.FormattingEnabled = True
        Me.CmbCity.Location = New System.Drawing.Point(159, 55)
        Me.CmbCity.Name = "CmbCity"
        Me.CmbCity.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmbCity.Size = New System.Drawing.Size(86, 29)
        Me.CmbCity.TabIndex = 30
        Me.CmbCity.Visible = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label10.Location = New System.Drawing.Point(259, 26)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(36, 21)
        Me.Label10.TabIndex = 41
        Me.Label10.Text = "استان"
        '
        'CmbOstan
        '
        Me.CmbOstan.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbOstan.Enabled = False
        Me.CmbOstan.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CmbOstan.FormattingEnabled = True
        Me.CmbOstan.Location = New System.Drawing.Point(22, 24)
        Me.CmbOstan.Name = "CmbOstan"
        Me.CmbOstan.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmbOstan.Size = New System.Drawing.Size(221, 29)
        Me.CmbOstan.TabIndex = 28
        Me.CmbOstan.Visible = False
        '
        'TxtOstan
        '
        Me.TxtOstan.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtOstan.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtOstan.Location = New System.Drawing.Point(127, 24)
        Me.TxtOstan.MaxLength = 30
        Me.TxtOstan.Name = "TxtOstan"
        Me.TxtOstan.Size = New System.Drawing.Size(50, 29)
        Me.TxtOstan.TabIndex = 42
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.TxtMon2)
        Me.GroupBox4.Controls.Add(Me.TxtMon1)
        Me.GroupBox4.Controls.Add(Me.ChkTaMon)
        Me.GroupBox4.Controls.Add(Me.ChkAzMon)
        Me.GroupBox4.Controls.Add(Me.ChKMon)
        Me.GroupBox4.Enabled = False
        Me.GroupBox4.Location = New System.Drawing.Point(9, 22)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox4.Size = New System.Drawing.Size(301, 57)
        Me.GroupBox4.TabIndex = 109
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Visible = False
        '
        'TxtMon2
        '
        Me.TxtMon2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtMon2.BackColor = System.Drawing.SystemColors.Window
        Me.TxtMon2.Enabled = False
        Me.TxtMon2.Location = New System.Drawing.Point(25, 20)
        Me.TxtMon2.MaxLength = 18
        Me.TxtMon2.Name = "TxtMon2"
        Me.TxtMon2.ShortcutsEnabled = False
        Me.TxtMon2.Size = New System.Drawing.Size(90, 29)
        Me.TxtMon2.TabIndex = 17
        Me.TxtMon2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtMon1
        '
        Me.TxtMon1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtMon1.BackColor = System.Drawing.SystemColors.Window
        Me.TxtMon1.Enabled = False
        Me.TxtMon1.Location = New System.Drawing.Point(163, 20)
        Me.TxtMon1.MaxLength = 18
        Me.TxtMon1.Name = "TxtMon1"
        Me.TxtMon1.ShortcutsEnabled = False
        Me.TxtMon1.Size = New System.Drawing.Size(90, 29)
        Me.TxtMon1.TabIndex = 15
        Me.TxtMon1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ChkTaMon
        '
        Me.ChkTaMon.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkTaMon.AutoSize = True
        Me.ChkTaMon.Enabled = False
        Me.ChkTaMon.Location = New System.Drawing.Point(120, 21)
        Me.ChkTaMon.Name = "ChkTaMon"
        Me.ChkTaMon.Size = New System.Drawing.Size(36, 25)
        Me.ChkTaMon.TabIndex = 16
        Me.ChkTaMon.Text = "تا"
        Me.ChkTaMon.UseVisualStyleBackColor = True
        '
        'ChkAzMon
        '
        Me.ChkAzMon.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkAzMon.AutoSize = True
        Me.ChkAzMon.Enabled = False
        Me.ChkAzMon.Location = New System.Drawing.Point(256, 21)
        Me.ChkAzMon.Name = "ChkAzMon"
        Me.ChkAzMon.Size = New System.Drawing.Size(37, 25)
        Me.ChkAzMon.TabIndex = 14
        Me.ChkAzMon.Text = "از"
        Me.ChkAzMon.UseVisualStyleBackColor = True
        '
        'ChKMon
        '
        Me.ChKMon.AutoSize = True
        Me.ChKMon.Location = New System.Drawing.Point(174, -4)
        Me.ChKMon.Name = "ChKMon"
        Me.ChKMon.Size = New System.Drawing.Size(102, 25)
        Me.ChKMon.TabIndex = 13
        Me.ChKMon.Text = "محدوديت مبلغ"
        Me.ChKMon.UseVisualStyleBackColor = True
        '
        'CmboListMon
        '
        Me.CmboListMon.Enabled = False
        Me.CmboListMon.FormattingEnabled = True
        Me.CmboListMon.Items.AddRange(New Object() {"فروردین", "اردیبهشت", "خرداد", "تیر", "مرداد", "شهریور", "مهر", "آبان", "آذر", "دی", "بهمن", "اسفند"})
        Me.CmboListMon.Location = New System.Drawing.Point(27, 30)
        Me.CmboListMon.Name = "CmboListMon"
        Me.CmboListMon.Size = New System.Drawing.Size(227, 29)
        Me.CmboListMon.TabIndex = 114
        '
        'FrmPilotTaraz
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(331, 435)
        Me.Controls.Add(Me.GroupBox12)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox10)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox4)
        Me.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "FrmPilotTaraz"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "تراز آزمایشی"
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
