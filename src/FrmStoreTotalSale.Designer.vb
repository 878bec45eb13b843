<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmStoreTotalSale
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
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmStoreTotalSale))
        Me.GrbImage = New System.Windows.Forms.GroupBox()
        Me.BtnSerch = New System.Windows.Forms.Button()
        Me.BtnDelKala = New System.Windows.Forms.Button()
        Me.BtnAddKala = New System.Windows.Forms.Button()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.ClnIdKala = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnNameKala = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GrbImage.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GrbImage
        '
        Me.GrbImage.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrbImage.Controls.Add(Me.BtnSerch)
        Me.GrbImage.Controls.Add(Me.BtnDelKala)
        Me.GrbImage.Controls.Add(Me.BtnAddKala)
        Me.GrbImage.Location = New System.Drawing.Point(4, 2)
        Me.GrbImage.Name = "GrbImage"
        Me.GrbImage.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GrbImage.Size = New System.Drawing.Size(561, 79)
        Me.GrbImage.TabIndex = 54
        Me.GrbImage.TabStop = False
        Me.GrbImage.Text = "عملیات"
        '
        'BtnSerch
        '
        Me.BtnSerch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSerch.BackColor = System.Drawing.SystemColors.Control
        Me.BtnSerch.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.BtnSerch.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.BtnSerch.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnSerch.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.BtnSerch.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSerch.Location = New System.Drawing.Point(217, 28)
        Me.BtnSerch.Name = "BtnSerch"
        Me.BtnSerch.Size = New System.Drawing.Size(109, 33)
        Me.BtnSerch.TabIndex = 62
        Me.BtnSerch.Text = "جستجو"
        Me.BtnSerch.UseVisualStyleBackColor = False
        '
        'BtnDelKala
        '
        Me.BtnDelKala.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnDelKala.BackColor = System.Drawing.SystemColors.Control
        Me.BtnDelKala.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.BtnDelKala.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.BtnDelKala.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnDelKala.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.BtnDelKala.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnDelKala.Location = New System.Drawing.Point(328, 28)
        Me.BtnDelKala.Name = "BtnDelKala"
        Me.BtnDelKala.Size = New System.Drawing.Size(109, 33)
        Me.BtnDelKala.TabIndex = 61
        Me.BtnDelKala.Text = "حذف کالا"
        Me.BtnDelKala.UseVisualStyleBackColor = False
        '
        'BtnAddKala
        '
        Me.BtnAddKala.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnAddKala.BackColor = System.Drawing.SystemColors.Control
        Me.BtnAddKala.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.BtnAddKala.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.BtnAddKala.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnAddKala.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.BtnAddKala.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnAddKala.Location = New System.Drawing.Point(439, 28)
        Me.BtnAddKala.Name = "BtnAddKala"
        Me.BtnAddKala.Size = New System.Drawing.Size(109, 33)
        Me.BtnAddKala.TabIndex = 60
        Me.BtnAddKala.Text = "اضافه کردن کالا"
        Me.BtnAddKala.UseVisualStyleBackColor = False
        '
        'GroupBox8
        '
        Me.GroupBox8.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox8.Controls.Add(Me.DGV)
        Me.GroupBox8.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBox8.Location = New System.Drawing.Point(4, 87)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox8.Size = New System.Drawing.Size(561, 576)
        Me.GroupBox8.TabIndex = 55
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "لیست کالاهای عمده فروش"
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.AllowUserToResizeRows = False
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle13.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ClnIdKala, Me.ClnNameKala, Me.ClnId})
        Me.DGV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV.Location = New System.Drawing.Point(3, 25)
        Me.DGV.MultiSelect = False
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        Me.DGV.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DGV.Size = New System.Drawing.Size(555, 548)
        Me.DGV.TabIndex = 27
        '
        'ClnIdKala
        '
        Me.ClnIdKala.DataPropertyName = "IdKala"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ClnIdKala.DefaultCellStyle = DataGridViewCellStyle14
        Me.ClnIdKala.HeaderText = "کدکالا"
        Me.ClnIdKala.Name = "ClnIdKala"
        Me.ClnIdKala.ReadOnly = True
        Me.ClnIdKala.Width = 90
        '
        'ClnNameKala
        '
        Me.ClnNameKala.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ClnNameKala.DataPropertyName = "Nam"
        Me.ClnNameKala.HeaderText = "نام کالا"
        Me.ClnNameKala.Name = "ClnNameKala"
        Me.ClnNameKala.ReadOnly = True
        '
        'ClnId
        '
        Me.ClnId.DataPropertyName = "Id"
        Me.ClnId.HeaderText = "ClnId"
        Me.ClnId.Name = "ClnId"
        Me.ClnId.ReadOnly = True
        Me.ClnId.Visible = False
        '
        'FrmStoreTotalSale
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(571, 669)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.GrbImage)
        Me.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "FrmStoreTotalSale"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "کالاهای عمده فروش"
        Me.GrbImage.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GrbImage As System.Windows.Forms.GroupBox
    Friend WithEvents BtnSerch As System.Windows.Forms.Button
    Friend WithEvents BtnDelKala As System.Windows.Forms.Button
    Friend WithEvents BtnAddKala As System.Windows.Forms.Button
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents ClnIdKala As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnNameKala As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnId As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
