<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCatalogSuggestKala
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmCatalogSuggestKala))
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.GrbImage = New System.Windows.Forms.GroupBox()
        Me.BtnSerch = New System.Windows.Forms.Button()
        Me.BtnDelKala = New System.Windows.Forms.Button()
        Me.BtnAddKala = New System.Windows.Forms.Button()
        Me.ClnRadif = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnIdKala = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnNameKala = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnCategoryName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox8.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrbImage.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox8
        '
        Me.GroupBox8.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox8.Controls.Add(Me.DGV)
        Me.GroupBox8.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GroupBox8.Location = New System.Drawing.Point(7, 88)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox8.Size = New System.Drawing.Size(703, 468)
        Me.GroupBox8.TabIndex = 32
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "لیست کالاهای پیشنهادی"
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ClnRadif, Me.ClnIdKala, Me.ClnNameKala, Me.ClnCategoryName, Me.ClnId})
        Me.DGV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV.Location = New System.Drawing.Point(3, 25)
        Me.DGV.MultiSelect = False
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        Me.DGV.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DGV.RowHeadersVisible = False
        Me.DGV.Size = New System.Drawing.Size(697, 440)
        Me.DGV.TabIndex = 27
        '
        'GrbImage
        '
        Me.GrbImage.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrbImage.Controls.Add(Me.BtnSerch)
        Me.GrbImage.Controls.Add(Me.BtnDelKala)
        Me.GrbImage.Controls.Add(Me.BtnAddKala)
        Me.GrbImage.Location = New System.Drawing.Point(7, 2)
        Me.GrbImage.Name = "GrbImage"
        Me.GrbImage.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GrbImage.Size = New System.Drawing.Size(703, 80)
        Me.GrbImage.TabIndex = 53
        Me.GrbImage.TabStop = False
        Me.GrbImage.Text = "عملیات"
        '
        'BtnSerch
        '
        Me.BtnSerch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSerch.BackColor = System.Drawing.SystemColors.Control
        Me.BtnSerch.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.BtnSerch.Font = New System.Drawing.Font("B Traffic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BtnSerch.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.BtnSerch.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSerch.Location = New System.Drawing.Point(361, 31)
        Me.BtnSerch.Name = "BtnSerch"
        Me.BtnSerch.Size = New System.Drawing.Size(109, 30)
        Me.BtnSerch.TabIndex = 62
        Me.BtnSerch.Text = "جستجو"
        Me.BtnSerch.UseVisualStyleBackColor = False
        '
        'BtnDelKala
        '
        Me.BtnDelKala.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnDelKala.BackColor = System.Drawing.SystemColors.Control
        Me.BtnDelKala.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.BtnDelKala.Font = New System.Drawing.Font("B Traffic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BtnDelKala.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.BtnDelKala.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnDelKala.Location = New System.Drawing.Point(472, 31)
        Me.BtnDelKala.Name = "BtnDelKala"
        Me.BtnDelKala.Size = New System.Drawing.Size(109, 30)
        Me.BtnDelKala.TabIndex = 61
        Me.BtnDelKala.Text = "حذف کالا"
        Me.BtnDelKala.UseVisualStyleBackColor = False
        '
        'BtnAddKala
        '
        Me.BtnAddKala.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnAddKala.BackColor = System.Drawing.SystemColors.Control
        Me.BtnAddKala.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.BtnAddKala.Font = New System.Drawing.Font("B Traffic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BtnAddKala.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.BtnAddKala.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnAddKala.Location = New System.Drawing.Point(583, 31)
        Me.BtnAddKala.Name = "BtnAddKala"
        Me.BtnAddKala.Size = New System.Drawing.Size(109, 30)
        Me.BtnAddKala.TabIndex = 60
        Me.BtnAddKala.Text = "اضافه کردن کالا"
        Me.BtnAddKala.UseVisualStyleBackColor = False
        '
        'ClnRadif
        '
        Me.ClnRadif.HeaderText = "ردیف"
        Me.ClnRadif.Name = "ClnRadif"
        Me.ClnRadif.ReadOnly = True
        Me.ClnRadif.Width = 55
        '
        'ClnIdKala
        '
        Me.ClnIdKala.DataPropertyName = "IdKala"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ClnIdKala.DefaultCellStyle = DataGridViewCellStyle2
        Me.ClnIdKala.HeaderText = "کدکالا"
        Me.ClnIdKala.Name = "ClnIdKala"
        Me.ClnIdKala.ReadOnly = True
        '
        'ClnNameKala
        '
        Me.ClnNameKala.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ClnNameKala.DataPropertyName = "NameKala"
        Me.ClnNameKala.HeaderText = "نام کالا"
        Me.ClnNameKala.Name = "ClnNameKala"
        Me.ClnNameKala.ReadOnly = True
        '
        'ClnCategoryName
        '
        Me.ClnCategoryName.DataPropertyName = "CategoryName"
        Me.ClnCategoryName.HeaderText = "نام دسته بندی"
        Me.ClnCategoryName.Name = "ClnCategoryName"
        Me.ClnCategoryName.ReadOnly = True
        Me.ClnCategoryName.Width = 180
        '
        'ClnId
        '
        Me.ClnId.DataPropertyName = "Id"
        Me.ClnId.HeaderText = "ClnId"
        Me.ClnId.Name = "ClnId"
        Me.ClnId.ReadOnly = True
        Me.ClnId.Visible = False
        '
        'FrmCatalogSuggestKala
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(717, 561)
        Me.Controls.Add(Me.GrbImage)
        Me.Controls.Add(Me.GroupBox8)
        Me.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.Name = "FrmCatalogSuggestKala"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "کالاهای پیشنهادی"
        Me.GroupBox8.ResumeLayout(False)
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrbImage.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents GrbImage As System.Windows.Forms.GroupBox
    Friend WithEvents BtnDelKala As System.Windows.Forms.Button
    Friend WithEvents BtnAddKala As System.Windows.Forms.Button
    Friend WithEvents BtnSerch As System.Windows.Forms.Button
    Friend WithEvents ClnRadif As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnIdKala As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnNameKala As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnCategoryName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnId As DataGridViewTextBoxColumn
End Class
