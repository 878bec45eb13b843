<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmNewDaftarKol
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim ChkComOstan_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmNewDaftarKol))
        Dim ChkComCity_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim ChkComPart_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.TxtIdTafsil = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtUser = New System.Windows.Forms.TextBox()
        Me.ChkUser = New System.Windows.Forms.CheckBox()
        Me.TxtIdUser = New System.Windows.Forms.TextBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtGroup = New System.Windows.Forms.TextBox()
        Me.ChkGroup = New System.Windows.Forms.CheckBox()
        Me.TxtIdGroup = New System.Windows.Forms.TextBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.TxtId2 = New System.Windows.Forms.TextBox()
        Me.TxtId1 = New System.Windows.Forms.TextBox()
        Me.ChkTaId = New System.Windows.Forms.CheckBox()
        Me.ChkAzId = New System.Windows.Forms.CheckBox()
        Me.ChkId = New System.Windows.Forms.CheckBox()
        Me.ChkDouble = New System.Windows.Forms.CheckBox()
        Me.TxtIdmoein = New System.Windows.Forms.TextBox()
        Me.TxtIdkol = New System.Windows.Forms.TextBox()
        Me.TxtIdGroupDouble = New System.Windows.Forms.TextBox()
        Me.CmbGroup = New System.Windows.Forms.ComboBox()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.CmbKol = New System.Windows.Forms.ComboBox()
        Me.CmbMoein = New System.Windows.Forms.ComboBox()
        Me.CmbTafsil = New System.Windows.Forms.ComboBox()
        Me.TxtTafsilId = New System.Windows.Forms.TextBox()
        Me.ChkTafsil = New System.Windows.Forms.CheckBox()
        Me.ChkMoeinCoding = New System.Windows.Forms.CheckBox()
        Me.ChkKolCoding = New System.Windows.Forms.CheckBox()
        Me.ChkGroupCoding = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ChkTime = New System.Windows.Forms.CheckBox()
        Me.FarsiDate2 = New FarsiDate.FarsiDate()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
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
        Me.RdoCode = New System.Windows.Forms.RadioButton()
        Me.Rdopay = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Rdoname = New System.Windows.Forms.RadioButton()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.TxtMon2 = New System.Windows.Forms.TextBox()
        Me.TxtMon1 = New System.Windows.Forms.TextBox()
        Me.ChkTaMon = New System.Windows.Forms.CheckBox()
        Me.ChkAzMon = New System.Windows.Forms.CheckBox()
        Me.ChKMon = New System.Windows.Forms.CheckBox()
        Me.Chkbed = New System.Windows.Forms.CheckBox()
        Me.ChkBes = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Chkbe = New System.Windows.Forms.CheckBox()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.TxtVisitor = New System.Windows.Forms.TextBox()
        Me.ChkVisitor = New System.Windows.Forms.CheckBox()
        Me.TxtIdVisitor = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Chkseller = New System.Windows.Forms.CheckBox()
        Me.Chkother = New System.Windows.Forms.CheckBox()
        Me.Chkbuyer = New System.Windows.Forms.CheckBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.ToolStripStatusLabel8 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.ChkOne = New System.Windows.Forms.CheckBox()
        Me.ChkManual = New System.Windows.Forms.CheckBox()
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
        Me.CmboListMon = New System.Windows.Forms.ComboBox()
        Me.ChkDate = New System.Windows.Forms.CheckBox()
        Me.FarsiDateta = New FarsiDate.FarsiDate()
        Me.ChkTaDate = New System.Windows.Forms.CheckBox()
        Me.FarsiDateaz = New FarsiDate.FarsiDate()
        Me.ChkAzDate = New System.Windows.Forms.CheckBox()
        Me.ChkMergedSanad = New System.Windows.Forms.CheckBox()
        Me.GroupBox8.SuspendLayout
        Me.GroupBox7.SuspendLayout
        Me.GroupBox5.SuspendLayout
        Me.GroupBox11.SuspendLayout
        Me.GroupBox10.SuspendLayout
        Me.GroupBox3.SuspendLayout
        Me.GroupBox1.SuspendLayout
        Me.GroupBox4.SuspendLayout
        Me.GroupBox2.SuspendLayout
        Me.GroupBox9.SuspendLayout
        Me.GroupBox6.SuspendLayout
        Me.StatusStrip1.SuspendLayout
        Me.GroupBox12.SuspendLayout
        Me.GroupBox16.SuspendLayout
        Me.GroupBox15.SuspendLayout
        Me.GroupBox13.SuspendLayout
        Me.GroupBox14.SuspendLayout
        Me.SuspendLayout
        '
        'TxtIdTafsil
        '
        Me.TxtIdTafsil.Font = New System.Drawing.Font("B Traffic", 9!, System.Drawing.FontStyle.Bold)
        Me.TxtIdTafsil.Location = New System.Drawing.Point(50, 95)
        Me.TxtIdTafsil.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.TxtIdTafsil.MaxLength = 4
        Me.TxtIdTafsil.Name = "TxtIdTafsil"
        Me.TxtIdTafsil.Size = New System.Drawing.Size(63, 29)
        Me.TxtIdTafsil.TabIndex = 108
        '
        'Label2
        '
        Me.Label2.AutoSize = true
        Me.Label2.Location = New System.Drawing.Point(220, 29)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 21)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "کاربر"
        '
        'TxtUser
        '
        Me.TxtUser.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.TxtUser.BackColor = System.Drawing.SystemColors.Window
        Me.TxtUser.Enabled = false
        Me.TxtUser.Location = New System.Drawing.Point(22, 26)
        Me.TxtUser.MaxLength = 18
        Me.TxtUser.Name = "TxtUser"
        Me.TxtUser.ShortcutsEnabled = false
        Me.TxtUser.Size = New System.Drawing.Size(183, 29)
        Me.TxtUser.TabIndex = 10
        '
        'ChkUser
        '
        Me.ChkUser.AutoSize = true
        Me.ChkUser.Location = New System.Drawing.Point(152, 0)
        Me.ChkUser.Name = "ChkUser"
        Me.ChkUser.Size = New System.Drawing.Size(107, 25)
        Me.ChkUser.TabIndex = 9
        Me.ChkUser.Text = "محدوديت کاربر"
        Me.ChkUser.UseVisualStyleBackColor = true
        '
        'TxtIdUser
        '
        Me.TxtIdUser.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.TxtIdUser.BackColor = System.Drawing.SystemColors.Window
        Me.TxtIdUser.Enabled = false
        Me.TxtIdUser.Location = New System.Drawing.Point(79, 26)
        Me.TxtIdUser.MaxLength = 18
        Me.TxtIdUser.Name = "TxtIdUser"
        Me.TxtIdUser.ReadOnly = true
        Me.TxtIdUser.ShortcutsEnabled = false
        Me.TxtIdUser.Size = New System.Drawing.Size(33, 29)
        Me.TxtIdUser.TabIndex = 15
        Me.TxtIdUser.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.Label2)
        Me.GroupBox8.Controls.Add(Me.TxtUser)
        Me.GroupBox8.Controls.Add(Me.ChkUser)
        Me.GroupBox8.Controls.Add(Me.TxtIdUser)
        Me.GroupBox8.Enabled = false
        Me.GroupBox8.Location = New System.Drawing.Point(317, 207)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox8.Size = New System.Drawing.Size(267, 64)
        Me.GroupBox8.TabIndex = 101
        Me.GroupBox8.TabStop = false
        Me.GroupBox8.Visible = false
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = true
        Me.Label1.Location = New System.Drawing.Point(117, 33)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(33, 21)
        Me.Label1.TabIndex = 24
        Me.Label1.Text = "گروه"
        '
        'TxtGroup
        '
        Me.TxtGroup.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.TxtGroup.BackColor = System.Drawing.SystemColors.Window
        Me.TxtGroup.Enabled = false
        Me.TxtGroup.Location = New System.Drawing.Point(23, 30)
        Me.TxtGroup.MaxLength = 18
        Me.TxtGroup.Name = "TxtGroup"
        Me.TxtGroup.ShortcutsEnabled = false
        Me.TxtGroup.Size = New System.Drawing.Size(88, 29)
        Me.TxtGroup.TabIndex = 24
        '
        'ChkGroup
        '
        Me.ChkGroup.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.ChkGroup.AutoSize = true
        Me.ChkGroup.Location = New System.Drawing.Point(43, 0)
        Me.ChkGroup.Name = "ChkGroup"
        Me.ChkGroup.Size = New System.Drawing.Size(105, 25)
        Me.ChkGroup.TabIndex = 23
        Me.ChkGroup.Text = "محدوديت گروه"
        Me.ChkGroup.UseVisualStyleBackColor = true
        '
        'TxtIdGroup
        '
        Me.TxtIdGroup.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.TxtIdGroup.BackColor = System.Drawing.SystemColors.Window
        Me.TxtIdGroup.Enabled = false
        Me.TxtIdGroup.Location = New System.Drawing.Point(27, 30)
        Me.TxtIdGroup.MaxLength = 18
        Me.TxtIdGroup.Name = "TxtIdGroup"
        Me.TxtIdGroup.ReadOnly = true
        Me.TxtIdGroup.ShortcutsEnabled = false
        Me.TxtIdGroup.Size = New System.Drawing.Size(37, 29)
        Me.TxtIdGroup.TabIndex = 16
        Me.TxtIdGroup.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Label1)
        Me.GroupBox7.Controls.Add(Me.TxtGroup)
        Me.GroupBox7.Controls.Add(Me.ChkGroup)
        Me.GroupBox7.Controls.Add(Me.TxtIdGroup)
        Me.GroupBox7.Location = New System.Drawing.Point(155, 135)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox7.Size = New System.Drawing.Size(156, 68)
        Me.GroupBox7.TabIndex = 96
        Me.GroupBox7.TabStop = false
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.TxtId2)
        Me.GroupBox5.Controls.Add(Me.TxtId1)
        Me.GroupBox5.Controls.Add(Me.ChkTaId)
        Me.GroupBox5.Controls.Add(Me.ChkAzId)
        Me.GroupBox5.Controls.Add(Me.ChkId)
        Me.GroupBox5.Enabled = false
        Me.GroupBox5.Location = New System.Drawing.Point(10, 65)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox5.Size = New System.Drawing.Size(301, 64)
        Me.GroupBox5.TabIndex = 95
        Me.GroupBox5.TabStop = false
        Me.GroupBox5.Visible = false
        '
        'TxtId2
        '
        Me.TxtId2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.TxtId2.BackColor = System.Drawing.SystemColors.Window
        Me.TxtId2.Enabled = false
        Me.TxtId2.Location = New System.Drawing.Point(25, 26)
        Me.TxtId2.MaxLength = 18
        Me.TxtId2.Name = "TxtId2"
        Me.TxtId2.ShortcutsEnabled = false
        Me.TxtId2.Size = New System.Drawing.Size(90, 29)
        Me.TxtId2.TabIndex = 22
        Me.TxtId2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtId1
        '
        Me.TxtId1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.TxtId1.BackColor = System.Drawing.SystemColors.Window
        Me.TxtId1.Enabled = false
        Me.TxtId1.Location = New System.Drawing.Point(163, 26)
        Me.TxtId1.MaxLength = 18
        Me.TxtId1.Name = "TxtId1"
        Me.TxtId1.ShortcutsEnabled = false
        Me.TxtId1.Size = New System.Drawing.Size(90, 29)
        Me.TxtId1.TabIndex = 20
        Me.TxtId1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ChkTaId
        '
        Me.ChkTaId.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.ChkTaId.AutoSize = true
        Me.ChkTaId.Enabled = false
        Me.ChkTaId.Location = New System.Drawing.Point(120, 27)
        Me.ChkTaId.Name = "ChkTaId"
        Me.ChkTaId.Size = New System.Drawing.Size(36, 25)
        Me.ChkTaId.TabIndex = 21
        Me.ChkTaId.Text = "تا"
        Me.ChkTaId.UseVisualStyleBackColor = true
        '
        'ChkAzId
        '
        Me.ChkAzId.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.ChkAzId.AutoSize = true
        Me.ChkAzId.Enabled = false
        Me.ChkAzId.Location = New System.Drawing.Point(256, 27)
        Me.ChkAzId.Name = "ChkAzId"
        Me.ChkAzId.Size = New System.Drawing.Size(37, 25)
        Me.ChkAzId.TabIndex = 19
        Me.ChkAzId.Text = "از"
        Me.ChkAzId.UseVisualStyleBackColor = true
        '
        'ChkId
        '
        Me.ChkId.AutoSize = true
        Me.ChkId.Location = New System.Drawing.Point(180, -2)
        Me.ChkId.Name = "ChkId"
        Me.ChkId.Size = New System.Drawing.Size(96, 25)
        Me.ChkId.TabIndex = 18
        Me.ChkId.Text = "محدوديت کد"
        Me.ChkId.UseVisualStyleBackColor = true
        '
        'ChkDouble
        '
        Me.ChkDouble.AutoSize = true
        Me.ChkDouble.Location = New System.Drawing.Point(183, -4)
        Me.ChkDouble.Name = "ChkDouble"
        Me.ChkDouble.Size = New System.Drawing.Size(116, 25)
        Me.ChkDouble.TabIndex = 90
        Me.ChkDouble.Text = "محدوديت کدینگ"
        Me.ChkDouble.UseVisualStyleBackColor = true
        '
        'TxtIdmoein
        '
        Me.TxtIdmoein.Enabled = false
        Me.TxtIdmoein.Font = New System.Drawing.Font("B Traffic", 9!, System.Drawing.FontStyle.Bold)
        Me.TxtIdmoein.Location = New System.Drawing.Point(181, 95)
        Me.TxtIdmoein.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.TxtIdmoein.MaxLength = 3
        Me.TxtIdmoein.Name = "TxtIdmoein"
        Me.TxtIdmoein.Size = New System.Drawing.Size(56, 29)
        Me.TxtIdmoein.TabIndex = 110
        '
        'TxtIdkol
        '
        Me.TxtIdkol.Enabled = false
        Me.TxtIdkol.Font = New System.Drawing.Font("B Traffic", 9!, System.Drawing.FontStyle.Bold)
        Me.TxtIdkol.Location = New System.Drawing.Point(181, 60)
        Me.TxtIdkol.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.TxtIdkol.MaxLength = 2
        Me.TxtIdkol.Name = "TxtIdkol"
        Me.TxtIdkol.Size = New System.Drawing.Size(56, 29)
        Me.TxtIdkol.TabIndex = 106
        '
        'TxtIdGroupDouble
        '
        Me.TxtIdGroupDouble.Enabled = false
        Me.TxtIdGroupDouble.Font = New System.Drawing.Font("B Traffic", 9!, System.Drawing.FontStyle.Bold)
        Me.TxtIdGroupDouble.Location = New System.Drawing.Point(181, 25)
        Me.TxtIdGroupDouble.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.TxtIdGroupDouble.MaxLength = 2
        Me.TxtIdGroupDouble.Name = "TxtIdGroupDouble"
        Me.TxtIdGroupDouble.Size = New System.Drawing.Size(56, 29)
        Me.TxtIdGroupDouble.TabIndex = 103
        '
        'CmbGroup
        '
        Me.CmbGroup.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CmbGroup.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbGroup.Enabled = false
        Me.CmbGroup.Font = New System.Drawing.Font("B Traffic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178,Byte))
        Me.CmbGroup.FormattingEnabled = true
        Me.CmbGroup.Location = New System.Drawing.Point(18, 25)
        Me.CmbGroup.Name = "CmbGroup"
        Me.CmbGroup.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmbGroup.Size = New System.Drawing.Size(158, 29)
        Me.CmbGroup.TabIndex = 102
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
        Me.GroupBox11.Location = New System.Drawing.Point(6, 295)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox11.Size = New System.Drawing.Size(301, 167)
        Me.GroupBox11.TabIndex = 105
        Me.GroupBox11.TabStop = false
        '
        'CmbKol
        '
        Me.CmbKol.Enabled = false
        Me.CmbKol.FormattingEnabled = true
        Me.CmbKol.Location = New System.Drawing.Point(18, 60)
        Me.CmbKol.Name = "CmbKol"
        Me.CmbKol.Size = New System.Drawing.Size(158, 29)
        Me.CmbKol.TabIndex = 116
        '
        'CmbMoein
        '
        Me.CmbMoein.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CmbMoein.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbMoein.Enabled = false
        Me.CmbMoein.Font = New System.Drawing.Font("B Traffic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178,Byte))
        Me.CmbMoein.FormattingEnabled = true
        Me.CmbMoein.Location = New System.Drawing.Point(17, 95)
        Me.CmbMoein.Name = "CmbMoein"
        Me.CmbMoein.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmbMoein.Size = New System.Drawing.Size(159, 29)
        Me.CmbMoein.TabIndex = 114
        '
        'CmbTafsil
        '
        Me.CmbTafsil.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CmbTafsil.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbTafsil.Enabled = false
        Me.CmbTafsil.Font = New System.Drawing.Font("B Traffic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178,Byte))
        Me.CmbTafsil.FormattingEnabled = true
        Me.CmbTafsil.Location = New System.Drawing.Point(17, 130)
        Me.CmbTafsil.Name = "CmbTafsil"
        Me.CmbTafsil.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmbTafsil.Size = New System.Drawing.Size(159, 29)
        Me.CmbTafsil.TabIndex = 113
        '
        'TxtTafsilId
        '
        Me.TxtTafsilId.Enabled = false
        Me.TxtTafsilId.Font = New System.Drawing.Font("B Traffic", 9!, System.Drawing.FontStyle.Bold)
        Me.TxtTafsilId.Location = New System.Drawing.Point(181, 130)
        Me.TxtTafsilId.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.TxtTafsilId.MaxLength = 3
        Me.TxtTafsilId.Name = "TxtTafsilId"
        Me.TxtTafsilId.Size = New System.Drawing.Size(56, 29)
        Me.TxtTafsilId.TabIndex = 112
        '
        'ChkTafsil
        '
        Me.ChkTafsil.AutoSize = true
        Me.ChkTafsil.Enabled = false
        Me.ChkTafsil.Location = New System.Drawing.Point(237, 136)
        Me.ChkTafsil.Name = "ChkTafsil"
        Me.ChkTafsil.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkTafsil.Size = New System.Drawing.Size(60, 25)
        Me.ChkTafsil.TabIndex = 111
        Me.ChkTafsil.Text = "تفصیل"
        Me.ChkTafsil.UseVisualStyleBackColor = true
        '
        'ChkMoeinCoding
        '
        Me.ChkMoeinCoding.AutoSize = true
        Me.ChkMoeinCoding.Location = New System.Drawing.Point(244, 97)
        Me.ChkMoeinCoding.Name = "ChkMoeinCoding"
        Me.ChkMoeinCoding.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkMoeinCoding.Size = New System.Drawing.Size(53, 25)
        Me.ChkMoeinCoding.TabIndex = 108
        Me.ChkMoeinCoding.Text = "معین"
        Me.ChkMoeinCoding.UseVisualStyleBackColor = true
        '
        'ChkKolCoding
        '
        Me.ChkKolCoding.AutoSize = true
        Me.ChkKolCoding.Location = New System.Drawing.Point(254, 62)
        Me.ChkKolCoding.Name = "ChkKolCoding"
        Me.ChkKolCoding.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkKolCoding.Size = New System.Drawing.Size(43, 25)
        Me.ChkKolCoding.TabIndex = 107
        Me.ChkKolCoding.Text = "کل"
        Me.ChkKolCoding.UseVisualStyleBackColor = true
        '
        'ChkGroupCoding
        '
        Me.ChkGroupCoding.AutoSize = true
        Me.ChkGroupCoding.Location = New System.Drawing.Point(245, 27)
        Me.ChkGroupCoding.Name = "ChkGroupCoding"
        Me.ChkGroupCoding.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkGroupCoding.Size = New System.Drawing.Size(52, 25)
        Me.ChkGroupCoding.TabIndex = 106
        Me.ChkGroupCoding.Text = "گروه"
        Me.ChkGroupCoding.UseVisualStyleBackColor = true
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = true
        Me.Label4.Location = New System.Drawing.Point(111, 32)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(17, 21)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "تا"
        '
        'ChkTime
        '
        Me.ChkTime.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.ChkTime.AutoSize = true
        Me.ChkTime.Location = New System.Drawing.Point(19, 2)
        Me.ChkTime.Name = "ChkTime"
        Me.ChkTime.Size = New System.Drawing.Size(109, 25)
        Me.ChkTime.TabIndex = 25
        Me.ChkTime.Text = "محدودیت زمانی"
        Me.ChkTime.UseVisualStyleBackColor = true
        '
        'FarsiDate2
        '
        Me.FarsiDate2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.FarsiDate2.Font = New System.Drawing.Font("B Traffic", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178,Byte))
        Me.FarsiDate2.Location = New System.Drawing.Point(8, 29)
        Me.FarsiDate2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FarsiDate2.Name = "FarsiDate2"
        Me.FarsiDate2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FarsiDate2.Size = New System.Drawing.Size(90, 29)
        Me.FarsiDate2.TabIndex = 26
        Me.FarsiDate2.ThisText = Nothing
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.Label4)
        Me.GroupBox10.Controls.Add(Me.ChkTime)
        Me.GroupBox10.Controls.Add(Me.FarsiDate2)
        Me.GroupBox10.Enabled = false
        Me.GroupBox10.Location = New System.Drawing.Point(12, 135)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox10.Size = New System.Drawing.Size(140, 68)
        Me.GroupBox10.TabIndex = 103
        Me.GroupBox10.TabStop = false
        Me.GroupBox10.Visible = false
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
        Me.GroupBox3.Enabled = false
        Me.GroupBox3.Location = New System.Drawing.Point(10, 209)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox3.Size = New System.Drawing.Size(301, 95)
        Me.GroupBox3.TabIndex = 93
        Me.GroupBox3.TabStop = false
        Me.GroupBox3.Visible = false
        '
        'ChkComOstan
        '
        Me.ChkComOstan.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.ChkComOstan.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        Me.ChkComOstan.ControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        ChkComOstan_DesignTimeLayout.LayoutString = resources.GetString("ChkComOstan_DesignTimeLayout.LayoutString")
        Me.ChkComOstan.DesignTimeLayout = ChkComOstan_DesignTimeLayout
        Me.ChkComOstan.DropDownButtonsVisible = false
        Me.ChkComOstan.DropDownDisplayMember = "namO"
        Me.ChkComOstan.DropDownValueMember = "Code"
        Me.ChkComOstan.FlatBorderColor = System.Drawing.SystemColors.ActiveBorder
        Me.ChkComOstan.Location = New System.Drawing.Point(6, 24)
        Me.ChkComOstan.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ChkComOstan.Name = "ChkComOstan"
        Me.ChkComOstan.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkComOstan.SaveSettings = false
        Me.ChkComOstan.Size = New System.Drawing.Size(238, 29)
        Me.ChkComOstan.TabIndex = 101
        Me.ChkComOstan.ValueItemDataMember = "(None)"
        Me.ChkComOstan.ValuesDataMember = Nothing
        '
        'ChkComCity
        '
        Me.ChkComCity.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.ChkComCity.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        Me.ChkComCity.ControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        ChkComCity_DesignTimeLayout.LayoutString = resources.GetString("ChkComCity_DesignTimeLayout.LayoutString")
        Me.ChkComCity.DesignTimeLayout = ChkComCity_DesignTimeLayout
        Me.ChkComCity.DropDownButtonsVisible = false
        Me.ChkComCity.DropDownDisplayMember = "NamCi"
        Me.ChkComCity.DropDownValueMember = "Code"
        Me.ChkComCity.FlatBorderColor = System.Drawing.SystemColors.ActiveBorder
        Me.ChkComCity.Location = New System.Drawing.Point(158, 55)
        Me.ChkComCity.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ChkComCity.Name = "ChkComCity"
        Me.ChkComCity.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkComCity.SaveSettings = false
        Me.ChkComCity.Size = New System.Drawing.Size(86, 29)
        Me.ChkComCity.TabIndex = 100
        Me.ChkComCity.ValueItemDataMember = "(None)"
        Me.ChkComCity.ValuesDataMember = Nothing
        '
        'ChkComPart
        '
        Me.ChkComPart.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.ChkComPart.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        Me.ChkComPart.ControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        ChkComPart_DesignTimeLayout.LayoutString = resources.GetString("ChkComPart_DesignTimeLayout.LayoutString")
        Me.ChkComPart.DesignTimeLayout = ChkComPart_DesignTimeLayout
        Me.ChkComPart.DropDownButtonsVisible = false
        Me.ChkComPart.DropDownDisplayMember = "namP"
        Me.ChkComPart.DropDownValueMember = "Code"
        Me.ChkComPart.FlatBorderColor = System.Drawing.SystemColors.ActiveBorder
        Me.ChkComPart.Location = New System.Drawing.Point(5, 55)
        Me.ChkComPart.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ChkComPart.Name = "ChkComPart"
        Me.ChkComPart.SaveSettings = false
        Me.ChkComPart.Size = New System.Drawing.Size(94, 29)
        Me.ChkComPart.TabIndex = 99
        Me.ChkComPart.ValueItemDataMember = "(None)"
        Me.ChkComPart.ValuesDataMember = Nothing
        '
        'ChkP
        '
        Me.ChkP.AutoSize = true
        Me.ChkP.Location = New System.Drawing.Point(99, 57)
        Me.ChkP.Name = "ChkP"
        Me.ChkP.Size = New System.Drawing.Size(55, 25)
        Me.ChkP.TabIndex = 31
        Me.ChkP.Text = "مسیر"
        Me.ChkP.UseVisualStyleBackColor = true
        '
        'ChkCity
        '
        Me.ChkCity.AutoSize = true
        Me.ChkCity.Location = New System.Drawing.Point(246, 59)
        Me.ChkCity.Name = "ChkCity"
        Me.ChkCity.Size = New System.Drawing.Size(49, 25)
        Me.ChkCity.TabIndex = 29
        Me.ChkCity.Text = "شهر"
        Me.ChkCity.UseVisualStyleBackColor = true
        '
        'ChkPart
        '
        Me.ChkPart.AutoSize = true
        Me.ChkPart.Location = New System.Drawing.Point(164, -2)
        Me.ChkPart.Name = "ChkPart"
        Me.ChkPart.Size = New System.Drawing.Size(112, 25)
        Me.ChkPart.TabIndex = 27
        Me.ChkPart.Text = "محدوديت مناطق"
        Me.ChkPart.UseVisualStyleBackColor = true
        '
        'CmbPart
        '
        Me.CmbPart.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbPart.Enabled = false
        Me.CmbPart.Font = New System.Drawing.Font("B Traffic", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178,Byte))
        Me.CmbPart.FormattingEnabled = true
        Me.CmbPart.Location = New System.Drawing.Point(6, 55)
        Me.CmbPart.Name = "CmbPart"
        Me.CmbPart.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmbPart.Size = New System.Drawing.Size(76, 29)
        Me.CmbPart.TabIndex = 32
        Me.CmbPart.Visible = false
        '
        'CmbCity
        '
        Me.CmbCity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCity.Enabled = false
        Me.CmbCity.Font = New System.Drawing.Font("B Traffic", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178,Byte))
        Me.CmbCity.FormattingEnabled = true
        Me.CmbCity.Location = New System.Drawing.Point(159, 55)
        Me.CmbCity.Name = "CmbCity"
        Me.CmbCity.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmbCity.Size = New System.Drawing.Size(86, 29)
        Me.CmbCity.TabIndex = 30
        Me.CmbCity.Visible = false
        '
        'Label10
        '
        Me.Label10.AutoSize = true
        Me.Label10.Font = New System.Drawing.Font("B Traffic", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178,Byte))
        Me.Label10.Location = New System.Drawing.Point(259, 26)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(36, 21)
        Me.Label10.TabIndex = 41
        Me.Label10.Text = "استان"
        '
        'CmbOstan
        '
        Me.CmbOstan.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbOstan.Enabled = false
        Me.CmbOstan.Font = New System.Drawing.Font("B Traffic", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178,Byte))
        Me.CmbOstan.FormattingEnabled = true
        Me.CmbOstan.Location = New System.Drawing.Point(22, 24)
        Me.CmbOstan.Name = "CmbOstan"
        Me.CmbOstan.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmbOstan.Size = New System.Drawing.Size(221, 29)
        Me.CmbOstan.TabIndex = 28
        Me.CmbOstan.Visible = false
        '
        'TxtOstan
        '
        Me.TxtOstan.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtOstan.Font = New System.Drawing.Font("B Traffic", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178,Byte))
        Me.TxtOstan.Location = New System.Drawing.Point(127, 24)
        Me.TxtOstan.MaxLength = 30
        Me.TxtOstan.Name = "TxtOstan"
        Me.TxtOstan.Size = New System.Drawing.Size(50, 29)
        Me.TxtOstan.TabIndex = 42
        '
        'RdoCode
        '
        Me.RdoCode.AutoSize = true
        Me.RdoCode.Location = New System.Drawing.Point(109, 20)
        Me.RdoCode.Name = "RdoCode"
        Me.RdoCode.Size = New System.Drawing.Size(42, 25)
        Me.RdoCode.TabIndex = 1
        Me.RdoCode.Text = "کد"
        Me.RdoCode.UseVisualStyleBackColor = true
        '
        'Rdopay
        '
        Me.Rdopay.AutoSize = true
        Me.Rdopay.Checked = true
        Me.Rdopay.Location = New System.Drawing.Point(8, 20)
        Me.Rdopay.Name = "Rdopay"
        Me.Rdopay.Size = New System.Drawing.Size(90, 25)
        Me.Rdopay.TabIndex = 2
        Me.Rdopay.TabStop = true
        Me.Rdopay.Text = "مانده حساب"
        Me.Rdopay.UseVisualStyleBackColor = true
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RdoCode)
        Me.GroupBox1.Controls.Add(Me.Rdopay)
        Me.GroupBox1.Controls.Add(Me.Rdoname)
        Me.GroupBox1.Enabled = false
        Me.GroupBox1.Location = New System.Drawing.Point(317, 2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox1.Size = New System.Drawing.Size(267, 57)
        Me.GroupBox1.TabIndex = 90
        Me.GroupBox1.TabStop = false
        Me.GroupBox1.Text = "مرتب سازی بر اساس"
        Me.GroupBox1.Visible = false
        '
        'Rdoname
        '
        Me.Rdoname.AutoSize = true
        Me.Rdoname.Enabled = false
        Me.Rdoname.Location = New System.Drawing.Point(152, 20)
        Me.Rdoname.Name = "Rdoname"
        Me.Rdoname.Size = New System.Drawing.Size(106, 25)
        Me.Rdoname.TabIndex = 0
        Me.Rdoname.Text = "نام طرف حساب"
        Me.Rdoname.UseVisualStyleBackColor = true
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.TxtMon2)
        Me.GroupBox4.Controls.Add(Me.TxtMon1)
        Me.GroupBox4.Controls.Add(Me.ChkTaMon)
        Me.GroupBox4.Controls.Add(Me.ChkAzMon)
        Me.GroupBox4.Controls.Add(Me.ChKMon)
        Me.GroupBox4.Enabled = false
        Me.GroupBox4.Location = New System.Drawing.Point(10, 2)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox4.Size = New System.Drawing.Size(301, 57)
        Me.GroupBox4.TabIndex = 94
        Me.GroupBox4.TabStop = false
        Me.GroupBox4.Visible = false
        '
        'TxtMon2
        '
        Me.TxtMon2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.TxtMon2.BackColor = System.Drawing.SystemColors.Window
        Me.TxtMon2.Enabled = false
        Me.TxtMon2.Location = New System.Drawing.Point(25, 20)
        Me.TxtMon2.MaxLength = 18
        Me.TxtMon2.Name = "TxtMon2"
        Me.TxtMon2.ShortcutsEnabled = false
        Me.TxtMon2.Size = New System.Drawing.Size(90, 29)
        Me.TxtMon2.TabIndex = 17
        Me.TxtMon2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtMon1
        '
        Me.TxtMon1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.TxtMon1.BackColor = System.Drawing.SystemColors.Window
        Me.TxtMon1.Enabled = false
        Me.TxtMon1.Location = New System.Drawing.Point(163, 20)
        Me.TxtMon1.MaxLength = 18
        Me.TxtMon1.Name = "TxtMon1"
        Me.TxtMon1.ShortcutsEnabled = false
        Me.TxtMon1.Size = New System.Drawing.Size(90, 29)
        Me.TxtMon1.TabIndex = 15
        Me.TxtMon1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ChkTaMon
        '
        Me.ChkTaMon.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.ChkTaMon.AutoSize = true
        Me.ChkTaMon.Enabled = false
        Me.ChkTaMon.Location = New System.Drawing.Point(120, 21)
        Me.ChkTaMon.Name = "ChkTaMon"
        Me.ChkTaMon.Size = New System.Drawing.Size(36, 25)
        Me.ChkTaMon.TabIndex = 16
        Me.ChkTaMon.Text = "تا"
        Me.ChkTaMon.UseVisualStyleBackColor = true
        '
        'ChkAzMon
        '
        Me.ChkAzMon.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.ChkAzMon.AutoSize = true
        Me.ChkAzMon.Enabled = false
        Me.ChkAzMon.Location = New System.Drawing.Point(256, 21)
        Me.ChkAzMon.Name = "ChkAzMon"
        Me.ChkAzMon.Size = New System.Drawing.Size(37, 25)
        Me.ChkAzMon.TabIndex = 14
        Me.ChkAzMon.Text = "از"
        Me.ChkAzMon.UseVisualStyleBackColor = true
        '
        'ChKMon
        '
        Me.ChKMon.AutoSize = true
        Me.ChKMon.Location = New System.Drawing.Point(174, -4)
        Me.ChKMon.Name = "ChKMon"
        Me.ChKMon.Size = New System.Drawing.Size(102, 25)
        Me.ChKMon.TabIndex = 13
        Me.ChKMon.Text = "محدوديت مبلغ"
        Me.ChKMon.UseVisualStyleBackColor = true
        '
        'Chkbed
        '
        Me.Chkbed.AutoSize = true
        Me.Chkbed.Checked = true
        Me.Chkbed.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chkbed.Location = New System.Drawing.Point(196, 34)
        Me.Chkbed.Name = "Chkbed"
        Me.Chkbed.Size = New System.Drawing.Size(62, 25)
        Me.Chkbed.TabIndex = 3
        Me.Chkbed.Text = "بدهکار"
        Me.Chkbed.UseVisualStyleBackColor = true
        '
        'ChkBes
        '
        Me.ChkBes.AutoSize = true
        Me.ChkBes.Checked = true
        Me.ChkBes.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkBes.Location = New System.Drawing.Point(109, 34)
        Me.ChkBes.Name = "ChkBes"
        Me.ChkBes.Size = New System.Drawing.Size(68, 25)
        Me.ChkBes.TabIndex = 4
        Me.ChkBes.Text = "بستانکار"
        Me.ChkBes.UseVisualStyleBackColor = true
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ChkBes)
        Me.GroupBox2.Controls.Add(Me.Chkbe)
        Me.GroupBox2.Controls.Add(Me.Chkbed)
        Me.GroupBox2.Controls.Add(Me.GroupBox9)
        Me.GroupBox2.Enabled = false
        Me.GroupBox2.Location = New System.Drawing.Point(317, 61)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox2.Size = New System.Drawing.Size(267, 68)
        Me.GroupBox2.TabIndex = 92
        Me.GroupBox2.TabStop = false
        Me.GroupBox2.Text = "ماهيت طرف حساب"
        Me.GroupBox2.Visible = false
        '
        'Chkbe
        '
        Me.Chkbe.AutoSize = true
        Me.Chkbe.Checked = true
        Me.Chkbe.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chkbe.Location = New System.Drawing.Point(22, 37)
        Me.Chkbe.Name = "Chkbe"
        Me.Chkbe.Size = New System.Drawing.Size(76, 25)
        Me.Chkbe.TabIndex = 5
        Me.Chkbe.Text = "بی حساب"
        Me.Chkbe.UseVisualStyleBackColor = true
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.TxtVisitor)
        Me.GroupBox9.Controls.Add(Me.ChkVisitor)
        Me.GroupBox9.Controls.Add(Me.TxtIdVisitor)
        Me.GroupBox9.Controls.Add(Me.Label3)
        Me.GroupBox9.Enabled = false
        Me.GroupBox9.Location = New System.Drawing.Point(8, 37)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox9.Size = New System.Drawing.Size(267, 81)
        Me.GroupBox9.TabIndex = 102
        Me.GroupBox9.TabStop = false
        Me.GroupBox9.Visible = false
        '
        'TxtVisitor
        '
        Me.TxtVisitor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.TxtVisitor.BackColor = System.Drawing.SystemColors.Window
        Me.TxtVisitor.Enabled = false
        Me.TxtVisitor.Location = New System.Drawing.Point(22, 23)
        Me.TxtVisitor.MaxLength = 18
        Me.TxtVisitor.Name = "TxtVisitor"
        Me.TxtVisitor.ShortcutsEnabled = false
        Me.TxtVisitor.Size = New System.Drawing.Size(185, 29)
        Me.TxtVisitor.TabIndex = 12
        '
        'ChkVisitor
        '
        Me.ChkVisitor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.ChkVisitor.AutoSize = true
        Me.ChkVisitor.Location = New System.Drawing.Point(143, -2)
        Me.ChkVisitor.Name = "ChkVisitor"
        Me.ChkVisitor.Size = New System.Drawing.Size(116, 25)
        Me.ChkVisitor.TabIndex = 11
        Me.ChkVisitor.Text = "محدوديت ویزیتور"
        Me.ChkVisitor.UseVisualStyleBackColor = true
        '
        'TxtIdVisitor
        '
        Me.TxtIdVisitor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.TxtIdVisitor.BackColor = System.Drawing.SystemColors.Window
        Me.TxtIdVisitor.Enabled = false
        Me.TxtIdVisitor.Location = New System.Drawing.Point(137, 23)
        Me.TxtIdVisitor.MaxLength = 18
        Me.TxtIdVisitor.Name = "TxtIdVisitor"
        Me.TxtIdVisitor.ReadOnly = true
        Me.TxtIdVisitor.ShortcutsEnabled = false
        Me.TxtIdVisitor.Size = New System.Drawing.Size(33, 29)
        Me.TxtIdVisitor.TabIndex = 15
        Me.TxtIdVisitor.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = true
        Me.Label3.Location = New System.Drawing.Point(213, 25)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 21)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "ویزیتور"
        '
        'Chkseller
        '
        Me.Chkseller.AutoSize = true
        Me.Chkseller.Checked = true
        Me.Chkseller.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chkseller.Location = New System.Drawing.Point(104, 28)
        Me.Chkseller.Name = "Chkseller"
        Me.Chkseller.Size = New System.Drawing.Size(73, 25)
        Me.Chkseller.TabIndex = 7
        Me.Chkseller.Text = "فروشنده"
        Me.Chkseller.UseVisualStyleBackColor = true
        '
        'Chkother
        '
        Me.Chkother.AutoSize = true
        Me.Chkother.Checked = true
        Me.Chkother.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chkother.Location = New System.Drawing.Point(47, 28)
        Me.Chkother.Name = "Chkother"
        Me.Chkother.Size = New System.Drawing.Size(51, 25)
        Me.Chkother.TabIndex = 8
        Me.Chkother.Text = "ساير"
        Me.Chkother.UseVisualStyleBackColor = true
        '
        'Chkbuyer
        '
        Me.Chkbuyer.AutoSize = true
        Me.Chkbuyer.Checked = true
        Me.Chkbuyer.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chkbuyer.Location = New System.Drawing.Point(196, 28)
        Me.Chkbuyer.Name = "Chkbuyer"
        Me.Chkbuyer.Size = New System.Drawing.Size(62, 25)
        Me.Chkbuyer.TabIndex = 6
        Me.Chkbuyer.Text = "خريدار"
        Me.Chkbuyer.UseVisualStyleBackColor = true
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Chkseller)
        Me.GroupBox6.Controls.Add(Me.Chkother)
        Me.GroupBox6.Controls.Add(Me.Chkbuyer)
        Me.GroupBox6.Enabled = false
        Me.GroupBox6.Location = New System.Drawing.Point(317, 135)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox6.Size = New System.Drawing.Size(267, 68)
        Me.GroupBox6.TabIndex = 91
        Me.GroupBox6.TabStop = false
        Me.GroupBox6.Text = "نوع طرف حساب"
        Me.GroupBox6.Visible = false
        '
        'ToolStripStatusLabel8
        '
        Me.ToolStripStatusLabel8.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right),System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel8.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel8.Name = "ToolStripStatusLabel8"
        Me.ToolStripStatusLabel8.Size = New System.Drawing.Size(64, 24)
        Me.ToolStripStatusLabel8.Text = "ESC خروج"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right),System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel3.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(80, 24)
        Me.ToolStripStatusLabel3.Text = "F2 تهیه گزارش"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right),System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel1.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(54, 24)
        Me.ToolStripStatusLabel1.Text = "F1 راهنما"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.Transparent
        Me.StatusStrip1.Font = New System.Drawing.Font("B Traffic", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178,Byte))
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel3, Me.ToolStripStatusLabel8})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 582)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.ManagerRenderMode
        Me.StatusStrip1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StatusStrip1.Size = New System.Drawing.Size(331, 29)
        Me.StatusStrip1.SizingGrip = false
        Me.StatusStrip1.TabIndex = 100
        '
        'BtnSave
        '
        Me.BtnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSave.Location = New System.Drawing.Point(12, 549)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(97, 30)
        Me.BtnSave.TabIndex = 98
        Me.BtnSave.Text = "تهیه گزارش"
        Me.BtnSave.UseVisualStyleBackColor = true
        '
        'ChkOne
        '
        Me.ChkOne.AutoSize = true
        Me.ChkOne.Enabled = false
        Me.ChkOne.Location = New System.Drawing.Point(405, 412)
        Me.ChkOne.Name = "ChkOne"
        Me.ChkOne.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkOne.Size = New System.Drawing.Size(179, 25)
        Me.ChkOne.TabIndex = 97
        Me.ChkOne.Text = "فقط مبلغ اول دوره محاسبه شود"
        Me.ChkOne.UseVisualStyleBackColor = true
        Me.ChkOne.Visible = false
        '
        'ChkManual
        '
        Me.ChkManual.AutoSize = true
        Me.ChkManual.Enabled = false
        Me.ChkManual.Location = New System.Drawing.Point(389, 443)
        Me.ChkManual.Name = "ChkManual"
        Me.ChkManual.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkManual.Size = New System.Drawing.Size(195, 25)
        Me.ChkManual.TabIndex = 104
        Me.ChkManual.Text = "تهیه گزارش به صورت مرور حساب"
        Me.ChkManual.UseVisualStyleBackColor = true
        Me.ChkManual.Visible = false
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.GroupBox16)
        Me.GroupBox12.Controls.Add(Me.GroupBox15)
        Me.GroupBox12.Controls.Add(Me.GroupBox13)
        Me.GroupBox12.Controls.Add(Me.GroupBox14)
        Me.GroupBox12.Controls.Add(Me.GroupBox11)
        Me.GroupBox12.Location = New System.Drawing.Point(8, -8)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(316, 551)
        Me.GroupBox12.TabIndex = 107
        Me.GroupBox12.TabStop = false
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me.CmbSarFasl)
        Me.GroupBox16.Location = New System.Drawing.Point(8, 220)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox16.Size = New System.Drawing.Size(302, 68)
        Me.GroupBox16.TabIndex = 109
        Me.GroupBox16.TabStop = false
        Me.GroupBox16.Text = "سر فصل حساب"
        '
        'CmbSarFasl
        '
        Me.CmbSarFasl.FormattingEnabled = true
        Me.CmbSarFasl.Items.AddRange(New Object() {"گروه", "کل ", "معین", "تفصیلی", "کل / معین", "معین / تفصیلی", "تفصیلی / معین", "کل / معین / تفصیلی"})
        Me.CmbSarFasl.Location = New System.Drawing.Point(15, 28)
        Me.CmbSarFasl.Name = "CmbSarFasl"
        Me.CmbSarFasl.Size = New System.Drawing.Size(222, 29)
        Me.CmbSarFasl.TabIndex = 0
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.RBtTaraz8)
        Me.GroupBox15.Controls.Add(Me.RBtTaraz6)
        Me.GroupBox15.Controls.Add(Me.RBtTaraz4)
        Me.GroupBox15.Location = New System.Drawing.Point(7, 468)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox15.Size = New System.Drawing.Size(303, 74)
        Me.GroupBox15.TabIndex = 108
        Me.GroupBox15.TabStop = false
        Me.GroupBox15.Text = "نوع تراز آزمایشی"
        '
        'RBtTaraz8
        '
        Me.RBtTaraz8.AutoSize = true
        Me.RBtTaraz8.Location = New System.Drawing.Point(12, 28)
        Me.RBtTaraz8.Name = "RBtTaraz8"
        Me.RBtTaraz8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RBtTaraz8.Size = New System.Drawing.Size(88, 25)
        Me.RBtTaraz8.TabIndex = 113
        Me.RBtTaraz8.Text = "هشت ستونه"
        Me.RBtTaraz8.UseVisualStyleBackColor = true
        '
        'RBtTaraz6
        '
        Me.RBtTaraz6.AutoSize = true
        Me.RBtTaraz6.Location = New System.Drawing.Point(115, 28)
        Me.RBtTaraz6.Name = "RBtTaraz6"
        Me.RBtTaraz6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RBtTaraz6.Size = New System.Drawing.Size(82, 25)
        Me.RBtTaraz6.TabIndex = 112
        Me.RBtTaraz6.Text = "شش ستونه"
        Me.RBtTaraz6.UseVisualStyleBackColor = true
        '
        'RBtTaraz4
        '
        Me.RBtTaraz4.AutoSize = true
        Me.RBtTaraz4.Checked = true
        Me.RBtTaraz4.Location = New System.Drawing.Point(213, 28)
        Me.RBtTaraz4.Name = "RBtTaraz4"
        Me.RBtTaraz4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RBtTaraz4.Size = New System.Drawing.Size(80, 25)
        Me.RBtTaraz4.TabIndex = 111
        Me.RBtTaraz4.TabStop = true
        Me.RBtTaraz4.Text = "چهار ستونه"
        Me.RBtTaraz4.UseVisualStyleBackColor = true
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.TxtTaSanad)
        Me.GroupBox13.Controls.Add(Me.TxtAzSanad)
        Me.GroupBox13.Controls.Add(Me.ChkTaSanad)
        Me.GroupBox13.Controls.Add(Me.ChkAzSanad)
        Me.GroupBox13.Controls.Add(Me.ChkMahdodiatsanad)
        Me.GroupBox13.Location = New System.Drawing.Point(8, 140)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(302, 74)
        Me.GroupBox13.TabIndex = 107
        Me.GroupBox13.TabStop = false
        '
        'TxtTaSanad
        '
        Me.TxtTaSanad.Location = New System.Drawing.Point(16, 28)
        Me.TxtTaSanad.Name = "TxtTaSanad"
        Me.TxtTaSanad.Size = New System.Drawing.Size(90, 29)
        Me.TxtTaSanad.TabIndex = 64
        Me.TxtTaSanad.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtAzSanad
        '
        Me.TxtAzSanad.Location = New System.Drawing.Point(148, 28)
        Me.TxtAzSanad.Name = "TxtAzSanad"
        Me.TxtAzSanad.Size = New System.Drawing.Size(90, 29)
        Me.TxtAzSanad.TabIndex = 63
        Me.TxtAzSanad.Text = "0"
        Me.TxtAzSanad.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ChkTaSanad
        '
        Me.ChkTaSanad.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.ChkTaSanad.AutoSize = true
        Me.ChkTaSanad.Enabled = false
        Me.ChkTaSanad.Location = New System.Drawing.Point(107, 30)
        Me.ChkTaSanad.Name = "ChkTaSanad"
        Me.ChkTaSanad.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkTaSanad.Size = New System.Drawing.Size(36, 25)
        Me.ChkTaSanad.TabIndex = 62
        Me.ChkTaSanad.Text = "تا"
        Me.ChkTaSanad.UseVisualStyleBackColor = true
        '
        'ChkAzSanad
        '
        Me.ChkAzSanad.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.ChkAzSanad.AutoSize = true
        Me.ChkAzSanad.Enabled = false
        Me.ChkAzSanad.Location = New System.Drawing.Point(248, 30)
        Me.ChkAzSanad.Name = "ChkAzSanad"
        Me.ChkAzSanad.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkAzSanad.Size = New System.Drawing.Size(37, 25)
        Me.ChkAzSanad.TabIndex = 61
        Me.ChkAzSanad.Text = "از"
        Me.ChkAzSanad.UseVisualStyleBackColor = true
        '
        'ChkMahdodiatsanad
        '
        Me.ChkMahdodiatsanad.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.ChkMahdodiatsanad.AutoSize = true
        Me.ChkMahdodiatsanad.Location = New System.Drawing.Point(197, -3)
        Me.ChkMahdodiatsanad.Name = "ChkMahdodiatsanad"
        Me.ChkMahdodiatsanad.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkMahdodiatsanad.Size = New System.Drawing.Size(103, 25)
        Me.ChkMahdodiatsanad.TabIndex = 60
        Me.ChkMahdodiatsanad.Text = "محدودیت سند"
        Me.ChkMahdodiatsanad.UseVisualStyleBackColor = true
        '
        'GroupBox14
        '
        Me.GroupBox14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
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
        Me.GroupBox14.TabStop = false
        '
        'CmboListMon
        '
        Me.CmboListMon.Enabled = false
        Me.CmboListMon.FormattingEnabled = true
        Me.CmboListMon.Items.AddRange(New Object() {"فروردین", "اردیبهشت", "خرداد", "تیر", "مرداد", "شهریور", "مهر", "آبان", "آذر", "دی", "بهمن", "اسفند"})
        Me.CmboListMon.Location = New System.Drawing.Point(15, 30)
        Me.CmboListMon.Name = "CmboListMon"
        Me.CmboListMon.Size = New System.Drawing.Size(222, 29)
        Me.CmboListMon.TabIndex = 115
        '
        'ChkDate
        '
        Me.ChkDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.ChkDate.AutoSize = true
        Me.ChkDate.Location = New System.Drawing.Point(190, -1)
        Me.ChkDate.Name = "ChkDate"
        Me.ChkDate.Size = New System.Drawing.Size(109, 25)
        Me.ChkDate.TabIndex = 59
        Me.ChkDate.Text = "محدودیت زمانی"
        Me.ChkDate.UseVisualStyleBackColor = true
        '
        'FarsiDateta
        '
        Me.FarsiDateta.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.FarsiDateta.Enabled = false
        Me.FarsiDateta.Font = New System.Drawing.Font("B Traffic", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178,Byte))
        Me.FarsiDateta.Location = New System.Drawing.Point(14, 77)
        Me.FarsiDateta.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FarsiDateta.Name = "FarsiDateta"
        Me.FarsiDateta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FarsiDateta.Size = New System.Drawing.Size(90, 29)
        Me.FarsiDateta.TabIndex = 30
        Me.FarsiDateta.ThisText = Nothing
        '
        'ChkTaDate
        '
        Me.ChkTaDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.ChkTaDate.AutoSize = true
        Me.ChkTaDate.Enabled = false
        Me.ChkTaDate.Location = New System.Drawing.Point(106, 79)
        Me.ChkTaDate.Name = "ChkTaDate"
        Me.ChkTaDate.Size = New System.Drawing.Size(36, 25)
        Me.ChkTaDate.TabIndex = 33
        Me.ChkTaDate.Text = "تا"
        Me.ChkTaDate.UseVisualStyleBackColor = true
        '
        'FarsiDateaz
        '
        Me.FarsiDateaz.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.FarsiDateaz.Enabled = false
        Me.FarsiDateaz.Font = New System.Drawing.Font("B Traffic", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178,Byte))
        Me.FarsiDateaz.Location = New System.Drawing.Point(147, 77)
        Me.FarsiDateaz.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FarsiDateaz.Name = "FarsiDateaz"
        Me.FarsiDateaz.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FarsiDateaz.Size = New System.Drawing.Size(90, 29)
        Me.FarsiDateaz.TabIndex = 31
        Me.FarsiDateaz.ThisText = Nothing
        '
        'ChkAzDate
        '
        Me.ChkAzDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.ChkAzDate.AutoSize = true
        Me.ChkAzDate.Enabled = false
        Me.ChkAzDate.Location = New System.Drawing.Point(247, 79)
        Me.ChkAzDate.Name = "ChkAzDate"
        Me.ChkAzDate.Size = New System.Drawing.Size(37, 25)
        Me.ChkAzDate.TabIndex = 32
        Me.ChkAzDate.Text = "از"
        Me.ChkAzDate.UseVisualStyleBackColor = true
        '
        'ChkMergedSanad
        '
        Me.ChkMergedSanad.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.ChkMergedSanad.AutoSize = true
        Me.ChkMergedSanad.Location = New System.Drawing.Point(182, 549)
        Me.ChkMergedSanad.Name = "ChkMergedSanad"
        Me.ChkMergedSanad.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkMergedSanad.Size = New System.Drawing.Size(134, 25)
        Me.ChkMergedSanad.TabIndex = 108
        Me.ChkMergedSanad.Text = "برحسب اسناد تجمیعی"
        Me.ChkMergedSanad.UseVisualStyleBackColor = true
        '
        'FrmNewDaftarKol
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8!, 21!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(331, 611)
        Me.Controls.Add(Me.ChkMergedSanad)
        Me.Controls.Add(Me.GroupBox12)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox10)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.ChkManual)
        Me.Controls.Add(Me.ChkOne)
        Me.Font = New System.Drawing.Font("B Traffic", 9!, System.Drawing.FontStyle.Bold)
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "FrmNewDaftarKol"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "گزارش دفاتر"
        Me.GroupBox8.ResumeLayout(false)
        Me.GroupBox8.PerformLayout
        Me.GroupBox7.ResumeLayout(false)
        Me.GroupBox7.PerformLayout
        Me.GroupBox5.ResumeLayout(false)
        Me.GroupBox5.PerformLayout
        Me.GroupBox11.ResumeLayout(false)
        Me.GroupBox11.PerformLayout
        Me.GroupBox10.ResumeLayout(false)
        Me.GroupBox10.PerformLayout
        Me.GroupBox3.ResumeLayout(false)
        Me.GroupBox3.PerformLayout
        Me.GroupBox1.ResumeLayout(false)
        Me.GroupBox1.PerformLayout
        Me.GroupBox4.ResumeLayout(false)
        Me.GroupBox4.PerformLayout
        Me.GroupBox2.ResumeLayout(false)
        Me.GroupBox2.PerformLayout
        Me.GroupBox9.ResumeLayout(false)
        Me.GroupBox9.PerformLayout
        Me.GroupBox6.ResumeLayout(false)
        Me.GroupBox6.PerformLayout
        Me.StatusStrip1.ResumeLayout(false)
        Me.StatusStrip1.PerformLayout
        Me.GroupBox12.ResumeLayout(false)
        Me.GroupBox16.ResumeLayout(false)
        Me.GroupBox15.ResumeLayout(false)
        Me.GroupBox15.PerformLayout
        Me.GroupBox13.ResumeLayout(false)
        Me.GroupBox13.PerformLayout
        Me.GroupBox14.ResumeLayout(false)
        Me.GroupBox14.PerformLayout
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub

    Friend WithEvents TxtIdTafsil As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtUser As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdUser As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents TxtIdmoein As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdkol As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdGroupDouble As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ChkTime As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TxtOstan As System.Windows.Forms.TextBox
    Friend WithEvents RdoCode As System.Windows.Forms.RadioButton
    Friend WithEvents Rdopay As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Rdoname As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents TxtMon2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtMon1 As System.Windows.Forms.TextBox
    Friend WithEvents ChkTaMon As System.Windows.Forms.CheckBox
    Friend WithEvents ChkAzMon As System.Windows.Forms.CheckBox
    Friend WithEvents ChKMon As System.Windows.Forms.CheckBox
    Friend WithEvents Chkbed As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBes As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Chkbe As System.Windows.Forms.CheckBox
End Class
