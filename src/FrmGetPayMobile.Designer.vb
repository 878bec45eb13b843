Partial Class FrmGetPayMobile
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmGetPayMobile))
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.TxtBoxDistibuter = New System.Windows.Forms.TextBox()
        Me.ChkBDistribute = New System.Windows.Forms.CheckBox()
        Me.ChkBSanad = New System.Windows.Forms.CheckBox()
        Me.ChkBVisitor = New System.Windows.Forms.CheckBox()
        Me.ChkBPeople = New System.Windows.Forms.CheckBox()
        Me.ChkBState = New System.Windows.Forms.CheckBox()
        Me.TxtVisitorNam = New System.Windows.Forms.TextBox()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RdoAll = New System.Windows.Forms.RadioButton()
        Me.TxtName = New System.Windows.Forms.TextBox()
        Me.CmbConfirm = New System.Windows.Forms.ComboBox()
        Me.TxtIdName = New System.Windows.Forms.TextBox()
        Me.TxtSanad = New System.Windows.Forms.TextBox()
        Me.TxtIdVisitor = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CmbSanad = New System.Windows.Forms.ComboBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.BtnShow = New System.Windows.Forms.Button()
        Me.ChkTime = New System.Windows.Forms.CheckBox()
        Me.FarsiDate2 = New FarsiDate.FarsiDate()
        Me.FarsiDate1 = New FarsiDate.FarsiDate()
        Me.ChkAzDate = New System.Windows.Forms.CheckBox()
        Me.ChkTaDate = New System.Windows.Forms.CheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.Cln_Id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_DistributeName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_VizitorNam = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Date = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_IdPeople = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_PeopleNam = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Disc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Cash = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_MonChk = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_MonHavale = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_FollowUpIdHavale = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_BankNam = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Vaziat = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_RejectReason = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_IdSanadSystem = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Desc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Kindsanad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_IdBankHavaleh = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_VisitorId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_State = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Confirm = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cln_DistributeId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_DescCash = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_DescHavale = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_DescDiscount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_DescSellChk = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BtnPrintList = New System.Windows.Forms.Button()
        Me.cmdprint = New System.Windows.Forms.Button()
        Me.BtnDel = New System.Windows.Forms.Button()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.BtnExiteSanad = New System.Windows.Forms.Button()
        Me.BtnAutoSave = New System.Windows.Forms.Button()
        Me.BtnAccept = New System.Windows.Forms.Button()
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxtTakhfif = New System.Windows.Forms.TextBox()
        Me.TxtNaghd = New System.Windows.Forms.TextBox()
        Me.TxtChk = New System.Windows.Forms.TextBox()
        Me.TxtHavale = New System.Windows.Forms.TextBox()
        Me.TxtSum = New System.Windows.Forms.TextBox()
        Me.BtnHide = New System.Windows.Forms.Button()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.TxtBoxDistibuter)
        Me.GroupBox4.Controls.Add(Me.ChkBDistribute)
        Me.GroupBox4.Controls.Add(Me.ChkBSanad)
        Me.GroupBox4.Controls.Add(Me.ChkBVisitor)
        Me.GroupBox4.Controls.Add(Me.ChkBPeople)
        Me.GroupBox4.Controls.Add(Me.ChkBState)
        Me.GroupBox4.Controls.Add(Me.TxtVisitorNam)
        Me.GroupBox4.Controls.Add(Me.RadioButton2)
        Me.GroupBox4.Controls.Add(Me.RdoAll)
        Me.GroupBox4.Controls.Add(Me.TxtName)
        Me.GroupBox4.Controls.Add(Me.CmbConfirm)
        Me.GroupBox4.Controls.Add(Me.TxtIdName)
        Me.GroupBox4.Controls.Add(Me.TxtSanad)
        Me.GroupBox4.Controls.Add(Me.TxtIdVisitor)
        Me.GroupBox4.Location = New System.Drawing.Point(184, 3)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox4.Size = New System.Drawing.Size(545, 124)
        Me.GroupBox4.TabIndex = 63
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "محدوديت انتخاب سند"
        '
        'TxtBoxDistibuter
        '
        Me.TxtBoxDistibuter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtBoxDistibuter.Location = New System.Drawing.Point(6, 85)
        Me.TxtBoxDistibuter.Name = "TxtBoxDistibuter"
        Me.TxtBoxDistibuter.Size = New System.Drawing.Size(158, 29)
        Me.TxtBoxDistibuter.TabIndex = 78
        '
        'ChkBDistribute
        '
        Me.ChkBDistribute.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkBDistribute.AutoSize = True
        Me.ChkBDistribute.Location = New System.Drawing.Point(196, 89)
        Me.ChkBDistribute.Name = "ChkBDistribute"
        Me.ChkBDistribute.Size = New System.Drawing.Size(53, 25)
        Me.ChkBDistribute.TabIndex = 77
        Me.ChkBDistribute.Text = "موزع"
        Me.ChkBDistribute.UseVisualStyleBackColor = True
        '
        'ChkBSanad
        '
        Me.ChkBSanad.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkBSanad.AutoSize = True
        Me.ChkBSanad.Location = New System.Drawing.Point(168, 18)
        Me.ChkBSanad.Name = "ChkBSanad"
        Me.ChkBSanad.Size = New System.Drawing.Size(83, 25)
        Me.ChkBSanad.TabIndex = 76
        Me.ChkBSanad.Text = "شماره سند"
        Me.ChkBSanad.UseVisualStyleBackColor = True
        '
        'ChkBVisitor
        '
        Me.ChkBVisitor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkBVisitor.AutoSize = True
        Me.ChkBVisitor.Location = New System.Drawing.Point(187, 53)
        Me.ChkBVisitor.Name = "ChkBVisitor"
        Me.ChkBVisitor.Size = New System.Drawing.Size(63, 25)
        Me.ChkBVisitor.TabIndex = 75
        Me.ChkBVisitor.Text = "ویزیتور"
        Me.ChkBVisitor.UseVisualStyleBackColor = True
        '
        'ChkBPeople
        '
        Me.ChkBPeople.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkBPeople.AutoSize = True
        Me.ChkBPeople.Location = New System.Drawing.Point(442, 53)
        Me.ChkBPeople.Name = "ChkBPeople"
        Me.ChkBPeople.Size = New System.Drawing.Size(90, 25)
        Me.ChkBPeople.TabIndex = 74
        Me.ChkBPeople.Text = "طرف حساب"
        Me.ChkBPeople.UseVisualStyleBackColor = True
        '
        'ChkBState
        '
        Me.ChkBState.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkBState.AutoSize = True
        Me.ChkBState.Location = New System.Drawing.Point(466, 87)
        Me.ChkBState.Name = "ChkBState"
        Me.ChkBState.Size = New System.Drawing.Size(65, 25)
        Me.ChkBState.TabIndex = 73
        Me.ChkBState.Text = "وضعیت"
        Me.ChkBState.UseVisualStyleBackColor = True
        '
        'TxtVisitorNam
        '
        Me.TxtVisitorNam.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtVisitorNam.Location = New System.Drawing.Point(6, 51)
        Me.TxtVisitorNam.Name = "TxtVisitorNam"
        Me.TxtVisitorNam.Size = New System.Drawing.Size(158, 29)
        Me.TxtVisitorNam.TabIndex = 70
        '
        'RadioButton2
        '
        Me.RadioButton2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(453, 19)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton2.Size = New System.Drawing.Size(81, 25)
        Me.RadioButton2.TabIndex = 70
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "سند روزانه"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RdoAll
        '
        Me.RdoAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RdoAll.AutoSize = True
        Me.RdoAll.Location = New System.Drawing.Point(356, 16)
        Me.RdoAll.Name = "RdoAll"
        Me.RdoAll.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RdoAll.Size = New System.Drawing.Size(82, 25)
        Me.RdoAll.TabIndex = 70
        Me.RdoAll.TabStop = True
        Me.RdoAll.Text = "تمام سندها"
        Me.RdoAll.UseVisualStyleBackColor = True
        '
        'TxtName
        '
        Me.TxtName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtName.BackColor = System.Drawing.SystemColors.Window
        Me.TxtName.Enabled = False
        Me.TxtName.Location = New System.Drawing.Point(264, 51)
        Me.TxtName.MaxLength = 18
        Me.TxtName.Name = "TxtName"
        Me.TxtName.ShortcutsEnabled = False
        Me.TxtName.Size = New System.Drawing.Size(174, 29)
        Me.TxtName.TabIndex = 68
        '
        'CmbConfirm
        '
        Me.CmbConfirm.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmbConfirm.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbConfirm.Enabled = False
        Me.CmbConfirm.FormattingEnabled = True
        Me.CmbConfirm.Items.AddRange(New Object() {"در جریان", "رد", "تایید"})
        Me.CmbConfirm.Location = New System.Drawing.Point(262, 88)
        Me.CmbConfirm.Name = "CmbConfirm"
        Me.CmbConfirm.Size = New System.Drawing.Size(176, 29)
        Me.CmbConfirm.TabIndex = 61
        '
        'TxtIdName
        '
        Me.TxtIdName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtIdName.BackColor = System.Drawing.SystemColors.Window
        Me.TxtIdName.Enabled = False
        Me.TxtIdName.Location = New System.Drawing.Point(337, 51)
        Me.TxtIdName.MaxLength = 18
        Me.TxtIdName.Name = "TxtIdName"
        Me.TxtIdName.ShortcutsEnabled = False
        Me.TxtIdName.Size = New System.Drawing.Size(42, 29)
        Me.TxtIdName.TabIndex = 69
        Me.TxtIdName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtSanad
        '
        Me.TxtSanad.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtSanad.BackColor = System.Drawing.SystemColors.Window
        Me.TxtSanad.Enabled = False
        Me.TxtSanad.Location = New System.Drawing.Point(6, 16)
        Me.TxtSanad.MaxLength = 18
        Me.TxtSanad.Name = "TxtSanad"
        Me.TxtSanad.ShortcutsEnabled = False
        Me.TxtSanad.Size = New System.Drawing.Size(158, 29)
        Me.TxtSanad.TabIndex = 66
        Me.TxtSanad.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtIdVisitor
        '
        Me.TxtIdVisitor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtIdVisitor.Location = New System.Drawing.Point(83, 51)
        Me.TxtIdVisitor.Name = "TxtIdVisitor"
        Me.TxtIdVisitor.Size = New System.Drawing.Size(50, 29)
        Me.TxtIdVisitor.TabIndex = 71
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.CmbSanad)
        Me.GroupBox1.Location = New System.Drawing.Point(735, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox1.Size = New System.Drawing.Size(456, 62)
        Me.GroupBox1.TabIndex = 62
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "نوع سند"
        '
        'CmbSanad
        '
        Me.CmbSanad.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmbSanad.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbSanad.FormattingEnabled = True
        Me.CmbSanad.Items.AddRange(New Object() {"دریافت از طرف حساب", "پرداخت به طرف حساب"})
        Me.CmbSanad.Location = New System.Drawing.Point(6, 23)
        Me.CmbSanad.MaxDropDownItems = 13
        Me.CmbSanad.Name = "CmbSanad"
        Me.CmbSanad.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmbSanad.Size = New System.Drawing.Size(445, 29)
        Me.CmbSanad.TabIndex = 0
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.BtnShow)
        Me.GroupBox5.Controls.Add(Me.ChkTime)
        Me.GroupBox5.Controls.Add(Me.FarsiDate2)
        Me.GroupBox5.Controls.Add(Me.FarsiDate1)
        Me.GroupBox5.Controls.Add(Me.ChkAzDate)
        Me.GroupBox5.Controls.Add(Me.ChkTaDate)
        Me.GroupBox5.Location = New System.Drawing.Point(5, 3)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox5.Size = New System.Drawing.Size(173, 124)
        Me.GroupBox5.TabIndex = 65
        Me.GroupBox5.TabStop = False
        '
        'BtnShow
        '
        Me.BtnShow.Location = New System.Drawing.Point(16, 92)
        Me.BtnShow.Name = "BtnShow"
        Me.BtnShow.Size = New System.Drawing.Size(75, 26)
        Me.BtnShow.TabIndex = 71
        Me.BtnShow.Text = "نمایش"
        Me.BtnShow.UseVisualStyleBackColor = True
        '
        'ChkTime
        '
        Me.ChkTime.AutoSize = True
        Me.ChkTime.Location = New System.Drawing.Point(58, -5)
        Me.ChkTime.Name = "ChkTime"
        Me.ChkTime.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkTime.Size = New System.Drawing.Size(109, 25)
        Me.ChkTime.TabIndex = 70
        Me.ChkTime.Text = "محدودیت زمانی"
        Me.ChkTime.UseVisualStyleBackColor = True
        '
        'FarsiDate2
        '
        Me.FarsiDate2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FarsiDate2.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FarsiDate2.Location = New System.Drawing.Point(16, 55)
        Me.FarsiDate2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FarsiDate2.Name = "FarsiDate2"
        Me.FarsiDate2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FarsiDate2.Size = New System.Drawing.Size(110, 29)
        Me.FarsiDate2.TabIndex = 61
        Me.FarsiDate2.ThisText = Nothing
        '
        'FarsiDate1
        '
        Me.FarsiDate1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FarsiDate1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FarsiDate1.Location = New System.Drawing.Point(16, 22)
        Me.FarsiDate1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FarsiDate1.Name = "FarsiDate1"
        Me.FarsiDate1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FarsiDate1.Size = New System.Drawing.Size(110, 29)
        Me.FarsiDate1.TabIndex = 62
        Me.FarsiDate1.ThisText = Nothing
        '
        'ChkAzDate
        '
        Me.ChkAzDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkAzDate.AutoSize = True
        Me.ChkAzDate.Location = New System.Drawing.Point(130, 24)
        Me.ChkAzDate.Name = "ChkAzDate"
        Me.ChkAzDate.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkAzDate.Size = New System.Drawing.Size(37, 25)
        Me.ChkAzDate.TabIndex = 63
        Me.ChkAzDate.Text = "از"
        Me.ChkAzDate.UseVisualStyleBackColor = True
        '
        'ChkTaDate
        '
        Me.ChkTaDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkTaDate.AutoSize = True
        Me.ChkTaDate.Location = New System.Drawing.Point(131, 59)
        Me.ChkTaDate.Name = "ChkTaDate"
        Me.ChkTaDate.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkTaDate.Size = New System.Drawing.Size(36, 25)
        Me.ChkTaDate.TabIndex = 64
        Me.ChkTaDate.Text = "تا"
        Me.ChkTaDate.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.DGV)
        Me.GroupBox3.Controls.Add(Me.BtnPrintList)
        Me.GroupBox3.Controls.Add(Me.cmdprint)
        Me.GroupBox3.Controls.Add(Me.BtnDel)
        Me.GroupBox3.Location = New System.Drawing.Point(5, 133)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox3.Size = New System.Drawing.Size(1186, 472)
        Me.GroupBox3.TabIndex = 66
        Me.GroupBox3.TabStop = False
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_Id, Me.Cln_DistributeName, Me.Cln_VizitorNam, Me.Cln_Date, Me.Cln_IdPeople, Me.Cln_PeopleNam, Me.Cln_Disc, Me.Cln_Cash, Me.Cln_MonChk, Me.Cln_MonHavale, Me.Cln_FollowUpIdHavale, Me.Cln_BankNam, Me.Cln_Vaziat, Me.Cln_RejectReason, Me.Cln_IdSanadSystem, Me.Cln_Desc, Me.Cln_Kindsanad, Me.Cln_IdBankHavaleh, Me.Cln_VisitorId, Me.Cln_State, Me.Cln_Confirm, Me.cln_DistributeId, Me.Cln_DescCash, Me.Cln_DescHavale, Me.Cln_DescDiscount, Me.Cln_DescSellChk})
        Me.DGV.Location = New System.Drawing.Point(4, 16)
        Me.DGV.MultiSelect = False
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        Me.DGV.Size = New System.Drawing.Size(1176, 441)
        Me.DGV.TabIndex = 67
        '
        'Cln_Id
        '
        Me.Cln_Id.DataPropertyName = "id"
        Me.Cln_Id.HeaderText = "سند"
        Me.Cln_Id.Name = "Cln_Id"
        Me.Cln_Id.ReadOnly = True
        Me.Cln_Id.Width = 60
        '
        'Cln_DistributeName
        '
        Me.Cln_DistributeName.DataPropertyName = "DistributeName"
        Me.Cln_DistributeName.HeaderText = "موزع"
        Me.Cln_DistributeName.Name = "Cln_DistributeName"
        Me.Cln_DistributeName.ReadOnly = True
        '
        'Cln_VizitorNam
        '
        Me.Cln_VizitorNam.DataPropertyName = "VizitorNam"
        Me.Cln_VizitorNam.HeaderText = "ویزیتور"
        Me.Cln_VizitorNam.Name = "Cln_VizitorNam"
        Me.Cln_VizitorNam.ReadOnly = True
        '
        'Cln_Date
        '
        Me.Cln_Date.DataPropertyName = "D_date"
        Me.Cln_Date.HeaderText = "تاریخ"
        Me.Cln_Date.Name = "Cln_Date"
        Me.Cln_Date.ReadOnly = True
        Me.Cln_Date.Width = 65
        '
        'Cln_IdPeople
        '
        Me.Cln_IdPeople.DataPropertyName = "Idpeople"
        Me.Cln_IdPeople.HeaderText = "Idpeople"
        Me.Cln_IdPeople.Name = "Cln_IdPeople"
        Me.Cln_IdPeople.ReadOnly = True
        Me.Cln_IdPeople.Visible = False
        '
        'Cln_PeopleNam
        '
        Me.Cln_PeopleNam.DataPropertyName = "Nam"
        Me.Cln_PeopleNam.HeaderText = "طرف حساب"
        Me.Cln_PeopleNam.Name = "Cln_PeopleNam"
        Me.Cln_PeopleNam.ReadOnly = True
        Me.Cln_PeopleNam.Width = 155
        '
        'Cln_Disc
        '
        Me.Cln_Disc.DataPropertyName = "Discount"
        DataGridViewCellStyle2.Format = "N0"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.Cln_Disc.DefaultCellStyle = DataGridViewCellStyle2
        Me.Cln_Disc.HeaderText = "تخفیف"
        Me.Cln_Disc.Name = "Cln_Disc"
        Me.Cln_Disc.ReadOnly = True
        Me.Cln_Disc.Width = 90
        '
        'Cln_Cash
        '
        Me.Cln_Cash.DataPropertyName = "Cash"
        DataGridViewCellStyle3.Format = "N0"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.Cln_Cash.DefaultCellStyle = DataGridViewCellStyle3
        Me.Cln_Cash.HeaderText = "نقد"
        Me.Cln_Cash.Name = "Cln_Cash"
        Me.Cln_Cash.ReadOnly = True
        Me.Cln_Cash.Width = 90
        '
        'Cln_MonChk
        '
        Me.Cln_MonChk.DataPropertyName = "MonSellChk"
        DataGridViewCellStyle4.Format = "N0"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.Cln_MonChk.DefaultCellStyle = DataGridViewCellStyle4
        Me.Cln_MonChk.HeaderText = "چک"
        Me.Cln_MonChk.Name = "Cln_MonChk"
        Me.Cln_MonChk.ReadOnly = True
        Me.Cln_MonChk.Width = 90
        '
        'Cln_MonHavale
        '
        Me.Cln_MonHavale.DataPropertyName = "MonHavaleh"
        DataGridViewCellStyle5.Format = "N0"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.Cln_MonHavale.DefaultCellStyle = DataGridViewCellStyle5
        Me.Cln_MonHavale.HeaderText = "حواله بانکی"
        Me.Cln_MonHavale.Name = "Cln_MonHavale"
        Me.Cln_MonHavale.ReadOnly = True
        Me.Cln_MonHavale.Width = 90
        '
        'Cln_FollowUpIdHavale
        '
        Me.Cln_FollowUpIdHavale.DataPropertyName = "traceNumber"
        Me.Cln_FollowUpIdHavale.HeaderText = "ش پیگیری حواله"
        Me.Cln_FollowUpIdHavale.Name = "Cln_FollowUpIdHavale"
        Me.Cln_FollowUpIdHavale.ReadOnly = True
        Me.Cln_FollowUpIdHavale.Width = 85
        '
        'Cln_BankNam
        '
        Me.Cln_BankNam.DataPropertyName = "NamBank"
        DataGridViewCellStyle6.Format = "N0"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.Cln_BankNam.DefaultCellStyle = DataGridViewCellStyle6
        Me.Cln_BankNam.HeaderText = "بانک"
        Me.Cln_BankNam.Name = "Cln_BankNam"
        Me.Cln_BankNam.ReadOnly = True
        '
        'Cln_Vaziat
        '
        Me.Cln_Vaziat.DataPropertyName = "Vaziat"
        Me.Cln_Vaziat.HeaderText = "وضعیت"
        Me.Cln_Vaziat.Name = "Cln_Vaziat"
        Me.Cln_Vaziat.ReadOnly = True
        Me.Cln_Vaziat.Width = 80
        '
        'Cln_RejectReason
        '
        Me.Cln_RejectReason.DataPropertyName = "RejectReason"
        Me.Cln_RejectReason.HeaderText = "دلیل رد "
        Me.Cln_RejectReason.Name = "Cln_RejectReason"
        Me.Cln_RejectReason.ReadOnly = True
        Me.Cln_RejectReason.Width = 110
        '
        'Cln_IdSanadSystem
        '
        Me.Cln_IdSanadSystem.DataPropertyName = "IdSanadSystem"
        Me.Cln_IdSanadSystem.HeaderText = "سند سیستمی"
        Me.Cln_IdSanadSystem.Name = "Cln_IdSanadSystem"
        Me.Cln_IdSanadSystem.ReadOnly = True
        Me.Cln_IdSanadSystem.Width = 80
        '
        'Cln_Desc
        '
        Me.Cln_Desc.DataPropertyName = "AllDisc"
        Me.Cln_Desc.HeaderText = "توضیحات"
        Me.Cln_Desc.Name = "Cln_Desc"
        Me.Cln_Desc.ReadOnly = True
        Me.Cln_Desc.Width = 150
        '
        'Cln_Kindsanad
        '
        Me.Cln_Kindsanad.DataPropertyName = "Confirm"
        Me.Cln_Kindsanad.HeaderText = "Kind"
        Me.Cln_Kindsanad.Name = "Cln_Kindsanad"
        Me.Cln_Kindsanad.ReadOnly = True
        Me.Cln_Kindsanad.Visible = False
        '
        'Cln_IdBankHavaleh
        '
        Me.Cln_IdBankHavaleh.DataPropertyName = "IdBankHavaleh"
        Me.Cln_IdBankHavaleh.HeaderText = "IdBankHavaleh"
        Me.Cln_IdBankHavaleh.Name = "Cln_IdBankHavaleh"
        Me.Cln_IdBankHavaleh.ReadOnly = True
        Me.Cln_IdBankHavaleh.Visible = False
        '
        'Cln_VisitorId
        '
        Me.Cln_VisitorId.DataPropertyName = "VisitorId"
        Me.Cln_VisitorId.HeaderText = "VisitorId"
        Me.Cln_VisitorId.Name = "Cln_VisitorId"
        Me.Cln_VisitorId.ReadOnly = True
        Me.Cln_VisitorId.Visible = False
        '
        'Cln_State
        '
        Me.Cln_State.DataPropertyName = "State"
        Me.Cln_State.HeaderText = "State"
        Me.Cln_State.Name = "Cln_State"
        Me.Cln_State.ReadOnly = True
        Me.Cln_State.Visible = False
        '
        'Cln_Confirm
        '
        Me.Cln_Confirm.DataPropertyName = "Confirm"
        Me.Cln_Confirm.HeaderText = "CmbConfirm"
        Me.Cln_Confirm.Name = "Cln_Confirm"
        Me.Cln_Confirm.ReadOnly = True
        Me.Cln_Confirm.Visible = False
        '
        'cln_DistributeId
        '
        Me.cln_DistributeId.DataPropertyName = "DistributeId"
        Me.cln_DistributeId.HeaderText = "DistributeId"
        Me.cln_DistributeId.Name = "Cln_DistributeId"
        Me.cln_DistributeId.ReadOnly = True
        Me.cln_DistributeId.Visible = False
        '
        'Cln_DescCash
        '
        Me.Cln_DescCash.DataPropertyName = "DescCash"
        Me.Cln_DescCash.HeaderText = "شرح نقد"
        Me.Cln_DescCash.Name = "Cln_DescCash"
        Me.Cln_DescCash.ReadOnly = True
        Me.Cln_DescCash.Visible = False
        '
        'Cln_DescHavale
        '
        Me.Cln_DescHavale.DataPropertyName = "DescHavale"
        Me.Cln_DescHavale.HeaderText = "شرح حواله"
        Me.Cln_DescHavale.Name = "Cln_DescHavale"
        Me.Cln_DescHavale.ReadOnly = True
        Me.Cln_DescHavale.Visible = False
        '
        'Cln_DescDiscount
        '
        Me.Cln_DescDiscount.DataPropertyName = "DescDiscount"
        Me.Cln_DescDiscount.HeaderText = "شرح تخفیف نقدی"
        Me.Cln_DescDiscount.Name = "Cln_DescDiscount"
        Me.Cln_DescDiscount.ReadOnly = True
        Me.Cln_DescDiscount.Visible = False
        '
        'Cln_DescSellChk
        '
        Me.Cln_DescSellChk.DataPropertyName = "DescSellChk"
        Me.Cln_DescSellChk.HeaderText = "شرح چک"
        Me.Cln_DescSellChk.Name = "Cln_DescSellChk"
        Me.Cln_DescSellChk.ReadOnly = True
        Me.Cln_DescSellChk.Visible = False
        '
        'BtnPrintList
        '
        Me.BtnPrintList.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnPrintList.Location = New System.Drawing.Point(601, 83)
        Me.BtnPrintList.Name = "BtnPrintList"
        Me.BtnPrintList.Size = New System.Drawing.Size(86, 30)
        Me.BtnPrintList.TabIndex = 93
        Me.BtnPrintList.Text = "چاپ لیست"
        Me.BtnPrintList.UseVisualStyleBackColor = True
        Me.BtnPrintList.Visible = False
        '
        'cmdprint
        '
        Me.cmdprint.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdprint.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdprint.Location = New System.Drawing.Point(497, 97)
        Me.cmdprint.Name = "cmdprint"
        Me.cmdprint.Size = New System.Drawing.Size(86, 30)
        Me.cmdprint.TabIndex = 12
        Me.cmdprint.Text = "چاپ رسيد"
        Me.cmdprint.UseVisualStyleBackColor = True
        Me.cmdprint.Visible = False
        '
        'BtnDel
        '
        Me.BtnDel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnDel.Location = New System.Drawing.Point(405, 110)
        Me.BtnDel.Name = "BtnDel"
        Me.BtnDel.Size = New System.Drawing.Size(86, 30)
        Me.BtnDel.TabIndex = 6
        Me.BtnDel.Text = "حذف "
        Me.BtnDel.UseVisualStyleBackColor = True
        Me.BtnDel.Visible = False
        '
        'GroupBox6
        '
        Me.GroupBox6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox6.Controls.Add(Me.BtnHide)
        Me.GroupBox6.Controls.Add(Me.BtnExiteSanad)
        Me.GroupBox6.Controls.Add(Me.BtnAutoSave)
        Me.GroupBox6.Controls.Add(Me.BtnAccept)
        Me.GroupBox6.Controls.Add(Me.BtnCancel)
        Me.GroupBox6.Location = New System.Drawing.Point(735, 70)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox6.Size = New System.Drawing.Size(456, 57)
        Me.GroupBox6.TabIndex = 69
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "عملیات"
        '
        'BtnExiteSanad
        '
        Me.BtnExiteSanad.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnExiteSanad.Location = New System.Drawing.Point(15, 21)
        Me.BtnExiteSanad.Name = "BtnExiteSanad"
        Me.BtnExiteSanad.Size = New System.Drawing.Size(86, 30)
        Me.BtnExiteSanad.TabIndex = 96
        Me.BtnExiteSanad.Text = "خروجی اکسل"
        Me.BtnExiteSanad.UseVisualStyleBackColor = True
        Me.BtnExiteSanad.Visible = False
        '
        'BtnAutoSave
        '
        Me.BtnAutoSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnAutoSave.Location = New System.Drawing.Point(279, 21)
        Me.BtnAutoSave.Name = "BtnAutoSave"
        Me.BtnAutoSave.Size = New System.Drawing.Size(86, 30)
        Me.BtnAutoSave.TabIndex = 95
        Me.BtnAutoSave.Text = "تایید اتوماتیک"
        Me.BtnAutoSave.UseVisualStyleBackColor = True
        '
        'BtnAccept
        '
        Me.BtnAccept.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnAccept.Location = New System.Drawing.Point(366, 21)
        Me.BtnAccept.Name = "BtnAccept"
        Me.BtnAccept.Size = New System.Drawing.Size(86, 30)
        Me.BtnAccept.TabIndex = 94
        Me.BtnAccept.Text = "تایید"
        Me.BtnAccept.UseVisualStyleBackColor = True
        '
        'BtnCancel
        '
        Me.BtnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnCancel.Location = New System.Drawing.Point(192, 21)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(86, 30)
        Me.BtnCancel.TabIndex = 8
        Me.BtnCancel.Text = "رد"
        Me.BtnCancel.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(867, 616)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(79, 21)
        Me.Label1.TabIndex = 70
        Me.Label1.Text = "جمع تخفیفات :"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(689, 616)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label2.Size = New System.Drawing.Size(55, 21)
        Me.Label2.TabIndex = 71
        Me.Label2.Text = "جمع نقد :"
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(510, 616)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3.Size = New System.Drawing.Size(57, 21)
        Me.Label3.TabIndex = 72
        Me.Label3.Text = "جمع چک :"
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(302, 616)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label4.Size = New System.Drawing.Size(88, 21)
        Me.Label4.TabIndex = 73
        Me.Label4.Text = "جمع حواله بانکی :"
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(130, 616)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label5.Size = New System.Drawing.Size(52, 21)
        Me.Label5.TabIndex = 74
        Me.Label5.Text = "جمع کل :"
        '
        'TxtTakhfif
        '
        Me.TxtTakhfif.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtTakhfif.Location = New System.Drawing.Point(752, 611)
        Me.TxtTakhfif.Name = "TxtTakhfif"
        Me.TxtTakhfif.Size = New System.Drawing.Size(111, 29)
        Me.TxtTakhfif.TabIndex = 75
        Me.TxtTakhfif.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtNaghd
        '
        Me.TxtNaghd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtNaghd.Location = New System.Drawing.Point(574, 611)
        Me.TxtNaghd.Name = "TxtNaghd"
        Me.TxtNaghd.Size = New System.Drawing.Size(111, 29)
        Me.TxtNaghd.TabIndex = 76
        Me.TxtNaghd.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtChk
        '
        Me.TxtChk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtChk.Location = New System.Drawing.Point(392, 611)
        Me.TxtChk.Name = "TxtChk"
        Me.TxtChk.Size = New System.Drawing.Size(115, 29)
        Me.TxtChk.TabIndex = 77
        Me.TxtChk.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtHavale
        '
        Me.TxtHavale.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtHavale.Location = New System.Drawing.Point(184, 611)
        Me.TxtHavale.Name = "TxtHavale"
        Me.TxtHavale.Size = New System.Drawing.Size(115, 29)
        Me.TxtHavale.TabIndex = 78
        Me.TxtHavale.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtSum
        '
        Me.TxtSum.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtSum.Location = New System.Drawing.Point(12, 611)
        Me.TxtSum.Name = "TxtSum"
        Me.TxtSum.Size = New System.Drawing.Size(115, 29)
        Me.TxtSum.TabIndex = 79
        Me.TxtSum.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'BtnHide
        '
        Me.BtnHide.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnHide.Location = New System.Drawing.Point(104, 21)
        Me.BtnHide.Name = "BtnHide"
        Me.BtnHide.Size = New System.Drawing.Size(86, 30)
        Me.BtnHide.TabIndex = 97
        Me.BtnHide.Text = "ابطال  (حذف)"
        Me.BtnHide.UseVisualStyleBackColor = True
        '
        'FrmGetPayMobile
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1200, 652)
        Me.Controls.Add(Me.TxtSum)
        Me.Controls.Add(Me.TxtHavale)
        Me.Controls.Add(Me.TxtChk)
        Me.Controls.Add(Me.TxtNaghd)
        Me.Controls.Add(Me.TxtTakhfif)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox5)
        Me.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "FrmGetPayMobile"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "دریافت و پرداخت موبایل"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
