<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmTransferGroupP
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmTransferGroupP))
        Me.Grb1 = New System.Windows.Forms.GroupBox()
        Me.BtnSelect1 = New System.Windows.Forms.Button()
        Me.ChkAll1 = New System.Windows.Forms.CheckBox()
        Me.BtnSearch1 = New System.Windows.Forms.Button()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.ClnId1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnName1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnSelect1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CmbGrpupP1 = New System.Windows.Forms.ComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.BtnSearch2 = New System.Windows.Forms.Button()
        Me.DGV2 = New System.Windows.Forms.DataGridView()
        Me.ClnId2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnName2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CmbGrpupP2 = New System.Windows.Forms.ComboBox()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.Grb1.SuspendLayout()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DGV2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Grb1
        '
        Me.Grb1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grb1.Controls.Add(Me.BtnSelect1)
        Me.Grb1.Controls.Add(Me.ChkAll1)
        Me.Grb1.Controls.Add(Me.BtnSearch1)
        Me.Grb1.Controls.Add(Me.DGV1)
        Me.Grb1.Controls.Add(Me.Label1)
        Me.Grb1.Controls.Add(Me.CmbGrpupP1)
        Me.Grb1.Location = New System.Drawing.Point(438, 3)
        Me.Grb1.Name = "Grb1"
        Me.Grb1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Grb1.Size = New System.Drawing.Size(471, 526)
        Me.Grb1.TabIndex = 0
        Me.Grb1.TabStop = False
        Me.Grb1.Text = "مبدا"
        '
        'BtnSelect1
        '
        Me.BtnSelect1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSelect1.Location = New System.Drawing.Point(234, 486)
        Me.BtnSelect1.Name = "BtnSelect1"
        Me.BtnSelect1.Size = New System.Drawing.Size(111, 30)
        Me.BtnSelect1.TabIndex = 80
        Me.BtnSelect1.Text = "انتخاب پیشرفته"
        Me.BtnSelect1.UseVisualStyleBackColor = True
        '
        'ChkAll1
        '
        Me.ChkAll1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ChkAll1.AutoSize = True
        Me.ChkAll1.Location = New System.Drawing.Point(8, 495)
        Me.ChkAll1.Name = "ChkAll1"
        Me.ChkAll1.Size = New System.Drawing.Size(78, 23)
        Me.ChkAll1.TabIndex = 78
        Me.ChkAll1.Text = "انتخاب همه"
        Me.ChkAll1.UseVisualStyleBackColor = True
        '
        'BtnSearch1
        '
        Me.BtnSearch1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSearch1.Location = New System.Drawing.Point(351, 486)
        Me.BtnSearch1.Name = "BtnSearch1"
        Me.BtnSearch1.Size = New System.Drawing.Size(111, 30)
        Me.BtnSearch1.TabIndex = 79
        Me.BtnSearch1.Text = "جستجو"
        Me.BtnSearch1.UseVisualStyleBackColor = True
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToDeleteRows = False
        Me.DGV1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ClnId1, Me.ClnName1, Me.ClnSelect1})
        Me.DGV1.Location = New System.Drawing.Point(8, 69)
        Me.DGV1.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.DGV1.MultiSelect = False
        Me.DGV1.Name = "DGV1"
        Me.DGV1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DGV1.Size = New System.Drawing.Size(456, 409)
        Me.DGV1.TabIndex = 13
        '
        'ClnId1
        '
        Me.ClnId1.DataPropertyName = "Id"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.ClnId1.DefaultCellStyle = DataGridViewCellStyle2
        Me.ClnId1.HeaderText = "کد"
        Me.ClnId1.Name = "ClnId1"
        Me.ClnId1.ReadOnly = True
        Me.ClnId1.Width = 65
        '
        'ClnName1
        '
        Me.ClnName1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ClnName1.DataPropertyName = "Nam"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.ClnName1.DefaultCellStyle = DataGridViewCellStyle3
        Me.ClnName1.HeaderText = "نام طرف حساب"
        Me.ClnName1.Name = "ClnName1"
        Me.ClnName1.ReadOnly = True
        '
        'ClnSelect1
        '
        Me.ClnSelect1.HeaderText = "انتخاب"
        Me.ClnSelect1.Name = "ClnSelect1"
        Me.ClnSelect1.Width = 50
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(338, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(86, 21)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "گروه ویژه مبدا :"
        '
        'CmbGrpupP1
        '
        Me.CmbGrpupP1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbGrpupP1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CmbGrpupP1.FormattingEnabled = True
        Me.CmbGrpupP1.Location = New System.Drawing.Point(84, 24)
        Me.CmbGrpupP1.Name = "CmbGrpupP1"
        Me.CmbGrpupP1.Size = New System.Drawing.Size(250, 29)
        Me.CmbGrpupP1.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.BtnSearch2)
        Me.GroupBox1.Controls.Add(Me.DGV2)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.CmbGrpupP2)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox1.Size = New System.Drawing.Size(429, 526)
        Me.GroupBox1.TabIndex = 81
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "مقصد"
        '
        'BtnSearch2
        '
        Me.BtnSearch2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSearch2.Location = New System.Drawing.Point(309, 486)
        Me.BtnSearch2.Name = "BtnSearch2"
        Me.BtnSearch2.Size = New System.Drawing.Size(111, 30)
        Me.BtnSearch2.TabIndex = 79
        Me.BtnSearch2.Text = "جستجو"
        Me.BtnSearch2.UseVisualStyleBackColor = True
        '
        'DGV2
        '
        Me.DGV2.AllowUserToAddRows = False
        Me.DGV2.AllowUserToDeleteRows = False
        Me.DGV2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DGV2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ClnId2, Me.ClnName2})
        Me.DGV2.Location = New System.Drawing.Point(8, 69)
        Me.DGV2.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.DGV2.MultiSelect = False
        Me.DGV2.Name = "DGV2"
        Me.DGV2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DGV2.Size = New System.Drawing.Size(414, 409)
        Me.DGV2.TabIndex = 13
        '
        'ClnId2
        '
        Me.ClnId2.DataPropertyName = "Id"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.ClnId2.DefaultCellStyle = DataGridViewCellStyle5
        Me.ClnId2.HeaderText = "کد"
        Me.ClnId2.Name = "ClnId2"
        Me.ClnId2.ReadOnly = True
        Me.ClnId2.Width = 65
        '
        'ClnName2
        '
        Me.ClnName2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ClnName2.DataPropertyName = "Nam"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.ClnName2.DefaultCellStyle = DataGridViewCellStyle6
        Me.ClnName2.HeaderText = "نام طرف حساب"
        Me.ClnName2.Name = "ClnName2"
        Me.ClnName2.ReadOnly = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label2.Location = New System.Drawing.Point(323, 29)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(92, 21)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "گروه ویژه مقصد:"
        '
        'CmbGrpupP2
        '
        Me.CmbGrpupP2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbGrpupP2.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.CmbGrpupP2.FormattingEnabled = True
        Me.CmbGrpupP2.Location = New System.Drawing.Point(69, 24)
        Me.CmbGrpupP2.Name = "CmbGrpupP2"
        Me.CmbGrpupP2.Size = New System.Drawing.Size(250, 29)
        Me.CmbGrpupP2.TabIndex = 0
        '
        'BtnClose
        '
        Me.BtnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnClose.Location = New System.Drawing.Point(121, 535)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(111, 30)
        Me.BtnClose.TabIndex = 81
        Me.BtnClose.Text = "انصراف"
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'BtnSave
        '
        Me.BtnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnSave.Location = New System.Drawing.Point(7, 535)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(111, 30)
        Me.BtnSave.TabIndex = 81
        Me.BtnSave.Text = "اعمال تغییر"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'FrmTransferGroupP
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(914, 574)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Grb1)
        Me.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Bold)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.Name = "FrmTransferGroupP"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "تغییر گروهی گروه ویژه مشتریان"
        Me.Grb1.ResumeLayout(False)
        Me.Grb1.PerformLayout()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.DGV2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Grb1 As GroupBox
    Friend WithEvents Label1 As Label
    Friend WithEvents CmbGrpupP1 As ComboBox
    Friend WithEvents DGV1 As DataGridView
    Friend WithEvents BtnSelect1 As Button
    Friend WithEvents ChkAll1 As CheckBox
    Friend WithEvents BtnSearch1 As Button
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents BtnSearch2 As Button
    Friend WithEvents DGV2 As DataGridView
    Friend WithEvents Label2 As Label
    Friend WithEvents CmbGrpupP2 As ComboBox
    Friend WithEvents BtnClose As Button
    Friend WithEvents BtnSave As Button
    Friend WithEvents ClnId1 As DataGridViewTextBoxColumn
    Friend WithEvents ClnName1 As DataGridViewTextBoxColumn
    Friend WithEvents ClnSelect1 As DataGridViewCheckBoxColumn
    Friend WithEvents ClnId2 As DataGridViewTextBoxColumn
    Friend WithEvents ClnName2 As DataGridViewTextBoxColumn
End Class
