Partial Class FrmNewTranslateProduction
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.cmbToAnbar = New System.Windows.Forms.ComboBox()
        Me.cmbFromAnbar = New System.Windows.Forms.ComboBox()
        Me.CmbToProAnbar = New System.Windows.Forms.ComboBox()
        Me.TxtSanad = New System.Windows.Forms.TextBox()
        Me.CmbFromProAnbar = New System.Windows.Forms.ComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtDisc = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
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
        Me.LblSanad = New System.Windows.Forms.Label()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.TxtKalaDate = New FarsiDate.FarsiDate()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.DGV2 = New System.Windows.Forms.DataGridView()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.TxtSumMon1 = New System.Windows.Forms.TextBox()
        Me.TxtSumMon2 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel6 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel7 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtIdFormul = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtNameFormul = New System.Windows.Forms.TextBox()
        Me.ToolStripStatusLabel9 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.btnFetchEndCost = New System.Windows.Forms.Button()
        Me.ChkCalculationFe = New System.Windows.Forms.CheckBox()
        Me.cln_name = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Vahed1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_RateCount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cln_count = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cln_b = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_AllJoz = New System.Windows.Forms.DataGridViewTextBoxColumn()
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
        Me.Cln_Darsad1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cln_name2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Vahed2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cln_count2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cln_b2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_AllJoz2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Fe2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Mon2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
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
        Me.Cln_RateCount2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Darsad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtSumCost = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtIdCost = New System.Windows.Forms.TextBox()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGV2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmbToAnbar
        '
        Me.cmbToAnbar.FormattingEnabled = True
        Me.cmbToAnbar.Location = New System.Drawing.Point(170, 20)
        Me.cmbToAnbar.Name = "cmbToAnbar"
        Me.cmbToAnbar.Size = New System.Drawing.Size(140, 21)
        Me.cmbToAnbar.TabIndex = 0
        '
        'cmbFromAnbar
        '
        Me.cmbFromAnbar.FormattingEnabled = True
        Me.cmbFromAnbar.Location = New System.Drawing.Point(405, 20)
        Me.cmbFromAnbar.Name = "cmbFromAnbar"
        Me.cmbFromAnbar.Size = New System.Drawing.Size(140, 21)
        Me.cmbFromAnbar.TabIndex = 1
        '
        'CmbToProAnbar
        '
        Me.CmbToProAnbar.FormattingEnabled = True
        Me.CmbToProAnbar.Location = New System.Drawing.Point(605, 47)
        Me.CmbToProAnbar.Name = "CmbToProAnbar"
        Me.CmbToProAnbar.Size = New System.Drawing.Size(140, 21)
        Me.CmbToProAnbar.TabIndex = 2
        '
        'TxtSanad
        '
        Me.TxtSanad.Location = New System.Drawing.Point(67, 8)
        Me.TxtSanad.Name = "TxtSanad"
        Me.TxtSanad.Size = New System.Drawing.Size(120, 21)
        Me.TxtSanad.TabIndex = 3
        '
        'CmbFromProAnbar
        '
        Me.CmbFromProAnbar.FormattingEnabled = True
        Me.CmbFromProAnbar.Location = New System.Drawing.Point(840, 47)
        Me.CmbFromProAnbar.Name = "CmbFromProAnbar"
        Me.CmbFromProAnbar.Size = New System.Drawing.Size(140, 21)
        Me.CmbFromProAnbar.TabIndex = 4
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtManualCode)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.txtDisc)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.cmbFromAnbar)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.cmbToAnbar)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.CmbFromProAnbar)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.CmbToProAnbar)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 99)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(988, 76)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.Text = "مشخصات انتقال"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(760, 20)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(44, 20)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "توضیحات"
        '
        'txtDisc
        '
        Me.txtDisc.Location = New System.Drawing.Point(634, 20)
        Me.txtDisc.Name = "txtDisc"
        Me.txtDisc.Size = New System.Drawing.Size(120, 21)
        Me.txtDisc.TabIndex = 7
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(751, 47)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(83, 20)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "به انبار محصول"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(81, 20)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(83, 20)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "از انبار تولید"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(316, 20)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(83, 20)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "به انبار تولید"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(551, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(77, 20)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "از انبار مواد"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(936, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 20)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "کد دستی"
        '
        'txtManualCode
        '
        Me.txtManualCode.Location = New System.Drawing.Point(810, 20)
        Me.txtManualCode.Name = "txtManualCode"
        Me.txtManualCode.Size = New System.Drawing.Size(120, 21)
        Me.txtManualCode.TabIndex = 13
        '
        'LSanad
        '
        Me.LSanad.AutoSize = True
        Me.LSanad.Location = New System.Drawing.Point(193, 8)
        Me.LSanad.Name = "LSanad"
        Me.LSanad.Size = New System.Drawing.Size(33, 20)
        Me.LSanad.TabIndex = 14
        Me.LSanad.Text = "تاریخ"
        '
        'BtnCancel
        '
        Me.BtnCancel.Location = New System.Drawing.Point(528, 38)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(90, 27)
        Me.BtnCancel.TabIndex = 15
        Me.BtnCancel.Text = "انصراف (F3)"
        Me.BtnCancel.UseVisualStyleBackColor = True
        '
        'Btnsave
        '
        Me.Btnsave.Location = New System.Drawing.Point(432, 38)
        Me.Btnsave.Name = "Btnsave"
        Me.Btnsave.Size = New System.Drawing.Size(90, 27)
        Me.Btnsave.TabIndex = 16
        Me.Btnsave.Text = "ذخیره (F2)"
        Me.Btnsave.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2, Me.ToolStripStatusLabel3, Me.ToolStripStatusLabel8, Me.ToolStripStatusLabel4, Me.ToolStripStatusLabel5, Me.ToolStripStatusLabel6, Me.ToolStripStatusLabel7, Me.ToolStripStatusLabel9})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 633)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StatusStrip1.Size = New System.Drawing.Size(1000, 22)
        Me.StatusStrip1.TabIndex = 17
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(84, 17)
        Me.ToolStripStatusLabel1.Text = "F1: راهنما"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(76, 17)
        Me.ToolStripStatusLabel2.Text = "F2: ذخیره"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(84, 17)
        Me.ToolStripStatusLabel3.Text = "F3: انصراف"
        '
        'ToolStripStatusLabel8
        '
        Me.ToolStripStatusLabel8.Name = "ToolStripStatusLabel8"
        Me.ToolStripStatusLabel8.Size = New System.Drawing.Size(172, 17)
        Me.ToolStripStatusLabel8.Text = ""
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.DGV1)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 181)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(988, 220)
        Me.GroupBox3.TabIndex = 18
        Me.GroupBox3.Text = "مواد اولیه"
        '
        'LblSanad
        '
        Me.LblSanad.AutoSize = True
        Me.LblSanad.Location = New System.Drawing.Point(6, 8)
        Me.LblSanad.Name = "LblSanad"
        Me.LblSanad.Size = New System.Drawing.Size(55, 20)
        Me.LblSanad.TabIndex = 19
        Me.LblSanad.Text = "شماره سند"
        '
        'DGV1
        '
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.cln_name, Me.Cln_Vahed1, Me.Cln_RateCount, Me.cln_count, Me.cln_b, Me.Cln_AllJoz, Me.Cln_Fe, Me.Cln_Mon, Me.Cln_Disc, Me.Cln_Code, Me.Cln_DK, Me.Cln_KOL, Me.Cln_JOZ, Me.Cln_OldKol, Me.Cln_OldJoz, Me.Cln_OldOneAnbar, Me.Cln_OldTwoAnbar, Me.Cln_FeOLD, Me.Cln_Id, Me.Cln_Darsad1})
        Me.DGV1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV1.Name = "DGV1"
        Me.DGV1.TabIndex = 20
        '
        'TxtKalaDate
        '
        Me.TxtKalaDate.Location = New System.Drawing.Point(232, 8)
        Me.TxtKalaDate.Name = "TxtKalaDate"
        Me.TxtKalaDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtKalaDate.Size = New System.Drawing.Size(110, 24)
        Me.TxtKalaDate.TabIndex = 21
        Me.TxtKalaDate.ThisText = Nothing
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(624, 38)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(90, 20)
        Me.Label3.TabIndex = 22
        Me.Label3.Text = ""
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(720, 38)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(90, 20)
        Me.Label12.TabIndex = 23
        Me.Label12.Text = ""
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(816, 38)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(90, 20)
        Me.Label11.TabIndex = 24
        Me.Label11.Text = ""
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(6, 71)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(90, 20)
        Me.Label10.TabIndex = 25
        Me.Label10.Text = ""
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(102, 71)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(90, 20)
        Me.Label9.TabIndex = 26
        Me.Label9.Text = ""
        '
        'DGV2
        '
        Me.DGV2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.cln_name2, Me.Cln_Vahed2, Me.cln_count2, Me.cln_b2, Me.Cln_AllJoz2, Me.Cln_Fe2, Me.Cln_Mon2, Me.Cln_Disc2, Me.Cln_Code2, Me.Cln_DK2, Me.Cln_KOL2, Me.Cln_JOZ2, Me.Cln_OldKol2, Me.Cln_OldJoz2, Me.Cln_OldOneAnbar2, Me.Cln_OldTwoAnbar2, Me.Cln_FeOLD2, Me.Cln_Id2, Me.Cln_RateCount2, Me.Cln_Darsad})
        Me.DGV2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV2.Name = "DGV2"
        Me.DGV2.TabIndex = 27
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.DGV2)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 407)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(988, 220)
        Me.GroupBox2.TabIndex = 28
        Me.GroupBox2.Text = "محصولات"
        '
        'TxtSumMon1
        '
        Me.TxtSumMon1.Location = New System.Drawing.Point(629, 8)
        Me.TxtSumMon1.Name = "TxtSumMon1"
        Me.TxtSumMon1.ReadOnly = True
        Me.TxtSumMon1.Size = New System.Drawing.Size(120, 21)
        Me.TxtSumMon1.TabIndex = 29
        '
        'TxtSumMon2
        '
        Me.TxtSumMon2.Location = New System.Drawing.Point(844, 8)
        Me.TxtSumMon2.Name = "TxtSumMon2"
        Me.TxtSumMon2.ReadOnly = True
        Me.TxtSumMon2.Size = New System.Drawing.Size(120, 21)
        Me.TxtSumMon2.TabIndex = 30
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(546, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(77, 20)
        Me.Label1.TabIndex = 31
        Me.Label1.Text = "جمع مبلغ مواد"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(755, 8)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(83, 20)
        Me.Label13.TabIndex = 32
        Me.Label13.Text = "جمع مبلغ محصول"
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(140, 17)
        Me.ToolStripStatusLabel4.Text = "F9: بهای تمام شده"
        '
        'ToolStripStatusLabel5
        '
        Me.ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        Me.ToolStripStatusLabel5.Size = New System.Drawing.Size(76, 17)
        Me.ToolStripStatusLabel5.Text = "Esc: خروج"
        '
        'ToolStripStatusLabel6
        '
        Me.ToolStripStatusLabel6.Name = "ToolStripStatusLabel6"
        Me.ToolStripStatusLabel6.Size = New System.Drawing.Size(172, 17)
        Me.ToolStripStatusLabel6.Text = ""
        '
        'ToolStripStatusLabel7
        '
        Me.ToolStripStatusLabel7.Name = "ToolStripStatusLabel7"
        Me.ToolStripStatusLabel7.Size = New System.Drawing.Size(172, 17)
        Me.ToolStripStatusLabel7.Text = ""
        '
        'txtIdFormul
        '
        Me.txtIdFormul.Location = New System.Drawing.Point(420, 8)
        Me.txtIdFormul.Name = "txtIdFormul"
        Me.txtIdFormul.Size = New System.Drawing.Size(120, 21)
        Me.txtIdFormul.TabIndex = 33
        Me.txtIdFormul.Visible = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(348, 8)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(66, 20)
        Me.Label14.TabIndex = 34
        Me.Label14.Text = "فرمول تولید"
        '
        'txtNameFormul
        '
        Me.txtNameFormul.Location = New System.Drawing.Point(420, 8)
        Me.txtNameFormul.Name = "txtNameFormul"
        Me.txtNameFormul.Size = New System.Drawing.Size(120, 21)
        Me.txtNameFormul.TabIndex = 35
        '
        'ToolStripStatusLabel9
        '
        Me.ToolStripStatusLabel9.Name = "ToolStripStatusLabel9"
        Me.ToolStripStatusLabel9.Size = New System.Drawing.Size(172, 17)
        Me.ToolStripStatusLabel9.Text = ""
        '
        'btnFetchEndCost
        '
        Me.btnFetchEndCost.Location = New System.Drawing.Point(336, 38)
        Me.btnFetchEndCost.Name = "btnFetchEndCost"
        Me.btnFetchEndCost.Size = New System.Drawing.Size(90, 27)
        Me.btnFetchEndCost.TabIndex = 36
        Me.btnFetchEndCost.Text = "بهای تمام شده"
        Me.btnFetchEndCost.UseVisualStyleBackColor = True
        '
        'ChkCalculationFe
        '
        Me.ChkCalculationFe.AutoSize = True
        Me.ChkCalculationFe.Location = New System.Drawing.Point(226, 38)
        Me.ChkCalculationFe.Name = "ChkCalculationFe"
        Me.ChkCalculationFe.Size = New System.Drawing.Size(104, 20)
        Me.ChkCalculationFe.TabIndex = 37
        Me.ChkCalculationFe.Text = "محاسبه فی محصول"
        Me.ChkCalculationFe.UseVisualStyleBackColor = True
        '
        'cln_name
        '
        Me.cln_name.HeaderText = "نام کالا"
        Me.cln_name.Name = "cln_name"
        '
        'Cln_Vahed1
        '
        Me.Cln_Vahed1.HeaderText = "واحد"
        Me.Cln_Vahed1.Name = "Cln_Vahed1"
        '
        'Cln_RateCount
        '
        Me.Cln_RateCount.HeaderText = "ضریب"
        Me.Cln_RateCount.Name = "Cln_RateCount"
        '
        'cln_count
        '
        Me.cln_count.HeaderText = "تعداد"
        Me.cln_count.Name = "cln_count"
        '
        'cln_b
        '
        Me.cln_b.HeaderText = "نسبت جزء"
        Me.cln_b.Name = "cln_b"
        '
        'Cln_AllJoz
        '
        Me.Cln_AllJoz.HeaderText = "کل جزء"
        Me.Cln_AllJoz.Name = "Cln_AllJoz"
        '
        'Cln_Fe
        '
        Me.Cln_Fe.HeaderText = "فی"
        Me.Cln_Fe.Name = "Cln_Fe"
        '
        'Cln_Mon
        '
        Me.Cln_Mon.HeaderText = "مبلغ"
        Me.Cln_Mon.Name = "Cln_Mon"
        '
        'Cln_Disc
        '
        Me.Cln_Disc.HeaderText = "توضیحات"
        Me.Cln_Disc.Name = "Cln_Disc"
        '
        'Cln_Code
        '
        Me.Cln_Code.HeaderText = "کد کالا"
        Me.Cln_Code.Name = "Cln_Code"
        '
        'Cln_DK
        '
        Me.Cln_DK.HeaderText = "جزء"
        Me.Cln_DK.Name = "Cln_DK"
        '
        'Cln_KOL
        '
        Me.Cln_KOL.HeaderText = "کل"
        Me.Cln_KOL.Name = "Cln_KOL"
        '
        'Cln_JOZ
        '
        Me.Cln_JOZ.HeaderText = "جزء"
        Me.Cln_JOZ.Name = "Cln_JOZ"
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
        Me.Cln_FeOLD.HeaderText = "FeOLD"
        Me.Cln_FeOLD.Name = "Cln_FeOLD"
        Me.Cln_FeOLD.Visible = False
        '
        'Cln_Id
        '
        Me.Cln_Id.HeaderText = "Id"
        Me.Cln_Id.Name = "Cln_Id"
        Me.Cln_Id.Visible = False
        '
        'Cln_Darsad1
        '
        Me.Cln_Darsad1.HeaderText = "درصد"
        Me.Cln_Darsad1.Name = "Cln_Darsad1"
        '
        'cln_name2
        '
        Me.cln_name2.HeaderText = "نام کالا"
        Me.cln_name2.Name = "cln_name2"
        '
        'Cln_Vahed2
        '
        Me.Cln_Vahed2.HeaderText = "واحد"
        Me.Cln_Vahed2.Name = "Cln_Vahed2"
        '
        'cln_count2
        '
        Me.cln_count2.HeaderText = "تعداد"
        Me.cln_count2.Name = "cln_count2"
        '
        'cln_b2
        '
        Me.cln_b2.HeaderText = "نسبت جزء"
        Me.cln_b2.Name = "cln_b2"
        '
        'Cln_AllJoz2
        '
        Me.Cln_AllJoz2.HeaderText = "کل جزء"
        Me.Cln_AllJoz2.Name = "Cln_AllJoz2"
        '
        'Cln_Fe2
        '
        Me.Cln_Fe2.HeaderText = "فی"
        Me.Cln_Fe2.Name = "Cln_Fe2"
        '
        'Cln_Mon2
        '
        Me.Cln_Mon2.HeaderText = "مبلغ"
        Me.Cln_Mon2.Name = "Cln_Mon2"
        '
        'Cln_Disc2
        '
        Me.Cln_Disc2.HeaderText = "توضیحات"
        Me.Cln_Disc2.Name = "Cln_Disc2"
        '
        'Cln_Code2
        '
        Me.Cln_Code2.HeaderText = "کد کالا"
        Me.Cln_Code2.Name = "Cln_Code2"
        '
        'Cln_DK2
        '
        Me.Cln_DK2.HeaderText = "جزء"
        Me.Cln_DK2.Name = "Cln_DK2"
        '
        'Cln_KOL2
        '
        Me.Cln_KOL2.HeaderText = "کل"
        Me.Cln_KOL2.Name = "Cln_KOL2"
        '
        'Cln_JOZ2
        '
        Me.Cln_JOZ2.HeaderText = "جزء"
        Me.Cln_JOZ2.Name = "Cln_JOZ2"
        '
        'Cln_OldKol2
        '
        Me.Cln_OldKol2.HeaderText = "OldKol2"
        Me.Cln_OldKol2.Name = "Cln_OldKol2"
        Me.Cln_OldKol2.Visible = False
        '
        'Cln_OldJoz2
        '
        Me.Cln_OldJoz2.HeaderText = "OldJoz2"
        Me.Cln_OldJoz2.Name = "Cln_OldJoz2"
        Me.Cln_OldJoz2.Visible = False
        '
        'Cln_OldOneAnbar2
        '
        Me.Cln_OldOneAnbar2.HeaderText = "OldOneAnbar2"
        Me.Cln_OldOneAnbar2.Name = "Cln_OldOneAnbar2"
        Me.Cln_OldOneAnbar2.Visible = False
        '
        'Cln_OldTwoAnbar2
        '
        Me.Cln_OldTwoAnbar2.HeaderText = "OldTwoAnbar2"
        Me.Cln_OldTwoAnbar2.Name = "Cln_OldTwoAnbar2"
        Me.Cln_OldTwoAnbar2.Visible = False
        '
        'Cln_FeOLD2
        '
        Me.Cln_FeOLD2.HeaderText = "FeOLD2"
        Me.Cln_FeOLD2.Name = "Cln_FeOLD2"
        Me.Cln_FeOLD2.Visible = False
        '
        'Cln_Id2
        '
        Me.Cln_Id2.HeaderText = "Id2"
        Me.Cln_Id2.Name = "Cln_Id2"
        Me.Cln_Id2.Visible = False
        '
        'Cln_RateCount2
        '
        Me.Cln_RateCount2.HeaderText = "ضریب"
        Me.Cln_RateCount2.Name = "Cln_RateCount2"
        '
        'Cln_Darsad
        '
        Me.Cln_Darsad.HeaderText = "درصد"
        Me.Cln_Darsad.Name = "Cln_Darsad"
        '
        'txtSumCost
        '
        Me.txtSumCost.Location = New System.Drawing.Point(100, 38)
        Me.txtSumCost.Name = "txtSumCost"
        Me.txtSumCost.ReadOnly = True
        Me.txtSumCost.Size = New System.Drawing.Size(120, 21)
        Me.txtSumCost.TabIndex = 38
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(6, 38)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(88, 20)
        Me.Label15.TabIndex = 39
        Me.Label15.Text = "هزینه های جانبی"
        '
        'txtIdCost
        '
        Me.txtIdCost.Location = New System.Drawing.Point(226, 38)
        Me.txtIdCost.Name = "txtIdCost"
        Me.txtIdCost.Size = New System.Drawing.Size(120, 21)
        Me.txtIdCost.TabIndex = 40
        Me.txtIdCost.Visible = False
        '
        'FrmNewTranslateProduction
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1000, 655)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.LblSanad)
        Me.Controls.Add(Me.TxtSanad)
        Me.Controls.Add(Me.LSanad)
        Me.Controls.Add(Me.TxtKalaDate)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.txtIdFormul)
        Me.Controls.Add(Me.txtNameFormul)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TxtSumMon1)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.TxtSumMon2)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.txtSumCost)
        Me.Controls.Add(Me.txtIdCost)
        Me.Controls.Add(Me.ChkCalculationFe)
        Me.Controls.Add(Me.btnFetchEndCost)
        Me.Controls.Add(Me.Btnsave)
        Me.Controls.Add(Me.BtnCancel)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.KeyPreview = True
        Me.Name = "FrmNewTranslateProduction"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "انتقال تولید"
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGV2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
