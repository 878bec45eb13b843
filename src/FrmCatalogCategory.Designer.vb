<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCatalogCategory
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmCatalogCategory))
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.BtnDelete = New System.Windows.Forms.Button()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnNew = New System.Windows.Forms.Button()
        Me.BtnEdite = New System.Windows.Forms.Button()
        Me.GrBoxShow = New System.Windows.Forms.GroupBox()
        Me.TxtManualCode = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.BtnSelectPic = New System.Windows.Forms.Button()
        Me.PCImage = New System.Windows.Forms.PictureBox()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.TxtName = New System.Windows.Forms.TextBox()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.CbCategory = New System.Windows.Forms.ComboBox()
        Me.GrBoxDgv = New System.Windows.Forms.GroupBox()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.GrBoxTrv = New System.Windows.Forms.GroupBox()
        Me.TV = New System.Windows.Forms.TreeView()
        Me.ClnName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnManualCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnParent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnLevel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnImage = New System.Windows.Forms.DataGridViewImageColumn()
        Me.GroupBox4.SuspendLayout()
        Me.GrBoxShow.SuspendLayout()
        CType(Me.PCImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrBoxDgv.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrBoxTrv.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.BtnCancel)
        Me.GroupBox4.Controls.Add(Me.BtnDelete)
        Me.GroupBox4.Controls.Add(Me.BtnSave)
        Me.GroupBox4.Controls.Add(Me.BtnNew)
        Me.GroupBox4.Controls.Add(Me.BtnEdite)
        Me.GroupBox4.Location = New System.Drawing.Point(853, 587)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(327, 83)
        Me.GroupBox4.TabIndex = 75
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
        Me.BtnCancel.Location = New System.Drawing.Point(3, 30)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(64, 34)
        Me.BtnCancel.TabIndex = 96
        Me.BtnCancel.Text = "لغو"
        Me.BtnCancel.UseVisualStyleBackColor = False
        '
        'BtnDelete
        '
        Me.BtnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnDelete.BackColor = System.Drawing.Color.DarkRed
        Me.BtnDelete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.BtnDelete.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnDelete.ForeColor = System.Drawing.Color.White
        Me.BtnDelete.Location = New System.Drawing.Point(131, 30)
        Me.BtnDelete.Name = "BtnDelete"
        Me.BtnDelete.Size = New System.Drawing.Size(64, 34)
        Me.BtnDelete.TabIndex = 95
        Me.BtnDelete.Text = "حذف"
        Me.BtnDelete.UseVisualStyleBackColor = False
        '
        'BtnSave
        '
        Me.BtnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSave.BackColor = System.Drawing.Color.DarkRed
        Me.BtnSave.Enabled = False
        Me.BtnSave.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.BtnSave.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnSave.ForeColor = System.Drawing.Color.White
        Me.BtnSave.Location = New System.Drawing.Point(67, 30)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(64, 34)
        Me.BtnSave.TabIndex = 57
        Me.BtnSave.Text = "ذخیره"
        Me.BtnSave.UseVisualStyleBackColor = False
        '
        'BtnNew
        '
        Me.BtnNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnNew.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(186, Byte), Integer))
        Me.BtnNew.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.BtnNew.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnNew.ForeColor = System.Drawing.Color.White
        Me.BtnNew.Location = New System.Drawing.Point(259, 30)
        Me.BtnNew.Name = "BtnNew"
        Me.BtnNew.Size = New System.Drawing.Size(64, 34)
        Me.BtnNew.TabIndex = 94
        Me.BtnNew.Text = "جدید"
        Me.BtnNew.UseVisualStyleBackColor = False
        '
        'BtnEdite
        '
        Me.BtnEdite.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnEdite.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(186, Byte), Integer))
        Me.BtnEdite.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.BtnEdite.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnEdite.ForeColor = System.Drawing.Color.White
        Me.BtnEdite.Location = New System.Drawing.Point(195, 30)
        Me.BtnEdite.Name = "BtnEdite"
        Me.BtnEdite.Size = New System.Drawing.Size(64, 34)
        Me.BtnEdite.TabIndex = 56
        Me.BtnEdite.Text = "ویرایش"
        Me.BtnEdite.UseVisualStyleBackColor = False
        '
        'GrBoxShow
        '
        Me.GrBoxShow.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrBoxShow.Controls.Add(Me.TxtManualCode)
        Me.GrBoxShow.Controls.Add(Me.TextBox2)
        Me.GrBoxShow.Controls.Add(Me.Label10)
        Me.GrBoxShow.Controls.Add(Me.BtnSelectPic)
        Me.GrBoxShow.Controls.Add(Me.PCImage)
        Me.GrBoxShow.Controls.Add(Me.TextBox10)
        Me.GrBoxShow.Controls.Add(Me.TxtName)
        Me.GrBoxShow.Controls.Add(Me.TextBox9)
        Me.GrBoxShow.Controls.Add(Me.CbCategory)
        Me.GrBoxShow.Enabled = False
        Me.GrBoxShow.Location = New System.Drawing.Point(854, 5)
        Me.GrBoxShow.Name = "GrBoxShow"
        Me.GrBoxShow.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GrBoxShow.Size = New System.Drawing.Size(327, 583)
        Me.GrBoxShow.TabIndex = 74
        Me.GrBoxShow.TabStop = False
        Me.GrBoxShow.Text = "ثبت دسته بندی"
        '
        'TxtManualCode
        '
        Me.TxtManualCode.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtManualCode.Location = New System.Drawing.Point(23, 395)
        Me.TxtManualCode.Name = "TxtManualCode"
        Me.TxtManualCode.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtManualCode.Size = New System.Drawing.Size(281, 29)
        Me.TxtManualCode.TabIndex = 94
        '
        'TextBox2
        '
        Me.TextBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox2.BackColor = System.Drawing.Color.White
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox2.Location = New System.Drawing.Point(124, 366)
        Me.TextBox2.Multiline = True
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TextBox2.Size = New System.Drawing.Size(177, 28)
        Me.TextBox2.TabIndex = 95
        Me.TextBox2.Text = "کد دستی"
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(22, 263)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(282, 21)
        Me.Label10.TabIndex = 93
        Me.Label10.Text = "__________________________________"
        '
        'BtnSelectPic
        '
        Me.BtnSelectPic.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSelectPic.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(186, Byte), Integer))
        Me.BtnSelectPic.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.BtnSelectPic.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnSelectPic.ForeColor = System.Drawing.Color.White
        Me.BtnSelectPic.Location = New System.Drawing.Point(125, 230)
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
        Me.PCImage.Location = New System.Drawing.Point(71, 27)
        Me.PCImage.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.PCImage.Name = "PCImage"
        Me.PCImage.Size = New System.Drawing.Size(193, 193)
        Me.PCImage.TabIndex = 71
        Me.PCImage.TabStop = False
        '
        'TextBox10
        '
        Me.TextBox10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox10.BackColor = System.Drawing.Color.White
        Me.TextBox10.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox10.Location = New System.Drawing.Point(153, 452)
        Me.TextBox10.Multiline = True
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TextBox10.Size = New System.Drawing.Size(152, 29)
        Me.TextBox10.TabIndex = 68
        Me.TextBox10.Text = "دسته بندی مادر"
        '
        'TxtName
        '
        Me.TxtName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtName.Location = New System.Drawing.Point(23, 314)
        Me.TxtName.Name = "TxtName"
        Me.TxtName.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtName.Size = New System.Drawing.Size(281, 29)
        Me.TxtName.TabIndex = 49
        '
        'TextBox9
        '
        Me.TextBox9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox9.BackColor = System.Drawing.Color.White
        Me.TextBox9.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox9.Location = New System.Drawing.Point(124, 285)
        Me.TextBox9.Multiline = True
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TextBox9.Size = New System.Drawing.Size(177, 28)
        Me.TextBox9.TabIndex = 67
        Me.TextBox9.Text = "نام"
        '
        'CbCategory
        '
        Me.CbCategory.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CbCategory.BackColor = System.Drawing.Color.White
        Me.CbCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbCategory.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CbCategory.FormattingEnabled = True
        Me.CbCategory.Location = New System.Drawing.Point(22, 484)
        Me.CbCategory.Name = "CbCategory"
        Me.CbCategory.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CbCategory.Size = New System.Drawing.Size(282, 29)
        Me.CbCategory.TabIndex = 55
        '
        'GrBoxDgv
        '
        Me.GrBoxDgv.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrBoxDgv.Controls.Add(Me.DGV)
        Me.GrBoxDgv.Location = New System.Drawing.Point(344, 5)
        Me.GrBoxDgv.Name = "GrBoxDgv"
        Me.GrBoxDgv.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GrBoxDgv.Size = New System.Drawing.Size(505, 665)
        Me.GrBoxDgv.TabIndex = 73
        Me.GrBoxDgv.TabStop = False
        Me.GrBoxDgv.Text = "دسته بندی ها"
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
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ClnName, Me.ClnManualCode, Me.ClnId, Me.ClnParent, Me.ClnLevel, Me.ClnImage})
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
        'GrBoxTrv
        '
        Me.GrBoxTrv.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GrBoxTrv.Controls.Add(Me.TV)
        Me.GrBoxTrv.Location = New System.Drawing.Point(4, 5)
        Me.GrBoxTrv.Name = "GrBoxTrv"
        Me.GrBoxTrv.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GrBoxTrv.Size = New System.Drawing.Size(334, 665)
        Me.GrBoxTrv.TabIndex = 72
        Me.GrBoxTrv.TabStop = False
        Me.GrBoxTrv.Text = "نمایش دسته بندی ها"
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
        'ClnManualCode
        '
        Me.ClnManualCode.HeaderText = "کد دستی"
        Me.ClnManualCode.Name = "ClnManualCode"
        Me.ClnManualCode.ReadOnly = True
        Me.ClnManualCode.Width = 110
        '
        'ClnId
        '
        Me.ClnId.DataPropertyName = "term_Id"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.BottomLeft
        Me.ClnId.DefaultCellStyle = DataGridViewCellStyle5
        Me.ClnId.HeaderText = "ClnId"
        Me.ClnId.Name = "ClnId"
        Me.ClnId.Visible = False
        '
        'ClnParent
        '
        Me.ClnParent.HeaderText = "ClnParent"
        Me.ClnParent.Name = "ClnParent"
        Me.ClnParent.Visible = False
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
        'FrmCatalogCategory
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
        Me.Name = "FrmCatalogCategory"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ثبت دسته بندی کاتالوگ ساز"
        Me.GroupBox4.ResumeLayout(False)
        Me.GrBoxShow.ResumeLayout(False)
        Me.GrBoxShow.PerformLayout()
        CType(Me.PCImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrBoxDgv.ResumeLayout(False)
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrBoxTrv.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
    Friend WithEvents BtnDelete As System.Windows.Forms.Button
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents BtnNew As System.Windows.Forms.Button
    Friend WithEvents BtnEdite As System.Windows.Forms.Button
    Friend WithEvents GrBoxShow As System.Windows.Forms.GroupBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents BtnSelectPic As System.Windows.Forms.Button
    Friend WithEvents PCImage As System.Windows.Forms.PictureBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TxtName As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Public WithEvents CbCategory As System.Windows.Forms.ComboBox
    Friend WithEvents GrBoxDgv As System.Windows.Forms.GroupBox
    Public WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents GrBoxTrv As System.Windows.Forms.GroupBox
    Public WithEvents TV As System.Windows.Forms.TreeView
    Friend WithEvents TxtManualCode As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents ClnName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnManualCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnParent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnLevel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnImage As System.Windows.Forms.DataGridViewImageColumn
End Class
