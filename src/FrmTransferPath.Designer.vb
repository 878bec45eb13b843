<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmTransferPath
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmTransferPath))
        Me.Grb1 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CmbPart1 = New System.Windows.Forms.ComboBox()
        Me.BtnSelect1 = New System.Windows.Forms.Button()
        Me.CmbCity1 = New System.Windows.Forms.ComboBox()
        Me.ChkAll1 = New System.Windows.Forms.CheckBox()
        Me.BtnSearch1 = New System.Windows.Forms.Button()
        Me.CmbOstan1 = New System.Windows.Forms.ComboBox()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.ClnId1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnName1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnSelect1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.CmbPart2 = New System.Windows.Forms.ComboBox()
        Me.CmbCity2 = New System.Windows.Forms.ComboBox()
        Me.BtnSearch2 = New System.Windows.Forms.Button()
        Me.CmbOstan2 = New System.Windows.Forms.ComboBox()
        Me.DGV2 = New System.Windows.Forms.DataGridView()
        Me.ClnId2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnName2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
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
        Me.Grb1.Controls.Add(Me.Label3)
        Me.Grb1.Controls.Add(Me.Label2)
        Me.Grb1.Controls.Add(Me.Label1)
        Me.Grb1.Controls.Add(Me.CmbPart1)
        Me.Grb1.Controls.Add(Me.BtnSelect1)
        Me.Grb1.Controls.Add(Me.CmbCity1)
        Me.Grb1.Controls.Add(Me.ChkAll1)
        Me.Grb1.Controls.Add(Me.BtnSearch1)
        Me.Grb1.Controls.Add(Me.CmbOstan1)
        Me.Grb1.Controls.Add(Me.DGV1)
        Me.Grb1.Location = New System.Drawing.Point(438, 3)
        Me.Grb1.Name = "Grb1"
        Me.Grb1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Grb1.Size = New System.Drawing.Size(471, 540)
        Me.Grb1.TabIndex = 1
        Me.Grb1.TabStop = False
        Me.Grb1.Text = "مبدا"
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label3.Location = New System.Drawing.Point(402, 66)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 21)
        Me.Label3.TabIndex = 86
        Me.Label3.Text = "مسیر مبدا :"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label2.Location = New System.Drawing.Point(180, 29)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 21)
        Me.Label2.TabIndex = 85
        Me.Label2.Text = "شهرستان :"
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(413, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(42, 21)
        Me.Label1.TabIndex = 84
        Me.Label1.Text = "استان :"
        '
        'CmbPart1
        '
        Me.CmbPart1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmbPart1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbPart1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CmbPart1.FormattingEnabled = True
        Me.CmbPart1.Location = New System.Drawing.Point(15, 62)
        Me.CmbPart1.Name = "CmbPart1"
        Me.CmbPart1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmbPart1.Size = New System.Drawing.Size(383, 29)
        Me.CmbPart1.TabIndex = 83
        '
        'BtnSelect1
        '
        Me.BtnSelect1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSelect1.Location = New System.Drawing.Point(234, 503)
        Me.BtnSelect1.Name = "BtnSelect1"
        Me.BtnSelect1.Size = New System.Drawing.Size(111, 30)
        Me.BtnSelect1.TabIndex = 80
        Me.BtnSelect1.Text = "انتخاب پیشرفته"
        Me.BtnSelect1.UseVisualStyleBackColor = True
        '
        'CmbCity1
        '
        Me.CmbCity1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmbCity1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCity1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CmbCity1.FormattingEnabled = True
        Me.CmbCity1.Location = New System.Drawing.Point(15, 25)
        Me.CmbCity1.Name = "CmbCity1"
        Me.CmbCity1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmbCity1.Size = New System.Drawing.Size(161, 29)
        Me.CmbCity1.TabIndex = 82
        '
        'ChkAll1
        '
        Me.ChkAll1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ChkAll1.AutoSize = True
        Me.ChkAll1.Location = New System.Drawing.Point(8, 510)
        Me.ChkAll1.Name = "ChkAll1"
        Me.ChkAll1.Size = New System.Drawing.Size(78, 23)
        Me.ChkAll1.TabIndex = 78
        Me.ChkAll1.Text = "انتخاب همه"
        Me.ChkAll1.UseVisualStyleBackColor = True
        '
        'BtnSearch1
        '
        Me.BtnSearch1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSearch1.Location = New System.Drawing.Point(351, 503)
        Me.BtnSearch1.Name = "BtnSearch1"
        Me.BtnSearch1.Size = New System.Drawing.Size(111, 30)
        Me.BtnSearch1.TabIndex = 79
        Me.BtnSearch1.Text = "جستجو"
        Me.BtnSearch1.UseVisualStyleBackColor = True
        '
        'CmbOstan1
        '
        Me.CmbOstan1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmbOstan1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbOstan1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CmbOstan1.FormattingEnabled = True
        Me.CmbOstan1.Location = New System.Drawing.Point(246, 25)
        Me.CmbOstan1.Name = "CmbOstan1"
        Me.CmbOstan1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmbOstan1.Size = New System.Drawing.Size(152, 29)
        Me.CmbOstan1.TabIndex = 81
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
        Me.DGV1.Location = New System.Drawing.Point(8, 103)
        Me.DGV1.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.DGV1.MultiSelect = False
        Me.DGV1.Name = "DGV1"
        Me.DGV1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DGV1.Size = New System.Drawing.Size(456, 393)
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
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.CmbPart2)
        Me.GroupBox1.Controls.Add(Me.CmbCity2)
        Me.GroupBox1.Controls.Add(Me.BtnSearch2)
        Me.GroupBox1.Controls.Add(Me.CmbOstan2)
        Me.GroupBox1.Controls.Add(Me.DGV2)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox1.Size = New System.Drawing.Size(420, 540)
        Me.GroupBox1.TabIndex = 87
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "مقصد"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label4.Location = New System.Drawing.Point(342, 67)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(74, 21)
        Me.Label4.TabIndex = 86
        Me.Label4.Text = "مسیر مقصد :"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label5.Location = New System.Drawing.Point(140, 29)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(60, 21)
        Me.Label5.TabIndex = 85
        Me.Label5.Text = "شهرستان :"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label6.Location = New System.Drawing.Point(368, 30)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(42, 21)
        Me.Label6.TabIndex = 84
        Me.Label6.Text = "استان :"
        '
        'CmbPart2
        '
        Me.CmbPart2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmbPart2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbPart2.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CmbPart2.FormattingEnabled = True
        Me.CmbPart2.Location = New System.Drawing.Point(6, 62)
        Me.CmbPart2.Name = "CmbPart2"
        Me.CmbPart2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmbPart2.Size = New System.Drawing.Size(334, 29)
        Me.CmbPart2.TabIndex = 83
        '
        'CmbCity2
        '
        Me.CmbCity2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmbCity2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCity2.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CmbCity2.FormattingEnabled = True
        Me.CmbCity2.Location = New System.Drawing.Point(6, 25)
        Me.CmbCity2.Name = "CmbCity2"
        Me.CmbCity2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmbCity2.Size = New System.Drawing.Size(129, 29)
        Me.CmbCity2.TabIndex = 82
        '
        'BtnSearch2
        '
        Me.BtnSearch2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSearch2.Location = New System.Drawing.Point(300, 503)
        Me.BtnSearch2.Name = "BtnSearch2"
        Me.BtnSearch2.Size = New System.Drawing.Size(111, 30)
        Me.BtnSearch2.TabIndex = 79
        Me.BtnSearch2.Text = "جستجو"
        Me.BtnSearch2.UseVisualStyleBackColor = True
        '
        'CmbOstan2
        '
        Me.CmbOstan2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmbOstan2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbOstan2.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CmbOstan2.FormattingEnabled = True
        Me.CmbOstan2.Location = New System.Drawing.Point(205, 25)
        Me.CmbOstan2.Name = "CmbOstan2"
        Me.CmbOstan2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmbOstan2.Size = New System.Drawing.Size(135, 29)
        Me.CmbOstan2.TabIndex = 81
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
        Me.DGV2.Location = New System.Drawing.Point(8, 103)
        Me.DGV2.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.DGV2.MultiSelect = False
        Me.DGV2.Name = "DGV2"
        Me.DGV2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DGV2.Size = New System.Drawing.Size(405, 393)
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
        'BtnSave
        '
        Me.BtnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnSave.Location = New System.Drawing.Point(13, 550)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(111, 30)
        Me.BtnSave.TabIndex = 88
        Me.BtnSave.Text = "اعمال تغییر"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'BtnClose
        '
        Me.BtnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnClose.Location = New System.Drawing.Point(127, 550)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(111, 30)
        Me.BtnClose.TabIndex = 89
        Me.BtnClose.Text = "انصراف"
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'FrmTransferPath
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(914, 588)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Grb1)
        Me.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Bold)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "FrmTransferPath"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "تغییر گروهی مسیر مشتریان"
        Me.Grb1.ResumeLayout(False)
        Me.Grb1.PerformLayout()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.DGV2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Grb1 As Windows.Forms.GroupBox
    Friend WithEvents BtnSelect1 As Windows.Forms.Button
    Friend WithEvents ChkAll1 As Windows.Forms.CheckBox
    Friend WithEvents BtnSearch1 As Windows.Forms.Button
    Friend WithEvents DGV1 As Windows.Forms.DataGridView
    Friend WithEvents ClnId1 As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnName1 As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnSelect1 As Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents CmbPart1 As Windows.Forms.ComboBox
    Friend WithEvents CmbCity1 As Windows.Forms.ComboBox
    Friend WithEvents CmbOstan1 As Windows.Forms.ComboBox
    Friend WithEvents Label1 As Windows.Forms.Label
    Friend WithEvents Label3 As Windows.Forms.Label
    Friend WithEvents Label2 As Windows.Forms.Label
    Friend WithEvents GroupBox1 As Windows.Forms.GroupBox
    Friend WithEvents Label4 As Windows.Forms.Label
    Friend WithEvents Label5 As Windows.Forms.Label
    Friend WithEvents Label6 As Windows.Forms.Label
    Friend WithEvents CmbPart2 As Windows.Forms.ComboBox
    Friend WithEvents CmbCity2 As Windows.Forms.ComboBox
    Friend WithEvents BtnSearch2 As Windows.Forms.Button
    Friend WithEvents CmbOstan2 As Windows.Forms.ComboBox
    Friend WithEvents DGV2 As Windows.Forms.DataGridView
    Friend WithEvents BtnSave As Windows.Forms.Button
    Friend WithEvents BtnClose As Windows.Forms.Button
    Friend WithEvents ClnId2 As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnName2 As Windows.Forms.DataGridViewTextBoxColumn
End Class
