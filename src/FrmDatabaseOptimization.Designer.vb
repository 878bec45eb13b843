<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDatabaseOptimization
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
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmDatabaseOptimization))
        Me.TabCtrl = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.BtnRefresh1 = New System.Windows.Forms.Button()
        Me.BtnOptimize1 = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ChkSelectAll1 = New System.Windows.Forms.CheckBox()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.ClnRow1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnTableName1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnColumnName1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnMaxDataLen1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnResult1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnSelect1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ClnIsNullable1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnDefaultValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnDefaultValueName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.BtnRefresh2 = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.ChkSelectAll2 = New System.Windows.Forms.CheckBox()
        Me.DGV2 = New System.Windows.Forms.DataGridView()
        Me.ClnRow2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnTableName2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnIndexName2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnResult2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnStat2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnSelect2 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.BtnOptimize2 = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TabCtrl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.DGV2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabCtrl
        '
        Me.TabCtrl.Controls.Add(Me.TabPage1)
        Me.TabCtrl.Controls.Add(Me.TabPage2)
        Me.TabCtrl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabCtrl.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TabCtrl.Location = New System.Drawing.Point(0, 0)
        Me.TabCtrl.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.TabCtrl.Name = "TabCtrl"
        Me.TabCtrl.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TabCtrl.RightToLeftLayout = True
        Me.TabCtrl.SelectedIndex = 0
        Me.TabCtrl.Size = New System.Drawing.Size(1074, 594)
        Me.TabCtrl.TabIndex = 4
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.BtnRefresh1)
        Me.TabPage1.Controls.Add(Me.BtnOptimize1)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 30)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(1066, 560)
        Me.TabPage1.TabIndex = 4
        Me.TabPage1.Text = "جداول و ستون ها"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'BtnRefresh1
        '
        Me.BtnRefresh1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnRefresh1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BtnRefresh1.Location = New System.Drawing.Point(954, 523)
        Me.BtnRefresh1.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.BtnRefresh1.Name = "BtnRefresh1"
        Me.BtnRefresh1.Size = New System.Drawing.Size(104, 30)
        Me.BtnRefresh1.TabIndex = 51
        Me.BtnRefresh1.Text = "بروزرسانی"
        Me.BtnRefresh1.UseVisualStyleBackColor = True
        '
        'BtnOptimize1
        '
        Me.BtnOptimize1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnOptimize1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BtnOptimize1.Location = New System.Drawing.Point(10, 523)
        Me.BtnOptimize1.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.BtnOptimize1.Name = "BtnOptimize1"
        Me.BtnOptimize1.Size = New System.Drawing.Size(104, 30)
        Me.BtnOptimize1.TabIndex = 50
        Me.BtnOptimize1.Text = "شروع بهینه‌سازی"
        Me.BtnOptimize1.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.ChkSelectAll1)
        Me.GroupBox2.Controls.Add(Me.DGV1)
        Me.GroupBox2.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(7, 2)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox2.Size = New System.Drawing.Size(1053, 518)
        Me.GroupBox2.TabIndex = 49
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "ستون‌های دارای نوع داده nvarchar(max) در جداول زیر شناسایی شده‌اند. جهت بهینه‌س" & _
    "ازی، روی دکمه «شروع بهینه‌سازی» کلیک کنید."
        '
        'ChkSelectAll1
        '
        Me.ChkSelectAll1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ChkSelectAll1.AutoSize = True
        Me.ChkSelectAll1.Location = New System.Drawing.Point(7, 487)
        Me.ChkSelectAll1.Name = "ChkSelectAll1"
        Me.ChkSelectAll1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkSelectAll1.Size = New System.Drawing.Size(84, 25)
        Me.ChkSelectAll1.TabIndex = 61
        Me.ChkSelectAll1.Text = "انتخاب همه"
        Me.ChkSelectAll1.UseVisualStyleBackColor = True
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToResizeRows = False
        Me.DGV1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ClnRow1, Me.ClnTableName1, Me.ClnColumnName1, Me.ClnMaxDataLen1, Me.ClnResult1, Me.ClnSelect1, Me.ClnIsNullable1, Me.ClnDefaultValue, Me.ClnDefaultValueName})
        Me.DGV1.Location = New System.Drawing.Point(3, 27)
        Me.DGV1.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.DGV1.MultiSelect = False
        Me.DGV1.Name = "DGV1"
        Me.DGV1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DGV1.RowHeadersVisible = False
        Me.DGV1.Size = New System.Drawing.Size(1047, 452)
        Me.DGV1.TabIndex = 0
        '
        'ClnRow1
        '
        Me.ClnRow1.HeaderText = "ردیف"
        Me.ClnRow1.Name = "ClnRow1"
        Me.ClnRow1.Width = 60
        '
        'ClnTableName1
        '
        Me.ClnTableName1.DataPropertyName = "TableName"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.White
        Me.ClnTableName1.DefaultCellStyle = DataGridViewCellStyle9
        Me.ClnTableName1.HeaderText = "نام جدول"
        Me.ClnTableName1.Name = "ClnTableName1"
        Me.ClnTableName1.ReadOnly = True
        Me.ClnTableName1.Width = 250
        '
        'ClnColumnName1
        '
        Me.ClnColumnName1.DataPropertyName = "ColumnName"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ClnColumnName1.DefaultCellStyle = DataGridViewCellStyle1
        Me.ClnColumnName1.HeaderText = "نام ستون"
        Me.ClnColumnName1.Name = "ClnColumnName1"
        Me.ClnColumnName1.ReadOnly = True
        Me.ClnColumnName1.Width = 250
        '
        'ClnMaxDataLen1
        '
        Me.ClnMaxDataLen1.DataPropertyName = "MaxDataLen"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ClnMaxDataLen1.DefaultCellStyle = DataGridViewCellStyle2
        Me.ClnMaxDataLen1.HeaderText = "بیشترین طول داده موجود"
        Me.ClnMaxDataLen1.Name = "ClnMaxDataLen1"
        Me.ClnMaxDataLen1.ReadOnly = True
        Me.ClnMaxDataLen1.Width = 150
        '
        'ClnResult1
        '
        Me.ClnResult1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ClnResult1.DataPropertyName = "Result"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ClnResult1.DefaultCellStyle = DataGridViewCellStyle3
        Me.ClnResult1.HeaderText = "وضعیت بهینه سازی"
        Me.ClnResult1.Name = "ClnResult1"
        Me.ClnResult1.ReadOnly = True
        '
        'ClnSelect1
        '
        Me.ClnSelect1.HeaderText = "انتخاب"
        Me.ClnSelect1.Name = "ClnSelect1"
        Me.ClnSelect1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ClnSelect1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.ClnSelect1.Width = 50
        '
        'ClnIsNullable1
        '
        Me.ClnIsNullable1.DataPropertyName = "IsNullable"
        Me.ClnIsNullable1.HeaderText = "ClmIsNullable"
        Me.ClnIsNullable1.Name = "ClnIsNullable1"
        Me.ClnIsNullable1.Visible = False
        '
        'ClnDefaultValue
        '
        Me.ClnDefaultValue.DataPropertyName = "DefaultValue"
        Me.ClnDefaultValue.HeaderText = "DefaultValue"
        Me.ClnDefaultValue.Name = "ClnDefaultValue"
        Me.ClnDefaultValue.Visible = False
        '
        'ClnDefaultValueName
        '
        Me.ClnDefaultValueName.DataPropertyName = "DefaultValueName"
        Me.ClnDefaultValueName.HeaderText = "DefaultValueName"
        Me.ClnDefaultValueName.Name = "ClnDefaultValueName"
        Me.ClnDefaultValueName.Visible = False
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.Transparent
        Me.TabPage2.Controls.Add(Me.BtnRefresh2)
        Me.TabPage2.Controls.Add(Me.GroupBox3)
        Me.TabPage2.Controls.Add(Me.BtnOptimize2)
        Me.TabPage2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TabPage2.Location = New System.Drawing.Point(4, 30)
        Me.TabPage2.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.TabPage2.Size = New System.Drawing.Size(1066, 560)
        Me.TabPage2.TabIndex = 3
        Me.TabPage2.Text = "ایندکس گذاری"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'BtnRefresh2
        '
        Me.BtnRefresh2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnRefresh2.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BtnRefresh2.Location = New System.Drawing.Point(954, 523)
        Me.BtnRefresh2.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.BtnRefresh2.Name = "BtnRefresh2"
        Me.BtnRefresh2.Size = New System.Drawing.Size(104, 30)
        Me.BtnRefresh2.TabIndex = 52
        Me.BtnRefresh2.Text = "بروزرسانی"
        Me.BtnRefresh2.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.ChkSelectAll2)
        Me.GroupBox3.Controls.Add(Me.DGV2)
        Me.GroupBox3.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(8, 5)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.GroupBox3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox3.Size = New System.Drawing.Size(1053, 515)
        Me.GroupBox3.TabIndex = 48
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "جداولی که نیاز به ایندکس گذاری دارند در زیر شناسایی شده اند، جهت بهینه سازی روی " & _
    "دکمه «شروع بهینه‌سازی» کلیک کنید"
        '
        'ChkSelectAll2
        '
        Me.ChkSelectAll2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ChkSelectAll2.AutoSize = True
        Me.ChkSelectAll2.Location = New System.Drawing.Point(7, 484)
        Me.ChkSelectAll2.Name = "ChkSelectAll2"
        Me.ChkSelectAll2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkSelectAll2.Size = New System.Drawing.Size(84, 25)
        Me.ChkSelectAll2.TabIndex = 62
        Me.ChkSelectAll2.Text = "انتخاب همه"
        Me.ChkSelectAll2.UseVisualStyleBackColor = True
        '
        'DGV2
        '
        Me.DGV2.AllowUserToAddRows = False
        Me.DGV2.AllowUserToResizeRows = False
        Me.DGV2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DGV2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ClnRow2, Me.ClnTableName2, Me.ClnIndexName2, Me.ClnResult2, Me.ClnStat2, Me.ClnSelect2})
        Me.DGV2.Location = New System.Drawing.Point(3, 27)
        Me.DGV2.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.DGV2.MultiSelect = False
        Me.DGV2.Name = "DGV2"
        Me.DGV2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DGV2.RowHeadersVisible = False
        Me.DGV2.Size = New System.Drawing.Size(1047, 449)
        Me.DGV2.TabIndex = 0
        '
        'ClnRow2
        '
        Me.ClnRow2.HeaderText = "ردیف"
        Me.ClnRow2.Name = "ClnRow2"
        Me.ClnRow2.Width = 60
        '
        'ClnTableName2
        '
        Me.ClnTableName2.DataPropertyName = "TableName"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.White
        Me.ClnTableName2.DefaultCellStyle = DataGridViewCellStyle5
        Me.ClnTableName2.HeaderText = "نام جدول"
        Me.ClnTableName2.Name = "ClnTableName2"
        Me.ClnTableName2.ReadOnly = True
        Me.ClnTableName2.Width = 300
        '
        'ClnIndexName2
        '
        Me.ClnIndexName2.HeaderText = "ClnIndexName2"
        Me.ClnIndexName2.Name = "ClnIndexName2"
        Me.ClnIndexName2.Visible = False
        '
        'ClnResult2
        '
        Me.ClnResult2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ClnResult2.DefaultCellStyle = DataGridViewCellStyle6
        Me.ClnResult2.HeaderText = "وضعیت بهینه سازی"
        Me.ClnResult2.Name = "ClnResult2"
        Me.ClnResult2.ReadOnly = True
        '
        'ClnStat2
        '
        Me.ClnStat2.HeaderText = "ClnStat2"
        Me.ClnStat2.Name = "ClnStat2"
        Me.ClnStat2.Visible = False
        '
        'ClnSelect2
        '
        Me.ClnSelect2.HeaderText = "انتخاب"
        Me.ClnSelect2.Name = "ClnSelect2"
        Me.ClnSelect2.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ClnSelect2.Width = 50
        '
        'BtnOptimize2
        '
        Me.BtnOptimize2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnOptimize2.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BtnOptimize2.Location = New System.Drawing.Point(11, 523)
        Me.BtnOptimize2.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.BtnOptimize2.Name = "BtnOptimize2"
        Me.BtnOptimize2.Size = New System.Drawing.Size(104, 30)
        Me.BtnOptimize2.TabIndex = 3
        Me.BtnOptimize2.Text = "شروع بهینه‌سازی"
        Me.BtnOptimize2.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(8, 5)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox1.Size = New System.Drawing.Size(957, 479)
        Me.GroupBox1.TabIndex = 67
        Me.GroupBox1.TabStop = False
        '
        'FrmDatabaseOptimization
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1074, 594)
        Me.Controls.Add(Me.TabCtrl)
        Me.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "FrmDatabaseOptimization"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "بهینه سازی پایگاه داده"
        Me.TabCtrl.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.DGV2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TabCtrl As System.Windows.Forms.TabControl
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents DGV2 As System.Windows.Forms.DataGridView
    Friend WithEvents BtnOptimize2 As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents BtnOptimize1 As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents ChkSelectAll1 As System.Windows.Forms.CheckBox
    Friend WithEvents ClnRow1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnTableName1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnColumnName1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnMaxDataLen1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnResult1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnSelect1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ClnIsNullable1 As DataGridViewTextBoxColumn
    Friend WithEvents ClnDefaultValue As DataGridViewTextBoxColumn
    Friend WithEvents ClnDefaultValueName As DataGridViewTextBoxColumn
    Friend WithEvents ChkSelectAll2 As CheckBox
    Friend WithEvents ClnRow2 As DataGridViewTextBoxColumn
    Friend WithEvents ClnTableName2 As DataGridViewTextBoxColumn
    Friend WithEvents ClnIndexName2 As DataGridViewTextBoxColumn
    Friend WithEvents ClnResult2 As DataGridViewTextBoxColumn
    Friend WithEvents ClnStat2 As DataGridViewTextBoxColumn
    Friend WithEvents ClnSelect2 As DataGridViewCheckBoxColumn
    Friend WithEvents BtnRefresh1 As Button
    Friend WithEvents BtnRefresh2 As Button
End Class
