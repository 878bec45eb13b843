<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PathVGroupP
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
        Dim ChkCmbPart_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PathVGroupP))
        Dim ChkCmbCity_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim ChkCmbOstan_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim ChkCmbVisitor_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim ChkComGroup_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ChkDate = New System.Windows.Forms.CheckBox()
        Me.chkPart = New System.Windows.Forms.CheckBox()
        Me.ChkCmbPart = New Janus.Windows.GridEX.EditControls.CheckedComboBox()
        Me.chkCity = New System.Windows.Forms.CheckBox()
        Me.ChkCmbCity = New Janus.Windows.GridEX.EditControls.CheckedComboBox()
        Me.chkOstan = New System.Windows.Forms.CheckBox()
        Me.ChkCmbOstan = New Janus.Windows.GridEX.EditControls.CheckedComboBox()
        Me.ChkCmbVisitor = New Janus.Windows.GridEX.EditControls.CheckedComboBox()
        Me.ChkVisitor = New System.Windows.Forms.CheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.FarsiDate2 = New FarsiDate.FarsiDate()
        Me.FarsiDate1 = New FarsiDate.FarsiDate()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CmbMonth = New System.Windows.Forms.ComboBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.ChkGroup = New System.Windows.Forms.CheckBox()
        Me.ChkComGroup = New Janus.Windows.GridEX.EditControls.CheckedComboBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.Cln_NameP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Date = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_NameGroup = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_NameVisitor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_NameO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_NameCi = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Select = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Cln_Code = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_CodeVisitor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_CodeGroup = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_CodeO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_CodeCi = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_CodeP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel8 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.btnNew = New System.Windows.Forms.Button()
        Me.BtnEdit = New System.Windows.Forms.Button()
        Me.BtnDelete = New System.Windows.Forms.Button()
        Me.ChkSelectAll = New System.Windows.Forms.CheckBox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.ChkDate)
        Me.GroupBox1.Controls.Add(Me.chkPart)
        Me.GroupBox1.Controls.Add(Me.ChkCmbPart)
        Me.GroupBox1.Controls.Add(Me.chkCity)
        Me.GroupBox1.Controls.Add(Me.ChkCmbCity)
        Me.GroupBox1.Controls.Add(Me.chkOstan)
        Me.GroupBox1.Controls.Add(Me.ChkCmbOstan)
        Me.GroupBox1.Controls.Add(Me.ChkCmbVisitor)
        Me.GroupBox1.Controls.Add(Me.ChkVisitor)
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.CmbMonth)
        Me.GroupBox1.Controls.Add(Me.TextBox1)
        Me.GroupBox1.Controls.Add(Me.ChkGroup)
        Me.GroupBox1.Controls.Add(Me.ChkComGroup)
        Me.GroupBox1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(10, 1)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox1.Size = New System.Drawing.Size(715, 155)
        Me.GroupBox1.TabIndex = 32
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "جستجو"
        '
        'ChkDate
        '
        Me.ChkDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkDate.AutoSize = True
        Me.ChkDate.Location = New System.Drawing.Point(33, 23)
        Me.ChkDate.Name = "ChkDate"
        Me.ChkDate.Size = New System.Drawing.Size(109, 25)
        Me.ChkDate.TabIndex = 113
        Me.ChkDate.Text = "محدودیت زمانی"
        Me.ChkDate.UseVisualStyleBackColor = True
        '
        'chkPart
        '
        Me.chkPart.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkPart.AutoSize = True
        Me.chkPart.Enabled = False
        Me.chkPart.Location = New System.Drawing.Point(354, 107)
        Me.chkPart.Name = "chkPart"
        Me.chkPart.Size = New System.Drawing.Size(55, 25)
        Me.chkPart.TabIndex = 120
        Me.chkPart.Text = "مسیر"
        Me.chkPart.UseVisualStyleBackColor = True
        '
        'ChkCmbPart
        '
        Me.ChkCmbPart.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkCmbPart.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        Me.ChkCmbPart.ControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        ChkCmbPart_DesignTimeLayout.LayoutString = resources.GetString("ChkCmbPart_DesignTimeLayout.LayoutString")
        Me.ChkCmbPart.DesignTimeLayout = ChkCmbPart_DesignTimeLayout
        Me.ChkCmbPart.DropDownButtonsVisible = False
        Me.ChkCmbPart.DropDownDisplayMember = "nam"
        Me.ChkCmbPart.DropDownValueMember = "id"
        Me.ChkCmbPart.Enabled = False
        Me.ChkCmbPart.FlatBorderColor = System.Drawing.SystemColors.ActiveBorder
        Me.ChkCmbPart.HoverMode = Janus.Windows.GridEX.HoverMode.Highlight
        Me.ChkCmbPart.Location = New System.Drawing.Point(175, 105)
        Me.ChkCmbPart.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ChkCmbPart.Name = "ChkCmbPart"
        Me.ChkCmbPart.SaveSettings = False
        Me.ChkCmbPart.Size = New System.Drawing.Size(157, 29)
        Me.ChkCmbPart.TabIndex = 119
        Me.ChkCmbPart.ValueItemDataMember = "(None)"
        Me.ChkCmbPart.ValuesDataMember = Nothing
        '
        'chkCity
        '
        Me.chkCity.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkCity.AutoSize = True
        Me.chkCity.Enabled = False
        Me.chkCity.Location = New System.Drawing.Point(336, 68)
        Me.chkCity.Name = "chkCity"
        Me.chkCity.Size = New System.Drawing.Size(73, 25)
        Me.chkCity.TabIndex = 118
        Me.chkCity.Text = "شهرستان"
        Me.chkCity.UseVisualStyleBackColor = True
        '
        'ChkCmbCity
        '
        Me.ChkCmbCity.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkCmbCity.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        Me.ChkCmbCity.ControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        ChkCmbCity_DesignTimeLayout.LayoutString = resources.GetString("ChkCmbCity_DesignTimeLayout.LayoutString")
        Me.ChkCmbCity.DesignTimeLayout = ChkCmbCity_DesignTimeLayout
        Me.ChkCmbCity.DropDownButtonsVisible = False
        Me.ChkCmbCity.DropDownDisplayMember = "nam"
        Me.ChkCmbCity.DropDownValueMember = "id"
        Me.ChkCmbCity.Enabled = False
        Me.ChkCmbCity.FlatBorderColor = System.Drawing.SystemColors.ActiveBorder
        Me.ChkCmbCity.HoverMode = Janus.Windows.GridEX.HoverMode.Highlight
        Me.ChkCmbCity.Location = New System.Drawing.Point(175, 66)
        Me.ChkCmbCity.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ChkCmbCity.Name = "ChkCmbCity"
        Me.ChkCmbCity.SaveSettings = False
        Me.ChkCmbCity.Size = New System.Drawing.Size(157, 29)
        Me.ChkCmbCity.TabIndex = 117
        Me.ChkCmbCity.ValueItemDataMember = "(None)"
        Me.ChkCmbCity.ValuesDataMember = Nothing
        '
        'chkOstan
        '
        Me.chkOstan.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkOstan.AutoSize = True
        Me.chkOstan.Location = New System.Drawing.Point(354, 29)
        Me.chkOstan.Name = "chkOstan"
        Me.chkOstan.Size = New System.Drawing.Size(55, 25)
        Me.chkOstan.TabIndex = 116
        Me.chkOstan.Text = "استان"
        Me.chkOstan.UseVisualStyleBackColor = True
        '
        'ChkCmbOstan
        '
        Me.ChkCmbOstan.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkCmbOstan.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        Me.ChkCmbOstan.ControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        ChkCmbOstan_DesignTimeLayout.LayoutString = resources.GetString("ChkCmbOstan_DesignTimeLayout.LayoutString")
        Me.ChkCmbOstan.DesignTimeLayout = ChkCmbOstan_DesignTimeLayout
        Me.ChkCmbOstan.DropDownButtonsVisible = False
        Me.ChkCmbOstan.DropDownDisplayMember = "nam"
        Me.ChkCmbOstan.DropDownValueMember = "id"
        Me.ChkCmbOstan.Enabled = False
        Me.ChkCmbOstan.FlatBorderColor = System.Drawing.SystemColors.ActiveBorder
        Me.ChkCmbOstan.HoverMode = Janus.Windows.GridEX.HoverMode.Highlight
        Me.ChkCmbOstan.Location = New System.Drawing.Point(175, 27)
        Me.ChkCmbOstan.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ChkCmbOstan.Name = "ChkCmbOstan"
        Me.ChkCmbOstan.SaveSettings = False
        Me.ChkCmbOstan.Size = New System.Drawing.Size(157, 29)
        Me.ChkCmbOstan.TabIndex = 115
        Me.ChkCmbOstan.ValueItemDataMember = "(None)"
        Me.ChkCmbOstan.ValuesDataMember = Nothing
        '
        'ChkCmbVisitor
        '
        Me.ChkCmbVisitor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkCmbVisitor.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        Me.ChkCmbVisitor.ControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        ChkCmbVisitor_DesignTimeLayout.LayoutString = resources.GetString("ChkCmbVisitor_DesignTimeLayout.LayoutString")
        Me.ChkCmbVisitor.DesignTimeLayout = ChkCmbVisitor_DesignTimeLayout
        Me.ChkCmbVisitor.DropDownButtonsVisible = False
        Me.ChkCmbVisitor.DropDownDisplayMember = "nam"
        Me.ChkCmbVisitor.DropDownValueMember = "id"
        Me.ChkCmbVisitor.Enabled = False
        Me.ChkCmbVisitor.FlatBorderColor = System.Drawing.SystemColors.ActiveBorder
        Me.ChkCmbVisitor.HoverMode = Janus.Windows.GridEX.HoverMode.Highlight
        Me.ChkCmbVisitor.Location = New System.Drawing.Point(441, 68)
        Me.ChkCmbVisitor.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ChkCmbVisitor.Name = "ChkCmbVisitor"
        Me.ChkCmbVisitor.SaveSettings = False
        Me.ChkCmbVisitor.Size = New System.Drawing.Size(157, 29)
        Me.ChkCmbVisitor.TabIndex = 114
        Me.ChkCmbVisitor.ValueItemDataMember = "(None)"
        Me.ChkCmbVisitor.ValuesDataMember = Nothing
        '
        'ChkVisitor
        '
        Me.ChkVisitor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkVisitor.AutoSize = True
        Me.ChkVisitor.Location = New System.Drawing.Point(612, 72)
        Me.ChkVisitor.Name = "ChkVisitor"
        Me.ChkVisitor.Size = New System.Drawing.Size(63, 25)
        Me.ChkVisitor.TabIndex = 113
        Me.ChkVisitor.Text = "ویزیتور"
        Me.ChkVisitor.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.FarsiDate2)
        Me.GroupBox3.Controls.Add(Me.FarsiDate1)
        Me.GroupBox3.Enabled = False
        Me.GroupBox3.Location = New System.Drawing.Point(6, 24)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(142, 121)
        Me.GroupBox3.TabIndex = 112
        Me.GroupBox3.TabStop = False
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.Location = New System.Drawing.Point(101, 80)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(17, 21)
        Me.Label3.TabIndex = 114
        Me.Label3.Text = "تا"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.Location = New System.Drawing.Point(101, 39)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(18, 21)
        Me.Label2.TabIndex = 113
        Me.Label2.Text = "از"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FarsiDate2
        '
        Me.FarsiDate2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FarsiDate2.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FarsiDate2.Location = New System.Drawing.Point(15, 75)
        Me.FarsiDate2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FarsiDate2.Name = "FarsiDate2"
        Me.FarsiDate2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FarsiDate2.Size = New System.Drawing.Size(83, 29)
        Me.FarsiDate2.TabIndex = 30
        Me.FarsiDate2.ThisText = Nothing
        '
        'FarsiDate1
        '
        Me.FarsiDate1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FarsiDate1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FarsiDate1.Location = New System.Drawing.Point(15, 34)
        Me.FarsiDate1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FarsiDate1.Name = "FarsiDate1"
        Me.FarsiDate1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FarsiDate1.Size = New System.Drawing.Size(83, 29)
        Me.FarsiDate1.TabIndex = 31
        Me.FarsiDate1.ThisText = Nothing
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.Location = New System.Drawing.Point(631, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(25, 21)
        Me.Label1.TabIndex = 108
        Me.Label1.Text = "ماه"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CmbMonth
        '
        Me.CmbMonth.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmbMonth.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CmbMonth.FormattingEnabled = True
        Me.CmbMonth.Location = New System.Drawing.Point(441, 27)
        Me.CmbMonth.Name = "CmbMonth"
        Me.CmbMonth.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmbMonth.Size = New System.Drawing.Size(158, 29)
        Me.CmbMonth.TabIndex = 107
        '
        'TextBox1
        '
        Me.TextBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(538, 27)
        Me.TextBox1.MaxLength = 30
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(50, 29)
        Me.TextBox1.TabIndex = 109
        '
        'ChkGroup
        '
        Me.ChkGroup.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkGroup.AutoSize = True
        Me.ChkGroup.Location = New System.Drawing.Point(599, 111)
        Me.ChkGroup.Name = "ChkGroup"
        Me.ChkGroup.Size = New System.Drawing.Size(76, 25)
        Me.ChkGroup.TabIndex = 106
        Me.ChkGroup.Text = "گروه ویژه"
        Me.ChkGroup.UseVisualStyleBackColor = True
        '
        'ChkComGroup
        '
        Me.ChkComGroup.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkComGroup.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        Me.ChkComGroup.ControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        ChkComGroup_DesignTimeLayout.LayoutString = resources.GetString("ChkComGroup_DesignTimeLayout.LayoutString")
        Me.ChkComGroup.DesignTimeLayout = ChkComGroup_DesignTimeLayout
        Me.ChkComGroup.DropDownButtonsVisible = False
        Me.ChkComGroup.DropDownDisplayMember = "nam"
        Me.ChkComGroup.DropDownValueMember = "id"
        Me.ChkComGroup.Enabled = False
        Me.ChkComGroup.FlatBorderColor = System.Drawing.SystemColors.ActiveBorder
        Me.ChkComGroup.HoverMode = Janus.Windows.GridEX.HoverMode.Highlight
        Me.ChkComGroup.Location = New System.Drawing.Point(441, 109)
        Me.ChkComGroup.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ChkComGroup.Name = "ChkComGroup"
        Me.ChkComGroup.SaveSettings = False
        Me.ChkComGroup.Size = New System.Drawing.Size(157, 29)
        Me.ChkComGroup.TabIndex = 102
        Me.ChkComGroup.ValueItemDataMember = "(None)"
        Me.ChkComGroup.ValuesDataMember = Nothing
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.DGV)
        Me.GroupBox2.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(10, 219)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox2.Size = New System.Drawing.Size(715, 434)
        Me.GroupBox2.TabIndex = 33
        Me.GroupBox2.TabStop = False
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.AllowUserToOrderColumns = True
        Me.DGV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_NameP, Me.Cln_Date, Me.Cln_NameGroup, Me.Cln_NameVisitor, Me.Cln_NameO, Me.Cln_NameCi, Me.Cln_Select, Me.Cln_Code, Me.Cln_CodeVisitor, Me.Cln_CodeGroup, Me.Cln_CodeO, Me.Cln_CodeCi, Me.Cln_CodeP})
        Me.DGV.Location = New System.Drawing.Point(6, 26)
        Me.DGV.MultiSelect = False
        Me.DGV.Name = "DGV"
        Me.DGV.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DGV.Size = New System.Drawing.Size(703, 402)
        Me.DGV.TabIndex = 1
        '
        'Cln_NameP
        '
        Me.Cln_NameP.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Cln_NameP.DataPropertyName = "NamePart"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Cln_NameP.DefaultCellStyle = DataGridViewCellStyle2
        Me.Cln_NameP.HeaderText = "نام مسیر"
        Me.Cln_NameP.MaxInputLength = 100
        Me.Cln_NameP.Name = "Cln_NameP"
        Me.Cln_NameP.ReadOnly = True
        '
        'Cln_Date
        '
        Me.Cln_Date.DataPropertyName = "D_Date"
        Me.Cln_Date.HeaderText = "تاريخ"
        Me.Cln_Date.Name = "Cln_Date"
        Me.Cln_Date.ReadOnly = True
        '
        'Cln_NameGroup
        '
        Me.Cln_NameGroup.DataPropertyName = "NameGroup"
        Me.Cln_NameGroup.HeaderText = "گروه ویژه"
        Me.Cln_NameGroup.Name = "Cln_NameGroup"
        Me.Cln_NameGroup.ReadOnly = True
        '
        'Cln_NameVisitor
        '
        Me.Cln_NameVisitor.DataPropertyName = "NameVisitor"
        Me.Cln_NameVisitor.HeaderText = "نام ویزیتور"
        Me.Cln_NameVisitor.Name = "Cln_NameVisitor"
        Me.Cln_NameVisitor.ReadOnly = True
        '
        'Cln_NameO
        '
        Me.Cln_NameO.DataPropertyName = "NameOstan"
        Me.Cln_NameO.HeaderText = "نام استان"
        Me.Cln_NameO.Name = "Cln_NameO"
        Me.Cln_NameO.ReadOnly = True
        '
        'Cln_NameCi
        '
        Me.Cln_NameCi.DataPropertyName = "NameCity"
        Me.Cln_NameCi.HeaderText = "نام شهر"
        Me.Cln_NameCi.Name = "Cln_NameCi"
        Me.Cln_NameCi.ReadOnly = True
        '
        'Cln_Select
        '
        Me.Cln_Select.HeaderText = "انتخاب"
        Me.Cln_Select.Name = "Cln_Select"
        Me.Cln_Select.Width = 60
        '
        'Cln_Code
        '
        Me.Cln_Code.DataPropertyName = "Id"
        Me.Cln_Code.HeaderText = "کد"
        Me.Cln_Code.Name = "Cln_Code"
        Me.Cln_Code.Visible = False
        '
        'Cln_CodeVisitor
        '
        Me.Cln_CodeVisitor.DataPropertyName = "IdVisitor"
        Me.Cln_CodeVisitor.HeaderText = "کد ویزیتور"
        Me.Cln_CodeVisitor.Name = "Cln_CodeVisitor"
        Me.Cln_CodeVisitor.Visible = False
        '
        'Cln_CodeGroup
        '
        Me.Cln_CodeGroup.DataPropertyName = "IdGroup"
        Me.Cln_CodeGroup.HeaderText = "کد گروه"
        Me.Cln_CodeGroup.Name = "Cln_CodeGroup"
        Me.Cln_CodeGroup.Visible = False
        '
        'Cln_CodeO
        '
        Me.Cln_CodeO.DataPropertyName = "IdOstan"
        Me.Cln_CodeO.HeaderText = "کد استان"
        Me.Cln_CodeO.Name = "Cln_CodeO"
        Me.Cln_CodeO.Visible = False
        '
        'Cln_CodeCi
        '
        Me.Cln_CodeCi.DataPropertyName = "IdCity"
        Me.Cln_CodeCi.HeaderText = "کد شهر"
        Me.Cln_CodeCi.Name = "Cln_CodeCi"
        Me.Cln_CodeCi.Visible = False
        '
        'Cln_CodeP
        '
        Me.Cln_CodeP.DataPropertyName = "IdPart"
        Me.Cln_CodeP.HeaderText = "کد مسیر"
        Me.Cln_CodeP.Name = "Cln_CodeP"
        Me.Cln_CodeP.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Cln_CodeP.Visible = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.Transparent
        Me.StatusStrip1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2, Me.ToolStripStatusLabel3, Me.ToolStripStatusLabel4, Me.ToolStripStatusLabel5, Me.ToolStripStatusLabel8})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 655)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.ManagerRenderMode
        Me.StatusStrip1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StatusStrip1.Size = New System.Drawing.Size(737, 30)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 35
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel1.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(56, 25)
        Me.ToolStripStatusLabel1.Text = "F1 راهنما"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel2.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(57, 25)
        Me.ToolStripStatusLabel2.Text = "F2 جدید"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel3.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(66, 25)
        Me.ToolStripStatusLabel3.Text = "F3 ویرایش"
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel4.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(59, 25)
        Me.ToolStripStatusLabel4.Text = "F4 حذف "
        '
        'ToolStripStatusLabel5
        '
        Me.ToolStripStatusLabel5.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel5.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        Me.ToolStripStatusLabel5.Size = New System.Drawing.Size(70, 25)
        Me.ToolStripStatusLabel5.Text = "F5 بازخوانی"
        '
        'ToolStripStatusLabel8
        '
        Me.ToolStripStatusLabel8.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel8.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel8.Name = "ToolStripStatusLabel8"
        Me.ToolStripStatusLabel8.Size = New System.Drawing.Size(67, 25)
        Me.ToolStripStatusLabel8.Text = "ESC خروج"
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.btnNew)
        Me.GroupBox4.Controls.Add(Me.BtnEdit)
        Me.GroupBox4.Controls.Add(Me.BtnDelete)
        Me.GroupBox4.Location = New System.Drawing.Point(10, 159)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(715, 61)
        Me.GroupBox4.TabIndex = 36
        Me.GroupBox4.TabStop = False
        '
        'btnNew
        '
        Me.btnNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnNew.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnNew.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnNew.Location = New System.Drawing.Point(395, 24)
        Me.btnNew.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(93, 30)
        Me.btnNew.TabIndex = 7
        Me.btnNew.Text = "جدید"
        Me.btnNew.UseVisualStyleBackColor = True
        '
        'BtnEdit
        '
        Me.BtnEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnEdit.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BtnEdit.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnEdit.Location = New System.Drawing.Point(291, 24)
        Me.BtnEdit.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnEdit.Name = "BtnEdit"
        Me.BtnEdit.Size = New System.Drawing.Size(96, 30)
        Me.BtnEdit.TabIndex = 6
        Me.BtnEdit.Text = "ویرایش"
        Me.BtnEdit.UseVisualStyleBackColor = True
        '
        'BtnDelete
        '
        Me.BtnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnDelete.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BtnDelete.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnDelete.Location = New System.Drawing.Point(188, 24)
        Me.BtnDelete.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnDelete.Name = "BtnDelete"
        Me.BtnDelete.Size = New System.Drawing.Size(93, 30)
        Me.BtnDelete.TabIndex = 3
        Me.BtnDelete.Text = "حذف"
        Me.BtnDelete.UseVisualStyleBackColor = True
        '
        'ChkSelectAll
        '
        Me.ChkSelectAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkSelectAll.AutoSize = True
        Me.ChkSelectAll.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ChkSelectAll.Location = New System.Drawing.Point(12, 656)
        Me.ChkSelectAll.Name = "ChkSelectAll"
        Me.ChkSelectAll.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkSelectAll.Size = New System.Drawing.Size(84, 25)
        Me.ChkSelectAll.TabIndex = 121
        Me.ChkSelectAll.Text = "انتخاب همه"
        Me.ChkSelectAll.UseVisualStyleBackColor = True
        '
        'PathVGroupP
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(737, 685)
        Me.Controls.Add(Me.ChkSelectAll)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox4)
        Me.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MinimizeBox = False
        Me.Name = "PathVGroupP"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "رابطه ویزیتور و مسیر"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel4 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel5 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel8 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ChkComGroup As Janus.Windows.GridEX.EditControls.CheckedComboBox
    Friend WithEvents ChkGroup As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CmbMonth As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents ChkDate As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents FarsiDate2 As FarsiDate.FarsiDate
    Friend WithEvents FarsiDate1 As FarsiDate.FarsiDate
    Friend WithEvents ChkVisitor As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents BtnEdit As System.Windows.Forms.Button
    Friend WithEvents BtnDelete As System.Windows.Forms.Button
    Friend WithEvents ChkCmbVisitor As Janus.Windows.GridEX.EditControls.CheckedComboBox
    Friend WithEvents chkPart As System.Windows.Forms.CheckBox
    Friend WithEvents ChkCmbPart As Janus.Windows.GridEX.EditControls.CheckedComboBox
    Friend WithEvents chkCity As System.Windows.Forms.CheckBox
    Friend WithEvents ChkCmbCity As Janus.Windows.GridEX.EditControls.CheckedComboBox
    Friend WithEvents chkOstan As System.Windows.Forms.CheckBox
    Friend WithEvents ChkCmbOstan As Janus.Windows.GridEX.EditControls.CheckedComboBox
    Friend WithEvents ChkSelectAll As System.Windows.Forms.CheckBox
    Friend WithEvents Cln_NameP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Date As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_NameGroup As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_NameVisitor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_NameO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_NameCi As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Select As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Cln_Code As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_CodeVisitor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_CodeGroup As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_CodeO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_CodeCi As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_CodeP As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
