Partial Class FrmMultiGetMoneywithoutfactor
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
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
        Dim Resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMultiGetMoneywithoutfactor))
        Me.Traz = New CYVOVO.Traz()
        Me.LEdit = New System.Windows.Forms.TextBox()
        Me.LOk = New System.Windows.Forms.TextBox()
        Me.BtnCancle = New System.Windows.Forms.Button()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.TrazBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.FarsiDate1 = New FarsiDate.FarsiDate()
        Me.TxtVisitor = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtDriverName = New System.Windows.Forms.TextBox()
        Me.TxtIdVisitor = New System.Windows.Forms.TextBox()
        Me.TxtReciverName = New System.Windows.Forms.TextBox()
        Me.LblDate = New System.Windows.Forms.Label()
        Me.LblDriver = New System.Windows.Forms.Label()
        Me.LblReciver = New System.Windows.Forms.Label()
        Me.TxtIdReciver = New System.Windows.Forms.TextBox()
        Me.TxtIdDriver = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.TxtBank = New System.Windows.Forms.TextBox()
        Me.ChkBank = New System.Windows.Forms.CheckBox()
        Me.TxtIdBank = New System.Windows.Forms.TextBox()
        Me.TxtBox = New System.Windows.Forms.TextBox()
        Me.ChkBox = New System.Windows.Forms.CheckBox()
        Me.TxtIdBox = New System.Windows.Forms.TextBox()
        Me.TxtListIdGetMoney = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.Cln_PeopleName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Moein = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_MandehKol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_ManualSanad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_BoxName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_MonCash = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_DarsadCash = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_DescCash = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_NameBankHavaleh = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_MonHavaleh = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_FollowUpNumber = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_DescHavaleh = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_MonChk = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_DescChk = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_MonDiscount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_DarsadDiscount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_DescDiscount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_SumMonGet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Promise = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.Cln_AllDesc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_LLimit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_IdBank = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_IdPeople = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_IdSanad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_IdBox = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_IdFactor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Inserted = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Remain = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LblMessageEditAccountingsanad = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        CType(Me.Traz, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrazBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Traz
        '
        Me.Traz.DataSetName = "Traz"
        Me.Traz.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'LEdit
        '
        Me.LEdit.Location = New System.Drawing.Point(370, 233)
        Me.LEdit.Name = "LEdit"
        Me.LEdit.Size = New System.Drawing.Size(100, 29)
        Me.LEdit.TabIndex = 1
        '
        'LOk
        '
        Me.LOk.Location = New System.Drawing.Point(425, 198)
        Me.LOk.Name = "LOk"
        Me.LOk.Size = New System.Drawing.Size(100, 29)
        Me.LOk.TabIndex = 2
        Me.LOk.Visible = False
        '
        'BtnCancle
        '
        Me.BtnCancle.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnCancle.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnCancle.Location = New System.Drawing.Point(868, 560)
        Me.BtnCancle.Name = "BtnCancle"
        Me.BtnCancle.Size = New System.Drawing.Size(88, 30)
        Me.BtnCancle.TabIndex = 104
        Me.BtnCancle.Text = "انصراف"
        Me.BtnCancle.UseVisualStyleBackColor = True
        '
        'BtnSave
        '
        Me.BtnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSave.Location = New System.Drawing.Point(962, 560)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(88, 30)
        Me.BtnSave.TabIndex = 103
        Me.BtnSave.Text = "ثبت"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'TrazBindingSource
        '
        Me.TrazBindingSource.DataSource = Me.Traz
        Me.TrazBindingSource.Position = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.GroupBox4)
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Location = New System.Drawing.Point(14, -5)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox1.Size = New System.Drawing.Size(1036, 156)
        Me.GroupBox1.TabIndex = 101
        Me.GroupBox1.TabStop = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.FarsiDate1)
        Me.GroupBox4.Controls.Add(Me.TxtVisitor)
        Me.GroupBox4.Controls.Add(Me.Label1)
        Me.GroupBox4.Controls.Add(Me.TxtDriverName)
        Me.GroupBox4.Controls.Add(Me.TxtIdVisitor)
        Me.GroupBox4.Controls.Add(Me.TxtReciverName)
        Me.GroupBox4.Controls.Add(Me.LblDate)
        Me.GroupBox4.Controls.Add(Me.LblDriver)
        Me.GroupBox4.Controls.Add(Me.LblReciver)
        Me.GroupBox4.Controls.Add(Me.TxtIdReciver)
        Me.GroupBox4.Controls.Add(Me.TxtIdDriver)
        Me.GroupBox4.Location = New System.Drawing.Point(15, 83)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(1015, 63)
        Me.GroupBox4.TabIndex = 4
        Me.GroupBox4.TabStop = False
        '
        'FarsiDate1
        '
        Me.FarsiDate1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FarsiDate1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FarsiDate1.Location = New System.Drawing.Point(68, 22)
        Me.FarsiDate1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FarsiDate1.Name = "FarsiDate1"
        Me.FarsiDate1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FarsiDate1.Size = New System.Drawing.Size(115, 29)
        Me.FarsiDate1.TabIndex = 32
        Me.FarsiDate1.ThisText = Nothing
        '
        'TxtVisitor
        '
        Me.TxtVisitor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtVisitor.BackColor = System.Drawing.Color.White
        Me.TxtVisitor.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.TxtVisitor.Location = New System.Drawing.Point(774, 22)
        Me.TxtVisitor.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.TxtVisitor.Name = "TxtVisitor"
        Me.TxtVisitor.ReadOnly = True
        Me.TxtVisitor.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtVisitor.Size = New System.Drawing.Size(140, 29)
        Me.TxtVisitor.TabIndex = 57
        Me.TxtVisitor.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(945, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(44, 21)
        Me.Label1.TabIndex = 56
        Me.Label1.Text = "ویزیتور"
        '
        'TxtDriverName
        '
        Me.TxtDriverName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtDriverName.BackColor = System.Drawing.Color.White
        Me.TxtDriverName.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.TxtDriverName.Location = New System.Drawing.Point(276, 22)
        Me.TxtDriverName.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.TxtDriverName.Name = "TxtDriverName"
        Me.TxtDriverName.ReadOnly = True
        Me.TxtDriverName.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtDriverName.Size = New System.Drawing.Size(140, 29)
        Me.TxtDriverName.TabIndex = 55
        Me.TxtDriverName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtIdVisitor
        '
        Me.TxtIdVisitor.Location = New System.Drawing.Point(818, 22)
        Me.TxtIdVisitor.Name = "TxtIdVisitor"
        Me.TxtIdVisitor.Size = New System.Drawing.Size(34, 29)
        Me.TxtIdVisitor.TabIndex = 58
        Me.TxtIdVisitor.Visible = False
        '
        'TxtReciverName
        '
        Me.TxtReciverName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtReciverName.BackColor = System.Drawing.Color.White
        Me.TxtReciverName.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.TxtReciverName.Location = New System.Drawing.Point(525, 22)
        Me.TxtReciverName.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.TxtReciverName.Name = "TxtReciverName"
        Me.TxtReciverName.ReadOnly = True
        Me.TxtReciverName.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtReciverName.Size = New System.Drawing.Size(140, 29)
        Me.TxtReciverName.TabIndex = 54
        Me.TxtReciverName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LblDate
        '
        Me.LblDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblDate.AutoSize = True
        Me.LblDate.Location = New System.Drawing.Point(190, 25)
        Me.LblDate.Name = "LblDate"
        Me.LblDate.Size = New System.Drawing.Size(35, 21)
        Me.LblDate.TabIndex = 6
        Me.LblDate.Text = "تاریخ"
        '
        'LblDriver
        '
        Me.LblDriver.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblDriver.AutoSize = True
        Me.LblDriver.Location = New System.Drawing.Point(438, 25)
        Me.LblDriver.Name = "LblDriver"
        Me.LblDriver.Size = New System.Drawing.Size(40, 21)
        Me.LblDriver.TabIndex = 36
        Me.LblDriver.Text = "راننده"
        '
        'LblReciver
        '
        Me.LblReciver.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblReciver.AutoSize = True
        Me.LblReciver.Location = New System.Drawing.Point(705, 25)
        Me.LblReciver.Name = "LblReciver"
        Me.LblReciver.Size = New System.Drawing.Size(34, 21)
        Me.LblReciver.TabIndex = 34
        Me.LblReciver.Text = "موزع"
        '
        'TxtIdReciver
        '
        Me.TxtIdReciver.Location = New System.Drawing.Point(574, 22)
        Me.TxtIdReciver.Name = "TxtIdReciver"
        Me.TxtIdReciver.Size = New System.Drawing.Size(51, 29)
        Me.TxtIdReciver.TabIndex = 59
        Me.TxtIdReciver.Visible = False
        '
        'TxtIdDriver
        '
        Me.TxtIdDriver.Location = New System.Drawing.Point(325, 22)
        Me.TxtIdDriver.Name = "TxtIdDriver"
        Me.TxtIdDriver.Size = New System.Drawing.Size(48, 29)
        Me.TxtIdDriver.TabIndex = 60
        Me.TxtIdDriver.Visible = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.TxtBank)
        Me.GroupBox3.Controls.Add(Me.ChkBank)
        Me.GroupBox3.Controls.Add(Me.TxtIdBank)
        Me.GroupBox3.Controls.Add(Me.TxtBox)
        Me.GroupBox3.Controls.Add(Me.ChkBox)
        Me.GroupBox3.Controls.Add(Me.TxtIdBox)
        Me.GroupBox3.Location = New System.Drawing.Point(505, 12)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(524, 72)
        Me.GroupBox3.TabIndex = 67
        Me.GroupBox3.TabStop = False
        '
        'TxtBank
        '
        Me.TxtBank.Location = New System.Drawing.Point(34, 28)
        Me.TxtBank.Name = "TxtBank"
        Me.TxtBank.Size = New System.Drawing.Size(140, 29)
        Me.TxtBank.TabIndex = 64
        '
        'ChkBank
        '
        Me.ChkBank.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkBank.AutoSize = True
        Me.ChkBank.Location = New System.Drawing.Point(193, 30)
        Me.ChkBank.Name = "ChkBank"
        Me.ChkBank.Size = New System.Drawing.Size(52, 25)
        Me.ChkBank.TabIndex = 63
        Me.ChkBank.Text = "بانک"
        Me.ChkBank.UseVisualStyleBackColor = True
        '
        'TxtIdBank
        '
        Me.TxtIdBank.Location = New System.Drawing.Point(83, 28)
        Me.TxtIdBank.Name = "TxtIdBank"
        Me.TxtIdBank.Size = New System.Drawing.Size(36, 29)
        Me.TxtIdBank.TabIndex = 66
        Me.TxtIdBank.Visible = False
        '
        'TxtBox
        '
        Me.TxtBox.Location = New System.Drawing.Point(283, 28)
        Me.TxtBox.Name = "TxtBox"
        Me.TxtBox.Size = New System.Drawing.Size(140, 29)
        Me.TxtBox.TabIndex = 62
        '
        'ChkBox
        '
        Me.ChkBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkBox.AutoSize = True
        Me.ChkBox.Location = New System.Drawing.Point(429, 30)
        Me.ChkBox.Name = "ChkBox"
        Me.ChkBox.Size = New System.Drawing.Size(65, 25)
        Me.ChkBox.TabIndex = 61
        Me.ChkBox.Text = "صندوق"
        Me.ChkBox.UseVisualStyleBackColor = True
        '
        'TxtIdBox
        '
        Me.TxtIdBox.Location = New System.Drawing.Point(339, 28)
        Me.TxtIdBox.Name = "TxtIdBox"
        Me.TxtIdBox.Size = New System.Drawing.Size(36, 29)
        Me.TxtIdBox.TabIndex = 65
        Me.TxtIdBox.Visible = False
        '
        'TxtListIdGetMoney
        '
        Me.TxtListIdGetMoney.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtListIdGetMoney.Location = New System.Drawing.Point(656, 143)
        Me.TxtListIdGetMoney.Name = "TxtListIdGetMoney"
        Me.TxtListIdGetMoney.Size = New System.Drawing.Size(94, 29)
        Me.TxtListIdGetMoney.TabIndex = 1
        Me.TxtListIdGetMoney.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TxtListIdGetMoney.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.DGV)
        Me.GroupBox2.Controls.Add(Me.LEdit)
        Me.GroupBox2.Controls.Add(Me.LOk)
        Me.GroupBox2.Controls.Add(Me.TxtListIdGetMoney)
        Me.GroupBox2.Location = New System.Drawing.Point(14, 149)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox2.Size = New System.Drawing.Size(1036, 408)
        Me.GroupBox2.TabIndex = 102
        Me.GroupBox2.TabStop = False
        '
        'DGV
        '
        Me.DGV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_PeopleName, Me.Cln_Moein, Me.Cln_MandehKol, Me.Cln_ManualSanad, Me.Cln_BoxName, Me.Cln_MonCash, Me.Cln_DarsadCash, Me.Cln_DescCash, Me.Cln_NameBankHavaleh, Me.Cln_MonHavaleh, Me.Cln_FollowUpNumber, Me.Cln_DescHavaleh, Me.Cln_MonChk, Me.Cln_DescChk, Me.Cln_MonDiscount, Me.Cln_DarsadDiscount, Me.Cln_DescDiscount, Me.Cln_SumMonGet, Me.Cln_Promise, Me.Cln_AllDesc, Me.Cln_LLimit, Me.Cln_IdBank, Me.Cln_IdPeople, Me.Cln_IdSanad, Me.Cln_IdBox, Me.Cln_IdFactor, Me.Cln_Inserted, Me.Cln_Remain})
        Me.DGV.Location = New System.Drawing.Point(11, 21)
        Me.DGV.Name = "DGV"
        Me.DGV.Size = New System.Drawing.Size(1015, 381)
        Me.DGV.TabIndex = 3
        '
        'Cln_PeopleName
        '
        Me.Cln_PeopleName.DataPropertyName = "PeopleNam"
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        Me.Cln_PeopleName.DefaultCellStyle = DataGridViewCellStyle1
        Me.Cln_PeopleName.HeaderText = "طرف حساب"
        Me.Cln_PeopleName.Name = "Cln_PeopleName"
        Me.Cln_PeopleName.Width = 150
        '
        'Cln_Moein
        '
        Me.Cln_Moein.DataPropertyName = "Moein"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle2.Format = "N0"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.Cln_Moein.DefaultCellStyle = DataGridViewCellStyle2
        Me.Cln_Moein.HeaderText = "معین طرف حساب"
        Me.Cln_Moein.Name = "Cln_Moein"
        Me.Cln_Moein.ReadOnly = True
        Me.Cln_Moein.Width = 110
        '
        'Cln_MandehKol
        '
        Me.Cln_MandehKol.DataPropertyName = "MandehKol"
        DataGridViewCellStyle3.Format = "N0"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.Cln_MandehKol.DefaultCellStyle = DataGridViewCellStyle3
        Me.Cln_MandehKol.HeaderText = "مانده کل"
        Me.Cln_MandehKol.Name = "Cln_MandehKol"
        Me.Cln_MandehKol.ReadOnly = True
        '
        'Cln_ManualSanad
        '
        Me.Cln_ManualSanad.DataPropertyName = "Sanad"
        Me.Cln_ManualSanad.HeaderText = "سند دفتری"
        Me.Cln_ManualSanad.Name = "Cln_ManualSanad"
        '
        'Cln_BoxName
        '
        Me.Cln_BoxName.DataPropertyName = "NamBox"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Cln_BoxName.DefaultCellStyle = DataGridViewCellStyle4
        Me.Cln_BoxName.HeaderText = "صندوق"
        Me.Cln_BoxName.Name = "Cln_BoxName"
        Me.Cln_BoxName.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Cln_BoxName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Cln_BoxName.Visible = False
        '
        'Cln_MonCash
        '
        Me.Cln_MonCash.DataPropertyName = "Cash"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.Format = "N0"
        Me.Cln_MonCash.DefaultCellStyle = DataGridViewCellStyle5
        Me.Cln_MonCash.HeaderText = "مبلغ نقد"
        Me.Cln_MonCash.Name = "Cln_MonCash"
        '
        'Cln_DarsadCash
        '
        Me.Cln_DarsadCash.DataPropertyName = "DarCash"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Cln_DarsadCash.DefaultCellStyle = DataGridViewCellStyle6
        Me.Cln_DarsadCash.HeaderText = "درصد نقد"
        Me.Cln_DarsadCash.Name = "Cln_DarsadCash"
        Me.Cln_DarsadCash.Width = 45
        '
        'Cln_DescCash
        '
        Me.Cln_DescCash.DataPropertyName = "DiscCash"
        Me.Cln_DescCash.HeaderText = "شرح نقد"
        Me.Cln_DescCash.Name = "Cln_DescCash"
        '
        'Cln_NameBankHavaleh
        '
        Me.Cln_NameBankHavaleh.DataPropertyName = "Namebank"
        Me.Cln_NameBankHavaleh.HeaderText = "نام بانک"
        Me.Cln_NameBankHavaleh.Name = "Cln_NameBankHavaleh"
        Me.Cln_NameBankHavaleh.Visible = False
        Me.Cln_NameBankHavaleh.Width = 120
        '
        'Cln_MonHavaleh
        '
        Me.Cln_MonHavaleh.DataPropertyName = "MonHavaleh"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle7.Format = "N0"
        DataGridViewCellStyle7.NullValue = Nothing
        Me.Cln_MonHavaleh.DefaultCellStyle = DataGridViewCellStyle7
        Me.Cln_MonHavaleh.HeaderText = "مبلغ حواله"
        Me.Cln_MonHavaleh.Name = "Cln_MonHavaleh"
        '
        'Cln_FollowUpNumber
        '
        Me.Cln_FollowUpNumber.DataPropertyName = "FollowUpIdHavale"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.White
        Me.Cln_FollowUpNumber.DefaultCellStyle = DataGridViewCellStyle8
        Me.Cln_FollowUpNumber.HeaderText = "شماره پیگیری حواله"
        Me.Cln_FollowUpNumber.Name = "Cln_FollowUpNumber"
        '
        'Cln_DescHavaleh
        '
        Me.Cln_DescHavaleh.DataPropertyName = "DiscHavaleh"
        Me.Cln_DescHavaleh.HeaderText = "شرح حواله"
        Me.Cln_DescHavaleh.Name = "Cln_DescHavaleh"
        '
        'Cln_MonChk
        '
        Me.Cln_MonChk.DataPropertyName = "MonPayChk"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle9.Format = "N0"
        Me.Cln_MonChk.DefaultCellStyle = DataGridViewCellStyle9
        Me.Cln_MonChk.HeaderText = "مبلغ چک"
        Me.Cln_MonChk.Name = "Cln_MonChk"
        '
        'Cln_DescChk
        '
        Me.Cln_DescChk.DataPropertyName = "DiscChk"
        Me.Cln_DescChk.HeaderText = "شرح چک"
        Me.Cln_DescChk.Name = "Cln_DescChk"
        '
        'Cln_MonDiscount
        '
        Me.Cln_MonDiscount.DataPropertyName = "Discount"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.Format = "N0"
        Me.Cln_MonDiscount.DefaultCellStyle = DataGridViewCellStyle10
        Me.Cln_MonDiscount.HeaderText = "مبلغ تخفیف"
        Me.Cln_MonDiscount.Name = "Cln_MonDiscount"
        '
        'Cln_DarsadDiscount
        '
        Me.Cln_DarsadDiscount.DataPropertyName = "DarDiscount"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Cln_DarsadDiscount.DefaultCellStyle = DataGridViewCellStyle11
        Me.Cln_DarsadDiscount.HeaderText = "درصد تخفیف"
        Me.Cln_DarsadDiscount.Name = "Cln_DarsadDiscount"
        Me.Cln_DarsadDiscount.Width = 50
        '
        'Cln_DescDiscount
        '
        Me.Cln_DescDiscount.DataPropertyName = "DiscDiscount"
        Me.Cln_DescDiscount.HeaderText = "شرح تخفیف"
        Me.Cln_DescDiscount.Name = "Cln_DescDiscount"
        '
        'Cln_SumMonGet
        '
        Me.Cln_SumMonGet.DataPropertyName = "SumMonGet"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle12.Format = "N0"
        Me.Cln_SumMonGet.DefaultCellStyle = DataGridViewCellStyle12
        Me.Cln_SumMonGet.HeaderText = "جمع کل"
        Me.Cln_SumMonGet.Name = "Cln_SumMonGet"
        Me.Cln_SumMonGet.ReadOnly = True
        Me.Cln_SumMonGet.Width = 130
        '
        'Cln_Promise
        '
        Me.Cln_Promise.DataPropertyName = "BtnText"
        Me.Cln_Promise.HeaderText = "ارتباط با وعده"
        Me.Cln_Promise.Name = "Cln_Promise"
        Me.Cln_Promise.Text = "ارتباط با وعده"
        Me.Cln_Promise.ToolTipText = "ارتباط با وعده"
        '
        'Cln_AllDesc
        '
        Me.Cln_AllDesc.DataPropertyName = "AllDisc"
        Me.Cln_AllDesc.HeaderText = "شرح ردیف"
        Me.Cln_AllDesc.Name = "Cln_AllDesc"
        '
        'Cln_LLimit
        '
        Me.Cln_LLimit.DataPropertyName = "LLimit"
        Me.Cln_LLimit.HeaderText = "LLimit"
        Me.Cln_LLimit.Name = "Cln_LLimit"
        Me.Cln_LLimit.Visible = False
        '
        'Cln_IdBank
        '
        Me.Cln_IdBank.DataPropertyName = "IdBankHavaleh"
        Me.Cln_IdBank.HeaderText = "IdBank"
        Me.Cln_IdBank.Name = "Cln_IdBank"
        Me.Cln_IdBank.Visible = False
        '
        'Cln_IdPeople
        '
        Me.Cln_IdPeople.DataPropertyName = "IdName"
        Me.Cln_IdPeople.HeaderText = "IdPeople"
        Me.Cln_IdPeople.Name = "Cln_IdPeople"
        Me.Cln_IdPeople.Visible = False
        '
        'Cln_IdSanad
        '
        Me.Cln_IdSanad.DataPropertyName = "id"
        Me.Cln_IdSanad.HeaderText = "IdSanad"
        Me.Cln_IdSanad.Name = "Cln_IdSanad"
        Me.Cln_IdSanad.Visible = False
        '
        'Cln_IdBox
        '
        Me.Cln_IdBox.DataPropertyName = "IdBox"
        Me.Cln_IdBox.HeaderText = "IdBox"
        Me.Cln_IdBox.Name = "Cln_IdBox"
        Me.Cln_IdBox.Visible = False
        '
        'Cln_IdFactor
        '
        Me.Cln_IdFactor.DataPropertyName = "IdFactor"
        Me.Cln_IdFactor.HeaderText = "IdFactor"
        Me.Cln_IdFactor.Name = "Cln_IdFactor"
        Me.Cln_IdFactor.Visible = False
        '
        'Cln_Inserted
        '
        Me.Cln_Inserted.HeaderText = "Cln_Inserted"
        Me.Cln_Inserted.Name = "Cln_Inserted"
        Me.Cln_Inserted.Visible = False
        '
        'Cln_Remain
        '
        Me.Cln_Remain.DataPropertyName = "Remain"
        Me.Cln_Remain.HeaderText = "Remain"
        Me.Cln_Remain.Name = "Cln_Remain"
        Me.Cln_Remain.Visible = False
        '
        'LblMessageEditAccountingsanad
        '
        Me.LblMessageEditAccountingsanad.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblMessageEditAccountingsanad.AutoSize = True
        Me.LblMessageEditAccountingsanad.ForeColor = System.Drawing.Color.Blue
        Me.LblMessageEditAccountingsanad.Location = New System.Drawing.Point(399, 565)
        Me.LblMessageEditAccountingsanad.Name = "LblMessageEditAccountingsanad"
        Me.LblMessageEditAccountingsanad.Size = New System.Drawing.Size(416, 21)
        Me.LblMessageEditAccountingsanad.TabIndex = 105
        Me.LblMessageEditAccountingsanad.Text = ".اسنادی که در بخش مالی به دائم تبدیل شده اند,در ویرایش غیر قابل مشاهده هستند"
        Me.LblMessageEditAccountingsanad.Visible = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.Transparent
        Me.StatusStrip1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 598)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.ManagerRenderMode
        Me.StatusStrip1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StatusStrip1.Size = New System.Drawing.Size(1064, 30)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 108
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel1.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(112, 25)
        Me.ToolStripStatusLabel1.Text = "F4 حذف حواله بانکی "
        '
        'FrmMultiGetMoneywithoutfactor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1064, 628)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.LblMessageEditAccountingsanad)
        Me.Controls.Add(Me.BtnCancle)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Icon = CType(Resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "FrmMultiGetMoneywithoutfactor"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "دریافت گروهی"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.Traz, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrazBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
