<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAddVisitCycle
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
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmAddVisitCycle))
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.ClnDay = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Cln2 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Cln3 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Cln4 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Cln5 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.BtnShow = New System.Windows.Forms.Button()
        Me.CmbSequence = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ChkComDay = New Janus.Windows.GridEX.EditControls.CheckedComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.ClnDayName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnDayOfYear = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnYear = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnSelect = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.FarsiDate1 = New FarsiDate.FarsiDate()
        Me.FarsiDate2 = New FarsiDate.FarsiDate()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtCycleName = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BtnAdd = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ClnDay, Me.Cln1, Me.Cln2, Me.Cln3, Me.Cln4, Me.Cln5})
        Me.DGV.Dock = System.Windows.Forms.DockStyle.Top
        Me.DGV.Location = New System.Drawing.Point(3, 25)
        Me.DGV.MultiSelect = False
        Me.DGV.Name = "DGV"
        Me.DGV.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DGV.RowHeadersVisible = False
        Me.DGV.Size = New System.Drawing.Size(469, 186)
        Me.DGV.TabIndex = 38
        '
        'ClnDay
        '
        Me.ClnDay.HeaderText = "روز"
        Me.ClnDay.Name = "ClnDay"
        Me.ClnDay.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ClnDay.Width = 80
        '
        'Cln1
        '
        Me.Cln1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Cln1.FalseValue = "False"
        Me.Cln1.HeaderText = "هقته اول"
        Me.Cln1.Name = "Cln1"
        Me.Cln1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Cln1.TrueValue = "True"
        '
        'Cln2
        '
        Me.Cln2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Cln2.FalseValue = "False"
        Me.Cln2.HeaderText = "هفته دوم"
        Me.Cln2.Name = "Cln2"
        Me.Cln2.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Cln2.TrueValue = "True"
        '
        'Cln3
        '
        Me.Cln3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Cln3.FalseValue = "False"
        Me.Cln3.HeaderText = "هفته سوم"
        Me.Cln3.Name = "Cln3"
        Me.Cln3.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Cln3.TrueValue = "True"
        '
        'Cln4
        '
        Me.Cln4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Cln4.FalseValue = "False"
        Me.Cln4.HeaderText = "هفته چهارم"
        Me.Cln4.Name = "Cln4"
        Me.Cln4.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Cln4.TrueValue = "True"
        '
        'Cln5
        '
        Me.Cln5.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Cln5.FalseValue = "False"
        Me.Cln5.HeaderText = "هفته پنجم"
        Me.Cln5.Name = "Cln5"
        Me.Cln5.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Cln5.TrueValue = "True"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.BtnShow)
        Me.GroupBox1.Controls.Add(Me.CmbSequence)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.ChkComDay)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.DGV)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 96)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox1.Size = New System.Drawing.Size(475, 267)
        Me.GroupBox1.TabIndex = 40
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "روزهای هفته"
        '
        'BtnShow
        '
        Me.BtnShow.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnShow.Location = New System.Drawing.Point(11, 223)
        Me.BtnShow.Name = "BtnShow"
        Me.BtnShow.Size = New System.Drawing.Size(95, 30)
        Me.BtnShow.TabIndex = 50
        Me.BtnShow.Text = "مشاهده"
        Me.BtnShow.UseVisualStyleBackColor = True
        '
        'CmbSequence
        '
        Me.CmbSequence.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmbSequence.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbSequence.FormattingEnabled = True
        Me.CmbSequence.Items.AddRange(New Object() {"متوالی", "یک در میان", "دو در میان", "سه در میان", "چهار در میان"})
        Me.CmbSequence.Location = New System.Drawing.Point(147, 224)
        Me.CmbSequence.Name = "CmbSequence"
        Me.CmbSequence.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmbSequence.Size = New System.Drawing.Size(115, 29)
        Me.CmbSequence.TabIndex = 109
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label6.Location = New System.Drawing.Point(266, 227)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(38, 21)
        Me.Label6.TabIndex = 108
        Me.Label6.Text = "توالی :"
        '
        'ChkComDay
        '
        Me.ChkComDay.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkComDay.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        Me.ChkComDay.ControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        GridEXLayout1.LayoutString = resources.GetString("ChkComDay_DesignTimeLayout.LayoutString")
        Me.ChkComDay.DesignTimeLayout = GridEXLayout1
        Me.ChkComDay.DropDownButtonsVisible = False
        Me.ChkComDay.DropDownDisplayMember = "DayNam"
        Me.ChkComDay.DropDownValueMember = "id"
        Me.ChkComDay.FlatBorderColor = System.Drawing.SystemColors.ActiveBorder
        Me.ChkComDay.HoverMode = Janus.Windows.GridEX.HoverMode.Highlight
        Me.ChkComDay.Location = New System.Drawing.Point(315, 224)
        Me.ChkComDay.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ChkComDay.Name = "ChkComDay"
        Me.ChkComDay.SaveSettings = False
        Me.ChkComDay.Size = New System.Drawing.Size(115, 29)
        Me.ChkComDay.TabIndex = 107
        Me.ChkComDay.ValueItemDataMember = "(None)"
        Me.ChkComDay.ValuesDataMember = Nothing
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label5.Location = New System.Drawing.Point(433, 228)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(33, 21)
        Me.Label5.TabIndex = 106
        Me.Label5.Text = "روز :"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.DGV1)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 365)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox2.Size = New System.Drawing.Size(475, 270)
        Me.GroupBox2.TabIndex = 41
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "خروجی سیکل بر اساس روز"
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToResizeRows = False
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ClnDayName, Me.ClnDate, Me.ClnDayOfYear, Me.ClnYear, Me.ClnSelect})
        Me.DGV1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV1.Location = New System.Drawing.Point(3, 25)
        Me.DGV1.MultiSelect = False
        Me.DGV1.Name = "DGV1"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV1.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGV1.Size = New System.Drawing.Size(469, 242)
        Me.DGV1.TabIndex = 39
        '
        'ClnDayName
        '
        Me.ClnDayName.HeaderText = "روز"
        Me.ClnDayName.Name = "ClnDayName"
        Me.ClnDayName.Width = 110
        '
        'ClnDate
        '
        Me.ClnDate.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ClnDate.HeaderText = "تاریخ ویزیت"
        Me.ClnDate.Name = "ClnDate"
        Me.ClnDate.ReadOnly = True
        Me.ClnDate.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'ClnDayOfYear
        '
        Me.ClnDayOfYear.HeaderText = "عدد روز در سال"
        Me.ClnDayOfYear.Name = "ClnDayOfYear"
        Me.ClnDayOfYear.Visible = False
        '
        'ClnYear
        '
        Me.ClnYear.HeaderText = "سال"
        Me.ClnYear.Name = "ClnYear"
        Me.ClnYear.Visible = False
        '
        'ClnSelect
        '
        Me.ClnSelect.FalseValue = "False"
        Me.ClnSelect.HeaderText = "انتخاب روز"
        Me.ClnSelect.Name = "ClnSelect"
        Me.ClnSelect.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ClnSelect.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.ClnSelect.ToolTipText = "انتخاب"
        Me.ClnSelect.TrueValue = "true"
        '
        'FarsiDate1
        '
        Me.FarsiDate1.Enabled = False
        Me.FarsiDate1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FarsiDate1.Location = New System.Drawing.Point(312, 54)
        Me.FarsiDate1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FarsiDate1.Name = "FarsiDate1"
        Me.FarsiDate1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FarsiDate1.Size = New System.Drawing.Size(91, 29)
        Me.FarsiDate1.TabIndex = 46
        Me.FarsiDate1.ThisText = Nothing
        '
        'FarsiDate2
        '
        Me.FarsiDate2.Enabled = False
        Me.FarsiDate2.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FarsiDate2.Location = New System.Drawing.Point(139, 54)
        Me.FarsiDate2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FarsiDate2.Name = "FarsiDate2"
        Me.FarsiDate2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FarsiDate2.Size = New System.Drawing.Size(91, 29)
        Me.FarsiDate2.TabIndex = 47
        Me.FarsiDate2.ThisText = Nothing
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label4.Location = New System.Drawing.Point(234, 59)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label4.Size = New System.Drawing.Size(66, 21)
        Me.Label4.TabIndex = 45
        Me.Label4.Text = "تاریخ پایان :"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label3.Location = New System.Drawing.Point(402, 59)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3.Size = New System.Drawing.Size(71, 21)
        Me.Label3.TabIndex = 44
        Me.Label3.Text = "تاریخ شروع :"
        '
        'TxtCycleName
        '
        Me.TxtCycleName.Enabled = False
        Me.TxtCycleName.Location = New System.Drawing.Point(17, 10)
        Me.TxtCycleName.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtCycleName.Name = "TxtCycleName"
        Me.TxtCycleName.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtCycleName.Size = New System.Drawing.Size(386, 29)
        Me.TxtCycleName.TabIndex = 42
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(411, 16)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(59, 21)
        Me.Label1.TabIndex = 43
        Me.Label1.Text = "نام سیکل :"
        '
        'BtnAdd
        '
        Me.BtnAdd.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnAdd.Location = New System.Drawing.Point(12, 641)
        Me.BtnAdd.Name = "BtnAdd"
        Me.BtnAdd.Size = New System.Drawing.Size(95, 30)
        Me.BtnAdd.TabIndex = 48
        Me.BtnAdd.Text = "افزودن"
        Me.BtnAdd.UseVisualStyleBackColor = True
        '
        'BtnClose
        '
        Me.BtnClose.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnClose.Location = New System.Drawing.Point(113, 641)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(95, 30)
        Me.BtnClose.TabIndex = 49
        Me.BtnClose.Text = "انصراف"
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'FrmAddVisitCycle
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(486, 683)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.BtnAdd)
        Me.Controls.Add(Me.FarsiDate1)
        Me.Controls.Add(Me.FarsiDate2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TxtCycleName)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.Name = "FrmAddVisitCycle"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "تعریف سیکل"
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents FarsiDate1 As FarsiDate.FarsiDate
    Friend WithEvents FarsiDate2 As FarsiDate.FarsiDate
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtCycleName As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents BtnAdd As System.Windows.Forms.Button
    Friend WithEvents BtnClose As System.Windows.Forms.Button
    Friend WithEvents ClnDay As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Cln2 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Cln3 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Cln4 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Cln5 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents BtnShow As System.Windows.Forms.Button
    Friend WithEvents CmbSequence As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ChkComDay As Janus.Windows.GridEX.EditControls.CheckedComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ClnDayName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnDayOfYear As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnYear As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnSelect As System.Windows.Forms.DataGridViewCheckBoxColumn
End Class
