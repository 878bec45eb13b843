<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmStoreCategory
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
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmStoreCategory))
        Me.BtnSelectPic = New System.Windows.Forms.Button()
        Me.PCImage = New System.Windows.Forms.PictureBox()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnEdite = New System.Windows.Forms.Button()
        Me.CbCategory = New System.Windows.Forms.ComboBox()
        Me.TxtDesc = New System.Windows.Forms.TextBox()
        Me.TxtName = New System.Windows.Forms.TextBox()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.ClnName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnSlug = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnCount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnParent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnImageUrl = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnLevel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnImage = New System.Windows.Forms.DataGridViewImageColumn()
        Me.ClnDesc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnIdWp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TV = New System.Windows.Forms.TreeView()
        Me.GrBoxTrv = New System.Windows.Forms.GroupBox()
        Me.GrBoxDgv = New System.Windows.Forms.GroupBox()
        Me.GrBoxShow = New System.Windows.Forms.GroupBox()
        Me.BtnGetCategory2 = New System.Windows.Forms.Button()
        Me.BtnGetCategory1 = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.BtnNew = New System.Windows.Forms.Button()
        Me.BtnDelete = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.BtnCancel = New System.Windows.Forms.Button()
        CType(Me.PCImage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrBoxTrv.SuspendLayout()
        Me.GrBoxDgv.SuspendLayout()
        Me.GrBoxShow.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'BtnSelectPic
        '
        Me.BtnSelectPic.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSelectPic.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(186, Byte), Integer))
        Me.BtnSelectPic.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.BtnSelectPic.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnSelectPic.ForeColor = System.Drawing.Color.White
        Me.BtnSelectPic.Location = New System.Drawing.Point(126, 214)
        Me.BtnSelectPic.Name = "BtnSelectPic"
        Me.BtnSelectPic.Size = New System.Drawing.Size(72, 34)
        Me.BtnSelectPic.TabIndex = 72
        Me.BtnSelectPic.Text = "انتخاب"
        Me.BtnSelectPic.UseVisualStyleBackColor = False
        '
        'PCImage
        '
        Me.PCImage.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PCImage.BackColor = System.Drawing.Color.White
        Me.PCImage.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PCImage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PCImage.Location = New System.Drawing.Point(74, 27)
        Me.PCImage.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.PCImage.Name = "PCImage"
        Me.PCImage.Size = New System.Drawing.Size(180, 180)
        Me.PCImage.TabIndex = 71
        Me.PCImage.TabStop = False
        '
        'TextBox10
        '
        Me.TextBox10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox10.BackColor = System.Drawing.Color.White
        Me.TextBox10.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox10.Location = New System.Drawing.Point(151, 494)
        Me.TextBox10.Multiline = True
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TextBox10.Size = New System.Drawing.Size(152, 29)
        Me.TextBox10.TabIndex = 68
        Me.TextBox10.Text = "دسته بندی مادر :"
        '
        'TextBox9
        '
        Me.TextBox9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox9.BackColor = System.Drawing.Color.White
        Me.TextBox9.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox9.Location = New System.Drawing.Point(124, 270)
        Me.TextBox9.Multiline = True
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TextBox9.Size = New System.Drawing.Size(177, 28)
        Me.TextBox9.TabIndex = 67
        Me.TextBox9.Text = "نام"
        '
        'TextBox8
        '
        Me.TextBox8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox8.BackColor = System.Drawing.Color.White
        Me.TextBox8.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox8.Location = New System.Drawing.Point(149, 377)
        Me.TextBox8.Multiline = True
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TextBox8.Size = New System.Drawing.Size(152, 26)
        Me.TextBox8.TabIndex = 66
        Me.TextBox8.Text = "توضیح"
        '
        'TextBox6
        '
        Me.TextBox6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox6.BackColor = System.Drawing.Color.White
        Me.TextBox6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox6.Cursor = System.Windows.Forms.Cursors.Default
        Me.TextBox6.Location = New System.Drawing.Point(39, 333)
        Me.TextBox6.Multiline = True
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TextBox6.Size = New System.Drawing.Size(265, 36)
        Me.TextBox6.TabIndex = 65
        Me.TextBox6.Text = "در سایت با این نام نمایش داده می‌شود."
        '
        'BtnSave
        '
        Me.BtnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSave.BackColor = System.Drawing.Color.DarkRed
        Me.BtnSave.Enabled = False
        Me.BtnSave.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.BtnSave.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnSave.ForeColor = System.Drawing.Color.White
        Me.BtnSave.Location = New System.Drawing.Point(67, 25)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(64, 34)
        Me.BtnSave.TabIndex = 57
        Me.BtnSave.Text = "ذخیره"
        Me.BtnSave.UseVisualStyleBackColor = False
        '
        'BtnEdite
        '
        Me.BtnEdite.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnEdite.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(186, Byte), Integer))
        Me.BtnEdite.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.BtnEdite.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnEdite.ForeColor = System.Drawing.Color.White
        Me.BtnEdite.Location = New System.Drawing.Point(195, 25)
        Me.BtnEdite.Name = "BtnEdite"
        Me.BtnEdite.Size = New System.Drawing.Size(64, 34)
        Me.BtnEdite.TabIndex = 56
        Me.BtnEdite.Text = "ویرایش"
        Me.BtnEdite.UseVisualStyleBackColor = False
        '
        'CbCategory
        '
        Me.CbCategory.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CbCategory.BackColor = System.Drawing.Color.White
        Me.CbCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbCategory.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CbCategory.FormattingEnabled = True
        Me.CbCategory.Location = New System.Drawing.Point(33, 526)
        Me.CbCategory.Name = "CbCategory"
        Me.CbCategory.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CbCategory.Size = New System.Drawing.Size(270, 29)
        Me.CbCategory.TabIndex = 55
        '
        'TxtDesc
        '
        Me.TxtDesc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtDesc.Location = New System.Drawing.Point(33, 404)
        Me.TxtDesc.Multiline = True
        Me.TxtDesc.Name = "TxtDesc"
        Me.TxtDesc.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtDesc.Size = New System.Drawing.Size(270, 85)
        Me.TxtDesc.TabIndex = 53
        '
        'TxtName
        '
        Me.TxtName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtName.Location = New System.Drawing.Point(23, 300)
        Me.TxtName.Name = "TxtName"
        Me.TxtName.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtName.Size = New System.Drawing.Size(281, 29)
        Me.TxtName.TabIndex = 49
        '
        'DGV
        '
        Me.DGV.AllowDrop = True
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.AllowUserToResizeColumns = False
        Me.DGV.AllowUserToResizeRows = False
        Me.DGV.BackgroundColor = System.Drawing.Color.White
        Me.DGV.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DGV.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ClnName, Me.ClnSlug, Me.ClnCount, Me.ClnParent, Me.ClnId, Me.ClnImageUrl, Me.ClnLevel, Me.ClnImage, Me.ClnDesc, Me.ClnIdWp})
        Me.DGV.Cursor = System.Windows.Forms.Cursors.Default
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV.DefaultCellStyle = DataGridViewCellStyle2
        Me.DGV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV.GridColor = System.Drawing.SystemColors.ButtonFace
        Me.DGV.Location = New System.Drawing.Point(3, 25)
        Me.DGV.MultiSelect = False
        Me.DGV.Name = "DGV"
        Me.DGV.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DGV.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DGV.Size = New System.Drawing.Size(499, 637)
        Me.DGV.TabIndex = 64
        '
        'ClnName
        '
        Me.ClnName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ClnName.DataPropertyName = "Name"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.ClnName.DefaultCellStyle = DataGridViewCellStyle4
        Me.ClnName.HeaderText = "نام"
        Me.ClnName.Name = "ClnName"
        Me.ClnName.ReadOnly = True
        '
        'ClnSlug
        '
        Me.ClnSlug.DataPropertyName = "Slug"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.BottomLeft
        Me.ClnSlug.DefaultCellStyle = DataGridViewCellStyle5
        Me.ClnSlug.HeaderText = "نامک"
        Me.ClnSlug.Name = "ClnSlug"
        Me.ClnSlug.ReadOnly = True
        Me.ClnSlug.Width = 120
        '
        'ClnCount
        '
        Me.ClnCount.DataPropertyName = "Count"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ClnCount.DefaultCellStyle = DataGridViewCellStyle6
        Me.ClnCount.HeaderText = "تعداد کالا"
        Me.ClnCount.Name = "ClnCount"
        Me.ClnCount.ReadOnly = True
        '
        'ClnParent
        '
        Me.ClnParent.DataPropertyName = "Parent"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.ClnParent.DefaultCellStyle = DataGridViewCellStyle7
        Me.ClnParent.HeaderText = "ClnParent"
        Me.ClnParent.Name = "ClnParent"
        Me.ClnParent.Visible = False
        '
        'ClnId
        '
        Me.ClnId.DataPropertyName = "term_Id"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.BottomLeft
        Me.ClnId.DefaultCellStyle = DataGridViewCellStyle8
        Me.ClnId.HeaderText = "ClnId"
        Me.ClnId.Name = "ClnId"
        Me.ClnId.Visible = False
        '
        'ClnImageUrl
        '
        Me.ClnImageUrl.HeaderText = "ClnImageUrl"
        Me.ClnImageUrl.Name = "ClnImageUrl"
        Me.ClnImageUrl.Visible = False
        '
        'ClnLevel
        '
        Me.ClnLevel.HeaderText = "ClnLevel"
        Me.ClnLevel.Name = "ClnLevel"
        Me.ClnLevel.Visible = False
        '
        'ClnImage
        '
        Me.ClnImage.HeaderText = "ClnImage"
        Me.ClnImage.Name = "ClnImage"
        Me.ClnImage.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ClnImage.Visible = False
        '
        'ClnDesc
        '
        Me.ClnDesc.HeaderText = "ClnDesc"
        Me.ClnDesc.Name = "ClnDesc"
        Me.ClnDesc.Visible = False
        '
        'ClnIdWp
        '
        Me.ClnIdWp.HeaderText = "ClnIdWp"
        Me.ClnIdWp.Name = "ClnIdWp"
        Me.ClnIdWp.Visible = False
        '
        'TV
        '
        Me.TV.BackColor = System.Drawing.Color.White
        Me.TV.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TV.Font = New System.Drawing.Font("B Traffic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TV.FullRowSelect = True
        Me.TV.HideSelection = False
        Me.TV.Indent = 70
        Me.TV.ItemHeight = 65
        Me.TV.Location = New System.Drawing.Point(3, 25)
        Me.TV.Name = "TV"
        Me.TV.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TV.RightToLeftLayout = True
        Me.TV.Size = New System.Drawing.Size(328, 637)
        Me.TV.TabIndex = 66
        '
        'GrBoxTrv
        '
        Me.GrBoxTrv.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or (System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left)), System.Windows.Forms.AnchorStyles)
        Me.GrBoxTrv.Controls.Add(Me.TV)
        Me.GrBoxTrv.Location = New System.Drawing.Point(3, 5)
        Me.GrBoxTrv.Name = "GrBoxTrv"
        Me.GrBoxTrv.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GrBoxTrv.Size = New System.Drawing.Size(334, 665)
        Me.GrBoxTrv.TabIndex = 67
        Me.GrBoxTrv.TabStop = False
        Me.GrBoxTrv.Text = "نمایش دسته بندی ها"
        '
        'GrBoxDgv
        '
        Me.GrBoxDgv.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrBoxDgv.Controls.Add(Me.DGV)
        Me.GrBoxDgv.Location = New System.Drawing.Point(343, 5)
        Me.GrBoxDgv.Name = "GrBoxDgv"
        Me.GrBoxDgv.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GrBoxDgv.Size = New System.Drawing.Size(505, 665)
        Me.GrBoxDgv.TabIndex = 68
        Me.GrBoxDgv.TabStop = False
        Me.GrBoxDgv.Text = "دسته بندی ها"
        '
        'GrBoxShow
        '
        Me.GrBoxShow.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrBoxShow.Controls.Add(Me.BtnGetCategory2)
        Me.GrBoxShow.Controls.Add(Me.BtnGetCategory1)
        Me.GrBoxShow.Controls.Add(Me.Label10)
        Me.GrBoxShow.Controls.Add(Me.BtnSelectPic)
        Me.GrBoxShow.Controls.Add(Me.PCImage)
        Me.GrBoxShow.Controls.Add(Me.TextBox10)
        Me.GrBoxShow.Controls.Add(Me.TxtName)
        Me.GrBoxShow.Controls.Add(Me.TextBox8)
        Me.GrBoxShow.Controls.Add(Me.TextBox9)
        Me.GrBoxShow.Controls.Add(Me.CbCategory)
        Me.GrBoxShow.Controls.Add(Me.TextBox6)
        Me.GrBoxShow.Controls.Add(Me.TxtDesc)
        Me.GrBoxShow.Enabled = False
        Me.GrBoxShow.Location = New System.Drawing.Point(853, 5)
        Me.GrBoxShow.Name = "GrBoxShow"
        Me.GrBoxShow.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GrBoxShow.Size = New System.Drawing.Size(327, 595)
        Me.GrBoxShow.TabIndex = 69
        Me.GrBoxShow.TabStop = False
        Me.GrBoxShow.Text = "ثبت دسته بندی"
        '
        'BtnGetCategory2
        '
        Me.BtnGetCategory2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnGetCategory2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(186, Byte), Integer))
        Me.BtnGetCategory2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.BtnGetCategory2.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnGetCategory2.ForeColor = System.Drawing.Color.White
        Me.BtnGetCategory2.Location = New System.Drawing.Point(39, 559)
        Me.BtnGetCategory2.Name = "BtnGetCategory2"
        Me.BtnGetCategory2.Size = New System.Drawing.Size(148, 34)
        Me.BtnGetCategory2.TabIndex = 98
        Me.BtnGetCategory2.Text = "دریافت از کاتالوگ ساز جدید"
        Me.BtnGetCategory2.UseVisualStyleBackColor = False
        Me.BtnGetCategory2.Visible = False
        '
        'BtnGetCategory1
        '
        Me.BtnGetCategory1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnGetCategory1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(186, Byte), Integer))
        Me.BtnGetCategory1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.BtnGetCategory1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnGetCategory1.ForeColor = System.Drawing.Color.White
        Me.BtnGetCategory1.Location = New System.Drawing.Point(193, 559)
        Me.BtnGetCategory1.Name = "BtnGetCategory1"
        Me.BtnGetCategory1.Size = New System.Drawing.Size(128, 34)
        Me.BtnGetCategory1.TabIndex = 97
        Me.BtnGetCategory1.Text = "دریافت از کاتالوگ ساز"
        Me.BtnGetCategory1.UseVisualStyleBackColor = False
        Me.BtnGetCategory1.Visible = False
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(22, 249)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(282, 21)
        Me.Label10.TabIndex = 93
        Me.Label10.Text = "__________________________________"
        '
        'BtnNew
        '
        Me.BtnNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnNew.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(186, Byte), Integer))
        Me.BtnNew.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.BtnNew.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnNew.ForeColor = System.Drawing.Color.White
        Me.BtnNew.Location = New System.Drawing.Point(259, 25)
        Me.BtnNew.Name = "BtnNew"
        Me.BtnNew.Size = New System.Drawing.Size(64, 34)
        Me.BtnNew.TabIndex = 94
        Me.BtnNew.Text = "جدید"
        Me.BtnNew.UseVisualStyleBackColor = False
        '
        'BtnDelete
        '
        Me.BtnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnDelete.BackColor = System.Drawing.Color.DarkRed
        Me.BtnDelete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.BtnDelete.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnDelete.ForeColor = System.Drawing.Color.White
        Me.BtnDelete.Location = New System.Drawing.Point(131, 25)
        Me.BtnDelete.Name = "BtnDelete"
        Me.BtnDelete.Size = New System.Drawing.Size(64, 34)
        Me.BtnDelete.TabIndex = 95
        Me.BtnDelete.Text = "حذف"
        Me.BtnDelete.UseVisualStyleBackColor = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.BtnCancel)
        Me.GroupBox4.Controls.Add(Me.BtnDelete)
        Me.GroupBox4.Controls.Add(Me.BtnSave)
        Me.GroupBox4.Controls.Add(Me.BtnNew)
        Me.GroupBox4.Controls.Add(Me.BtnEdite)
        Me.GroupBox4.Location = New System.Drawing.Point(852, 599)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(327, 71)
        Me.GroupBox4.TabIndex = 71
        Me.GroupBox4.TabStop = False
        '
        'BtnCancel
        '
        Me.BtnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnCancel.BackColor = System.Drawing.Color.DarkRed
        Me.BtnCancel.Enabled = False
        Me.BtnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.BtnCancel.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnCancel.ForeColor = System.Drawing.Color.White
        Me.BtnCancel.Location = New System.Drawing.Point(3, 25)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(64, 34)
        Me.BtnCancel.TabIndex = 96
        Me.BtnCancel.Text = "لغو"
        Me.BtnCancel.UseVisualStyleBackColor = False
        '
        'FrmStoreCategory
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1184, 675)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GrBoxShow)
        Me.Controls.Add(Me.GrBoxDgv)
        Me.Controls.Add(Me.GrBoxTrv)
        Me.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "FrmStoreCategory"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "مدیریت دسته بندی"
        CType(Me.PCImage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrBoxTrv.ResumeLayout(False)
        Me.GrBoxDgv.ResumeLayout(False)
        Me.GrBoxShow.ResumeLayout(False)
        Me.GrBoxShow.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents BtnEdite As System.Windows.Forms.Button
    Public WithEvents CbCategory As System.Windows.Forms.ComboBox
    Friend WithEvents TxtDesc As System.Windows.Forms.TextBox
    Friend WithEvents TxtName As System.Windows.Forms.TextBox
    Public WithEvents DGV As System.Windows.Forms.DataGridView
    Public WithEvents TV As System.Windows.Forms.TreeView
    Friend WithEvents PCImage As System.Windows.Forms.PictureBox
    Friend WithEvents BtnSelectPic As System.Windows.Forms.Button
    Friend WithEvents GrBoxTrv As System.Windows.Forms.GroupBox
    Friend WithEvents GrBoxDgv As System.Windows.Forms.GroupBox
    Friend WithEvents GrBoxShow As System.Windows.Forms.GroupBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents BtnDelete As System.Windows.Forms.Button
    Friend WithEvents BtnNew As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
    Friend WithEvents ClnName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnSlug As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnCount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnParent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnImageUrl As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnLevel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnImage As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents ClnDesc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnIdWp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BtnGetCategory1 As System.Windows.Forms.Button
    Friend WithEvents BtnGetCategory2 As System.Windows.Forms.Button
End Class
