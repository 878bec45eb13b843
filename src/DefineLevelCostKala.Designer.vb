<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DefineLevelCostKala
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
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DefineLevelCostKala))
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.Cln_Level = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_IdLevel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmdedit = New System.Windows.Forms.Button()
        Me.cmddel = New System.Windows.Forms.Button()
        Me.cmdadd = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.DGV2 = New System.Windows.Forms.DataGridView()
        Me.Cln_Idkala = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_ManualCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Namkala = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Cost = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnCostDesc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Selection = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Cln_Id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_IdCity2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BtnDelKala = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel7 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel6 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel8 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.BtnEditCost = New System.Windows.Forms.Button()
        Me.BtnDelKalaAll = New System.Windows.Forms.Button()
        Me.Btn_Advanced_Search = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.CmbExcelSelect = New System.Windows.Forms.ComboBox()
        Me.BtnImportExcel = New System.Windows.Forms.Button()
        Me.BtnExportExcel = New System.Windows.Forms.Button()
        Me.ProgBar = New System.Windows.Forms.ProgressBar()
        Me.SaveFileD = New System.Windows.Forms.SaveFileDialog()
        Me.ChkAll = New System.Windows.Forms.CheckBox()
        Me.btnImportCityCostKala = New System.Windows.Forms.Button()
        Me.GroupBox8.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DGV2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox8
        '
        Me.GroupBox8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox8.Controls.Add(Me.DGV)
        Me.GroupBox8.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GroupBox8.Location = New System.Drawing.Point(907, 73)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox8.Size = New System.Drawing.Size(282, 492)
        Me.GroupBox8.TabIndex = 28
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "سطوح"
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_Level, Me.Cln_IdLevel})
        Me.DGV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV.Location = New System.Drawing.Point(3, 25)
        Me.DGV.MultiSelect = False
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        Me.DGV.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DGV.Size = New System.Drawing.Size(276, 464)
        Me.DGV.TabIndex = 27
        '
        'Cln_Level
        '
        Me.Cln_Level.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Cln_Level.DataPropertyName = "NamLevel"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Cln_Level.DefaultCellStyle = DataGridViewCellStyle2
        Me.Cln_Level.HeaderText = "سطوح"
        Me.Cln_Level.Name = "Cln_Level"
        Me.Cln_Level.ReadOnly = True
        '
        'Cln_IdLevel
        '
        Me.Cln_IdLevel.DataPropertyName = "IdLevel"
        Me.Cln_IdLevel.HeaderText = "کد سطوح"
        Me.Cln_IdLevel.Name = "Cln_IdLevel"
        Me.Cln_IdLevel.ReadOnly = True
        Me.Cln_IdLevel.Visible = False
        '
        'cmdedit
        '
        Me.cmdedit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdedit.Location = New System.Drawing.Point(985, 22)
        Me.cmdedit.Name = "cmdedit"
        Me.cmdedit.Size = New System.Drawing.Size(99, 30)
        Me.cmdedit.TabIndex = 26
        Me.cmdedit.Text = "ویرایش"
        Me.cmdedit.UseVisualStyleBackColor = True
        '
        'cmddel
        '
        Me.cmddel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmddel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmddel.Location = New System.Drawing.Point(886, 22)
        Me.cmddel.Name = "cmddel"
        Me.cmddel.Size = New System.Drawing.Size(99, 30)
        Me.cmddel.TabIndex = 25
        Me.cmddel.Text = "حذف سطوح"
        Me.cmddel.UseVisualStyleBackColor = True
        '
        'cmdadd
        '
        Me.cmdadd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdadd.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdadd.Location = New System.Drawing.Point(1083, 22)
        Me.cmdadd.Name = "cmdadd"
        Me.cmdadd.Size = New System.Drawing.Size(99, 30)
        Me.cmdadd.TabIndex = 0
        Me.cmdadd.Text = "جدید"
        Me.cmdadd.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.DGV2)
        Me.GroupBox1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(3, 73)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox1.Size = New System.Drawing.Size(898, 492)
        Me.GroupBox1.TabIndex = 29
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "قیمت فروش"
        '
        'DGV2
        '
        Me.DGV2.AllowUserToAddRows = False
        Me.DGV2.AllowUserToDeleteRows = False
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGV2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_Idkala, Me.Cln_ManualCode, Me.Cln_Namkala, Me.Cln_Cost, Me.ClnCostDesc, Me.Cln_Selection, Me.Cln_Id, Me.Cln_IdCity2})
        Me.DGV2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV2.Location = New System.Drawing.Point(3, 25)
        Me.DGV2.MultiSelect = False
        Me.DGV2.Name = "DGV2"
        Me.DGV2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DGV2.Size = New System.Drawing.Size(892, 464)
        Me.DGV2.TabIndex = 27
        '
        'Cln_Idkala
        '
        Me.Cln_Idkala.DataPropertyName = "IdKala"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Cln_Idkala.DefaultCellStyle = DataGridViewCellStyle4
        Me.Cln_Idkala.FillWeight = 0.9983209!
        Me.Cln_Idkala.HeaderText = "کد کالا"
        Me.Cln_Idkala.MinimumWidth = 100
        Me.Cln_Idkala.Name = "Cln_Idkala"
        Me.Cln_Idkala.ReadOnly = True
        '
        'Cln_ManualCode
        '
        Me.Cln_ManualCode.DataPropertyName = "ManualCode"
        Me.Cln_ManualCode.HeaderText = "کد دستی "
        Me.Cln_ManualCode.MinimumWidth = 100
        Me.Cln_ManualCode.Name = "Cln_ManualCode"
        Me.Cln_ManualCode.Width = 150
        '
        'Cln_Namkala
        '
        Me.Cln_Namkala.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Cln_Namkala.DataPropertyName = "nam"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Cln_Namkala.DefaultCellStyle = DataGridViewCellStyle5
        Me.Cln_Namkala.FillWeight = 42.0661!
        Me.Cln_Namkala.HeaderText = "نام کالا"
        Me.Cln_Namkala.MinimumWidth = 200
        Me.Cln_Namkala.Name = "Cln_Namkala"
        Me.Cln_Namkala.ReadOnly = True
        '
        'Cln_Cost
        '
        Me.Cln_Cost.DataPropertyName = "CostKala"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.Format = "N0"
        DataGridViewCellStyle6.NullValue = "0"
        Me.Cln_Cost.DefaultCellStyle = DataGridViewCellStyle6
        Me.Cln_Cost.FillWeight = 42.0661!
        Me.Cln_Cost.HeaderText = "قیمت"
        Me.Cln_Cost.MinimumWidth = 100
        Me.Cln_Cost.Name = "Cln_Cost"
        Me.Cln_Cost.ReadOnly = True
        Me.Cln_Cost.Width = 120
        '
        'ClnCostDesc
        '
        Me.ClnCostDesc.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ClnCostDesc.DataPropertyName = "CostDesc"
        Me.ClnCostDesc.FillWeight = 42.0661!
        Me.ClnCostDesc.HeaderText = "توضیحات"
        Me.ClnCostDesc.MinimumWidth = 100
        Me.ClnCostDesc.Name = "ClnCostDesc"
        Me.ClnCostDesc.ReadOnly = True
        Me.ClnCostDesc.Visible = False
        '
        'Cln_Selection
        '
        Me.Cln_Selection.HeaderText = "انتخاب"
        Me.Cln_Selection.Name = "Cln_Selection"
        Me.Cln_Selection.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Cln_Selection.Width = 50
        '
        'Cln_Id
        '
        Me.Cln_Id.DataPropertyName = "ID"
        Me.Cln_Id.HeaderText = "ID"
        Me.Cln_Id.Name = "Cln_Id"
        Me.Cln_Id.Visible = False
        '
        'Cln_IdCity2
        '
        Me.Cln_IdCity2.DataPropertyName = "IdCity"
        Me.Cln_IdCity2.HeaderText = "IdCity"
        Me.Cln_IdCity2.Name = "Cln_IdCity2"
        Me.Cln_IdCity2.Visible = False
        '
        'BtnDelKala
        '
        Me.BtnDelKala.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnDelKala.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnDelKala.Location = New System.Drawing.Point(786, 22)
        Me.BtnDelKala.Name = "BtnDelKala"
        Me.BtnDelKala.Size = New System.Drawing.Size(99, 30)
        Me.BtnDelKala.TabIndex = 30
        Me.BtnDelKala.Text = "حذف قیمت"
        Me.BtnDelKala.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.Transparent
        Me.StatusStrip1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 575)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.ManagerRenderMode
        Me.StatusStrip1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StatusStrip1.Size = New System.Drawing.Size(1195, 22)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 31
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
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(52, 24)
        Me.ToolStripStatusLabel2.Text = "F2 جدید"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel3.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(60, 24)
        Me.ToolStripStatusLabel3.Text = "F3 ویرایش"
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel4.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(94, 24)
        Me.ToolStripStatusLabel4.Text = "F4 حذف سطوح"
        '
        'ToolStripStatusLabel5
        '
        Me.ToolStripStatusLabel5.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel5.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        Me.ToolStripStatusLabel5.Size = New System.Drawing.Size(63, 24)
        Me.ToolStripStatusLabel5.Text = "F5 بازخوانی"
        '
        'ToolStripStatusLabel7
        '
        Me.ToolStripStatusLabel7.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel7.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel7.Name = "ToolStripStatusLabel7"
        Me.ToolStripStatusLabel7.Size = New System.Drawing.Size(79, 24)
        Me.ToolStripStatusLabel7.Text = "F6 حذف قیمت"
        '
        'ToolStripStatusLabel6
        '
        Me.ToolStripStatusLabel6.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel6.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel6.Name = "ToolStripStatusLabel6"
        Me.ToolStripStatusLabel6.Size = New System.Drawing.Size(75, 24)
        Me.ToolStripStatusLabel6.Text = "F7 تغییر قیمت"
        '
        'ToolStripStatusLabel8
        '
        Me.ToolStripStatusLabel8.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel8.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel8.Name = "ToolStripStatusLabel8"
        Me.ToolStripStatusLabel8.Size = New System.Drawing.Size(64, 24)
        Me.ToolStripStatusLabel8.Text = "ESC خروج"
        '
        'BtnEditCost
        '
        Me.BtnEditCost.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnEditCost.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnEditCost.Location = New System.Drawing.Point(687, 22)
        Me.BtnEditCost.Name = "BtnEditCost"
        Me.BtnEditCost.Size = New System.Drawing.Size(99, 30)
        Me.BtnEditCost.TabIndex = 32
        Me.BtnEditCost.Text = "تغییر قیمت"
        Me.BtnEditCost.UseVisualStyleBackColor = True
        '
        'BtnDelKalaAll
        '
        Me.BtnDelKalaAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnDelKalaAll.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnDelKalaAll.Location = New System.Drawing.Point(401, 22)
        Me.BtnDelKalaAll.Name = "BtnDelKalaAll"
        Me.BtnDelKalaAll.Size = New System.Drawing.Size(172, 30)
        Me.BtnDelKalaAll.TabIndex = 33
        Me.BtnDelKalaAll.Text = "حذف قیمت درتمام سطوح"
        Me.BtnDelKalaAll.UseVisualStyleBackColor = True
        '
        'Btn_Advanced_Search
        '
        Me.Btn_Advanced_Search.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Btn_Advanced_Search.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Advanced_Search.Location = New System.Drawing.Point(573, 22)
        Me.Btn_Advanced_Search.Name = "Btn_Advanced_Search"
        Me.Btn_Advanced_Search.Size = New System.Drawing.Size(114, 30)
        Me.Btn_Advanced_Search.TabIndex = 34
        Me.Btn_Advanced_Search.Text = "انتخاب پیشرفته کالا"
        Me.Btn_Advanced_Search.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.btnImportCityCostKala)
        Me.GroupBox2.Controls.Add(Me.CmbExcelSelect)
        Me.GroupBox2.Controls.Add(Me.BtnImportExcel)
        Me.GroupBox2.Controls.Add(Me.BtnExportExcel)
        Me.GroupBox2.Controls.Add(Me.cmdadd)
        Me.GroupBox2.Controls.Add(Me.Btn_Advanced_Search)
        Me.GroupBox2.Controls.Add(Me.cmdedit)
        Me.GroupBox2.Controls.Add(Me.BtnDelKalaAll)
        Me.GroupBox2.Controls.Add(Me.cmddel)
        Me.GroupBox2.Controls.Add(Me.BtnEditCost)
        Me.GroupBox2.Controls.Add(Me.BtnDelKala)
        Me.GroupBox2.Controls.Add(Me.ProgBar)
        Me.GroupBox2.Location = New System.Drawing.Point(3, 4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox2.Size = New System.Drawing.Size(1186, 71)
        Me.GroupBox2.TabIndex = 35
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "عملیات"
        '
        'CmbExcelSelect
        '
        Me.CmbExcelSelect.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbExcelSelect.Enabled = False
        Me.CmbExcelSelect.FormattingEnabled = True
        Me.CmbExcelSelect.Items.AddRange(New Object() {"خروجی  بر اساس کد کالا", "خروجی بر اساس کد دستی", "خروجی از کالای بدون قیمت", "خروجی از لیست خام کالا"})
        Me.CmbExcelSelect.Location = New System.Drawing.Point(241, 22)
        Me.CmbExcelSelect.Name = "CmbExcelSelect"
        Me.CmbExcelSelect.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmbExcelSelect.Size = New System.Drawing.Size(158, 29)
        Me.CmbExcelSelect.TabIndex = 99
        Me.CmbExcelSelect.Visible = False
        '
        'BtnImportExcel
        '
        Me.BtnImportExcel.BackColor = System.Drawing.Color.White
        Me.BtnImportExcel.Enabled = False
        Me.BtnImportExcel.Image = CType(resources.GetObject("BtnImportExcel.Image"), System.Drawing.Image)
        Me.BtnImportExcel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnImportExcel.Location = New System.Drawing.Point(6, 14)
        Me.BtnImportExcel.Name = "BtnImportExcel"
        Me.BtnImportExcel.Size = New System.Drawing.Size(121, 53)
        Me.BtnImportExcel.TabIndex = 36
        Me.BtnImportExcel.Text = "ورودی اکسل"
        Me.BtnImportExcel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnImportExcel.UseVisualStyleBackColor = False
        Me.BtnImportExcel.Visible = False
        '
        'BtnExportExcel
        '
        Me.BtnExportExcel.BackColor = System.Drawing.Color.White
        Me.BtnExportExcel.Enabled = False
        Me.BtnExportExcel.Image = CType(resources.GetObject("BtnExportExcel.Image"), System.Drawing.Image)
        Me.BtnExportExcel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnExportExcel.Location = New System.Drawing.Point(125, 14)
        Me.BtnExportExcel.Name = "BtnExportExcel"
        Me.BtnExportExcel.Size = New System.Drawing.Size(114, 53)
        Me.BtnExportExcel.TabIndex = 35
        Me.BtnExportExcel.Text = "خروجی اکسل"
        Me.BtnExportExcel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnExportExcel.UseVisualStyleBackColor = False
        Me.BtnExportExcel.Visible = False
        '
        'ProgBar
        '
        Me.ProgBar.ForeColor = System.Drawing.Color.Green
        Me.ProgBar.Location = New System.Drawing.Point(401, 22)
        Me.ProgBar.Name = "ProgBar"
        Me.ProgBar.Size = New System.Drawing.Size(286, 29)
        Me.ProgBar.Step = 1
        Me.ProgBar.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.ProgBar.TabIndex = 96
        Me.ProgBar.Visible = False
        '
        'SaveFileD
        '
        Me.SaveFileD.Title = "انتخاب مسیر ذخیره فایل اکسل"
        '
        'ChkAll
        '
        Me.ChkAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ChkAll.AutoSize = True
        Me.ChkAll.Location = New System.Drawing.Point(8, 568)
        Me.ChkAll.Name = "ChkAll"
        Me.ChkAll.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkAll.Size = New System.Drawing.Size(48, 25)
        Me.ChkAll.TabIndex = 36
        Me.ChkAll.Text = "همه"
        Me.ChkAll.UseVisualStyleBackColor = True
        '
        'btnImportCityCostKala
        '
        Me.btnImportCityCostKala.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnImportCityCostKala.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnImportCityCostKala.Location = New System.Drawing.Point(150, 22)
        Me.btnImportCityCostKala.Name = "btnImportCityCostKala"
        Me.btnImportCityCostKala.Size = New System.Drawing.Size(249, 30)
        Me.btnImportCityCostKala.TabIndex = 100
        Me.btnImportCityCostKala.Text = "درج سطوح کالا و قیمت در شهرستان"
        Me.btnImportCityCostKala.UseVisualStyleBackColor = True
        '
        'DefineLevelCostKala
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1195, 597)
        Me.Controls.Add(Me.ChkAll)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox8)
        Me.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "DefineLevelCostKala"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "رابطه کالا و سطوح قیمت"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupBox8.ResumeLayout(False)
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.DGV2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents cmdedit As System.Windows.Forms.Button
    Friend WithEvents cmddel As System.Windows.Forms.Button
    Friend WithEvents cmdadd As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents DGV2 As System.Windows.Forms.DataGridView
    Friend WithEvents BtnDelKala As System.Windows.Forms.Button
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel4 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel5 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel6 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel8 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel7 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents BtnEditCost As System.Windows.Forms.Button
    Friend WithEvents BtnDelKalaAll As System.Windows.Forms.Button
    Friend WithEvents Btn_Advanced_Search As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnImportExcel As System.Windows.Forms.Button
    Friend WithEvents BtnExportExcel As System.Windows.Forms.Button
    Friend WithEvents ProgBar As System.Windows.Forms.ProgressBar
    Friend WithEvents SaveFileD As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ChkAll As System.Windows.Forms.CheckBox
    Friend WithEvents CmbExcelSelect As System.Windows.Forms.ComboBox
    Friend WithEvents Cln_Level As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_IdLevel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Idkala As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_ManualCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Namkala As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Cost As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnCostDesc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Selection As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Cln_Id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_IdCity2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnImportCityCostKala As System.Windows.Forms.Button
End Class
