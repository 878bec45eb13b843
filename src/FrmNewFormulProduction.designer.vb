Partial Class FrmNewFormulProduction
    Inherits System.Windows.Forms.Form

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
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmNewFormulProduction))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtNameFormul = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtIdPeopleSarbar = New System.Windows.Forms.TextBox()
        Me.txtIdPeopleDastmozd = New System.Windows.Forms.TextBox()
        Me.txtNamePeopleSarbar = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TxtKalaDate = New FarsiDate.FarsiDate()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtNamePeopleDastmozd = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.LUser = New System.Windows.Forms.Label()
        Me.txtSarbar = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtDastmozd = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.ChkActive = New System.Windows.Forms.CheckBox()
        Me.txtIdFormul = New System.Windows.Forms.TextBox()
        Me.txtDisc = New System.Windows.Forms.TextBox()
        Me.txtManualCode = New System.Windows.Forms.TextBox()
        Me.LSanad = New System.Windows.Forms.Label()
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.Btnsave = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel8 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.BtnAdvSelect = New System.Windows.Forms.Button()
        Me.lblmsgKalaMoreThanAnbar = New System.Windows.Forms.Label()
        Me.lblmsgKalaMoreThanAnbarAskContinio = New System.Windows.Forms.Label()
        Me.lblmsgRepeatRowIinRowJ = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtSumMon1 = New System.Windows.Forms.TextBox()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.cln_name = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Vahed1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cln_count = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cln_b = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_AllJoz = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Darsad1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Fe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Mon = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Disc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Code = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_DK = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Cln_KOL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_JOZ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_OldKol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_OldJoz = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_OldOneAnbar = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_OldTwoAnbar = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_FeOLD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Batch = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TxtSanad = New System.Windows.Forms.TextBox()
        Me.LblSanad = New System.Windows.Forms.Label()
        Me.DGV2 = New System.Windows.Forms.DataGridView()
        Me.cln_name2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Vahed2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cln_count2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cln_b2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_AllJoz2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Darsad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Fe2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Mon2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Batch2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Disc2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Code2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_DK2 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Cln_KOL2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_JOZ2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_OldKol2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_OldJoz2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_OldOneAnbar2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_OldTwoAnbar2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_FeOLD2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Id2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lblmsgUnknownCount = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.lblmsgUnknownRow = New System.Windows.Forms.Label()
        Me.TxtSumMon2 = New System.Windows.Forms.TextBox()
        Me.lblmsgRepeatFormulName = New System.Windows.Forms.Label()
        Me.lblmsgRepeatManualCode = New System.Windows.Forms.Label()
        Me.ChkTotalRawMaterials = New System.Windows.Forms.CheckBox()
        Me.GroupBox1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGV2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtNameFormul)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtIdPeopleSarbar)
        Me.GroupBox1.Controls.Add(Me.txtIdPeopleDastmozd)
        Me.GroupBox1.Controls.Add(Me.txtNamePeopleSarbar)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.TxtKalaDate)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtNamePeopleDastmozd)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.LUser)
        Me.GroupBox1.Controls.Add(Me.txtSarbar)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtDastmozd)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.ChkActive)
        Me.GroupBox1.Controls.Add(Me.txtIdFormul)
        Me.GroupBox1.Controls.Add(Me.txtDisc)
        Me.GroupBox1.Controls.Add(Me.txtManualCode)
        Me.GroupBox1.Location = New System.Drawing.Point(11, 1)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox1.Size = New System.Drawing.Size(1192, 103)
        Me.GroupBox1.TabIndex = 74
        Me.GroupBox1.TabStop = False
        '
        'txtNameFormul
        '
        Me.txtNameFormul.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNameFormul.BackColor = System.Drawing.SystemColors.Window
        Me.txtNameFormul.Location = New System.Drawing.Point(783, 20)
        Me.txtNameFormul.Name = "txtNameFormul"
        Me.txtNameFormul.ShortcutsEnabled = False
        Me.txtNameFormul.Size = New System.Drawing.Size(324, 29)
        Me.txtNameFormul.TabIndex = 100
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(1110, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 21)
        Me.Label2.TabIndex = 101
        Me.Label2.Text = "نام فرمول"
        '
        'txtIdPeopleSarbar
        '
        Me.txtIdPeopleSarbar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtIdPeopleSarbar.BackColor = System.Drawing.SystemColors.Window
        Me.txtIdPeopleSarbar.Enabled = False
        Me.txtIdPeopleSarbar.Location = New System.Drawing.Point(13, 61)
        Me.txtIdPeopleSarbar.MaxLength = 20
        Me.txtIdPeopleSarbar.Name = "txtIdPeopleSarbar"
        Me.txtIdPeopleSarbar.ShortcutsEnabled = False
        Me.txtIdPeopleSarbar.Size = New System.Drawing.Size(24, 29)
        Me.txtIdPeopleSarbar.TabIndex = 121
        Me.txtIdPeopleSarbar.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtIdPeopleSarbar.Visible = False
        '
        'txtIdPeopleDastmozd
        '
        Me.txtIdPeopleDastmozd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtIdPeopleDastmozd.BackColor = System.Drawing.SystemColors.Window
        Me.txtIdPeopleDastmozd.Enabled = False
        Me.txtIdPeopleDastmozd.Location = New System.Drawing.Point(13, 18)
        Me.txtIdPeopleDastmozd.MaxLength = 20
        Me.txtIdPeopleDastmozd.Name = "txtIdPeopleDastmozd"
        Me.txtIdPeopleDastmozd.ShortcutsEnabled = False
        Me.txtIdPeopleDastmozd.Size = New System.Drawing.Size(24, 29)
        Me.txtIdPeopleDastmozd.TabIndex = 120
        Me.txtIdPeopleDastmozd.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtIdPeopleDastmozd.Visible = False
        '
        'txtNamePeopleSarbar
        '
        Me.txtNamePeopleSarbar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNamePeopleSarbar.BackColor = System.Drawing.SystemColors.Window
        Me.txtNamePeopleSarbar.Location = New System.Drawing.Point(7, 61)
        Me.txtNamePeopleSarbar.MaxLength = 3000
        Me.txtNamePeopleSarbar.Name = "txtNamePeopleSarbar"
        Me.txtNamePeopleSarbar.ShortcutsEnabled = False
        Me.txtNamePeopleSarbar.Size = New System.Drawing.Size(118, 29)
        Me.txtNamePeopleSarbar.TabIndex = 118
        Me.txtNamePeopleSarbar.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtNamePeopleSarbar.Visible = False
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(131, 65)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(80, 21)
        Me.Label10.TabIndex = 119
        Me.Label10.Text = "بستانکار سربار"
        Me.Label10.Visible = False
        '
        'TxtKalaDate
        '
        Me.TxtKalaDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtKalaDate.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtKalaDate.Location = New System.Drawing.Point(426, 19)
        Me.TxtKalaDate.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtKalaDate.Name = "TxtKalaDate"
        Me.TxtKalaDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtKalaDate.Size = New System.Drawing.Size(98, 29)
        Me.TxtKalaDate.TabIndex = 5
        Me.TxtKalaDate.ThisText = Nothing
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.Location = New System.Drawing.Point(531, 23)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(35, 21)
        Me.Label3.TabIndex = 52
        Me.Label3.Text = "تاریخ"
        '
        'txtNamePeopleDastmozd
        '
        Me.txtNamePeopleDastmozd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNamePeopleDastmozd.BackColor = System.Drawing.SystemColors.Window
        Me.txtNamePeopleDastmozd.Location = New System.Drawing.Point(7, 18)
        Me.txtNamePeopleDastmozd.MaxLength = 30000
        Me.txtNamePeopleDastmozd.Name = "txtNamePeopleDastmozd"
        Me.txtNamePeopleDastmozd.ShortcutsEnabled = False
        Me.txtNamePeopleDastmozd.Size = New System.Drawing.Size(118, 29)
        Me.txtNamePeopleDastmozd.TabIndex = 116
        Me.txtNamePeopleDastmozd.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtNamePeopleDastmozd.Visible = False
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(128, 22)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(91, 21)
        Me.Label11.TabIndex = 117
        Me.Label11.Text = "بستانکار دستمزد"
        Me.Label11.Visible = False
        '
        'LUser
        '
        Me.LUser.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LUser.AutoSize = True
        Me.LUser.Location = New System.Drawing.Point(239, 22)
        Me.LUser.Name = "LUser"
        Me.LUser.Size = New System.Drawing.Size(0, 21)
        Me.LUser.TabIndex = 111
        Me.LUser.Visible = False
        '
        'txtSarbar
        '
        Me.txtSarbar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSarbar.BackColor = System.Drawing.SystemColors.Window
        Me.txtSarbar.Location = New System.Drawing.Point(229, 61)
        Me.txtSarbar.MaxLength = 20
        Me.txtSarbar.Name = "txtSarbar"
        Me.txtSarbar.ShortcutsEnabled = False
        Me.txtSarbar.Size = New System.Drawing.Size(94, 29)
        Me.txtSarbar.TabIndex = 108
        Me.txtSarbar.Text = "0"
        Me.txtSarbar.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtSarbar.Visible = False
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(326, 65)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(83, 21)
        Me.Label4.TabIndex = 109
        Me.Label4.Text = "سربار برآوردی"
        Me.Label4.Visible = False
        '
        'txtDastmozd
        '
        Me.txtDastmozd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDastmozd.BackColor = System.Drawing.SystemColors.Window
        Me.txtDastmozd.Location = New System.Drawing.Point(229, 18)
        Me.txtDastmozd.MaxLength = 20
        Me.txtDastmozd.Name = "txtDastmozd"
        Me.txtDastmozd.ShortcutsEnabled = False
        Me.txtDastmozd.Size = New System.Drawing.Size(94, 29)
        Me.txtDastmozd.TabIndex = 106
        Me.txtDastmozd.Text = "0"
        Me.txtDastmozd.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtDastmozd.Visible = False
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(326, 22)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(94, 21)
        Me.Label9.TabIndex = 107
        Me.Label9.Text = "دستمزد برآوردی"
        Me.Label9.Visible = False
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(1110, 65)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(56, 21)
        Me.Label12.TabIndex = 98
        Me.Label12.Text = "توضیحات"
        '
        'Label14
        '
        Me.Label14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(685, 25)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(55, 21)
        Me.Label14.TabIndex = 97
        Me.Label14.Text = "کد دستی"
        '
        'ChkActive
        '
        Me.ChkActive.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkActive.AutoSize = True
        Me.ChkActive.BackColor = System.Drawing.SystemColors.Control
        Me.ChkActive.Checked = True
        Me.ChkActive.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkActive.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ChkActive.Location = New System.Drawing.Point(475, 52)
        Me.ChkActive.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.ChkActive.Name = "ChkActive"
        Me.ChkActive.Size = New System.Drawing.Size(50, 25)
        Me.ChkActive.TabIndex = 93
        Me.ChkActive.Text = "فعال"
        Me.ChkActive.UseVisualStyleBackColor = False
        '
        'txtIdFormul
        '
        Me.txtIdFormul.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtIdFormul.BackColor = System.Drawing.SystemColors.Window
        Me.txtIdFormul.Location = New System.Drawing.Point(911, 20)
        Me.txtIdFormul.MaxLength = 20
        Me.txtIdFormul.Name = "txtIdFormul"
        Me.txtIdFormul.ShortcutsEnabled = False
        Me.txtIdFormul.Size = New System.Drawing.Size(28, 29)
        Me.txtIdFormul.TabIndex = 112
        Me.txtIdFormul.Visible = False
        '
        'txtDisc
        '
        Me.txtDisc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDisc.Location = New System.Drawing.Point(579, 60)
        Me.txtDisc.Name = "txtDisc"
        Me.txtDisc.Size = New System.Drawing.Size(528, 29)
        Me.txtDisc.TabIndex = 3
        '
        'txtManualCode
        '
        Me.txtManualCode.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtManualCode.Location = New System.Drawing.Point(580, 21)
        Me.txtManualCode.Name = "txtManualCode"
        Me.txtManualCode.Size = New System.Drawing.Size(100, 29)
        Me.txtManualCode.TabIndex = 2
        '
        'LSanad
        '
        Me.LSanad.AutoSize = True
        Me.LSanad.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.LSanad.Location = New System.Drawing.Point(16, 124)
        Me.LSanad.Name = "LSanad"
        Me.LSanad.Size = New System.Drawing.Size(0, 21)
        Me.LSanad.TabIndex = 71
        Me.LSanad.Visible = False
        '
        'BtnCancel
        '
        Me.BtnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnCancel.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnCancel.Location = New System.Drawing.Point(1020, 480)
        Me.BtnCancel.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(86, 30)
        Me.BtnCancel.TabIndex = 69
        Me.BtnCancel.Text = "انصراف"
        Me.BtnCancel.UseVisualStyleBackColor = True
        '
        'Btnsave
        '
        Me.Btnsave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Btnsave.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Btnsave.Location = New System.Drawing.Point(1112, 480)
        Me.Btnsave.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.Btnsave.Name = "Btnsave"
        Me.Btnsave.Size = New System.Drawing.Size(86, 30)
        Me.Btnsave.TabIndex = 68
        Me.Btnsave.Text = "ثبت"
        Me.Btnsave.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.Transparent
        Me.StatusStrip1.Font = New System.Drawing.Font("B Traffic", 8.0!, System.Drawing.FontStyle.Bold)
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2, Me.ToolStripStatusLabel3, Me.ToolStripStatusLabel8})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 519)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.ManagerRenderMode
        Me.StatusStrip1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StatusStrip1.Size = New System.Drawing.Size(1210, 28)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 70
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel1.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(63, 23)
        Me.ToolStripStatusLabel1.Text = "F1 راهنمایی"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel2.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(47, 23)
        Me.ToolStripStatusLabel2.Text = "F2 ثبت"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel3.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(64, 23)
        Me.ToolStripStatusLabel3.Text = "F3 انصراف"
        '
        'ToolStripStatusLabel8
        '
        Me.ToolStripStatusLabel8.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel8.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel8.Name = "ToolStripStatusLabel8"
        Me.ToolStripStatusLabel8.Size = New System.Drawing.Size(67, 23)
        Me.ToolStripStatusLabel8.Text = "ESC خروج"
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.BtnAdvSelect)
        Me.GroupBox3.Controls.Add(Me.lblmsgKalaMoreThanAnbar)
        Me.GroupBox3.Controls.Add(Me.lblmsgKalaMoreThanAnbarAskContinio)
        Me.GroupBox3.Controls.Add(Me.lblmsgRepeatRowIinRowJ)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.TxtSumMon1)
        Me.GroupBox3.Controls.Add(Me.DGV1)
        Me.GroupBox3.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBox3.Location = New System.Drawing.Point(593, 112)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.GroupBox3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox3.Size = New System.Drawing.Size(610, 362)
        Me.GroupBox3.TabIndex = 72
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "مواد اولیه"
        '
        'BtnAdvSelect
        '
        Me.BtnAdvSelect.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnAdvSelect.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BtnAdvSelect.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnAdvSelect.Location = New System.Drawing.Point(491, 327)
        Me.BtnAdvSelect.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnAdvSelect.Name = "BtnAdvSelect"
        Me.BtnAdvSelect.Size = New System.Drawing.Size(113, 30)
        Me.BtnAdvSelect.TabIndex = 178
        Me.BtnAdvSelect.Text = "انتخاب پیشرفته "
        Me.BtnAdvSelect.UseVisualStyleBackColor = True
        '
        'lblmsgKalaMoreThanAnbar
        '
        Me.lblmsgKalaMoreThanAnbar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblmsgKalaMoreThanAnbar.AutoSize = True
        Me.lblmsgKalaMoreThanAnbar.Location = New System.Drawing.Point(184, 171)
        Me.lblmsgKalaMoreThanAnbar.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblmsgKalaMoreThanAnbar.Name = "lblmsgKalaMoreThanAnbar"
        Me.lblmsgKalaMoreThanAnbar.Size = New System.Drawing.Size(222, 21)
        Me.lblmsgKalaMoreThanAnbar.TabIndex = 207
        Me.lblmsgKalaMoreThanAnbar.Text = "کالای ردیف <i> بیشتر از موجودی انبار است"
        Me.lblmsgKalaMoreThanAnbar.Visible = False
        '
        'lblmsgKalaMoreThanAnbarAskContinio
        '
        Me.lblmsgKalaMoreThanAnbarAskContinio.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblmsgKalaMoreThanAnbarAskContinio.AutoSize = True
        Me.lblmsgKalaMoreThanAnbarAskContinio.Location = New System.Drawing.Point(224, 131)
        Me.lblmsgKalaMoreThanAnbarAskContinio.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblmsgKalaMoreThanAnbarAskContinio.Name = "lblmsgKalaMoreThanAnbarAskContinio"
        Me.lblmsgKalaMoreThanAnbarAskContinio.Size = New System.Drawing.Size(357, 21)
        Me.lblmsgKalaMoreThanAnbarAskContinio.TabIndex = 206
        Me.lblmsgKalaMoreThanAnbarAskContinio.Text = "کالای ردیف <i> بیشتر از موجودی انبار است . آیا می خواهید ادامه دهید؟"
        Me.lblmsgKalaMoreThanAnbarAskContinio.Visible = False
        '
        'lblmsgRepeatRowIinRowJ
        '
        Me.lblmsgRepeatRowIinRowJ.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblmsgRepeatRowIinRowJ.AutoSize = True
        Me.lblmsgRepeatRowIinRowJ.Location = New System.Drawing.Point(151, 99)
        Me.lblmsgRepeatRowIinRowJ.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblmsgRepeatRowIinRowJ.Name = "lblmsgRepeatRowIinRowJ"
        Me.lblmsgRepeatRowIinRowJ.Size = New System.Drawing.Size(272, 21)
        Me.lblmsgRepeatRowIinRowJ.TabIndex = 205
        Me.lblmsgRepeatRowIinRowJ.Text = "کالای ردیف <i> در ردیف شماره <j> تکرار شده است"
        Me.lblmsgRepeatRowIinRowJ.Visible = False
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(164, 328)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(42, 21)
        Me.Label1.TabIndex = 77
        Me.Label1.Text = "مجموع"
        '
        'TxtSumMon1
        '
        Me.TxtSumMon1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TxtSumMon1.BackColor = System.Drawing.Color.White
        Me.TxtSumMon1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.TxtSumMon1.Location = New System.Drawing.Point(6, 325)
        Me.TxtSumMon1.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.TxtSumMon1.Name = "TxtSumMon1"
        Me.TxtSumMon1.ReadOnly = True
        Me.TxtSumMon1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtSumMon1.Size = New System.Drawing.Size(152, 29)
        Me.TxtSumMon1.TabIndex = 76
        Me.TxtSumMon1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DGV1
        '
        Me.DGV1.AllowUserToResizeRows = False
        Me.DGV1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.cln_name, Me.Cln_Vahed1, Me.cln_count, Me.cln_b, Me.Cln_AllJoz, Me.Cln_Darsad1, Me.Cln_Fe, Me.Cln_Mon, Me.Cln_Disc, Me.Cln_Code, Me.Cln_DK, Me.Cln_KOL, Me.Cln_JOZ, Me.Cln_OldKol, Me.Cln_OldJoz, Me.Cln_OldOneAnbar, Me.Cln_OldTwoAnbar, Me.Cln_FeOLD, Me.Cln_Id, Me.Cln_Batch})
        Me.DGV1.Location = New System.Drawing.Point(6, 22)
        Me.DGV1.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.DGV1.MultiSelect = False
        Me.DGV1.Name = "DGV1"
        Me.DGV1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DGV1.Size = New System.Drawing.Size(599, 299)
        Me.DGV1.TabIndex = 4
        '
        'cln_name
        '
        Me.cln_name.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.cln_name.DefaultCellStyle = DataGridViewCellStyle2
        Me.cln_name.HeaderText = "نام کالا"
        Me.cln_name.Name = "cln_name"
        Me.cln_name.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cln_name.Width = 155
        '
        'Cln_Vahed1
        '
        Me.Cln_Vahed1.DataPropertyName = "Vahed"
        Me.Cln_Vahed1.HeaderText = "واحد"
        Me.Cln_Vahed1.Name = "Cln_Vahed1"
        Me.Cln_Vahed1.Width = 50
        '
        'cln_count
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.NullValue = "0"
        Me.cln_count.DefaultCellStyle = DataGridViewCellStyle3
        Me.cln_count.HeaderText = "واحد اول"
        Me.cln_count.MaxInputLength = 10
        Me.cln_count.Name = "cln_count"
        Me.cln_count.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cln_count.Width = 70
        '
        'cln_b
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.NullValue = "0"
        Me.cln_b.DefaultCellStyle = DataGridViewCellStyle4
        Me.cln_b.HeaderText = "واحد دوم"
        Me.cln_b.MaxInputLength = 10
        Me.cln_b.Name = "cln_b"
        Me.cln_b.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cln_b.Width = 70
        '
        'Cln_AllJoz
        '
        DataGridViewCellStyle5.NullValue = "0"
        Me.Cln_AllJoz.DefaultCellStyle = DataGridViewCellStyle5
        Me.Cln_AllJoz.HeaderText = "مقدار"
        Me.Cln_AllJoz.Name = "Cln_AllJoz"
        Me.Cln_AllJoz.Width = 90
        '
        'Cln_Darsad1
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Cln_Darsad1.DefaultCellStyle = DataGridViewCellStyle6
        Me.Cln_Darsad1.HeaderText = "درصد"
        Me.Cln_Darsad1.Name = "Cln_Darsad1"
        Me.Cln_Darsad1.Visible = False
        Me.Cln_Darsad1.Width = 50
        '
        'Cln_Fe
        '
        Me.Cln_Fe.HeaderText = "فی"
        Me.Cln_Fe.Name = "Cln_Fe"
        Me.Cln_Fe.Width = 80
        '
        'Cln_Mon
        '
        Me.Cln_Mon.HeaderText = "مجموع"
        Me.Cln_Mon.Name = "Cln_Mon"
        '
        'Cln_Disc
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Cln_Disc.DefaultCellStyle = DataGridViewCellStyle7
        Me.Cln_Disc.HeaderText = "توضیحات"
        Me.Cln_Disc.Name = "Cln_Disc"
        Me.Cln_Disc.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Cln_Disc.Visible = False
        Me.Cln_Disc.Width = 130
        '
        'Cln_Code
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle8.NullValue = Nothing
        Me.Cln_Code.DefaultCellStyle = DataGridViewCellStyle8
        Me.Cln_Code.HeaderText = "کد کالا"
        Me.Cln_Code.Name = "Cln_Code"
        Me.Cln_Code.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Cln_Code.Visible = False
        '
        'Cln_DK
        '
        Me.Cln_DK.HeaderText = "دو واحده"
        Me.Cln_DK.Name = "Cln_DK"
        Me.Cln_DK.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Cln_DK.Visible = False
        '
        'Cln_KOL
        '
        Me.Cln_KOL.HeaderText = "کل"
        Me.Cln_KOL.Name = "Cln_KOL"
        Me.Cln_KOL.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Cln_KOL.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Cln_KOL.Visible = False
        '
        'Cln_JOZ
        '
        Me.Cln_JOZ.HeaderText = "جزء"
        Me.Cln_JOZ.Name = "Cln_JOZ"
        Me.Cln_JOZ.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Cln_JOZ.Visible = False
        '
        'Cln_OldKol
        '
        Me.Cln_OldKol.HeaderText = "OldKol"
        Me.Cln_OldKol.Name = "Cln_OldKol"
        Me.Cln_OldKol.Visible = False
        '
        'Cln_OldJoz
        '
        Me.Cln_OldJoz.HeaderText = "OldJoz"
        Me.Cln_OldJoz.Name = "Cln_OldJoz"
        Me.Cln_OldJoz.Visible = False
        '
        'Cln_OldOneAnbar
        '
        Me.Cln_OldOneAnbar.HeaderText = "OldOneAnbar"
        Me.Cln_OldOneAnbar.Name = "Cln_OldOneAnbar"
        Me.Cln_OldOneAnbar.Visible = False
        '
        'Cln_OldTwoAnbar
        '
        Me.Cln_OldTwoAnbar.HeaderText = "OldTwoAnbar"
        Me.Cln_OldTwoAnbar.Name = "Cln_OldTwoAnbar"
        Me.Cln_OldTwoAnbar.Visible = False
        '
        'Cln_FeOLD
        '
        Me.Cln_FeOLD.HeaderText = "Cln_FeOLD"
        Me.Cln_FeOLD.Name = "Cln_FeOLD"
        Me.Cln_FeOLD.Visible = False
        '
        'Cln_Id
        '
        Me.Cln_Id.HeaderText = "Id"
        Me.Cln_Id.Name = "Cln_Id"
        Me.Cln_Id.Visible = False
        '
        'Cln_Batch
        '
        Me.Cln_Batch.HeaderText = "سری ساخت"
        Me.Cln_Batch.Name = "Cln_Batch"
        Me.Cln_Batch.Visible = False
        '
        'TxtSanad
        '
        Me.TxtSanad.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TxtSanad.Enabled = False
        Me.TxtSanad.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.TxtSanad.Location = New System.Drawing.Point(772, 482)
        Me.TxtSanad.Name = "TxtSanad"
        Me.TxtSanad.Size = New System.Drawing.Size(100, 29)
        Me.TxtSanad.TabIndex = 54
        Me.TxtSanad.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TxtSanad.Visible = False
        '
        'LblSanad
        '
        Me.LblSanad.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LblSanad.AutoSize = True
        Me.LblSanad.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LblSanad.Location = New System.Drawing.Point(878, 486)
        Me.LblSanad.Name = "LblSanad"
        Me.LblSanad.Size = New System.Drawing.Size(59, 21)
        Me.LblSanad.TabIndex = 53
        Me.LblSanad.Text = "سند انتقال"
        Me.LblSanad.Visible = False
        '
        'DGV2
        '
        Me.DGV2.AllowUserToAddRows = False
        Me.DGV2.AllowUserToResizeRows = False
        Me.DGV2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.DGV2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.cln_name2, Me.Cln_Vahed2, Me.cln_count2, Me.cln_b2, Me.Cln_AllJoz2, Me.Cln_Darsad, Me.Cln_Fe2, Me.Cln_Mon2, Me.Cln_Batch2, Me.Cln_Disc2, Me.Cln_Code2, Me.Cln_DK2, Me.Cln_KOL2, Me.Cln_JOZ2, Me.Cln_OldKol2, Me.Cln_OldJoz2, Me.Cln_OldOneAnbar2, Me.Cln_OldTwoAnbar2, Me.Cln_FeOLD2, Me.Cln_Id2})
        Me.DGV2.Location = New System.Drawing.Point(1, 22)
        Me.DGV2.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.DGV2.MultiSelect = False
        Me.DGV2.Name = "DGV2"
        Me.DGV2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DGV2.Size = New System.Drawing.Size(571, 299)
        Me.DGV2.TabIndex = 75
        '
        'cln_name2
        '
        Me.cln_name2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.cln_name2.DefaultCellStyle = DataGridViewCellStyle10
        Me.cln_name2.HeaderText = "نام کالا"
        Me.cln_name2.Name = "cln_name2"
        Me.cln_name2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cln_name2.Width = 145
        '
        'Cln_Vahed2
        '
        Me.Cln_Vahed2.DataPropertyName = "Vahed"
        Me.Cln_Vahed2.HeaderText = "واحد"
        Me.Cln_Vahed2.Name = "Cln_Vahed2"
        Me.Cln_Vahed2.Width = 50
        '
        'cln_count2
        '
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.cln_count2.DefaultCellStyle = DataGridViewCellStyle11
        Me.cln_count2.HeaderText = "واحد اول"
        Me.cln_count2.MaxInputLength = 10
        Me.cln_count2.Name = "cln_count2"
        Me.cln_count2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cln_count2.Width = 70
        '
        'cln_b2
        '
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.cln_b2.DefaultCellStyle = DataGridViewCellStyle12
        Me.cln_b2.HeaderText = "واحد دوم"
        Me.cln_b2.MaxInputLength = 10
        Me.cln_b2.Name = "cln_b2"
        Me.cln_b2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cln_b2.Width = 70
        '
        'Cln_AllJoz2
        '
        Me.Cln_AllJoz2.HeaderText = "مقدار"
        Me.Cln_AllJoz2.Name = "Cln_AllJoz2"
        Me.Cln_AllJoz2.Width = 85
        '
        'Cln_Darsad
        '
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Cln_Darsad.DefaultCellStyle = DataGridViewCellStyle13
        Me.Cln_Darsad.HeaderText = "درصد"
        Me.Cln_Darsad.Name = "Cln_Darsad"
        Me.Cln_Darsad.Visible = False
        Me.Cln_Darsad.Width = 40
        '
        'Cln_Fe2
        '
        DataGridViewCellStyle14.Format = "N0"
        Me.Cln_Fe2.DefaultCellStyle = DataGridViewCellStyle14
        Me.Cln_Fe2.HeaderText = "فی"
        Me.Cln_Fe2.Name = "Cln_Fe2"
        Me.Cln_Fe2.Width = 75
        '
        'Cln_Mon2
        '
        DataGridViewCellStyle15.Format = "N0"
        Me.Cln_Mon2.DefaultCellStyle = DataGridViewCellStyle15
        Me.Cln_Mon2.HeaderText = "مجموع"
        Me.Cln_Mon2.Name = "Cln_Mon2"
        '
        'Cln_Batch2
        '
        Me.Cln_Batch2.HeaderText = "سری ساخت"
        Me.Cln_Batch2.Name = "Cln_Batch2"
        Me.Cln_Batch2.Visible = False
        '
        'Cln_Disc2
        '
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Cln_Disc2.DefaultCellStyle = DataGridViewCellStyle16
        Me.Cln_Disc2.HeaderText = "توضیحات"
        Me.Cln_Disc2.Name = "Cln_Disc2"
        Me.Cln_Disc2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Cln_Disc2.Visible = False
        Me.Cln_Disc2.Width = 130
        '
        'Cln_Code2
        '
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle17.NullValue = Nothing
        Me.Cln_Code2.DefaultCellStyle = DataGridViewCellStyle17
        Me.Cln_Code2.HeaderText = "کد کالا"
        Me.Cln_Code2.Name = "Cln_Code2"
        Me.Cln_Code2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Cln_Code2.Visible = False
        '
        'Cln_DK2
        '
        Me.Cln_DK2.HeaderText = "دو واحده"
        Me.Cln_DK2.Name = "Cln_DK2"
        Me.Cln_DK2.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Cln_DK2.Visible = False
        '
        'Cln_KOL2
        '
        Me.Cln_KOL2.HeaderText = "کل"
        Me.Cln_KOL2.Name = "Cln_KOL2"
        Me.Cln_KOL2.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Cln_KOL2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Cln_KOL2.Visible = False
        '
        'Cln_JOZ2
        '
        Me.Cln_JOZ2.HeaderText = "جزء"
        Me.Cln_JOZ2.Name = "Cln_JOZ2"
        Me.Cln_JOZ2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Cln_JOZ2.Visible = False
        '
        'Cln_OldKol2
        '
        Me.Cln_OldKol2.HeaderText = "OldKol"
        Me.Cln_OldKol2.Name = "Cln_OldKol2"
        Me.Cln_OldKol2.Visible = False
        '
        'Cln_OldJoz2
        '
        Me.Cln_OldJoz2.HeaderText = "OldJoz"
        Me.Cln_OldJoz2.Name = "Cln_OldJoz2"
        Me.Cln_OldJoz2.Visible = False
        '
        'Cln_OldOneAnbar2
        '
        Me.Cln_OldOneAnbar2.HeaderText = "OldOneAnbar"
        Me.Cln_OldOneAnbar2.Name = "Cln_OldOneAnbar2"
        Me.Cln_OldOneAnbar2.Visible = False
        '
        'Cln_OldTwoAnbar2
        '
        Me.Cln_OldTwoAnbar2.HeaderText = "OldTwoAnbar"
        Me.Cln_OldTwoAnbar2.Name = "Cln_OldTwoAnbar2"
        Me.Cln_OldTwoAnbar2.Visible = False
        '
        'Cln_FeOLD2
        '
        Me.Cln_FeOLD2.HeaderText = "Cln_FeOLD"
        Me.Cln_FeOLD2.Name = "Cln_FeOLD2"
        Me.Cln_FeOLD2.Visible = False
        '
        'Cln_Id2
        '
        Me.Cln_Id2.HeaderText = "Id"
        Me.Cln_Id2.Name = "Cln_Id2"
        Me.Cln_Id2.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.lblmsgUnknownCount)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.lblmsgUnknownRow)
        Me.GroupBox2.Controls.Add(Me.TxtSumMon2)
        Me.GroupBox2.Controls.Add(Me.DGV2)
        Me.GroupBox2.Location = New System.Drawing.Point(11, 112)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox2.Size = New System.Drawing.Size(576, 362)
        Me.GroupBox2.TabIndex = 75
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "محصول"
        '
        'lblmsgUnknownCount
        '
        Me.lblmsgUnknownCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblmsgUnknownCount.AutoSize = True
        Me.lblmsgUnknownCount.Location = New System.Drawing.Point(255, 60)
        Me.lblmsgUnknownCount.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblmsgUnknownCount.Name = "lblmsgUnknownCount"
        Me.lblmsgUnknownCount.Size = New System.Drawing.Size(308, 21)
        Me.lblmsgUnknownCount.TabIndex = 203
        Me.lblmsgUnknownCount.Text = "تعداد کالای ردیف <i> مشخص نیست . لطفا مجدد وارد نمایید"
        Me.lblmsgUnknownCount.Visible = False
        '
        'Label13
        '
        Me.Label13.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label13.Location = New System.Drawing.Point(159, 328)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(42, 21)
        Me.Label13.TabIndex = 78
        Me.Label13.Text = "مجموع"
        '
        'lblmsgUnknownRow
        '
        Me.lblmsgUnknownRow.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblmsgUnknownRow.AutoSize = True
        Me.lblmsgUnknownRow.Location = New System.Drawing.Point(182, 153)
        Me.lblmsgUnknownRow.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblmsgUnknownRow.Name = "lblmsgUnknownRow"
        Me.lblmsgUnknownRow.Size = New System.Drawing.Size(301, 21)
        Me.lblmsgUnknownRow.TabIndex = 202
        Me.lblmsgUnknownRow.Text = "وضعیت کالای ردیف <i> مشخص نیست . لطفا اصلاح فرمایید"
        Me.lblmsgUnknownRow.Visible = False
        '
        'TxtSumMon2
        '
        Me.TxtSumMon2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TxtSumMon2.BackColor = System.Drawing.Color.White
        Me.TxtSumMon2.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.TxtSumMon2.Location = New System.Drawing.Point(1, 325)
        Me.TxtSumMon2.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.TxtSumMon2.Name = "TxtSumMon2"
        Me.TxtSumMon2.ReadOnly = True
        Me.TxtSumMon2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtSumMon2.Size = New System.Drawing.Size(152, 29)
        Me.TxtSumMon2.TabIndex = 77
        Me.TxtSumMon2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblmsgRepeatFormulName
        '
        Me.lblmsgRepeatFormulName.AutoSize = True
        Me.lblmsgRepeatFormulName.Location = New System.Drawing.Point(482, 211)
        Me.lblmsgRepeatFormulName.Name = "lblmsgRepeatFormulName"
        Me.lblmsgRepeatFormulName.Size = New System.Drawing.Size(246, 21)
        Me.lblmsgRepeatFormulName.TabIndex = 175
        Me.lblmsgRepeatFormulName.Text = "نام فرمول تکراری است لطفا نام جدید را وارد کنید"
        Me.lblmsgRepeatFormulName.Visible = False
        '
        'lblmsgRepeatManualCode
        '
        Me.lblmsgRepeatManualCode.AutoSize = True
        Me.lblmsgRepeatManualCode.Location = New System.Drawing.Point(519, 350)
        Me.lblmsgRepeatManualCode.Name = "lblmsgRepeatManualCode"
        Me.lblmsgRepeatManualCode.Size = New System.Drawing.Size(107, 21)
        Me.lblmsgRepeatManualCode.TabIndex = 177
        Me.lblmsgRepeatManualCode.Text = "کد دستی تکراریست"
        Me.lblmsgRepeatManualCode.Visible = False
        '
        'ChkTotalRawMaterials
        '
        Me.ChkTotalRawMaterials.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ChkTotalRawMaterials.AutoSize = True
        Me.ChkTotalRawMaterials.BackColor = System.Drawing.SystemColors.Control
        Me.ChkTotalRawMaterials.Checked = True
        Me.ChkTotalRawMaterials.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkTotalRawMaterials.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ChkTotalRawMaterials.Location = New System.Drawing.Point(12, 485)
        Me.ChkTotalRawMaterials.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.ChkTotalRawMaterials.Name = "ChkTotalRawMaterials"
        Me.ChkTotalRawMaterials.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkTotalRawMaterials.Size = New System.Drawing.Size(288, 25)
        Me.ChkTotalRawMaterials.TabIndex = 122
        Me.ChkTotalRawMaterials.Text = "محاسبه فی محصول براساس قیمت تمام شده مواد اولیه"
        Me.ChkTotalRawMaterials.UseVisualStyleBackColor = False
        '
        'FrmNewFormulProduction
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1210, 547)
        Me.Controls.Add(Me.ChkTotalRawMaterials)
        Me.Controls.Add(Me.lblmsgRepeatManualCode)
        Me.Controls.Add(Me.lblmsgRepeatFormulName)
        Me.Controls.Add(Me.TxtSanad)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.LblSanad)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.LSanad)
        Me.Controls.Add(Me.BtnCancel)
        Me.Controls.Add(Me.Btnsave)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "FrmNewFormulProduction"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "فرمول ساخت"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGV2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
