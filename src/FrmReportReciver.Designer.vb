<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmReportReciver
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmReportReciver))
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.TxtExit = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ChkExit = New System.Windows.Forms.CheckBox()
        Me.TxtIdCar = New System.Windows.Forms.TextBox()
        Me.ChkCar = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtCar = New System.Windows.Forms.TextBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.Cln_OneGroup = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Nam = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Active = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Cln_Select = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.BtnSearch = New System.Windows.Forms.Button()
        Me.ChkAll = New System.Windows.Forms.CheckBox()
        Me.BtnSerchSelectKala = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ChkReciver = New System.Windows.Forms.CheckBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.GrpReciver = New System.Windows.Forms.GroupBox()
        Me.TxtReciver = New System.Windows.Forms.TextBox()
        Me.TxtIdRecevier = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ChkTimeE = New System.Windows.Forms.CheckBox()
        Me.ChkTaDateE = New System.Windows.Forms.CheckBox()
        Me.ChkAzDateE = New System.Windows.Forms.CheckBox()
        Me.FarsiDate1E = New FarsiDate.FarsiDate()
        Me.FarsiDate2E = New FarsiDate.FarsiDate()
        Me.TxtOstan = New System.Windows.Forms.TextBox()
        Me.CmbOstan = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.CmbCity = New System.Windows.Forms.ComboBox()
        Me.CmbPart = New System.Windows.Forms.ComboBox()
        Me.ChkPart = New System.Windows.Forms.CheckBox()
        Me.ChkCity = New System.Windows.Forms.CheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.ChkP = New System.Windows.Forms.CheckBox()
        Me.BtnReport = New System.Windows.Forms.Button()
        Me.RdoPart = New System.Windows.Forms.RadioButton()
        Me.RdoPeople = New System.Windows.Forms.RadioButton()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.RdoDriver = New System.Windows.Forms.RadioButton()
        Me.RdoReciver = New System.Windows.Forms.RadioButton()
        Me.RdoDate = New System.Windows.Forms.RadioButton()
        Me.FarsiDate2F = New FarsiDate.FarsiDate()
        Me.FarsiDate1F = New FarsiDate.FarsiDate()
        Me.ChkAzDateF = New System.Windows.Forms.CheckBox()
        Me.ChkTaDateF = New System.Windows.Forms.CheckBox()
        Me.ChkTimeF = New System.Windows.Forms.CheckBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.ChkDriver = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.TxtDriver = New System.Windows.Forms.TextBox()
        Me.TxtIdDriver = New System.Windows.Forms.TextBox()
        Me.RdoCar = New System.Windows.Forms.RadioButton()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GrpReciver.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.TxtExit)
        Me.GroupBox4.Controls.Add(Me.Label1)
        Me.GroupBox4.Controls.Add(Me.ChkExit)
        Me.GroupBox4.Location = New System.Drawing.Point(7, 229)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox4.Size = New System.Drawing.Size(288, 66)
        Me.GroupBox4.TabIndex = 89
        Me.GroupBox4.TabStop = False
        '
        'TxtExit
        '
        Me.TxtExit.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtExit.BackColor = System.Drawing.SystemColors.Window
        Me.TxtExit.Enabled = False
        Me.TxtExit.Location = New System.Drawing.Point(6, 24)
        Me.TxtExit.MaxLength = 20
        Me.TxtExit.Name = "TxtExit"
        Me.TxtExit.ShortcutsEnabled = False
        Me.TxtExit.Size = New System.Drawing.Size(208, 29)
        Me.TxtExit.TabIndex = 29
        Me.TxtExit.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.Location = New System.Drawing.Point(239, 31)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(43, 21)
        Me.Label1.TabIndex = 42
        Me.Label1.Text = "خروجی"
        '
        'ChkExit
        '
        Me.ChkExit.AutoSize = True
        Me.ChkExit.Location = New System.Drawing.Point(161, 0)
        Me.ChkExit.Name = "ChkExit"
        Me.ChkExit.Size = New System.Drawing.Size(115, 25)
        Me.ChkExit.TabIndex = 16
        Me.ChkExit.Text = "محدودیت خروجی"
        Me.ChkExit.UseVisualStyleBackColor = True
        '
        'TxtIdCar
        '
        Me.TxtIdCar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtIdCar.BackColor = System.Drawing.SystemColors.Window
        Me.TxtIdCar.Enabled = False
        Me.TxtIdCar.Location = New System.Drawing.Point(140, 28)
        Me.TxtIdCar.MaxLength = 20
        Me.TxtIdCar.Name = "TxtIdCar"
        Me.TxtIdCar.ShortcutsEnabled = False
        Me.TxtIdCar.Size = New System.Drawing.Size(37, 29)
        Me.TxtIdCar.TabIndex = 25
        '
        'ChkCar
        '
        Me.ChkCar.AutoSize = True
        Me.ChkCar.Location = New System.Drawing.Point(159, 0)
        Me.ChkCar.Name = "ChkCar"
        Me.ChkCar.Size = New System.Drawing.Size(117, 25)
        Me.ChkCar.TabIndex = 22
        Me.ChkCar.Text = "انتخاب وسیله حمل"
        Me.ChkCar.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label4.Location = New System.Drawing.Point(221, 31)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(62, 21)
        Me.Label4.TabIndex = 28
        Me.Label4.Text = "وسیله حمل"
        '
        'TxtCar
        '
        Me.TxtCar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtCar.BackColor = System.Drawing.SystemColors.Window
        Me.TxtCar.Enabled = False
        Me.TxtCar.Location = New System.Drawing.Point(6, 28)
        Me.TxtCar.MaxLength = 20
        Me.TxtCar.Name = "TxtCar"
        Me.TxtCar.ShortcutsEnabled = False
        Me.TxtCar.Size = New System.Drawing.Size(206, 29)
        Me.TxtCar.TabIndex = 23
        Me.TxtCar.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.TxtCar)
        Me.GroupBox6.Controls.Add(Me.Label4)
        Me.GroupBox6.Controls.Add(Me.ChkCar)
        Me.GroupBox6.Controls.Add(Me.TxtIdCar)
        Me.GroupBox6.Location = New System.Drawing.Point(7, 430)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox6.Size = New System.Drawing.Size(288, 66)
        Me.GroupBox6.TabIndex = 87
        Me.GroupBox6.TabStop = False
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
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_OneGroup, Me.Cln_Nam, Me.Cln_Id, Me.Cln_Active, Me.Cln_Select})
        Me.DGV.Location = New System.Drawing.Point(3, 25)
        Me.DGV.MultiSelect = False
        Me.DGV.Name = "DGV"
        Me.DGV.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DGV.Size = New System.Drawing.Size(551, 549)
        Me.DGV.TabIndex = 4
        '
        'Cln_OneGroup
        '
        Me.Cln_OneGroup.DataPropertyName = "GroupKala"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Cln_OneGroup.DefaultCellStyle = DataGridViewCellStyle2
        Me.Cln_OneGroup.HeaderText = "گروه"
        Me.Cln_OneGroup.Name = "Cln_OneGroup"
        Me.Cln_OneGroup.ReadOnly = True
        Me.Cln_OneGroup.Width = 140
        '
        'Cln_Nam
        '
        Me.Cln_Nam.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Cln_Nam.DataPropertyName = "Nam"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Cln_Nam.DefaultCellStyle = DataGridViewCellStyle3
        Me.Cln_Nam.HeaderText = "نام کالا"
        Me.Cln_Nam.Name = "Cln_Nam"
        Me.Cln_Nam.ReadOnly = True
        '
        'Cln_Id
        '
        Me.Cln_Id.DataPropertyName = "Id"
        Me.Cln_Id.HeaderText = "ID"
        Me.Cln_Id.Name = "Cln_Id"
        Me.Cln_Id.ReadOnly = True
        Me.Cln_Id.Visible = False
        '
        'Cln_Active
        '
        Me.Cln_Active.DataPropertyName = "Activ"
        Me.Cln_Active.HeaderText = "Active"
        Me.Cln_Active.Name = "Cln_Active"
        Me.Cln_Active.Visible = False
        '
        'Cln_Select
        '
        Me.Cln_Select.HeaderText = "انتخاب"
        Me.Cln_Select.Name = "Cln_Select"
        Me.Cln_Select.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Cln_Select.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Cln_Select.Width = 50
        '
        'BtnSearch
        '
        Me.BtnSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSearch.Location = New System.Drawing.Point(447, 584)
        Me.BtnSearch.Name = "BtnSearch"
        Me.BtnSearch.Size = New System.Drawing.Size(104, 30)
        Me.BtnSearch.TabIndex = 75
        Me.BtnSearch.Text = "جستجوی کالا"
        Me.BtnSearch.UseVisualStyleBackColor = True
        '
        'ChkAll
        '
        Me.ChkAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ChkAll.AutoSize = True
        Me.ChkAll.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkAll.Location = New System.Drawing.Point(11, 588)
        Me.ChkAll.Name = "ChkAll"
        Me.ChkAll.Size = New System.Drawing.Size(84, 25)
        Me.ChkAll.TabIndex = 52
        Me.ChkAll.Text = "انتخاب همه"
        Me.ChkAll.UseVisualStyleBackColor = True
        '
        'BtnSerchSelectKala
        '
        Me.BtnSerchSelectKala.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSerchSelectKala.Location = New System.Drawing.Point(341, 584)
        Me.BtnSerchSelectKala.Name = "BtnSerchSelectKala"
        Me.BtnSerchSelectKala.Size = New System.Drawing.Size(104, 30)
        Me.BtnSerchSelectKala.TabIndex = 76
        Me.BtnSerchSelectKala.Text = "جستجوی پیشرفته"
        Me.BtnSerchSelectKala.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.BtnSerchSelectKala)
        Me.GroupBox1.Controls.Add(Me.ChkAll)
        Me.GroupBox1.Controls.Add(Me.BtnSearch)
        Me.GroupBox1.Controls.Add(Me.DGV)
        Me.GroupBox1.Location = New System.Drawing.Point(304, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox1.Size = New System.Drawing.Size(557, 619)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "لیست کالا"
        '
        'ChkReciver
        '
        Me.ChkReciver.AutoSize = True
        Me.ChkReciver.Location = New System.Drawing.Point(157, -3)
        Me.ChkReciver.Name = "ChkReciver"
        Me.ChkReciver.Size = New System.Drawing.Size(119, 25)
        Me.ChkReciver.TabIndex = 24
        Me.ChkReciver.Text = "انتخاب مامور توزیع"
        Me.ChkReciver.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label14.Location = New System.Drawing.Point(218, 32)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(64, 21)
        Me.Label14.TabIndex = 37
        Me.Label14.Text = "مامور توزیع"
        '
        'GrpReciver
        '
        Me.GrpReciver.Controls.Add(Me.TxtReciver)
        Me.GrpReciver.Controls.Add(Me.Label14)
        Me.GrpReciver.Controls.Add(Me.TxtIdRecevier)
        Me.GrpReciver.Controls.Add(Me.ChkReciver)
        Me.GrpReciver.Location = New System.Drawing.Point(7, 297)
        Me.GrpReciver.Name = "GrpReciver"
        Me.GrpReciver.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GrpReciver.Size = New System.Drawing.Size(288, 66)
        Me.GrpReciver.TabIndex = 88
        Me.GrpReciver.TabStop = False
        '
        'TxtReciver
        '
        Me.TxtReciver.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtReciver.BackColor = System.Drawing.SystemColors.Window
        Me.TxtReciver.Enabled = False
        Me.TxtReciver.Location = New System.Drawing.Point(6, 28)
        Me.TxtReciver.MaxLength = 20
        Me.TxtReciver.Name = "TxtReciver"
        Me.TxtReciver.ShortcutsEnabled = False
        Me.TxtReciver.Size = New System.Drawing.Size(208, 29)
        Me.TxtReciver.TabIndex = 25
        Me.TxtReciver.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtIdRecevier
        '
        Me.TxtIdRecevier.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtIdRecevier.BackColor = System.Drawing.SystemColors.Window
        Me.TxtIdRecevier.Enabled = False
        Me.TxtIdRecevier.Location = New System.Drawing.Point(67, 28)
        Me.TxtIdRecevier.MaxLength = 20
        Me.TxtIdRecevier.Name = "TxtIdRecevier"
        Me.TxtIdRecevier.ReadOnly = True
        Me.TxtIdRecevier.ShortcutsEnabled = False
        Me.TxtIdRecevier.Size = New System.Drawing.Size(36, 29)
        Me.TxtIdRecevier.TabIndex = 38
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ChkTimeE)
        Me.GroupBox2.Controls.Add(Me.ChkTaDateE)
        Me.GroupBox2.Controls.Add(Me.ChkAzDateE)
        Me.GroupBox2.Controls.Add(Me.FarsiDate1E)
        Me.GroupBox2.Controls.Add(Me.FarsiDate2E)
        Me.GroupBox2.Location = New System.Drawing.Point(7, 108)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox2.Size = New System.Drawing.Size(288, 59)
        Me.GroupBox2.TabIndex = 92
        Me.GroupBox2.TabStop = False
        '
        'ChkTimeE
        '
        Me.ChkTimeE.AutoSize = True
        Me.ChkTimeE.Location = New System.Drawing.Point(127, -5)
        Me.ChkTimeE.Name = "ChkTimeE"
        Me.ChkTimeE.Size = New System.Drawing.Size(150, 25)
        Me.ChkTimeE.TabIndex = 5
        Me.ChkTimeE.Text = "محدودیت زمانی/ خروجی"
        Me.ChkTimeE.UseVisualStyleBackColor = True
        '
        'ChkTaDateE
        '
        Me.ChkTaDateE.AutoSize = True
        Me.ChkTaDateE.Enabled = False
        Me.ChkTaDateE.Location = New System.Drawing.Point(92, 24)
        Me.ChkTaDateE.Name = "ChkTaDateE"
        Me.ChkTaDateE.Size = New System.Drawing.Size(36, 25)
        Me.ChkTaDateE.TabIndex = 8
        Me.ChkTaDateE.Text = "تا"
        Me.ChkTaDateE.UseVisualStyleBackColor = True
        '
        'ChkAzDateE
        '
        Me.ChkAzDateE.AutoSize = True
        Me.ChkAzDateE.Enabled = False
        Me.ChkAzDateE.Location = New System.Drawing.Point(239, 24)
        Me.ChkAzDateE.Name = "ChkAzDateE"
        Me.ChkAzDateE.Size = New System.Drawing.Size(37, 25)
        Me.ChkAzDateE.TabIndex = 6
        Me.ChkAzDateE.Text = "از"
        Me.ChkAzDateE.UseVisualStyleBackColor = True
        '
        'FarsiDate1E
        '
        Me.FarsiDate1E.Enabled = False
        Me.FarsiDate1E.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FarsiDate1E.Location = New System.Drawing.Point(145, 22)
        Me.FarsiDate1E.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FarsiDate1E.Name = "FarsiDate1E"
        Me.FarsiDate1E.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FarsiDate1E.Size = New System.Drawing.Size(81, 29)
        Me.FarsiDate1E.TabIndex = 7
        Me.FarsiDate1E.ThisText = Nothing
        '
        'FarsiDate2E
        '
        Me.FarsiDate2E.Enabled = False
        Me.FarsiDate2E.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FarsiDate2E.Location = New System.Drawing.Point(6, 22)
        Me.FarsiDate2E.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FarsiDate2E.Name = "FarsiDate2E"
        Me.FarsiDate2E.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FarsiDate2E.Size = New System.Drawing.Size(81, 29)
        Me.FarsiDate2E.TabIndex = 9
        Me.FarsiDate2E.ThisText = Nothing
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
        'CmbOstan
        '
        Me.CmbOstan.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbOstan.Enabled = False
        Me.CmbOstan.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CmbOstan.FormattingEnabled = True
        Me.CmbOstan.Location = New System.Drawing.Point(6, 24)
        Me.CmbOstan.Name = "CmbOstan"
        Me.CmbOstan.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmbOstan.Size = New System.Drawing.Size(221, 29)
        Me.CmbOstan.TabIndex = 11
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label10.Location = New System.Drawing.Point(244, 26)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(36, 21)
        Me.Label10.TabIndex = 41
        Me.Label10.Text = "استان"
        '
        'CmbCity
        '
        Me.CmbCity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCity.Enabled = False
        Me.CmbCity.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CmbCity.FormattingEnabled = True
        Me.CmbCity.Location = New System.Drawing.Point(141, 55)
        Me.CmbCity.Name = "CmbCity"
        Me.CmbCity.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmbCity.Size = New System.Drawing.Size(86, 29)
        Me.CmbCity.TabIndex = 13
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
        Me.CmbPart.TabIndex = 15
        '
        'ChkPart
        '
        Me.ChkPart.AutoSize = True
        Me.ChkPart.Location = New System.Drawing.Point(164, -3)
        Me.ChkPart.Name = "ChkPart"
        Me.ChkPart.Size = New System.Drawing.Size(112, 25)
        Me.ChkPart.TabIndex = 10
        Me.ChkPart.Text = "محدوديت مناطق"
        Me.ChkPart.UseVisualStyleBackColor = True
        '
        'ChkCity
        '
        Me.ChkCity.AutoSize = True
        Me.ChkCity.Enabled = False
        Me.ChkCity.Location = New System.Drawing.Point(230, 56)
        Me.ChkCity.Name = "ChkCity"
        Me.ChkCity.Size = New System.Drawing.Size(49, 25)
        Me.ChkCity.TabIndex = 12
        Me.ChkCity.Text = "شهر"
        Me.ChkCity.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.ChkP)
        Me.GroupBox3.Controls.Add(Me.ChkCity)
        Me.GroupBox3.Controls.Add(Me.ChkPart)
        Me.GroupBox3.Controls.Add(Me.CmbPart)
        Me.GroupBox3.Controls.Add(Me.CmbCity)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.CmbOstan)
        Me.GroupBox3.Controls.Add(Me.TxtOstan)
        Me.GroupBox3.Location = New System.Drawing.Point(7, 11)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox3.Size = New System.Drawing.Size(288, 95)
        Me.GroupBox3.TabIndex = 91
        Me.GroupBox3.TabStop = False
        '
        'ChkP
        '
        Me.ChkP.AutoSize = True
        Me.ChkP.Enabled = False
        Me.ChkP.Location = New System.Drawing.Point(83, 57)
        Me.ChkP.Name = "ChkP"
        Me.ChkP.Size = New System.Drawing.Size(55, 25)
        Me.ChkP.TabIndex = 14
        Me.ChkP.Text = "مسیر"
        Me.ChkP.UseVisualStyleBackColor = True
        '
        'BtnReport
        '
        Me.BtnReport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnReport.Location = New System.Drawing.Point(7, 592)
        Me.BtnReport.Name = "BtnReport"
        Me.BtnReport.Size = New System.Drawing.Size(104, 30)
        Me.BtnReport.TabIndex = 93
        Me.BtnReport.Text = "تهيه گزارش"
        Me.BtnReport.UseVisualStyleBackColor = True
        '
        'RdoPart
        '
        Me.RdoPart.AutoSize = True
        Me.RdoPart.Checked = True
        Me.RdoPart.Location = New System.Drawing.Point(226, 25)
        Me.RdoPart.Name = "RdoPart"
        Me.RdoPart.Size = New System.Drawing.Size(54, 25)
        Me.RdoPart.TabIndex = 0
        Me.RdoPart.TabStop = True
        Me.RdoPart.Text = "مسیر"
        Me.RdoPart.UseVisualStyleBackColor = True
        '
        'RdoPeople
        '
        Me.RdoPeople.AutoSize = True
        Me.RdoPeople.Location = New System.Drawing.Point(104, 25)
        Me.RdoPeople.Name = "RdoPeople"
        Me.RdoPeople.Size = New System.Drawing.Size(89, 25)
        Me.RdoPeople.TabIndex = 2
        Me.RdoPeople.Text = "طرف حساب"
        Me.RdoPeople.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.RdoCar)
        Me.GroupBox7.Controls.Add(Me.RdoDriver)
        Me.GroupBox7.Controls.Add(Me.RdoReciver)
        Me.GroupBox7.Controls.Add(Me.RdoDate)
        Me.GroupBox7.Controls.Add(Me.RdoPeople)
        Me.GroupBox7.Controls.Add(Me.RdoPart)
        Me.GroupBox7.Location = New System.Drawing.Point(7, 497)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox7.Size = New System.Drawing.Size(288, 88)
        Me.GroupBox7.TabIndex = 94
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "نمایش بر اساس"
        '
        'RdoDriver
        '
        Me.RdoDriver.AutoSize = True
        Me.RdoDriver.Location = New System.Drawing.Point(221, 54)
        Me.RdoDriver.Name = "RdoDriver"
        Me.RdoDriver.Size = New System.Drawing.Size(58, 25)
        Me.RdoDriver.TabIndex = 5
        Me.RdoDriver.Text = "راننده"
        Me.RdoDriver.UseVisualStyleBackColor = True
        '
        'RdoReciver
        '
        Me.RdoReciver.AutoSize = True
        Me.RdoReciver.Location = New System.Drawing.Point(111, 54)
        Me.RdoReciver.Name = "RdoReciver"
        Me.RdoReciver.Size = New System.Drawing.Size(82, 25)
        Me.RdoReciver.TabIndex = 4
        Me.RdoReciver.Text = "مامور توزیع"
        Me.RdoReciver.UseVisualStyleBackColor = True
        '
        'RdoDate
        '
        Me.RdoDate.AutoSize = True
        Me.RdoDate.Location = New System.Drawing.Point(9, 25)
        Me.RdoDate.Name = "RdoDate"
        Me.RdoDate.Size = New System.Drawing.Size(89, 25)
        Me.RdoDate.TabIndex = 3
        Me.RdoDate.Text = "تاريخ خروجي"
        Me.RdoDate.UseVisualStyleBackColor = True
        '
        'FarsiDate2F
        '
        Me.FarsiDate2F.Enabled = False
        Me.FarsiDate2F.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FarsiDate2F.Location = New System.Drawing.Point(6, 22)
        Me.FarsiDate2F.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FarsiDate2F.Name = "FarsiDate2F"
        Me.FarsiDate2F.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FarsiDate2F.Size = New System.Drawing.Size(81, 29)
        Me.FarsiDate2F.TabIndex = 9
        Me.FarsiDate2F.ThisText = Nothing
        '
        'FarsiDate1F
        '
        Me.FarsiDate1F.Enabled = False
        Me.FarsiDate1F.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FarsiDate1F.Location = New System.Drawing.Point(145, 22)
        Me.FarsiDate1F.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FarsiDate1F.Name = "FarsiDate1F"
        Me.FarsiDate1F.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FarsiDate1F.Size = New System.Drawing.Size(81, 29)
        Me.FarsiDate1F.TabIndex = 7
        Me.FarsiDate1F.ThisText = Nothing
        '
        'ChkAzDateF
        '
        Me.ChkAzDateF.AutoSize = True
        Me.ChkAzDateF.Enabled = False
        Me.ChkAzDateF.Location = New System.Drawing.Point(239, 24)
        Me.ChkAzDateF.Name = "ChkAzDateF"
        Me.ChkAzDateF.Size = New System.Drawing.Size(37, 25)
        Me.ChkAzDateF.TabIndex = 6
        Me.ChkAzDateF.Text = "از"
        Me.ChkAzDateF.UseVisualStyleBackColor = True
        '
        'ChkTaDateF
        '
        Me.ChkTaDateF.AutoSize = True
        Me.ChkTaDateF.Enabled = False
        Me.ChkTaDateF.Location = New System.Drawing.Point(92, 24)
        Me.ChkTaDateF.Name = "ChkTaDateF"
        Me.ChkTaDateF.Size = New System.Drawing.Size(36, 25)
        Me.ChkTaDateF.TabIndex = 8
        Me.ChkTaDateF.Text = "تا"
        Me.ChkTaDateF.UseVisualStyleBackColor = True
        '
        'ChkTimeF
        '
        Me.ChkTimeF.AutoSize = True
        Me.ChkTimeF.Location = New System.Drawing.Point(129, -5)
        Me.ChkTimeF.Name = "ChkTimeF"
        Me.ChkTimeF.Size = New System.Drawing.Size(147, 25)
        Me.ChkTimeF.TabIndex = 5
        Me.ChkTimeF.Text = "محدودیت زمانی/ فاکتور"
        Me.ChkTimeF.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.ChkTimeF)
        Me.GroupBox8.Controls.Add(Me.ChkTaDateF)
        Me.GroupBox8.Controls.Add(Me.ChkAzDateF)
        Me.GroupBox8.Controls.Add(Me.FarsiDate1F)
        Me.GroupBox8.Controls.Add(Me.FarsiDate2F)
        Me.GroupBox8.Location = New System.Drawing.Point(7, 170)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox8.Size = New System.Drawing.Size(288, 59)
        Me.GroupBox8.TabIndex = 93
        Me.GroupBox8.TabStop = False
        '
        'ChkDriver
        '
        Me.ChkDriver.AutoSize = True
        Me.ChkDriver.Location = New System.Drawing.Point(181, -2)
        Me.ChkDriver.Name = "ChkDriver"
        Me.ChkDriver.Size = New System.Drawing.Size(95, 25)
        Me.ChkDriver.TabIndex = 16
        Me.ChkDriver.Text = "انتخاب راننده"
        Me.ChkDriver.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.Location = New System.Drawing.Point(232, 30)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 21)
        Me.Label2.TabIndex = 42
        Me.Label2.Text = "راننده"
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.TxtDriver)
        Me.GroupBox9.Controls.Add(Me.TxtIdDriver)
        Me.GroupBox9.Controls.Add(Me.Label2)
        Me.GroupBox9.Controls.Add(Me.ChkDriver)
        Me.GroupBox9.Location = New System.Drawing.Point(7, 363)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox9.Size = New System.Drawing.Size(288, 66)
        Me.GroupBox9.TabIndex = 90
        Me.GroupBox9.TabStop = False
        '
        'TxtDriver
        '
        Me.TxtDriver.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtDriver.BackColor = System.Drawing.SystemColors.Window
        Me.TxtDriver.Enabled = False
        Me.TxtDriver.Location = New System.Drawing.Point(6, 25)
        Me.TxtDriver.MaxLength = 20
        Me.TxtDriver.Name = "TxtDriver"
        Me.TxtDriver.ShortcutsEnabled = False
        Me.TxtDriver.Size = New System.Drawing.Size(208, 29)
        Me.TxtDriver.TabIndex = 39
        Me.TxtDriver.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtIdDriver
        '
        Me.TxtIdDriver.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtIdDriver.BackColor = System.Drawing.SystemColors.Window
        Me.TxtIdDriver.Enabled = False
        Me.TxtIdDriver.Location = New System.Drawing.Point(67, 25)
        Me.TxtIdDriver.MaxLength = 20
        Me.TxtIdDriver.Name = "TxtIdDriver"
        Me.TxtIdDriver.ReadOnly = True
        Me.TxtIdDriver.ShortcutsEnabled = False
        Me.TxtIdDriver.Size = New System.Drawing.Size(36, 29)
        Me.TxtIdDriver.TabIndex = 40
        '
        'RdoCar
        '
        Me.RdoCar.AutoSize = True
        Me.RdoCar.Location = New System.Drawing.Point(17, 54)
        Me.RdoCar.Name = "RdoCar"
        Me.RdoCar.Size = New System.Drawing.Size(80, 25)
        Me.RdoCar.TabIndex = 6
        Me.RdoCar.Text = "وسیله حمل"
        Me.RdoCar.UseVisualStyleBackColor = True
        '
        'FrmReportReciver
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(863, 626)
        Me.Controls.Add(Me.GroupBox9)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.BtnReport)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GrpReciver)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "FrmReportReciver"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "عملکرد موزعین"
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GrpReciver.ResumeLayout(False)
        Me.GrpReciver.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents ChkExit As System.Windows.Forms.CheckBox
    Friend WithEvents TxtIdCar As System.Windows.Forms.TextBox
    Friend WithEvents ChkCar As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtCar As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents Cln_OneGroup As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Nam As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Active As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Cln_Select As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents BtnSearch As System.Windows.Forms.Button
    Friend WithEvents ChkAll As System.Windows.Forms.CheckBox
    Friend WithEvents BtnSerchSelectKala As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ChkReciver As System.Windows.Forms.CheckBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents GrpReciver As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ChkTimeE As System.Windows.Forms.CheckBox
    Friend WithEvents ChkTaDateE As System.Windows.Forms.CheckBox
    Friend WithEvents ChkAzDateE As System.Windows.Forms.CheckBox
    Friend WithEvents FarsiDate1E As FarsiDate.FarsiDate
    Friend WithEvents FarsiDate2E As FarsiDate.FarsiDate
    Friend WithEvents TxtOstan As System.Windows.Forms.TextBox
    Friend WithEvents CmbOstan As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents CmbCity As System.Windows.Forms.ComboBox
    Friend WithEvents CmbPart As System.Windows.Forms.ComboBox
    Friend WithEvents ChkPart As System.Windows.Forms.CheckBox
    Friend WithEvents ChkCity As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents ChkP As System.Windows.Forms.CheckBox
    Friend WithEvents BtnReport As System.Windows.Forms.Button
    Friend WithEvents RdoPart As System.Windows.Forms.RadioButton
    Friend WithEvents RdoPeople As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents FarsiDate2F As FarsiDate.FarsiDate
    Friend WithEvents FarsiDate1F As FarsiDate.FarsiDate
    Friend WithEvents ChkAzDateF As System.Windows.Forms.CheckBox
    Friend WithEvents ChkTaDateF As System.Windows.Forms.CheckBox
    Friend WithEvents ChkTimeF As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents ChkDriver As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtExit As System.Windows.Forms.TextBox
    Friend WithEvents TxtReciver As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdRecevier As System.Windows.Forms.TextBox
    Friend WithEvents TxtDriver As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdDriver As System.Windows.Forms.TextBox
    Friend WithEvents RdoDate As System.Windows.Forms.RadioButton
    Friend WithEvents RdoDriver As System.Windows.Forms.RadioButton
    Friend WithEvents RdoReciver As System.Windows.Forms.RadioButton
    Friend WithEvents RdoCar As System.Windows.Forms.RadioButton
End Class
