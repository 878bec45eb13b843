<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAppBanner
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmAppBanner))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.BtnDown = New System.Windows.Forms.Button()
        Me.BtnUp = New System.Windows.Forms.Button()
        Me.GroupBox19 = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.CmbTypeBaner = New System.Windows.Forms.ComboBox()
        Me.BtnAdd1 = New System.Windows.Forms.Button()
        Me.BtnSaveInPath = New System.Windows.Forms.Button()
        Me.BtnCancel1 = New System.Windows.Forms.Button()
        Me.BtnDel1 = New System.Windows.Forms.Button()
        Me.BtnSave1 = New System.Windows.Forms.Button()
        Me.Btnselect = New System.Windows.Forms.Button()
        Me.TxtLink1 = New System.Windows.Forms.TextBox()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.PicBox1 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ClnId1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnImage1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnLink1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnType1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnOrder1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox19.SuspendLayout()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BtnDown
        '
        Me.BtnDown.BackgroundImage = CType(resources.GetObject("BtnDown.BackgroundImage"), System.Drawing.Image)
        Me.BtnDown.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.BtnDown.FlatAppearance.BorderSize = 0
        Me.BtnDown.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnDown.Location = New System.Drawing.Point(8, 472)
        Me.BtnDown.Name = "BtnDown"
        Me.BtnDown.Size = New System.Drawing.Size(30, 31)
        Me.BtnDown.TabIndex = 29
        Me.BtnDown.UseVisualStyleBackColor = True
        '
        'BtnUp
        '
        Me.BtnUp.BackgroundImage = CType(resources.GetObject("BtnUp.BackgroundImage"), System.Drawing.Image)
        Me.BtnUp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.BtnUp.FlatAppearance.BorderSize = 0
        Me.BtnUp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnUp.Location = New System.Drawing.Point(7, 430)
        Me.BtnUp.Name = "BtnUp"
        Me.BtnUp.Size = New System.Drawing.Size(30, 31)
        Me.BtnUp.TabIndex = 28
        Me.BtnUp.UseVisualStyleBackColor = True
        '
        'GroupBox19
        '
        Me.GroupBox19.Controls.Add(Me.Label7)
        Me.GroupBox19.Controls.Add(Me.CmbTypeBaner)
        Me.GroupBox19.Controls.Add(Me.BtnAdd1)
        Me.GroupBox19.Controls.Add(Me.BtnSaveInPath)
        Me.GroupBox19.Controls.Add(Me.BtnCancel1)
        Me.GroupBox19.Controls.Add(Me.BtnDel1)
        Me.GroupBox19.Controls.Add(Me.BtnSave1)
        Me.GroupBox19.Controls.Add(Me.Btnselect)
        Me.GroupBox19.Location = New System.Drawing.Point(6, 263)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(571, 59)
        Me.GroupBox19.TabIndex = 27
        Me.GroupBox19.TabStop = False
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(115, 25)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(55, 21)
        Me.Label7.TabIndex = 52
        Me.Label7.Text = "جایگاه بنر"
        '
        'CmbTypeBaner
        '
        Me.CmbTypeBaner.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmbTypeBaner.Enabled = False
        Me.CmbTypeBaner.FormattingEnabled = True
        Me.CmbTypeBaner.Location = New System.Drawing.Point(12, 20)
        Me.CmbTypeBaner.Name = "CmbTypeBaner"
        Me.CmbTypeBaner.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmbTypeBaner.Size = New System.Drawing.Size(99, 29)
        Me.CmbTypeBaner.TabIndex = 22
        '
        'BtnAdd1
        '
        Me.BtnAdd1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnAdd1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnAdd1.Location = New System.Drawing.Point(500, 20)
        Me.BtnAdd1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnAdd1.Name = "BtnAdd1"
        Me.BtnAdd1.Size = New System.Drawing.Size(68, 30)
        Me.BtnAdd1.TabIndex = 15
        Me.BtnAdd1.Text = "جديد"
        Me.BtnAdd1.UseVisualStyleBackColor = True
        '
        'BtnSaveInPath
        '
        Me.BtnSaveInPath.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnSaveInPath.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSaveInPath.Location = New System.Drawing.Point(174, 20)
        Me.BtnSaveInPath.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnSaveInPath.Name = "BtnSaveInPath"
        Me.BtnSaveInPath.Size = New System.Drawing.Size(125, 30)
        Me.BtnSaveInPath.TabIndex = 20
        Me.BtnSaveInPath.Text = "ذخیره بنرها در مسیر"
        Me.BtnSaveInPath.UseVisualStyleBackColor = True
        '
        'BtnCancel1
        '
        Me.BtnCancel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnCancel1.Enabled = False
        Me.BtnCancel1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnCancel1.Location = New System.Drawing.Point(299, 20)
        Me.BtnCancel1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnCancel1.Name = "BtnCancel1"
        Me.BtnCancel1.Size = New System.Drawing.Size(68, 30)
        Me.BtnCancel1.TabIndex = 21
        Me.BtnCancel1.Text = "لغو"
        Me.BtnCancel1.UseVisualStyleBackColor = True
        '
        'BtnDel1
        '
        Me.BtnDel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnDel1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnDel1.Location = New System.Drawing.Point(433, 20)
        Me.BtnDel1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnDel1.Name = "BtnDel1"
        Me.BtnDel1.Size = New System.Drawing.Size(68, 30)
        Me.BtnDel1.TabIndex = 16
        Me.BtnDel1.Text = "حذف"
        Me.BtnDel1.UseVisualStyleBackColor = True
        '
        'BtnSave1
        '
        Me.BtnSave1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSave1.Enabled = False
        Me.BtnSave1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSave1.Location = New System.Drawing.Point(366, 20)
        Me.BtnSave1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnSave1.Name = "BtnSave1"
        Me.BtnSave1.Size = New System.Drawing.Size(68, 30)
        Me.BtnSave1.TabIndex = 18
        Me.BtnSave1.Text = "ذخيره"
        Me.BtnSave1.UseVisualStyleBackColor = True
        '
        'Btnselect
        '
        Me.Btnselect.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Btnselect.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btnselect.Location = New System.Drawing.Point(501, 20)
        Me.Btnselect.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Btnselect.Name = "Btnselect"
        Me.Btnselect.Size = New System.Drawing.Size(68, 30)
        Me.Btnselect.TabIndex = 53
        Me.Btnselect.Text = "انتخاب"
        Me.Btnselect.UseVisualStyleBackColor = True
        '
        'TxtLink1
        '
        Me.TxtLink1.Enabled = False
        Me.TxtLink1.Location = New System.Drawing.Point(59, 226)
        Me.TxtLink1.Name = "TxtLink1"
        Me.TxtLink1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtLink1.Size = New System.Drawing.Size(282, 29)
        Me.TxtLink1.TabIndex = 19
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ClnId1, Me.ClnImage1, Me.ClnLink1, Me.ClnType1, Me.ClnOrder1})
        Me.DGV1.Location = New System.Drawing.Point(45, 328)
        Me.DGV1.MultiSelect = False
        Me.DGV1.Name = "DGV1"
        Me.DGV1.ReadOnly = True
        Me.DGV1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DGV1.Size = New System.Drawing.Size(530, 258)
        Me.DGV1.TabIndex = 15
        '
        'PicBox1
        '
        Me.PicBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PicBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicBox1.Location = New System.Drawing.Point(6, 10)
        Me.PicBox1.Name = "PicBox1"
        Me.PicBox1.Size = New System.Drawing.Size(571, 247)
        Me.PicBox1.TabIndex = 0
        Me.PicBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Brown
        Me.Label1.Location = New System.Drawing.Point(266, 594)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(302, 21)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "بنر انتخابی باید در ابعادی با طول 700 و عرض 300 پیکسل باشد."
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Gainsboro
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(14, 229)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(39, 21)
        Me.Label4.TabIndex = 31
        Me.Label4.Text = "لینک :"
        '
        'ClnId1
        '
        Me.ClnId1.DataPropertyName = "Id"
        Me.ClnId1.HeaderText = "ClnId"
        Me.ClnId1.Name = "ClnId1"
        Me.ClnId1.ReadOnly = True
        Me.ClnId1.Visible = False
        '
        'ClnImage1
        '
        Me.ClnImage1.DataPropertyName = "BannerImage"
        Me.ClnImage1.HeaderText = "ClnImage"
        Me.ClnImage1.Name = "ClnImage1"
        Me.ClnImage1.ReadOnly = True
        Me.ClnImage1.Visible = False
        '
        'ClnLink1
        '
        Me.ClnLink1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ClnLink1.DataPropertyName = "BannerLink"
        Me.ClnLink1.HeaderText = "لینک بنر"
        Me.ClnLink1.Name = "ClnLink1"
        Me.ClnLink1.ReadOnly = True
        '
        'ClnType1
        '
        Me.ClnType1.DataPropertyName = "BannerType"
        Me.ClnType1.HeaderText = "جایگاه بنر"
        Me.ClnType1.Name = "ClnType1"
        Me.ClnType1.ReadOnly = True
        Me.ClnType1.Width = 85
        '
        'ClnOrder1
        '
        Me.ClnOrder1.DataPropertyName = "BannerOrder"
        Me.ClnOrder1.HeaderText = "ترتیب"
        Me.ClnOrder1.Name = "ClnOrder1"
        Me.ClnOrder1.ReadOnly = True
        Me.ClnOrder1.Visible = False
        Me.ClnOrder1.Width = 65
        '
        'FrmAppBanner
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(580, 619)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.GroupBox19)
        Me.Controls.Add(Me.TxtLink1)
        Me.Controls.Add(Me.BtnDown)
        Me.Controls.Add(Me.PicBox1)
        Me.Controls.Add(Me.BtnUp)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.DGV1)
        Me.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.Name = "FrmAppBanner"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "انتخاب بنر"
        Me.GroupBox19.ResumeLayout(False)
        Me.GroupBox19.PerformLayout()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PicBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents BtnSave1 As System.Windows.Forms.Button
    Friend WithEvents BtnAdd1 As System.Windows.Forms.Button
    Friend WithEvents TxtLink1 As System.Windows.Forms.TextBox
    Friend WithEvents BtnCancel1 As System.Windows.Forms.Button
    Friend WithEvents BtnDel1 As System.Windows.Forms.Button
    Friend WithEvents BtnSaveInPath As System.Windows.Forms.Button
    Friend WithEvents GroupBox19 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnDown As System.Windows.Forms.Button
    Friend WithEvents BtnUp As System.Windows.Forms.Button
    Friend WithEvents CmbTypeBaner As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Btnselect As System.Windows.Forms.Button
    Friend WithEvents ClnId1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnImage1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnLink1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnType1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnOrder1 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
