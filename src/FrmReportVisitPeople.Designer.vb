<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmReportVisitPeople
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
        Dim ChkcomVisitor_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmReportVisitPeople))
        Dim ChkCGroup_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim ChkCVisitorTow_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ChkcomVisitor = New Janus.Windows.GridEX.EditControls.CheckedComboBox()
        Me.ChkV = New System.Windows.Forms.CheckBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.ChkCGroup = New Janus.Windows.GridEX.EditControls.CheckedComboBox()
        Me.ChkGroup = New System.Windows.Forms.CheckBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Txtname = New System.Windows.Forms.TextBox()
        Me.ChkPeople = New System.Windows.Forms.CheckBox()
        Me.TxtIdname = New System.Windows.Forms.TextBox()
        Me.BtnPrint = New System.Windows.Forms.Button()
        Me.BtnShow = New System.Windows.Forms.Button()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.ChkDate = New System.Windows.Forms.CheckBox()
        Me.FarsiDate2 = New FarsiDate.FarsiDate()
        Me.ChkTaDate = New System.Windows.Forms.CheckBox()
        Me.FarsiDate1 = New FarsiDate.FarsiDate()
        Me.ChkAzDate = New System.Windows.Forms.CheckBox()
        Me.ChkCVisitorTow = New Janus.Windows.GridEX.EditControls.CheckedComboBox()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel8 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Cln_Namvisitor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_NamPeople = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_NamGroup = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_NamO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_NamCI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_NamP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_DescriptionVisit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_imageVisit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_D_Date = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Score = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_imageVisit1 = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.Cln_IdVisitor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Idpeople = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_IdGroup = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_IdPart = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Address = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox3.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.DGV)
        Me.GroupBox3.Location = New System.Drawing.Point(9, 95)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox3.Size = New System.Drawing.Size(965, 384)
        Me.GroupBox3.TabIndex = 106
        Me.GroupBox3.TabStop = False
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_Namvisitor, Me.Cln_NamPeople, Me.Cln_NamGroup, Me.Cln_NamO, Me.Cln_NamCI, Me.Cln_NamP, Me.Cln_DescriptionVisit, Me.Cln_imageVisit, Me.Cln_D_Date, Me.Cln_Score, Me.Cln_imageVisit1, Me.Cln_IdVisitor, Me.Cln_Idpeople, Me.Cln_Id, Me.Cln_IdGroup, Me.Cln_IdPart, Me.Cln_Address})
        Me.DGV.Location = New System.Drawing.Point(3, 25)
        Me.DGV.MultiSelect = False
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        Me.DGV.Size = New System.Drawing.Size(959, 353)
        Me.DGV.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.ChkcomVisitor)
        Me.GroupBox1.Controls.Add(Me.ChkV)
        Me.GroupBox1.Location = New System.Drawing.Point(759, 16)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox1.Size = New System.Drawing.Size(202, 70)
        Me.GroupBox1.TabIndex = 122
        Me.GroupBox1.TabStop = False
        '
        'ChkcomVisitor
        '
        Me.ChkcomVisitor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkcomVisitor.ControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        ChkcomVisitor_DesignTimeLayout.LayoutString = resources.GetString("ChkcomVisitor_DesignTimeLayout.LayoutString")
        Me.ChkcomVisitor.DesignTimeLayout = ChkcomVisitor_DesignTimeLayout
        Me.ChkcomVisitor.DropDownButtonsVisible = False
        Me.ChkcomVisitor.DropDownDisplayMember = "nam"
        Me.ChkcomVisitor.DropDownValueMember = "Id"
        Me.ChkcomVisitor.FlatBorderColor = System.Drawing.SystemColors.ActiveBorder
        Me.ChkcomVisitor.Location = New System.Drawing.Point(7, 30)
        Me.ChkcomVisitor.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ChkcomVisitor.Name = "ChkcomVisitor"
        Me.ChkcomVisitor.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkcomVisitor.SaveSettings = False
        Me.ChkcomVisitor.Size = New System.Drawing.Size(188, 29)
        Me.ChkcomVisitor.TabIndex = 108
        Me.ChkcomVisitor.ValueItemDataMember = "(None)"
        Me.ChkcomVisitor.ValuesDataMember = Nothing
        '
        'ChkV
        '
        Me.ChkV.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkV.AutoSize = True
        Me.ChkV.Location = New System.Drawing.Point(91, 0)
        Me.ChkV.Name = "ChkV"
        Me.ChkV.Size = New System.Drawing.Size(99, 25)
        Me.ChkV.TabIndex = 12
        Me.ChkV.Text = "انتخاب ویزیتور"
        Me.ChkV.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox6.Controls.Add(Me.ChkCGroup)
        Me.GroupBox6.Controls.Add(Me.ChkGroup)
        Me.GroupBox6.Location = New System.Drawing.Point(376, 15)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox6.Size = New System.Drawing.Size(186, 74)
        Me.GroupBox6.TabIndex = 121
        Me.GroupBox6.TabStop = False
        '
        'ChkCGroup
        '
        Me.ChkCGroup.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkCGroup.ControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        ChkCGroup_DesignTimeLayout.LayoutString = resources.GetString("ChkCGroup_DesignTimeLayout.LayoutString")
        Me.ChkCGroup.DesignTimeLayout = ChkCGroup_DesignTimeLayout
        Me.ChkCGroup.DropDownButtonsVisible = False
        Me.ChkCGroup.DropDownDisplayMember = "nam"
        Me.ChkCGroup.DropDownValueMember = "Id"
        Me.ChkCGroup.FlatBorderColor = System.Drawing.SystemColors.ActiveBorder
        Me.ChkCGroup.Location = New System.Drawing.Point(8, 31)
        Me.ChkCGroup.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ChkCGroup.Name = "ChkCGroup"
        Me.ChkCGroup.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkCGroup.SaveSettings = False
        Me.ChkCGroup.Size = New System.Drawing.Size(169, 29)
        Me.ChkCGroup.TabIndex = 108
        Me.ChkCGroup.ValueItemDataMember = "(None)"
        Me.ChkCGroup.ValuesDataMember = Nothing
        '
        'ChkGroup
        '
        Me.ChkGroup.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkGroup.AutoSize = True
        Me.ChkGroup.Location = New System.Drawing.Point(42, 0)
        Me.ChkGroup.Name = "ChkGroup"
        Me.ChkGroup.Size = New System.Drawing.Size(132, 25)
        Me.ChkGroup.TabIndex = 12
        Me.ChkGroup.Text = "انتخاب گروه مشتریان"
        Me.ChkGroup.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.GroupBox2)
        Me.GroupBox4.Controls.Add(Me.GroupBox1)
        Me.GroupBox4.Controls.Add(Me.GroupBox6)
        Me.GroupBox4.Controls.Add(Me.BtnPrint)
        Me.GroupBox4.Controls.Add(Me.BtnShow)
        Me.GroupBox4.Controls.Add(Me.GroupBox5)
        Me.GroupBox4.Location = New System.Drawing.Point(6, -1)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox4.Size = New System.Drawing.Size(971, 95)
        Me.GroupBox4.TabIndex = 107
        Me.GroupBox4.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.Txtname)
        Me.GroupBox2.Controls.Add(Me.ChkPeople)
        Me.GroupBox2.Controls.Add(Me.TxtIdname)
        Me.GroupBox2.Location = New System.Drawing.Point(568, 17)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox2.Size = New System.Drawing.Size(185, 70)
        Me.GroupBox2.TabIndex = 123
        Me.GroupBox2.TabStop = False
        '
        'Txtname
        '
        Me.Txtname.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Txtname.BackColor = System.Drawing.SystemColors.Window
        Me.Txtname.ForeColor = System.Drawing.Color.Black
        Me.Txtname.Location = New System.Drawing.Point(9, 30)
        Me.Txtname.MaxLength = 100
        Me.Txtname.Name = "Txtname"
        Me.Txtname.ShortcutsEnabled = False
        Me.Txtname.Size = New System.Drawing.Size(164, 29)
        Me.Txtname.TabIndex = 116
        '
        'ChkPeople
        '
        Me.ChkPeople.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkPeople.AutoSize = True
        Me.ChkPeople.Location = New System.Drawing.Point(73, 0)
        Me.ChkPeople.Name = "ChkPeople"
        Me.ChkPeople.Size = New System.Drawing.Size(100, 25)
        Me.ChkPeople.TabIndex = 12
        Me.ChkPeople.Text = "انتخاب مشتری"
        Me.ChkPeople.UseVisualStyleBackColor = True
        '
        'TxtIdname
        '
        Me.TxtIdname.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtIdname.BackColor = System.Drawing.SystemColors.Window
        Me.TxtIdname.ForeColor = System.Drawing.Color.Black
        Me.TxtIdname.Location = New System.Drawing.Point(59, 30)
        Me.TxtIdname.MaxLength = 100
        Me.TxtIdname.Name = "TxtIdname"
        Me.TxtIdname.ShortcutsEnabled = False
        Me.TxtIdname.Size = New System.Drawing.Size(66, 29)
        Me.TxtIdname.TabIndex = 117
        '
        'BtnPrint
        '
        Me.BtnPrint.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnPrint.Location = New System.Drawing.Point(6, 58)
        Me.BtnPrint.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.BtnPrint.Name = "BtnPrint"
        Me.BtnPrint.Size = New System.Drawing.Size(80, 30)
        Me.BtnPrint.TabIndex = 119
        Me.BtnPrint.Text = "چاپ گزارش"
        Me.BtnPrint.UseVisualStyleBackColor = True
        '
        'BtnShow
        '
        Me.BtnShow.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnShow.Location = New System.Drawing.Point(6, 18)
        Me.BtnShow.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.BtnShow.Name = "BtnShow"
        Me.BtnShow.Size = New System.Drawing.Size(80, 30)
        Me.BtnShow.TabIndex = 118
        Me.BtnShow.Text = "نمایش "
        Me.BtnShow.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.ChkDate)
        Me.GroupBox5.Controls.Add(Me.FarsiDate2)
        Me.GroupBox5.Controls.Add(Me.ChkTaDate)
        Me.GroupBox5.Controls.Add(Me.FarsiDate1)
        Me.GroupBox5.Controls.Add(Me.ChkAzDate)
        Me.GroupBox5.Location = New System.Drawing.Point(90, 14)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox5.Size = New System.Drawing.Size(280, 76)
        Me.GroupBox5.TabIndex = 114
        Me.GroupBox5.TabStop = False
        '
        'ChkDate
        '
        Me.ChkDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkDate.AutoSize = True
        Me.ChkDate.Location = New System.Drawing.Point(162, 0)
        Me.ChkDate.Name = "ChkDate"
        Me.ChkDate.Size = New System.Drawing.Size(109, 25)
        Me.ChkDate.TabIndex = 59
        Me.ChkDate.Text = "محدودیت زمانی"
        Me.ChkDate.UseVisualStyleBackColor = True
        '
        'FarsiDate2
        '
        Me.FarsiDate2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FarsiDate2.Enabled = False
        Me.FarsiDate2.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FarsiDate2.Location = New System.Drawing.Point(5, 25)
        Me.FarsiDate2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FarsiDate2.Name = "FarsiDate2"
        Me.FarsiDate2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FarsiDate2.Size = New System.Drawing.Size(93, 29)
        Me.FarsiDate2.TabIndex = 30
        Me.FarsiDate2.ThisText = Nothing
        '
        'ChkTaDate
        '
        Me.ChkTaDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkTaDate.AutoSize = True
        Me.ChkTaDate.Enabled = False
        Me.ChkTaDate.Location = New System.Drawing.Point(102, 27)
        Me.ChkTaDate.Name = "ChkTaDate"
        Me.ChkTaDate.Size = New System.Drawing.Size(36, 25)
        Me.ChkTaDate.TabIndex = 33
        Me.ChkTaDate.Text = "تا"
        Me.ChkTaDate.UseVisualStyleBackColor = True
        '
        'FarsiDate1
        '
        Me.FarsiDate1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FarsiDate1.Enabled = False
        Me.FarsiDate1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FarsiDate1.Location = New System.Drawing.Point(144, 25)
        Me.FarsiDate1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FarsiDate1.Name = "FarsiDate1"
        Me.FarsiDate1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FarsiDate1.Size = New System.Drawing.Size(93, 29)
        Me.FarsiDate1.TabIndex = 31
        Me.FarsiDate1.ThisText = Nothing
        '
        'ChkAzDate
        '
        Me.ChkAzDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkAzDate.AutoSize = True
        Me.ChkAzDate.Enabled = False
        Me.ChkAzDate.Location = New System.Drawing.Point(240, 27)
        Me.ChkAzDate.Name = "ChkAzDate"
        Me.ChkAzDate.Size = New System.Drawing.Size(37, 25)
        Me.ChkAzDate.TabIndex = 32
        Me.ChkAzDate.Text = "از"
        Me.ChkAzDate.UseVisualStyleBackColor = True
        '
        'ChkCVisitorTow
        '
        Me.ChkCVisitorTow.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkCVisitorTow.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        Me.ChkCVisitorTow.ControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        ChkCVisitorTow_DesignTimeLayout.LayoutString = resources.GetString("ChkCVisitorTow_DesignTimeLayout.LayoutString")
        Me.ChkCVisitorTow.DesignTimeLayout = ChkCVisitorTow_DesignTimeLayout
        Me.ChkCVisitorTow.DropDownButtonsVisible = False
        Me.ChkCVisitorTow.DropDownDisplayMember = "Nam"
        Me.ChkCVisitorTow.DropDownValueMember = "Id"
        Me.ChkCVisitorTow.FlatBorderColor = System.Drawing.SystemColors.ActiveBorder
        Me.ChkCVisitorTow.HoverMode = Janus.Windows.GridEX.HoverMode.Highlight
        Me.ChkCVisitorTow.Location = New System.Drawing.Point(12, 31)
        Me.ChkCVisitorTow.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ChkCVisitorTow.Name = "ChkCVisitorTow"
        Me.ChkCVisitorTow.SaveSettings = False
        Me.ChkCVisitorTow.Size = New System.Drawing.Size(222, 29)
        Me.ChkCVisitorTow.TabIndex = 109
        Me.ChkCVisitorTow.ValueItemDataMember = "(None)"
        Me.ChkCVisitorTow.ValuesDataMember = Nothing
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.Transparent
        Me.StatusStrip1.Font = New System.Drawing.Font("B Traffic", 9.0!)
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel3, Me.ToolStripStatusLabel2, Me.ToolStripStatusLabel8, Me.ToolStripStatusLabel4})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 482)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.ManagerRenderMode
        Me.StatusStrip1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StatusStrip1.Size = New System.Drawing.Size(983, 29)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 108
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel1.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(54, 24)
        Me.ToolStripStatusLabel1.Text = "F1 راهنما"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel3.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(55, 24)
        Me.ToolStripStatusLabel3.Text = "F2 نمایش"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel2.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(82, 24)
        Me.ToolStripStatusLabel2.Text = "F3 چاپ گزارش"
        '
        'ToolStripStatusLabel8
        '
        Me.ToolStripStatusLabel8.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel8.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel8.Name = "ToolStripStatusLabel8"
        Me.ToolStripStatusLabel8.Size = New System.Drawing.Size(64, 24)
        Me.ToolStripStatusLabel8.Text = "ESC خروج"
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.ForeColor = System.Drawing.Color.DarkRed
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(114, 24)
        Me.ToolStripStatusLabel4.Text = "دابل کلیک : نمایش تصویر"
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label11.Location = New System.Drawing.Point(455, 487)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(92, 20)
        Me.Label11.TabIndex = 129
        Me.Label11.Text = "طرف حساب موقت"
        '
        'Button4
        '
        Me.Button4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button4.BackColor = System.Drawing.Color.Pink
        Me.Button4.Enabled = False
        Me.Button4.Location = New System.Drawing.Point(551, 488)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(19, 18)
        Me.Button4.TabIndex = 128
        Me.Button4.UseVisualStyleBackColor = False
        '
        'Cln_Namvisitor
        '
        Me.Cln_Namvisitor.DataPropertyName = "Namvisitor"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Cln_Namvisitor.DefaultCellStyle = DataGridViewCellStyle2
        Me.Cln_Namvisitor.HeaderText = "ویزیتور"
        Me.Cln_Namvisitor.Name = "Cln_Namvisitor"
        Me.Cln_Namvisitor.ReadOnly = True
        Me.Cln_Namvisitor.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Cln_Namvisitor.Width = 120
        '
        'Cln_NamPeople
        '
        Me.Cln_NamPeople.DataPropertyName = "NamPeople"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Cln_NamPeople.DefaultCellStyle = DataGridViewCellStyle3
        Me.Cln_NamPeople.HeaderText = "مشتری"
        Me.Cln_NamPeople.Name = "Cln_NamPeople"
        Me.Cln_NamPeople.ReadOnly = True
        Me.Cln_NamPeople.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Cln_NamPeople.Width = 109
        '
        'Cln_NamGroup
        '
        Me.Cln_NamGroup.DataPropertyName = "NamGroup"
        Me.Cln_NamGroup.HeaderText = "گروه مشتری "
        Me.Cln_NamGroup.Name = "Cln_NamGroup"
        Me.Cln_NamGroup.ReadOnly = True
        Me.Cln_NamGroup.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Cln_NamO
        '
        Me.Cln_NamO.DataPropertyName = "NamO"
        Me.Cln_NamO.HeaderText = "استان"
        Me.Cln_NamO.Name = "Cln_NamO"
        Me.Cln_NamO.ReadOnly = True
        Me.Cln_NamO.Width = 80
        '
        'Cln_NamCI
        '
        Me.Cln_NamCI.DataPropertyName = "NamCI"
        Me.Cln_NamCI.HeaderText = "شهرستان"
        Me.Cln_NamCI.Name = "Cln_NamCI"
        Me.Cln_NamCI.ReadOnly = True
        Me.Cln_NamCI.Width = 80
        '
        'Cln_NamP
        '
        Me.Cln_NamP.DataPropertyName = "NamP"
        Me.Cln_NamP.HeaderText = "مسیر"
        Me.Cln_NamP.Name = "Cln_NamP"
        Me.Cln_NamP.ReadOnly = True
        '
        'Cln_DescriptionVisit
        '
        Me.Cln_DescriptionVisit.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Cln_DescriptionVisit.DataPropertyName = "DescriptionVisit"
        Me.Cln_DescriptionVisit.HeaderText = "توضیحات"
        Me.Cln_DescriptionVisit.Name = "Cln_DescriptionVisit"
        Me.Cln_DescriptionVisit.ReadOnly = True
        '
        'Cln_imageVisit
        '
        Me.Cln_imageVisit.DataPropertyName = "imageVisit"
        Me.Cln_imageVisit.HeaderText = "image"
        Me.Cln_imageVisit.Name = "Cln_imageVisit"
        Me.Cln_imageVisit.ReadOnly = True
        Me.Cln_imageVisit.Visible = False
        '
        'Cln_D_Date
        '
        Me.Cln_D_Date.DataPropertyName = "D_Date"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Cln_D_Date.DefaultCellStyle = DataGridViewCellStyle4
        Me.Cln_D_Date.HeaderText = "تاریخ"
        Me.Cln_D_Date.Name = "Cln_D_Date"
        Me.Cln_D_Date.ReadOnly = True
        Me.Cln_D_Date.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Cln_D_Date.Width = 75
        '
        'Cln_Score
        '
        Me.Cln_Score.DataPropertyName = "Score"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Cln_Score.DefaultCellStyle = DataGridViewCellStyle5
        Me.Cln_Score.HeaderText = "امتیاز (1 تا 5)"
        Me.Cln_Score.Name = "Cln_Score"
        Me.Cln_Score.ReadOnly = True
        Me.Cln_Score.Width = 93
        '
        'Cln_imageVisit1
        '
        Me.Cln_imageVisit1.DataPropertyName = "imageVisit1"
        Me.Cln_imageVisit1.HeaderText = "تصویر"
        Me.Cln_imageVisit1.Name = "Cln_imageVisit1"
        Me.Cln_imageVisit1.ReadOnly = True
        Me.Cln_imageVisit1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Cln_imageVisit1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Cln_imageVisit1.Width = 60
        '
        'Cln_IdVisitor
        '
        Me.Cln_IdVisitor.DataPropertyName = "IdVisitor"
        Me.Cln_IdVisitor.HeaderText = "کد ویزیتور"
        Me.Cln_IdVisitor.Name = "Cln_IdVisitor"
        Me.Cln_IdVisitor.ReadOnly = True
        Me.Cln_IdVisitor.Visible = False
        Me.Cln_IdVisitor.Width = 60
        '
        'Cln_Idpeople
        '
        Me.Cln_Idpeople.DataPropertyName = "Idpeople"
        Me.Cln_Idpeople.HeaderText = "کد مشتری "
        Me.Cln_Idpeople.Name = "Cln_Idpeople"
        Me.Cln_Idpeople.ReadOnly = True
        Me.Cln_Idpeople.Visible = False
        '
        'Cln_Id
        '
        Me.Cln_Id.DataPropertyName = "Id"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.NullValue = "0"
        Me.Cln_Id.DefaultCellStyle = DataGridViewCellStyle6
        Me.Cln_Id.HeaderText = "Id"
        Me.Cln_Id.Name = "Cln_Id"
        Me.Cln_Id.ReadOnly = True
        Me.Cln_Id.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Cln_Id.Visible = False
        Me.Cln_Id.Width = 60
        '
        'Cln_IdGroup
        '
        Me.Cln_IdGroup.DataPropertyName = "IdGroup"
        Me.Cln_IdGroup.HeaderText = "IdGroup"
        Me.Cln_IdGroup.Name = "Cln_IdGroup"
        Me.Cln_IdGroup.ReadOnly = True
        Me.Cln_IdGroup.Visible = False
        '
        'Cln_IdPart
        '
        Me.Cln_IdPart.DataPropertyName = "IdPart"
        Me.Cln_IdPart.HeaderText = "IdPart"
        Me.Cln_IdPart.Name = "Cln_IdPart"
        Me.Cln_IdPart.ReadOnly = True
        Me.Cln_IdPart.Visible = False
        '
        'Cln_Address
        '
        Me.Cln_Address.DataPropertyName = "Address"
        Me.Cln_Address.HeaderText = "آدرس"
        Me.Cln_Address.Name = "Cln_Address"
        Me.Cln_Address.ReadOnly = True
        Me.Cln_Address.Visible = False
        '
        'FrmReportVisitPeople
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(983, 511)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.ChkCVisitorTow)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "FrmReportVisitPeople"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "تاریخچه ویزیت مشتریان "
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ChkcomVisitor As Janus.Windows.GridEX.EditControls.CheckedComboBox
    Friend WithEvents ChkV As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents ChkCGroup As Janus.Windows.GridEX.EditControls.CheckedComboBox
    Friend WithEvents ChkGroup As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnPrint As System.Windows.Forms.Button
    Friend WithEvents BtnShow As System.Windows.Forms.Button
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents ChkDate As System.Windows.Forms.CheckBox
    Friend WithEvents FarsiDate2 As FarsiDate.FarsiDate
    Friend WithEvents ChkTaDate As System.Windows.Forms.CheckBox
    Friend WithEvents FarsiDate1 As FarsiDate.FarsiDate
    Friend WithEvents ChkAzDate As System.Windows.Forms.CheckBox
    Friend WithEvents ChkCVisitorTow As Janus.Windows.GridEX.EditControls.CheckedComboBox
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel8 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ChkPeople As System.Windows.Forms.CheckBox
    Friend WithEvents Txtname As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdname As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripStatusLabel4 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Cln_Namvisitor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_NamPeople As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_NamGroup As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_NamO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_NamCI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_NamP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_DescriptionVisit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_imageVisit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_D_Date As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Score As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_imageVisit1 As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents Cln_IdVisitor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Idpeople As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_IdGroup As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_IdPart As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Address As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
