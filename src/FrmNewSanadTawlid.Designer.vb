Partial Class FrmNewSanadTawlid
    Inherits System.Windows.Forms.Form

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
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ChkReCount = New System.Windows.Forms.CheckBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtCountSefaresh = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.LIncomingTempId = New System.Windows.Forms.Label()
        Me.LExitTempId = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtNameAnbar = New System.Windows.Forms.TextBox()
        Me.LIncomingTransId = New System.Windows.Forms.Label()
        Me.LExitTransId = New System.Windows.Forms.Label()
        Me.LIdCostSarbar = New System.Windows.Forms.Label()
        Me.LIdCostDastmozd = New System.Windows.Forms.Label()
        Me.LIdDamage = New System.Windows.Forms.Label()
        Me.txtIdAnbar = New System.Windows.Forms.TextBox()
        Me.txtSarbarRate = New System.Windows.Forms.TextBox()
        Me.txtDastmozdRate = New System.Windows.Forms.TextBox()
        Me.txtIdPeople = New System.Windows.Forms.TextBox()
        Me.txtIdFormul = New System.Windows.Forms.TextBox()
        Me.txtIdProductionCenter = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtNamePeople = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtCountReal = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtCountDamage = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtProductionCenter = New System.Windows.Forms.TextBox()
        Me.txtDK_JOZ = New System.Windows.Forms.TextBox()
        Me.txtDK_KOL = New System.Windows.Forms.TextBox()
        Me.txtDK = New System.Windows.Forms.TextBox()
        Me.LUser = New System.Windows.Forms.Label()
        Me.txtCount = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TxtVahed = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtNameFormul = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxtMCode = New System.Windows.Forms.TextBox()
        Me.TxtDisc = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtDate = New FarsiDate.FarsiDate()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtIdKala = New System.Windows.Forms.TextBox()
        Me.txtIdVahed = New System.Windows.Forms.TextBox()
        Me.TxtNameKala = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.LTell2 = New System.Windows.Forms.Label()
        Me.LTell1 = New System.Windows.Forms.Label()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.TxtDarDisc = New System.Windows.Forms.TextBox()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel8 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.LEdit = New System.Windows.Forms.Label()
        Me.LIdFac = New System.Windows.Forms.Label()
        Me.LState = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtSumCostSarbar = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtSumCostPrimKala = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtPercentCostSarbar = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtCostSarbarPerOne = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtPercentCostDastmozd = New System.Windows.Forms.TextBox()
        Me.txtCostDastmozdPerOne = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txtCostPrimKalaPerOne = New System.Windows.Forms.TextBox()
        Me.txtSumCostDastmozd = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.txtPercentCostPrimKala = New System.Windows.Forms.TextBox()
        Me.txtSumAll = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtEndCost = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtCountAll = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.btnExitAnbar = New System.Windows.Forms.Button()
        Me.btnEnterAnbar = New System.Windows.Forms.Button()
        Me.btnEndProduction = New System.Windows.Forms.Button()
        Me.cln_type = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cln_name = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_KolCount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_JozCount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Vahed = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Fe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Darsad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_DarsadMon = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Anbar = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cln_Money = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Disc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_ManualCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Code = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_CodeAnbar = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_DK = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Cln_KOL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_JOZ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_OldKol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_OldJoz = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_OldAnbar = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_OldFe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Batch = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_ShamsiExp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_MiladiExp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_MonAddedValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_SpecialDarsadDiscount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_SpecialMonDiscount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Darsad_AddedValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Rate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.ChkReCount)
        Me.GroupBox2.Controls.Add(Me.Label29)
        Me.GroupBox2.Controls.Add(Me.txtCountSefaresh)
        Me.GroupBox2.Controls.Add(Me.Label30)
        Me.GroupBox2.Controls.Add(Me.LIncomingTempId)
        Me.GroupBox2.Controls.Add(Me.LExitTempId)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.txtNameAnbar)
        Me.GroupBox2.Controls.Add(Me.LIncomingTransId)
        Me.GroupBox2.Controls.Add(Me.LExitTransId)
        Me.GroupBox2.Controls.Add(Me.LIdCostSarbar)
        Me.GroupBox2.Controls.Add(Me.LIdCostDastmozd)
        Me.GroupBox2.Controls.Add(Me.LIdDamage)
        Me.GroupBox2.Controls.Add(Me.txtIdAnbar)
        Me.GroupBox2.Controls.Add(Me.txtSarbarRate)
        Me.GroupBox2.Controls.Add(Me.txtDastmozdRate)
        Me.GroupBox2.Controls.Add(Me.txtIdPeople)
        Me.GroupBox2.Controls.Add(Me.txtIdFormul)
        Me.GroupBox2.Controls.Add(Me.txtIdProductionCenter)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.txtNamePeople)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.txtCountReal)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.txtCountDamage)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.txtProductionCenter)
        Me.GroupBox2.Controls.Add(Me.txtDK_JOZ)
        Me.GroupBox2.Controls.Add(Me.txtDK_KOL)
        Me.GroupBox2.Controls.Add(Me.txtDK)
        Me.GroupBox2.Controls.Add(Me.LUser)
        Me.GroupBox2.Controls.Add(Me.txtCount)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.TxtVahed)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.txtNameFormul)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.TxtMCode)
        Me.GroupBox2.Controls.Add(Me.TxtDisc)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.TxtDate)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.TxtIdKala)
        Me.GroupBox2.Controls.Add(Me.txtIdVahed)
        Me.GroupBox2.Controls.Add(Me.TxtNameKala)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox2.Size = New System.Drawing.Size(979, 171)
        Me.GroupBox2.TabIndex = 8
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "اطلاعات تولید"
        '
        'ChkReCount
        '
        Me.ChkReCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkReCount.AutoSize = True
        Me.ChkReCount.Checked = True
        Me.ChkReCount.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkReCount.Location = New System.Drawing.Point(23, 98)
        Me.ChkReCount.Name = "ChkReCount"
        Me.ChkReCount.Size = New System.Drawing.Size(141, 25)
        Me.ChkReCount.TabIndex = 117
        Me.ChkReCount.Text = "محاسبه نسبت با فرمول"
        Me.ChkReCount.UseVisualStyleBackColor = True
        '
        'Label29
        '
        Me.Label29.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label29.AutoSize = True
        Me.Label29.ForeColor = System.Drawing.Color.Red
        Me.Label29.Location = New System.Drawing.Point(5, 63)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(17, 21)
        Me.Label29.TabIndex = 116
        Me.Label29.Text = "*"
        '
        'txtCountSefaresh
        '
        Me.txtCountSefaresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCountSefaresh.BackColor = System.Drawing.SystemColors.Window
        Me.txtCountSefaresh.Location = New System.Drawing.Point(24, 59)
        Me.txtCountSefaresh.MaxLength = 20
        Me.txtCountSefaresh.Name = "txtCountSefaresh"
        Me.txtCountSefaresh.ShortcutsEnabled = False
        Me.txtCountSefaresh.Size = New System.Drawing.Size(140, 29)
        Me.txtCountSefaresh.TabIndex = 114
        Me.txtCountSefaresh.Text = "0"
        Me.txtCountSefaresh.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label30
        '
        Me.Label30.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(167, 63)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(76, 21)
        Me.Label30.TabIndex = 115
        Me.Label30.Text = "تعداد سفارش"
        '
        'LIncomingTempId
        '
        Me.LIncomingTempId.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LIncomingTempId.AutoSize = True
        Me.LIncomingTempId.Location = New System.Drawing.Point(100, 103)
        Me.LIncomingTempId.Name = "LIncomingTempId"
        Me.LIncomingTempId.Size = New System.Drawing.Size(0, 21)
        Me.LIncomingTempId.TabIndex = 113
        Me.LIncomingTempId.Visible = False
        '
        'LExitTempId
        '
        Me.LExitTempId.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LExitTempId.AutoSize = True
        Me.LExitTempId.Location = New System.Drawing.Point(106, 100)
        Me.LExitTempId.Name = "LExitTempId"
        Me.LExitTempId.Size = New System.Drawing.Size(0, 21)
        Me.LExitTempId.TabIndex = 112
        Me.LExitTempId.Visible = False
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.Red
        Me.Label8.Location = New System.Drawing.Point(5, 25)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(17, 21)
        Me.Label8.TabIndex = 111
        Me.Label8.Text = "*"
        '
        'txtNameAnbar
        '
        Me.txtNameAnbar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNameAnbar.BackColor = System.Drawing.SystemColors.Window
        Me.txtNameAnbar.Enabled = False
        Me.txtNameAnbar.Location = New System.Drawing.Point(759, 25)
        Me.txtNameAnbar.MaxLength = 20
        Me.txtNameAnbar.Name = "txtNameAnbar"
        Me.txtNameAnbar.ShortcutsEnabled = False
        Me.txtNameAnbar.Size = New System.Drawing.Size(28, 29)
        Me.txtNameAnbar.TabIndex = 110
        Me.txtNameAnbar.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtNameAnbar.Visible = False
        '
        'LIncomingTransId
        '
        Me.LIncomingTransId.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LIncomingTransId.AutoSize = True
        Me.LIncomingTransId.Location = New System.Drawing.Point(179, 100)
        Me.LIncomingTransId.Name = "LIncomingTransId"
        Me.LIncomingTransId.Size = New System.Drawing.Size(0, 21)
        Me.LIncomingTransId.TabIndex = 109
        Me.LIncomingTransId.Visible = False
        '
        'LExitTransId
        '
        Me.LExitTransId.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LExitTransId.AutoSize = True
        Me.LExitTransId.Location = New System.Drawing.Point(235, 68)
        Me.LExitTransId.Name = "LExitTransId"
        Me.LExitTransId.Size = New System.Drawing.Size(0, 21)
        Me.LExitTransId.TabIndex = 108
        Me.LExitTransId.Visible = False
        '
        'LIdCostSarbar
        '
        Me.LIdCostSarbar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LIdCostSarbar.AutoSize = True
        Me.LIdCostSarbar.Location = New System.Drawing.Point(163, 103)
        Me.LIdCostSarbar.Name = "LIdCostSarbar"
        Me.LIdCostSarbar.Size = New System.Drawing.Size(0, 21)
        Me.LIdCostSarbar.TabIndex = 107
        Me.LIdCostSarbar.Visible = False
        '
        'LIdCostDastmozd
        '
        Me.LIdCostDastmozd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LIdCostDastmozd.AutoSize = True
        Me.LIdCostDastmozd.Location = New System.Drawing.Point(222, 93)
        Me.LIdCostDastmozd.Name = "LIdCostDastmozd"
        Me.LIdCostDastmozd.Size = New System.Drawing.Size(0, 21)
        Me.LIdCostDastmozd.TabIndex = 106
        Me.LIdCostDastmozd.Visible = False
        '
        'LIdDamage
        '
        Me.LIdDamage.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LIdDamage.AutoSize = True
        Me.LIdDamage.Location = New System.Drawing.Point(179, 72)
        Me.LIdDamage.Name = "LIdDamage"
        Me.LIdDamage.Size = New System.Drawing.Size(0, 21)
        Me.LIdDamage.TabIndex = 105
        Me.LIdDamage.Visible = False
        '
        'txtIdAnbar
        '
        Me.txtIdAnbar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtIdAnbar.BackColor = System.Drawing.SystemColors.Window
        Me.txtIdAnbar.Enabled = False
        Me.txtIdAnbar.Location = New System.Drawing.Point(726, 25)
        Me.txtIdAnbar.MaxLength = 20
        Me.txtIdAnbar.Name = "txtIdAnbar"
        Me.txtIdAnbar.ShortcutsEnabled = False
        Me.txtIdAnbar.Size = New System.Drawing.Size(28, 29)
        Me.txtIdAnbar.TabIndex = 104
        Me.txtIdAnbar.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtIdAnbar.Visible = False
        '
        'txtSarbarRate
        '
        Me.txtSarbarRate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSarbarRate.BackColor = System.Drawing.SystemColors.Window
        Me.txtSarbarRate.Location = New System.Drawing.Point(68, 64)
        Me.txtSarbarRate.MaxLength = 20
        Me.txtSarbarRate.Name = "txtSarbarRate"
        Me.txtSarbarRate.ShortcutsEnabled = False
        Me.txtSarbarRate.Size = New System.Drawing.Size(28, 29)
        Me.txtSarbarRate.TabIndex = 103
        Me.txtSarbarRate.Text = "0"
        Me.txtSarbarRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtSarbarRate.Visible = False
        '
        'txtDastmozdRate
        '
        Me.txtDastmozdRate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDastmozdRate.BackColor = System.Drawing.SystemColors.Window
        Me.txtDastmozdRate.Location = New System.Drawing.Point(10, 64)
        Me.txtDastmozdRate.MaxLength = 20
        Me.txtDastmozdRate.Name = "txtDastmozdRate"
        Me.txtDastmozdRate.ShortcutsEnabled = False
        Me.txtDastmozdRate.Size = New System.Drawing.Size(28, 29)
        Me.txtDastmozdRate.TabIndex = 102
        Me.txtDastmozdRate.Text = "0"
        Me.txtDastmozdRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtDastmozdRate.Visible = False
        '
        'txtIdPeople
        '
        Me.txtIdPeople.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtIdPeople.BackColor = System.Drawing.SystemColors.Window
        Me.txtIdPeople.Location = New System.Drawing.Point(24, 21)
        Me.txtIdPeople.MaxLength = 20
        Me.txtIdPeople.Name = "txtIdPeople"
        Me.txtIdPeople.ShortcutsEnabled = False
        Me.txtIdPeople.Size = New System.Drawing.Size(28, 29)
        Me.txtIdPeople.TabIndex = 101
        Me.txtIdPeople.Visible = False
        '
        'txtIdFormul
        '
        Me.txtIdFormul.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtIdFormul.BackColor = System.Drawing.SystemColors.Window
        Me.txtIdFormul.Location = New System.Drawing.Point(695, 60)
        Me.txtIdFormul.MaxLength = 20
        Me.txtIdFormul.Name = "txtIdFormul"
        Me.txtIdFormul.ShortcutsEnabled = False
        Me.txtIdFormul.Size = New System.Drawing.Size(28, 29)
        Me.txtIdFormul.TabIndex = 82
        Me.txtIdFormul.Visible = False
        '
        'txtIdProductionCenter
        '
        Me.txtIdProductionCenter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtIdProductionCenter.BackColor = System.Drawing.SystemColors.Window
        Me.txtIdProductionCenter.Enabled = False
        Me.txtIdProductionCenter.Location = New System.Drawing.Point(695, 25)
        Me.txtIdProductionCenter.MaxLength = 20
        Me.txtIdProductionCenter.Name = "txtIdProductionCenter"
        Me.txtIdProductionCenter.ShortcutsEnabled = False
        Me.txtIdProductionCenter.Size = New System.Drawing.Size(28, 29)
        Me.txtIdProductionCenter.TabIndex = 100
        Me.txtIdProductionCenter.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtIdProductionCenter.Visible = False
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.Red
        Me.Label9.Location = New System.Drawing.Point(259, 99)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(17, 21)
        Me.Label9.TabIndex = 99
        Me.Label9.Text = "*"
        '
        'Label17
        '
        Me.Label17.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label17.AutoSize = True
        Me.Label17.ForeColor = System.Drawing.Color.Red
        Me.Label17.Location = New System.Drawing.Point(486, 29)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(17, 21)
        Me.Label17.TabIndex = 97
        Me.Label17.Text = "*"
        '
        'Label16
        '
        Me.Label16.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label16.AutoSize = True
        Me.Label16.ForeColor = System.Drawing.Color.Red
        Me.Label16.Location = New System.Drawing.Point(486, 100)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(17, 21)
        Me.Label16.TabIndex = 96
        Me.Label16.Text = "*"
        '
        'Label15
        '
        Me.Label15.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.Color.Red
        Me.Label15.Location = New System.Drawing.Point(675, 64)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(17, 21)
        Me.Label15.TabIndex = 95
        Me.Label15.Text = "*"
        '
        'Label14
        '
        Me.Label14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.Color.Red
        Me.Label14.Location = New System.Drawing.Point(675, 28)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(17, 21)
        Me.Label14.TabIndex = 94
        Me.Label14.Text = "*"
        '
        'txtNamePeople
        '
        Me.txtNamePeople.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNamePeople.BackColor = System.Drawing.SystemColors.Window
        Me.txtNamePeople.Location = New System.Drawing.Point(24, 21)
        Me.txtNamePeople.MaxLength = 32727
        Me.txtNamePeople.Name = "txtNamePeople"
        Me.txtNamePeople.ShortcutsEnabled = False
        Me.txtNamePeople.Size = New System.Drawing.Size(140, 29)
        Me.txtNamePeople.TabIndex = 92
        Me.txtNamePeople.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label13
        '
        Me.Label13.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(167, 25)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(82, 21)
        Me.Label13.TabIndex = 93
        Me.Label13.Text = "سفارش دهنده"
        '
        'txtCountReal
        '
        Me.txtCountReal.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCountReal.BackColor = System.Drawing.SystemColors.Window
        Me.txtCountReal.Location = New System.Drawing.Point(278, 95)
        Me.txtCountReal.MaxLength = 20
        Me.txtCountReal.Name = "txtCountReal"
        Me.txtCountReal.ShortcutsEnabled = False
        Me.txtCountReal.Size = New System.Drawing.Size(94, 29)
        Me.txtCountReal.TabIndex = 90
        Me.txtCountReal.Text = "0"
        Me.txtCountReal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(375, 99)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(65, 21)
        Me.Label11.TabIndex = 91
        Me.Label11.Text = "تعداد واقعی"
        '
        'txtCountDamage
        '
        Me.txtCountDamage.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCountDamage.BackColor = System.Drawing.SystemColors.Window
        Me.txtCountDamage.Location = New System.Drawing.Point(278, 59)
        Me.txtCountDamage.MaxLength = 20
        Me.txtCountDamage.Name = "txtCountDamage"
        Me.txtCountDamage.ShortcutsEnabled = False
        Me.txtCountDamage.Size = New System.Drawing.Size(94, 29)
        Me.txtCountDamage.TabIndex = 88
        Me.txtCountDamage.Text = "0"
        Me.txtCountDamage.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(375, 63)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(76, 21)
        Me.Label12.TabIndex = 89
        Me.Label12.Text = "تعداد ضایعات"
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(877, 28)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(61, 21)
        Me.Label10.TabIndex = 87
        Me.Label10.Text = "مرکز تولید"
        '
        'txtProductionCenter
        '
        Me.txtProductionCenter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtProductionCenter.BackColor = System.Drawing.SystemColors.Window
        Me.txtProductionCenter.Location = New System.Drawing.Point(695, 25)
        Me.txtProductionCenter.MaxLength = 32727
        Me.txtProductionCenter.Name = "txtProductionCenter"
        Me.txtProductionCenter.ShortcutsEnabled = False
        Me.txtProductionCenter.Size = New System.Drawing.Size(177, 29)
        Me.txtProductionCenter.TabIndex = 86
        '
        'txtDK_JOZ
        '
        Me.txtDK_JOZ.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDK_JOZ.BackColor = System.Drawing.SystemColors.Window
        Me.txtDK_JOZ.Enabled = False
        Me.txtDK_JOZ.Location = New System.Drawing.Point(778, 95)
        Me.txtDK_JOZ.MaxLength = 20
        Me.txtDK_JOZ.Name = "txtDK_JOZ"
        Me.txtDK_JOZ.ShortcutsEnabled = False
        Me.txtDK_JOZ.Size = New System.Drawing.Size(24, 29)
        Me.txtDK_JOZ.TabIndex = 85
        Me.txtDK_JOZ.Text = "0"
        Me.txtDK_JOZ.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtDK_JOZ.Visible = False
        '
        'txtDK_KOL
        '
        Me.txtDK_KOL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDK_KOL.BackColor = System.Drawing.SystemColors.Window
        Me.txtDK_KOL.Enabled = False
        Me.txtDK_KOL.Location = New System.Drawing.Point(748, 95)
        Me.txtDK_KOL.MaxLength = 20
        Me.txtDK_KOL.Name = "txtDK_KOL"
        Me.txtDK_KOL.ShortcutsEnabled = False
        Me.txtDK_KOL.Size = New System.Drawing.Size(24, 29)
        Me.txtDK_KOL.TabIndex = 84
        Me.txtDK_KOL.Text = "0"
        Me.txtDK_KOL.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtDK_KOL.Visible = False
        '
        'txtDK
        '
        Me.txtDK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDK.BackColor = System.Drawing.SystemColors.Window
        Me.txtDK.Enabled = False
        Me.txtDK.Location = New System.Drawing.Point(724, 95)
        Me.txtDK.MaxLength = 20
        Me.txtDK.Name = "txtDK"
        Me.txtDK.ShortcutsEnabled = False
        Me.txtDK.Size = New System.Drawing.Size(24, 29)
        Me.txtDK.TabIndex = 83
        Me.txtDK.Text = "0"
        Me.txtDK.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtDK.Visible = False
        '
        'LUser
        '
        Me.LUser.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LUser.AutoSize = True
        Me.LUser.Location = New System.Drawing.Point(142, 64)
        Me.LUser.Name = "LUser"
        Me.LUser.Size = New System.Drawing.Size(0, 21)
        Me.LUser.TabIndex = 81
        Me.LUser.Visible = False
        '
        'txtCount
        '
        Me.txtCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCount.BackColor = System.Drawing.SystemColors.Window
        Me.txtCount.Location = New System.Drawing.Point(505, 96)
        Me.txtCount.MaxLength = 20
        Me.txtCount.Name = "txtCount"
        Me.txtCount.ShortcutsEnabled = False
        Me.txtCount.Size = New System.Drawing.Size(84, 29)
        Me.txtCount.TabIndex = 74
        Me.txtCount.Text = "0"
        Me.txtCount.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(592, 100)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(84, 21)
        Me.Label7.TabIndex = 75
        Me.Label7.Text = "تعداد مورد نظر"
        '
        'TxtVahed
        '
        Me.TxtVahed.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtVahed.BackColor = System.Drawing.SystemColors.Window
        Me.TxtVahed.Location = New System.Drawing.Point(505, 60)
        Me.TxtVahed.MaxLength = 20
        Me.TxtVahed.Name = "TxtVahed"
        Me.TxtVahed.ShortcutsEnabled = False
        Me.TxtVahed.Size = New System.Drawing.Size(84, 29)
        Me.TxtVahed.TabIndex = 72
        Me.TxtVahed.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(592, 64)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(32, 21)
        Me.Label6.TabIndex = 73
        Me.Label6.Text = "واحد"
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(877, 63)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(74, 21)
        Me.Label3.TabIndex = 71
        Me.Label3.Text = "فرمول ساخت"
        '
        'txtNameFormul
        '
        Me.txtNameFormul.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNameFormul.BackColor = System.Drawing.SystemColors.Window
        Me.txtNameFormul.Location = New System.Drawing.Point(695, 60)
        Me.txtNameFormul.MaxLength = 32727
        Me.txtNameFormul.Name = "txtNameFormul"
        Me.txtNameFormul.ShortcutsEnabled = False
        Me.txtNameFormul.Size = New System.Drawing.Size(177, 29)
        Me.txtNameFormul.TabIndex = 70
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(878, 135)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(56, 21)
        Me.Label5.TabIndex = 18
        Me.Label5.Text = "توضیحات"
        '
        'TxtMCode
        '
        Me.TxtMCode.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtMCode.BackColor = System.Drawing.SystemColors.Window
        Me.TxtMCode.Location = New System.Drawing.Point(505, 25)
        Me.TxtMCode.MaxLength = 20
        Me.TxtMCode.Name = "TxtMCode"
        Me.TxtMCode.ShortcutsEnabled = False
        Me.TxtMCode.Size = New System.Drawing.Size(84, 29)
        Me.TxtMCode.TabIndex = 7
        Me.TxtMCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtDisc
        '
        Me.TxtDisc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtDisc.BackColor = System.Drawing.SystemColors.Window
        Me.TxtDisc.Location = New System.Drawing.Point(10, 132)
        Me.TxtDisc.MaxLength = 32727
        Me.TxtDisc.Name = "TxtDisc"
        Me.TxtDisc.ShortcutsEnabled = False
        Me.TxtDisc.Size = New System.Drawing.Size(862, 29)
        Me.TxtDisc.TabIndex = 9
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(592, 29)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(71, 21)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "شماره دستی"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(379, 28)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(62, 21)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "تاریخ تولید"
        '
        'TxtDate
        '
        Me.TxtDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtDate.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtDate.Location = New System.Drawing.Point(278, 24)
        Me.TxtDate.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtDate.Name = "TxtDate"
        Me.TxtDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtDate.Size = New System.Drawing.Size(94, 29)
        Me.TxtDate.TabIndex = 1
        Me.TxtDate.ThisText = Nothing
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(877, 98)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 21)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "محصول"
        '
        'TxtIdKala
        '
        Me.TxtIdKala.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtIdKala.BackColor = System.Drawing.SystemColors.Window
        Me.TxtIdKala.Enabled = False
        Me.TxtIdKala.Location = New System.Drawing.Point(695, 95)
        Me.TxtIdKala.MaxLength = 20
        Me.TxtIdKala.Name = "TxtIdKala"
        Me.TxtIdKala.ShortcutsEnabled = False
        Me.TxtIdKala.Size = New System.Drawing.Size(28, 29)
        Me.TxtIdKala.TabIndex = 69
        Me.TxtIdKala.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TxtIdKala.Visible = False
        '
        'txtIdVahed
        '
        Me.txtIdVahed.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtIdVahed.BackColor = System.Drawing.SystemColors.Window
        Me.txtIdVahed.Location = New System.Drawing.Point(528, 60)
        Me.txtIdVahed.MaxLength = 20
        Me.txtIdVahed.Name = "txtIdVahed"
        Me.txtIdVahed.ShortcutsEnabled = False
        Me.txtIdVahed.Size = New System.Drawing.Size(28, 29)
        Me.txtIdVahed.TabIndex = 80
        Me.txtIdVahed.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtIdVahed.Visible = False
        '
        'TxtNameKala
        '
        Me.TxtNameKala.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtNameKala.BackColor = System.Drawing.SystemColors.Window
        Me.TxtNameKala.Location = New System.Drawing.Point(695, 95)
        Me.TxtNameKala.MaxLength = 32727
        Me.TxtNameKala.Name = "TxtNameKala"
        Me.TxtNameKala.ReadOnly = True
        Me.TxtNameKala.ShortcutsEnabled = False
        Me.TxtNameKala.Size = New System.Drawing.Size(177, 29)
        Me.TxtNameKala.TabIndex = 2
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.LTell2)
        Me.GroupBox3.Controls.Add(Me.LTell1)
        Me.GroupBox3.Controls.Add(Me.DGV1)
        Me.GroupBox3.Controls.Add(Me.TxtDarDisc)
        Me.GroupBox3.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(12, 174)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.GroupBox3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox3.Size = New System.Drawing.Size(979, 289)
        Me.GroupBox3.TabIndex = 49
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "مواد اولیه"
        '
        'LTell2
        '
        Me.LTell2.AutoSize = True
        Me.LTell2.Location = New System.Drawing.Point(633, 176)
        Me.LTell2.Name = "LTell2"
        Me.LTell2.Size = New System.Drawing.Size(0, 21)
        Me.LTell2.TabIndex = 62
        Me.LTell2.Visible = False
        '
        'LTell1
        '
        Me.LTell1.AutoSize = True
        Me.LTell1.Location = New System.Drawing.Point(532, 162)
        Me.LTell1.Name = "LTell1"
        Me.LTell1.Size = New System.Drawing.Size(0, 21)
        Me.LTell1.TabIndex = 22
        Me.LTell1.Visible = False
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToDeleteRows = False
        Me.DGV1.AllowUserToResizeRows = False
        Me.DGV1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.cln_type, Me.cln_name, Me.Cln_KolCount, Me.Cln_JozCount, Me.Cln_Vahed, Me.Cln_Fe, Me.Cln_Darsad, Me.Cln_DarsadMon, Me.Cln_Anbar, Me.cln_Money, Me.Cln_Disc, Me.Cln_ManualCode, Me.Cln_Code, Me.Cln_CodeAnbar, Me.Cln_DK, Me.Cln_KOL, Me.Cln_JOZ, Me.Cln_OldKol, Me.Cln_OldJoz, Me.Cln_OldAnbar, Me.Cln_OldFe, Me.Cln_Batch, Me.Cln_ShamsiExp, Me.Cln_MiladiExp, Me.Cln_MonAddedValue, Me.Cln_SpecialDarsadDiscount, Me.Cln_SpecialMonDiscount, Me.Cln_Darsad_AddedValue, Me.Cln_Rate})
        Me.DGV1.Location = New System.Drawing.Point(9, 22)
        Me.DGV1.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.DGV1.MultiSelect = False
        Me.DGV1.Name = "DGV1"
        Me.DGV1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DGV1.Size = New System.Drawing.Size(963, 257)
        Me.DGV1.TabIndex = 10
        '
        'TxtDarDisc
        '
        Me.TxtDarDisc.Location = New System.Drawing.Point(653, 217)
        Me.TxtDarDisc.Name = "TxtDarDisc"
        Me.TxtDarDisc.Size = New System.Drawing.Size(100, 29)
        Me.TxtDarDisc.TabIndex = 62
        Me.TxtDarDisc.Visible = False
        '
        'BtnSave
        '
        Me.BtnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSave.Location = New System.Drawing.Point(878, 609)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(113, 30)
        Me.BtnSave.TabIndex = 14
        Me.BtnSave.Text = "ثبت"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.Transparent
        Me.StatusStrip1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel3, Me.ToolStripStatusLabel2, Me.ToolStripStatusLabel8})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 649)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.ManagerRenderMode
        Me.StatusStrip1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StatusStrip1.Size = New System.Drawing.Size(1003, 29)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 52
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
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(45, 24)
        Me.ToolStripStatusLabel3.Text = "F2 ثبت"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel2.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(60, 24)
        Me.ToolStripStatusLabel2.Text = "F3 انصراف"
        '
        'ToolStripStatusLabel8
        '
        Me.ToolStripStatusLabel8.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel8.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel8.Name = "ToolStripStatusLabel8"
        Me.ToolStripStatusLabel8.Size = New System.Drawing.Size(64, 24)
        Me.ToolStripStatusLabel8.Text = "ESC خروج"
        '
        'LEdit
        '
        Me.LEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LEdit.AutoSize = True
        Me.LEdit.Location = New System.Drawing.Point(996, 96)
        Me.LEdit.Name = "LEdit"
        Me.LEdit.Size = New System.Drawing.Size(0, 21)
        Me.LEdit.TabIndex = 52
        Me.LEdit.Visible = False
        '
        'LIdFac
        '
        Me.LIdFac.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LIdFac.AutoSize = True
        Me.LIdFac.Location = New System.Drawing.Point(1011, 96)
        Me.LIdFac.Name = "LIdFac"
        Me.LIdFac.Size = New System.Drawing.Size(0, 21)
        Me.LIdFac.TabIndex = 52
        Me.LIdFac.Visible = False
        '
        'LState
        '
        Me.LState.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LState.AutoSize = True
        Me.LState.Location = New System.Drawing.Point(1008, 96)
        Me.LState.Name = "LState"
        Me.LState.Size = New System.Drawing.Size(0, 21)
        Me.LState.TabIndex = 52
        Me.LState.Visible = False
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCancel.Location = New System.Drawing.Point(387, 609)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(113, 30)
        Me.btnCancel.TabIndex = 58
        Me.btnCancel.Text = "انصراف"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.txtSumCostSarbar)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.Label25)
        Me.GroupBox1.Controls.Add(Me.txtSumCostPrimKala)
        Me.GroupBox1.Controls.Add(Me.Label26)
        Me.GroupBox1.Controls.Add(Me.txtPercentCostSarbar)
        Me.GroupBox1.Controls.Add(Me.Label27)
        Me.GroupBox1.Controls.Add(Me.txtCostSarbarPerOne)
        Me.GroupBox1.Controls.Add(Me.Label28)
        Me.GroupBox1.Controls.Add(Me.txtPercentCostDastmozd)
        Me.GroupBox1.Controls.Add(Me.txtCostDastmozdPerOne)
        Me.GroupBox1.Controls.Add(Me.Label31)
        Me.GroupBox1.Controls.Add(Me.txtCostPrimKalaPerOne)
        Me.GroupBox1.Controls.Add(Me.txtSumCostDastmozd)
        Me.GroupBox1.Controls.Add(Me.Label35)
        Me.GroupBox1.Controls.Add(Me.TextBox20)
        Me.GroupBox1.Controls.Add(Me.txtPercentCostPrimKala)
        Me.GroupBox1.Location = New System.Drawing.Point(328, 464)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox1.Size = New System.Drawing.Size(663, 132)
        Me.GroupBox1.TabIndex = 59
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "اطلاعات تولید"
        '
        'txtSumCostSarbar
        '
        Me.txtSumCostSarbar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSumCostSarbar.BackColor = System.Drawing.SystemColors.Window
        Me.txtSumCostSarbar.Location = New System.Drawing.Point(13, 25)
        Me.txtSumCostSarbar.MaxLength = 20
        Me.txtSumCostSarbar.Name = "txtSumCostSarbar"
        Me.txtSumCostSarbar.ReadOnly = True
        Me.txtSumCostSarbar.ShortcutsEnabled = False
        Me.txtSumCostSarbar.Size = New System.Drawing.Size(94, 29)
        Me.txtSumCostSarbar.TabIndex = 97
        Me.txtSumCostSarbar.Text = "0"
        Me.txtSumCostSarbar.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label21
        '
        Me.Label21.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(331, 98)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(69, 21)
        Me.Label21.TabIndex = 96
        Me.Label21.Text = "درصد از کل"
        '
        'Label20
        '
        Me.Label20.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(113, 98)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(69, 21)
        Me.Label20.TabIndex = 95
        Me.Label20.Text = "درصد از کل"
        '
        'Label19
        '
        Me.Label19.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(331, 63)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(83, 21)
        Me.Label19.TabIndex = 94
        Me.Label19.Text = "به ازای هر واحد"
        '
        'Label18
        '
        Me.Label18.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(110, 63)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(83, 21)
        Me.Label18.TabIndex = 94
        Me.Label18.Text = "به ازای هر واحد"
        '
        'Label25
        '
        Me.Label25.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(561, 28)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(83, 21)
        Me.Label25.TabIndex = 87
        Me.Label25.Text = "هزینه مواد اولیه"
        '
        'txtSumCostPrimKala
        '
        Me.txtSumCostPrimKala.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSumCostPrimKala.BackColor = System.Drawing.SystemColors.Window
        Me.txtSumCostPrimKala.Location = New System.Drawing.Point(462, 25)
        Me.txtSumCostPrimKala.MaxLength = 20
        Me.txtSumCostPrimKala.Name = "txtSumCostPrimKala"
        Me.txtSumCostPrimKala.ReadOnly = True
        Me.txtSumCostPrimKala.ShortcutsEnabled = False
        Me.txtSumCostPrimKala.Size = New System.Drawing.Size(94, 29)
        Me.txtSumCostPrimKala.TabIndex = 86
        Me.txtSumCostPrimKala.Text = "0"
        Me.txtSumCostPrimKala.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label26
        '
        Me.Label26.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(-264, 64)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(0, 21)
        Me.Label26.TabIndex = 81
        Me.Label26.Visible = False
        '
        'txtPercentCostSarbar
        '
        Me.txtPercentCostSarbar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPercentCostSarbar.BackColor = System.Drawing.SystemColors.Window
        Me.txtPercentCostSarbar.Location = New System.Drawing.Point(13, 95)
        Me.txtPercentCostSarbar.MaxLength = 20
        Me.txtPercentCostSarbar.Name = "txtPercentCostSarbar"
        Me.txtPercentCostSarbar.ReadOnly = True
        Me.txtPercentCostSarbar.ShortcutsEnabled = False
        Me.txtPercentCostSarbar.Size = New System.Drawing.Size(94, 29)
        Me.txtPercentCostSarbar.TabIndex = 78
        Me.txtPercentCostSarbar.Text = "0"
        Me.txtPercentCostSarbar.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label27
        '
        Me.Label27.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(110, 28)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(83, 21)
        Me.Label27.TabIndex = 79
        Me.Label27.Text = "سربار برآوردی"
        '
        'txtCostSarbarPerOne
        '
        Me.txtCostSarbarPerOne.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCostSarbarPerOne.BackColor = System.Drawing.SystemColors.Window
        Me.txtCostSarbarPerOne.Location = New System.Drawing.Point(13, 60)
        Me.txtCostSarbarPerOne.MaxLength = 20
        Me.txtCostSarbarPerOne.Name = "txtCostSarbarPerOne"
        Me.txtCostSarbarPerOne.ReadOnly = True
        Me.txtCostSarbarPerOne.ShortcutsEnabled = False
        Me.txtCostSarbarPerOne.Size = New System.Drawing.Size(94, 29)
        Me.txtCostSarbarPerOne.TabIndex = 76
        Me.txtCostSarbarPerOne.Text = "0"
        Me.txtCostSarbarPerOne.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label28
        '
        Me.Label28.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(331, 28)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(94, 21)
        Me.Label28.TabIndex = 77
        Me.Label28.Text = "دستمزد برآوردی"
        '
        'txtPercentCostDastmozd
        '
        Me.txtPercentCostDastmozd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPercentCostDastmozd.BackColor = System.Drawing.SystemColors.Window
        Me.txtPercentCostDastmozd.Location = New System.Drawing.Point(244, 95)
        Me.txtPercentCostDastmozd.MaxLength = 20
        Me.txtPercentCostDastmozd.Name = "txtPercentCostDastmozd"
        Me.txtPercentCostDastmozd.ReadOnly = True
        Me.txtPercentCostDastmozd.ShortcutsEnabled = False
        Me.txtPercentCostDastmozd.Size = New System.Drawing.Size(84, 29)
        Me.txtPercentCostDastmozd.TabIndex = 74
        Me.txtPercentCostDastmozd.Text = "0"
        Me.txtPercentCostDastmozd.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCostDastmozdPerOne
        '
        Me.txtCostDastmozdPerOne.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCostDastmozdPerOne.BackColor = System.Drawing.SystemColors.Window
        Me.txtCostDastmozdPerOne.Location = New System.Drawing.Point(244, 60)
        Me.txtCostDastmozdPerOne.MaxLength = 20
        Me.txtCostDastmozdPerOne.Name = "txtCostDastmozdPerOne"
        Me.txtCostDastmozdPerOne.ReadOnly = True
        Me.txtCostDastmozdPerOne.ShortcutsEnabled = False
        Me.txtCostDastmozdPerOne.Size = New System.Drawing.Size(84, 29)
        Me.txtCostDastmozdPerOne.TabIndex = 72
        Me.txtCostDastmozdPerOne.Text = "0"
        Me.txtCostDastmozdPerOne.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label31
        '
        Me.Label31.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(561, 63)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(83, 21)
        Me.Label31.TabIndex = 71
        Me.Label31.Text = "به ازای هر واحد"
        '
        'txtCostPrimKalaPerOne
        '
        Me.txtCostPrimKalaPerOne.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCostPrimKalaPerOne.BackColor = System.Drawing.SystemColors.Window
        Me.txtCostPrimKalaPerOne.Location = New System.Drawing.Point(462, 60)
        Me.txtCostPrimKalaPerOne.MaxLength = 20
        Me.txtCostPrimKalaPerOne.Name = "txtCostPrimKalaPerOne"
        Me.txtCostPrimKalaPerOne.ReadOnly = True
        Me.txtCostPrimKalaPerOne.ShortcutsEnabled = False
        Me.txtCostPrimKalaPerOne.Size = New System.Drawing.Size(94, 29)
        Me.txtCostPrimKalaPerOne.TabIndex = 70
        Me.txtCostPrimKalaPerOne.Text = "0"
        Me.txtCostPrimKalaPerOne.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtSumCostDastmozd
        '
        Me.txtSumCostDastmozd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSumCostDastmozd.BackColor = System.Drawing.SystemColors.Window
        Me.txtSumCostDastmozd.Location = New System.Drawing.Point(244, 25)
        Me.txtSumCostDastmozd.MaxLength = 20
        Me.txtSumCostDastmozd.Name = "txtSumCostDastmozd"
        Me.txtSumCostDastmozd.ReadOnly = True
        Me.txtSumCostDastmozd.ShortcutsEnabled = False
        Me.txtSumCostDastmozd.Size = New System.Drawing.Size(84, 29)
        Me.txtSumCostDastmozd.TabIndex = 7
        Me.txtSumCostDastmozd.Text = "0"
        Me.txtSumCostDastmozd.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label35
        '
        Me.Label35.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(561, 98)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(69, 21)
        Me.Label35.TabIndex = 10
        Me.Label35.Text = "درصد از کل"
        '
        'TextBox20
        '
        Me.TextBox20.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox20.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox20.Location = New System.Drawing.Point(263, 60)
        Me.TextBox20.MaxLength = 20
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.ShortcutsEnabled = False
        Me.TextBox20.Size = New System.Drawing.Size(28, 29)
        Me.TextBox20.TabIndex = 80
        Me.TextBox20.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBox20.Visible = False
        '
        'txtPercentCostPrimKala
        '
        Me.txtPercentCostPrimKala.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPercentCostPrimKala.BackColor = System.Drawing.SystemColors.Window
        Me.txtPercentCostPrimKala.Location = New System.Drawing.Point(462, 95)
        Me.txtPercentCostPrimKala.MaxLength = 20
        Me.txtPercentCostPrimKala.Name = "txtPercentCostPrimKala"
        Me.txtPercentCostPrimKala.ReadOnly = True
        Me.txtPercentCostPrimKala.ShortcutsEnabled = False
        Me.txtPercentCostPrimKala.Size = New System.Drawing.Size(94, 29)
        Me.txtPercentCostPrimKala.TabIndex = 2
        Me.txtPercentCostPrimKala.Text = "0"
        Me.txtPercentCostPrimKala.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtSumAll
        '
        Me.txtSumAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSumAll.BackColor = System.Drawing.SystemColors.Window
        Me.txtSumAll.Location = New System.Drawing.Point(22, 484)
        Me.txtSumAll.MaxLength = 20
        Me.txtSumAll.Name = "txtSumAll"
        Me.txtSumAll.ReadOnly = True
        Me.txtSumAll.ShortcutsEnabled = False
        Me.txtSumAll.Size = New System.Drawing.Size(113, 29)
        Me.txtSumAll.TabIndex = 92
        Me.txtSumAll.Text = "0"
        Me.txtSumAll.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label22
        '
        Me.Label22.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(141, 525)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(89, 21)
        Me.Label22.TabIndex = 93
        Me.Label22.Text = "تعداد کل تولیدی"
        '
        'txtEndCost
        '
        Me.txtEndCost.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtEndCost.BackColor = System.Drawing.SystemColors.Window
        Me.txtEndCost.Location = New System.Drawing.Point(22, 558)
        Me.txtEndCost.MaxLength = 20
        Me.txtEndCost.Name = "txtEndCost"
        Me.txtEndCost.ReadOnly = True
        Me.txtEndCost.ShortcutsEnabled = False
        Me.txtEndCost.Size = New System.Drawing.Size(113, 29)
        Me.txtEndCost.TabIndex = 90
        Me.txtEndCost.Text = "0"
        Me.txtEndCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label23
        '
        Me.Label23.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(141, 487)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(46, 21)
        Me.Label23.TabIndex = 91
        Me.Label23.Text = "جمع کل"
        '
        'txtCountAll
        '
        Me.txtCountAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCountAll.BackColor = System.Drawing.SystemColors.Window
        Me.txtCountAll.Location = New System.Drawing.Point(22, 522)
        Me.txtCountAll.MaxLength = 20
        Me.txtCountAll.Name = "txtCountAll"
        Me.txtCountAll.ReadOnly = True
        Me.txtCountAll.ShortcutsEnabled = False
        Me.txtCountAll.Size = New System.Drawing.Size(113, 29)
        Me.txtCountAll.TabIndex = 88
        Me.txtCountAll.Text = "0"
        Me.txtCountAll.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label24
        '
        Me.Label24.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(141, 561)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(128, 21)
        Me.Label24.TabIndex = 89
        Me.Label24.Text = "قیمت تمام شده هر واحد"
        '
        'btnExitAnbar
        '
        Me.btnExitAnbar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExitAnbar.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnExitAnbar.Location = New System.Drawing.Point(759, 609)
        Me.btnExitAnbar.Name = "btnExitAnbar"
        Me.btnExitAnbar.Size = New System.Drawing.Size(113, 30)
        Me.btnExitAnbar.TabIndex = 94
        Me.btnExitAnbar.Text = "تامین مواد اولیه"
        Me.btnExitAnbar.UseVisualStyleBackColor = True
        '
        'btnEnterAnbar
        '
        Me.btnEnterAnbar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEnterAnbar.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnEnterAnbar.Location = New System.Drawing.Point(625, 609)
        Me.btnEnterAnbar.Name = "btnEnterAnbar"
        Me.btnEnterAnbar.Size = New System.Drawing.Size(131, 30)
        Me.btnEnterAnbar.TabIndex = 95
        Me.btnEnterAnbar.Text = "تحویل کالای تولید شده"
        Me.btnEnterAnbar.UseVisualStyleBackColor = True
        '
        'btnEndProduction
        '
        Me.btnEndProduction.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEndProduction.Enabled = False
        Me.btnEndProduction.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnEndProduction.Location = New System.Drawing.Point(506, 609)
        Me.btnEndProduction.Name = "btnEndProduction"
        Me.btnEndProduction.Size = New System.Drawing.Size(113, 30)
        Me.btnEndProduction.TabIndex = 96
        Me.btnEndProduction.Text = "خاتمه تولید"
        Me.btnEndProduction.UseVisualStyleBackColor = True
        '
        'cln_type
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.Gainsboro
        Me.cln_type.DefaultCellStyle = DataGridViewCellStyle2
        Me.cln_type.HeaderText = "گروه کالا"
        Me.cln_type.Name = "cln_type"
        Me.cln_type.ReadOnly = True
        Me.cln_type.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cln_type.Width = 150
        '
        'cln_name
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.cln_name.DefaultCellStyle = DataGridViewCellStyle3
        Me.cln_name.HeaderText = "نام كالا"
        Me.cln_name.MaxInputLength = 200
        Me.cln_name.Name = "cln_name"
        Me.cln_name.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cln_name.Width = 250
        '
        'Cln_KolCount
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Cln_KolCount.DefaultCellStyle = DataGridViewCellStyle4
        Me.Cln_KolCount.HeaderText = "تعداد"
        Me.Cln_KolCount.MaxInputLength = 10
        Me.Cln_KolCount.Name = "Cln_KolCount"
        Me.Cln_KolCount.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Cln_KolCount.Width = 80
        '
        'Cln_JozCount
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Cln_JozCount.DefaultCellStyle = DataGridViewCellStyle5
        Me.Cln_JozCount.HeaderText = "نسبت جزء"
        Me.Cln_JozCount.MaxInputLength = 10
        Me.Cln_JozCount.Name = "Cln_JozCount"
        Me.Cln_JozCount.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Cln_JozCount.Width = 80
        '
        'Cln_Vahed
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.Gainsboro
        Me.Cln_Vahed.DefaultCellStyle = DataGridViewCellStyle6
        Me.Cln_Vahed.HeaderText = "واحد"
        Me.Cln_Vahed.Name = "Cln_Vahed"
        Me.Cln_Vahed.ReadOnly = True
        Me.Cln_Vahed.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Cln_Fe
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Cln_Fe.DefaultCellStyle = DataGridViewCellStyle7
        Me.Cln_Fe.HeaderText = "فی"
        Me.Cln_Fe.MaxInputLength = 11
        Me.Cln_Fe.Name = "Cln_Fe"
        Me.Cln_Fe.ReadOnly = True
        Me.Cln_Fe.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Cln_Fe.Width = 80
        '
        'Cln_Darsad
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Cln_Darsad.DefaultCellStyle = DataGridViewCellStyle8
        Me.Cln_Darsad.HeaderText = "درصد تخفیف"
        Me.Cln_Darsad.MaxInputLength = 5
        Me.Cln_Darsad.Name = "Cln_Darsad"
        Me.Cln_Darsad.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Cln_Darsad.Visible = False
        Me.Cln_Darsad.Width = 40
        '
        'Cln_DarsadMon
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.Gainsboro
        Me.Cln_DarsadMon.DefaultCellStyle = DataGridViewCellStyle9
        Me.Cln_DarsadMon.HeaderText = "مبلغ تخفیف"
        Me.Cln_DarsadMon.Name = "Cln_DarsadMon"
        Me.Cln_DarsadMon.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Cln_DarsadMon.Visible = False
        Me.Cln_DarsadMon.Width = 50
        '
        'Cln_Anbar
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Cln_Anbar.DefaultCellStyle = DataGridViewCellStyle10
        Me.Cln_Anbar.HeaderText = "انبار"
        Me.Cln_Anbar.MaxInputLength = 200
        Me.Cln_Anbar.Name = "Cln_Anbar"
        Me.Cln_Anbar.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Cln_Anbar.Visible = False
        Me.Cln_Anbar.Width = 90
        '
        'cln_Money
        '
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.Gainsboro
        Me.cln_Money.DefaultCellStyle = DataGridViewCellStyle11
        Me.cln_Money.HeaderText = "جمع كل مبلغ"
        Me.cln_Money.Name = "cln_Money"
        Me.cln_Money.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cln_Money.Visible = False
        Me.cln_Money.Width = 80
        '
        'Cln_Disc
        '
        Me.Cln_Disc.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Cln_Disc.HeaderText = "توضیحات"
        Me.Cln_Disc.MaxInputLength = 200
        Me.Cln_Disc.Name = "Cln_Disc"
        Me.Cln_Disc.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Cln_ManualCode
        '
        Me.Cln_ManualCode.HeaderText = "کد دستی"
        Me.Cln_ManualCode.Name = "Cln_ManualCode"
        Me.Cln_ManualCode.Visible = False
        '
        'Cln_Code
        '
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle12.NullValue = Nothing
        Me.Cln_Code.DefaultCellStyle = DataGridViewCellStyle12
        Me.Cln_Code.HeaderText = "کد کالا"
        Me.Cln_Code.Name = "Cln_Code"
        Me.Cln_Code.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Cln_Code.Visible = False
        '
        'Cln_CodeAnbar
        '
        Me.Cln_CodeAnbar.HeaderText = "کد انبار"
        Me.Cln_CodeAnbar.Name = "Cln_CodeAnbar"
        Me.Cln_CodeAnbar.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Cln_CodeAnbar.Visible = False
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
        Me.Cln_KOL.Width = 80
        '
        'Cln_JOZ
        '
        Me.Cln_JOZ.HeaderText = "جزء"
        Me.Cln_JOZ.Name = "Cln_JOZ"
        Me.Cln_JOZ.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Cln_JOZ.Visible = False
        Me.Cln_JOZ.Width = 80
        '
        'Cln_OldKol
        '
        Me.Cln_OldKol.HeaderText = "OldKol"
        Me.Cln_OldKol.Name = "Cln_OldKol"
        Me.Cln_OldKol.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Cln_OldKol.Visible = False
        '
        'Cln_OldJoz
        '
        Me.Cln_OldJoz.HeaderText = "OldJoz"
        Me.Cln_OldJoz.Name = "Cln_OldJoz"
        Me.Cln_OldJoz.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Cln_OldJoz.Visible = False
        '
        'Cln_OldAnbar
        '
        Me.Cln_OldAnbar.HeaderText = "OldAnbar"
        Me.Cln_OldAnbar.Name = "Cln_OldAnbar"
        Me.Cln_OldAnbar.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Cln_OldAnbar.Visible = False
        '
        'Cln_OldFe
        '
        Me.Cln_OldFe.HeaderText = "OldFe"
        Me.Cln_OldFe.Name = "Cln_OldFe"
        Me.Cln_OldFe.Visible = False
        Me.Cln_OldFe.Width = 80
        '
        'Cln_Batch
        '
        Me.Cln_Batch.HeaderText = "بچ"
        Me.Cln_Batch.Name = "Cln_Batch"
        Me.Cln_Batch.Visible = False
        Me.Cln_Batch.Width = 75
        '
        'Cln_ShamsiExp
        '
        DataGridViewCellStyle13.NullValue = Nothing
        Me.Cln_ShamsiExp.DefaultCellStyle = DataGridViewCellStyle13
        Me.Cln_ShamsiExp.HeaderText = "انقضاء(شمسی)"
        Me.Cln_ShamsiExp.Name = "Cln_ShamsiExp"
        Me.Cln_ShamsiExp.Visible = False
        Me.Cln_ShamsiExp.Width = 75
        '
        'Cln_MiladiExp
        '
        DataGridViewCellStyle14.NullValue = Nothing
        Me.Cln_MiladiExp.DefaultCellStyle = DataGridViewCellStyle14
        Me.Cln_MiladiExp.HeaderText = "انقضاء(میلادی)"
        Me.Cln_MiladiExp.Name = "Cln_MiladiExp"
        Me.Cln_MiladiExp.Visible = False
        Me.Cln_MiladiExp.Width = 75
        '
        'Cln_MonAddedValue
        '
        Me.Cln_MonAddedValue.HeaderText = "ارزش افزوده"
        Me.Cln_MonAddedValue.Name = "Cln_MonAddedValue"
        Me.Cln_MonAddedValue.Visible = False
        Me.Cln_MonAddedValue.Width = 70
        '
        'Cln_SpecialDarsadDiscount
        '
        Me.Cln_SpecialDarsadDiscount.HeaderText = "درصد جایزه کالا"
        Me.Cln_SpecialDarsadDiscount.Name = "Cln_SpecialDarsadDiscount"
        Me.Cln_SpecialDarsadDiscount.Visible = False
        Me.Cln_SpecialDarsadDiscount.Width = 50
        '
        'Cln_SpecialMonDiscount
        '
        Me.Cln_SpecialMonDiscount.HeaderText = "مبلغ جایزه کالا"
        Me.Cln_SpecialMonDiscount.Name = "Cln_SpecialMonDiscount"
        Me.Cln_SpecialMonDiscount.Visible = False
        Me.Cln_SpecialMonDiscount.Width = 70
        '
        'Cln_Darsad_AddedValue
        '
        Me.Cln_Darsad_AddedValue.DataPropertyName = "Darsad_AddedValue"
        Me.Cln_Darsad_AddedValue.HeaderText = "Darsad_AddedValue"
        Me.Cln_Darsad_AddedValue.Name = "Cln_Darsad_AddedValue"
        Me.Cln_Darsad_AddedValue.Visible = False
        '
        'Cln_Rate
        '
        Me.Cln_Rate.HeaderText = "Rate"
        Me.Cln_Rate.Name = "Cln_Rate"
        Me.Cln_Rate.Visible = False
        '
        'FrmNewSanadTawlid
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1003, 678)
        Me.Controls.Add(Me.btnEndProduction)
        Me.Controls.Add(Me.btnEnterAnbar)
        Me.Controls.Add(Me.btnExitAnbar)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.LState)
        Me.Controls.Add(Me.LIdFac)
        Me.Controls.Add(Me.txtSumAll)
        Me.Controls.Add(Me.LEdit)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.txtEndCost)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.txtCountAll)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.GroupBox2)
        Me.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MinimizeBox = False
        Me.Name = "FrmNewSanadTawlid"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "تولید"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
