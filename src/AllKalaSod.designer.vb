Partial Class AllKalaSod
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
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AllKalaSod))
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.TxtSumEndMon = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TxtMonFac = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Txtallmoney = New System.Windows.Forms.TextBox()
        Me.TxtAllSod = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TxtIdCityFac = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TxtIdPeople = New System.Windows.Forms.Label()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.Cln_IdFactorSell = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Date = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Code = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cln_name = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_KolCount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_JozCount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Fe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Darsad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_DarsadMon = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Anbar = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cln_Money = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Batch = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_ShamsiExp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_miladiExp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_EndMon = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_SodKala = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_DarsadSodBuy = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_DarsadSodSell = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_IdFactor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Back = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_IdAnbar = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Vahed = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_FeEffective = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.RdoVizheh = New System.Windows.Forms.RadioButton()
        Me.RdoMozon = New System.Windows.Forms.RadioButton()
        Me.RdoFifo = New System.Windows.Forms.RadioButton()
        Me.ToolStripStatusLabel7 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TSBtnVideo = New System.Windows.Forms.ToolStripSplitButton()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel6 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel8 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Btn_FactorSod = New System.Windows.Forms.Button()
        Me.BtnShow = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.ChkSefr = New System.Windows.Forms.CheckBox()
        Me.ChkZyan = New System.Windows.Forms.CheckBox()
        Me.ChkSod = New System.Windows.Forms.CheckBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ChkTime = New System.Windows.Forms.CheckBox()
        Me.ChkTaDate = New System.Windows.Forms.CheckBox()
        Me.ChkAzDate = New System.Windows.Forms.CheckBox()
        Me.FarsiDate1 = New FarsiDate.FarsiDate()
        Me.FarsiDate2 = New FarsiDate.FarsiDate()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.ChkUpdateEndFe = New System.Windows.Forms.CheckBox()
        Me.BtnPrint = New System.Windows.Forms.Button()
        Me.TxtIdFac = New System.Windows.Forms.TextBox()
        Me.TxtUser = New System.Windows.Forms.TextBox()
        Me.TxtCity = New System.Windows.Forms.TextBox()
        Me.TxtKala = New System.Windows.Forms.TextBox()
        Me.TxtName = New System.Windows.Forms.TextBox()
        Me.TxtVisitor = New System.Windows.Forms.TextBox()
        Me.TxtExitFactor = New System.Windows.Forms.TextBox()
        Me.TxtReciver = New System.Windows.Forms.TextBox()
        Me.TxtBatch = New System.Windows.Forms.TextBox()
        Me.TxtIdUser = New System.Windows.Forms.TextBox()
        Me.TxtIdCity = New System.Windows.Forms.TextBox()
        Me.TxtIdKala = New System.Windows.Forms.TextBox()
        Me.TxtIdName = New System.Windows.Forms.TextBox()
        Me.TxtIdVisitor = New System.Windows.Forms.TextBox()
        Me.TxtIdReciver = New System.Windows.Forms.TextBox()
        Me.TxtIdBatch = New System.Windows.Forms.TextBox()
        Me.PR = New System.Windows.Forms.ProgressBar()
        Me.TxtCounter = New System.Windows.Forms.TextBox()
        Me.TxtAvgSod = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox2.SuspendLayout()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.BackColor = System.Drawing.Color.White
        Me.GroupBox2.Controls.Add(Me.TxtAvgSod)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.TxtSumEndMon)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.TxtMonFac)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Txtallmoney)
        Me.GroupBox2.Controls.Add(Me.TxtAllSod)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.TxtIdCityFac)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.TxtIdPeople)
        Me.GroupBox2.Controls.Add(Me.DGV1)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.GroupBox5)
        Me.GroupBox2.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(8, 143)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox2.Size = New System.Drawing.Size(1121, 413)
        Me.GroupBox2.TabIndex = 96
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "ليست فاكتورها"
        '
        'TxtSumEndMon
        '
        Me.TxtSumEndMon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TxtSumEndMon.BackColor = System.Drawing.Color.White
        Me.TxtSumEndMon.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtSumEndMon.Location = New System.Drawing.Point(569, 374)
        Me.TxtSumEndMon.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.TxtSumEndMon.Name = "TxtSumEndMon"
        Me.TxtSumEndMon.ReadOnly = True
        Me.TxtSumEndMon.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtSumEndMon.Size = New System.Drawing.Size(108, 29)
        Me.TxtSumEndMon.TabIndex = 110
        Me.TxtSumEndMon.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label6.Location = New System.Drawing.Point(681, 380)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(78, 21)
        Me.Label6.TabIndex = 109
        Me.Label6.Text = "جمع‌ تمام شده"
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label8.Location = New System.Drawing.Point(861, 379)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(73, 21)
        Me.Label8.TabIndex = 103
        Me.Label8.Text = "جمع‌ تخفیفات"
        '
        'TxtMonFac
        '
        Me.TxtMonFac.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TxtMonFac.BackColor = System.Drawing.Color.White
        Me.TxtMonFac.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtMonFac.Location = New System.Drawing.Point(763, 374)
        Me.TxtMonFac.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.TxtMonFac.Name = "TxtMonFac"
        Me.TxtMonFac.ReadOnly = True
        Me.TxtMonFac.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtMonFac.Size = New System.Drawing.Size(94, 29)
        Me.TxtMonFac.TabIndex = 102
        Me.TxtMonFac.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label7.Location = New System.Drawing.Point(147, 379)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(62, 21)
        Me.Label7.TabIndex = 101
        Me.Label7.Text = "جمع‌ فاکتور"
        '
        'Txtallmoney
        '
        Me.Txtallmoney.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Txtallmoney.BackColor = System.Drawing.Color.White
        Me.Txtallmoney.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Txtallmoney.Location = New System.Drawing.Point(4, 374)
        Me.Txtallmoney.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.Txtallmoney.Name = "Txtallmoney"
        Me.Txtallmoney.ReadOnly = True
        Me.Txtallmoney.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Txtallmoney.Size = New System.Drawing.Size(139, 29)
        Me.Txtallmoney.TabIndex = 100
        Me.Txtallmoney.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtAllSod
        '
        Me.TxtAllSod.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TxtAllSod.BackColor = System.Drawing.Color.White
        Me.TxtAllSod.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtAllSod.Location = New System.Drawing.Point(399, 374)
        Me.TxtAllSod.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.TxtAllSod.Name = "TxtAllSod"
        Me.TxtAllSod.ReadOnly = True
        Me.TxtAllSod.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtAllSod.Size = New System.Drawing.Size(108, 29)
        Me.TxtAllSod.TabIndex = 108
        Me.TxtAllSod.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label11.Location = New System.Drawing.Point(511, 379)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(53, 21)
        Me.Label11.TabIndex = 107
        Me.Label11.Text = "جمع‌ سود"
        '
        'TxtIdCityFac
        '
        Me.TxtIdCityFac.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TxtIdCityFac.AutoSize = True
        Me.TxtIdCityFac.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtIdCityFac.Location = New System.Drawing.Point(716, 375)
        Me.TxtIdCityFac.Name = "TxtIdCityFac"
        Me.TxtIdCityFac.Size = New System.Drawing.Size(0, 21)
        Me.TxtIdCityFac.TabIndex = 106
        Me.TxtIdCityFac.Visible = False
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label9.Location = New System.Drawing.Point(716, 375)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(0, 21)
        Me.Label9.TabIndex = 105
        Me.Label9.Visible = False
        '
        'TxtIdPeople
        '
        Me.TxtIdPeople.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TxtIdPeople.AutoSize = True
        Me.TxtIdPeople.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtIdPeople.Location = New System.Drawing.Point(716, 375)
        Me.TxtIdPeople.Name = "TxtIdPeople"
        Me.TxtIdPeople.Size = New System.Drawing.Size(0, 21)
        Me.TxtIdPeople.TabIndex = 104
        Me.TxtIdPeople.Visible = False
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
        Me.DGV1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_IdFactorSell, Me.Cln_Date, Me.Cln_Code, Me.cln_name, Me.Cln_KolCount, Me.Cln_JozCount, Me.Cln_Fe, Me.Cln_Darsad, Me.Cln_DarsadMon, Me.Cln_Anbar, Me.cln_Money, Me.Cln_Batch, Me.Cln_ShamsiExp, Me.Cln_miladiExp, Me.Cln_EndMon, Me.Cln_SodKala, Me.Cln_DarsadSodBuy, Me.Cln_DarsadSodSell, Me.Cln_IdFactor, Me.Cln_Back, Me.Cln_IdAnbar, Me.Cln_Vahed, Me.Cln_FeEffective})
        Me.DGV1.Location = New System.Drawing.Point(3, 20)
        Me.DGV1.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.DGV1.MultiSelect = False
        Me.DGV1.Name = "DGV1"
        Me.DGV1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DGV1.Size = New System.Drawing.Size(1113, 339)
        Me.DGV1.TabIndex = 24
        '
        'Cln_IdFactorSell
        '
        Me.Cln_IdFactorSell.DataPropertyName = "IdFactor"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Cln_IdFactorSell.DefaultCellStyle = DataGridViewCellStyle2
        Me.Cln_IdFactorSell.Frozen = True
        Me.Cln_IdFactorSell.HeaderText = "شماره فاکتور"
        Me.Cln_IdFactorSell.Name = "Cln_IdFactorSell"
        Me.Cln_IdFactorSell.Width = 85
        '
        'Cln_Date
        '
        Me.Cln_Date.DataPropertyName = "D_date"
        Me.Cln_Date.Frozen = True
        Me.Cln_Date.HeaderText = "تاریخ"
        Me.Cln_Date.Name = "Cln_Date"
        '
        'Cln_Code
        '
        Me.Cln_Code.DataPropertyName = "IdKala"
        Me.Cln_Code.Frozen = True
        Me.Cln_Code.HeaderText = "کد کالا"
        Me.Cln_Code.Name = "Cln_Code"
        '
        'cln_name
        '
        Me.cln_name.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.cln_name.DataPropertyName = "KalaName"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.cln_name.DefaultCellStyle = DataGridViewCellStyle3
        Me.cln_name.HeaderText = "نام كالا"
        Me.cln_name.MaxInputLength = 200
        Me.cln_name.Name = "cln_name"
        '
        'Cln_KolCount
        '
        Me.Cln_KolCount.DataPropertyName = "KolCount"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Cln_KolCount.DefaultCellStyle = DataGridViewCellStyle4
        Me.Cln_KolCount.HeaderText = "تعداد"
        Me.Cln_KolCount.MaxInputLength = 10
        Me.Cln_KolCount.Name = "Cln_KolCount"
        '
        'Cln_JozCount
        '
        Me.Cln_JozCount.DataPropertyName = "JozCount"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Cln_JozCount.DefaultCellStyle = DataGridViewCellStyle5
        Me.Cln_JozCount.HeaderText = "نسبت جزء"
        Me.Cln_JozCount.MaxInputLength = 10
        Me.Cln_JozCount.Name = "Cln_JozCount"
        '
        'Cln_Fe
        '
        Me.Cln_Fe.DataPropertyName = "Fe"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.Format = "N0"
        Me.Cln_Fe.DefaultCellStyle = DataGridViewCellStyle6
        Me.Cln_Fe.HeaderText = "فی"
        Me.Cln_Fe.MaxInputLength = 10
        Me.Cln_Fe.Name = "Cln_Fe"
        Me.Cln_Fe.Width = 75
        '
        'Cln_Darsad
        '
        Me.Cln_Darsad.DataPropertyName = "DarsadDiscount"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Cln_Darsad.DefaultCellStyle = DataGridViewCellStyle7
        Me.Cln_Darsad.HeaderText = "درصد تخفیف"
        Me.Cln_Darsad.MaxInputLength = 5
        Me.Cln_Darsad.Name = "Cln_Darsad"
        Me.Cln_Darsad.Width = 40
        '
        'Cln_DarsadMon
        '
        Me.Cln_DarsadMon.DataPropertyName = "DarsadMon"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle8.Format = "N0"
        DataGridViewCellStyle8.NullValue = Nothing
        Me.Cln_DarsadMon.DefaultCellStyle = DataGridViewCellStyle8
        Me.Cln_DarsadMon.HeaderText = "مبلغ تخفیف"
        Me.Cln_DarsadMon.Name = "Cln_DarsadMon"
        '
        'Cln_Anbar
        '
        Me.Cln_Anbar.DataPropertyName = "AnbarName"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Cln_Anbar.DefaultCellStyle = DataGridViewCellStyle9
        Me.Cln_Anbar.HeaderText = "انبار"
        Me.Cln_Anbar.MaxInputLength = 200
        Me.Cln_Anbar.Name = "Cln_Anbar"
        Me.Cln_Anbar.Width = 70
        '
        'cln_Money
        '
        Me.cln_Money.DataPropertyName = "Mon"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle10.Format = "N0"
        DataGridViewCellStyle10.NullValue = Nothing
        Me.cln_Money.DefaultCellStyle = DataGridViewCellStyle10
        Me.cln_Money.HeaderText = "جمع  مبلغ"
        Me.cln_Money.Name = "cln_Money"
        Me.cln_Money.Width = 150
        '
        'Cln_Batch
        '
        Me.Cln_Batch.DataPropertyName = "Batch"
        Me.Cln_Batch.HeaderText = "بچ"
        Me.Cln_Batch.Name = "cln_batch"
        Me.Cln_Batch.Width = 70
        '
        'Cln_ShamsiExp
        '
        Me.Cln_ShamsiExp.DataPropertyName = "ShamsiExp"
        Me.Cln_ShamsiExp.HeaderText = "انقضاء(شمسی)"
        Me.Cln_ShamsiExp.Name = "cln_ShamsiExp"
        Me.Cln_ShamsiExp.Width = 75
        '
        'Cln_miladiExp
        '
        Me.Cln_miladiExp.DataPropertyName = "MiladiExp"
        Me.Cln_miladiExp.HeaderText = "انقضاء(میلادی)"
        Me.Cln_miladiExp.Name = "cln_MiladiExp"
        Me.Cln_miladiExp.Width = 75
        '
        'Cln_EndMon
        '
        Me.Cln_EndMon.DataPropertyName = "EndMon"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.Format = "N0"
        DataGridViewCellStyle11.NullValue = Nothing
        Me.Cln_EndMon.DefaultCellStyle = DataGridViewCellStyle11
        Me.Cln_EndMon.HeaderText = "جمع مبلغ تمام شده"
        Me.Cln_EndMon.Name = "Cln_EndMon"
        Me.Cln_EndMon.Width = 120
        '
        'Cln_SodKala
        '
        Me.Cln_SodKala.DataPropertyName = "Sodkala"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.Format = "N0"
        DataGridViewCellStyle12.NullValue = Nothing
        Me.Cln_SodKala.DefaultCellStyle = DataGridViewCellStyle12
        Me.Cln_SodKala.HeaderText = "سود کالا"
        Me.Cln_SodKala.Name = "Cln_SodKala"
        Me.Cln_SodKala.Width = 85
        '
        'Cln_DarsadSodBuy
        '
        Me.Cln_DarsadSodBuy.DataPropertyName = "DarsadSodBuy"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Cln_DarsadSodBuy.DefaultCellStyle = DataGridViewCellStyle13
        Me.Cln_DarsadSodBuy.HeaderText = "% سود از خرید"
        Me.Cln_DarsadSodBuy.Name = "Cln_DarsadSodBuy"
        Me.Cln_DarsadSodBuy.Width = 70
        '
        'Cln_DarsadSodSell
        '
        Me.Cln_DarsadSodSell.DataPropertyName = "DarsadSodSell"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Cln_DarsadSodSell.DefaultCellStyle = DataGridViewCellStyle14
        Me.Cln_DarsadSodSell.HeaderText = "% سود از فروش"
        Me.Cln_DarsadSodSell.Name = "Cln_DarsadSodSell"
        Me.Cln_DarsadSodSell.Width = 70
        '
        'Cln_IdFactor
        '
        Me.Cln_IdFactor.HeaderText = "IdFactor"
        Me.Cln_IdFactor.Name = "Cln_IdFactor"
        Me.Cln_IdFactor.Visible = False
        '
        'Cln_Back
        '
        Me.Cln_Back.HeaderText = "برگشتی"
        Me.Cln_Back.Name = "Cln_Back"
        Me.Cln_Back.Visible = False
        '
        'Cln_IdAnbar
        '
        Me.Cln_IdAnbar.DataPropertyName = "IdAnbar"
        Me.Cln_IdAnbar.HeaderText = "Idanbar"
        Me.Cln_IdAnbar.Name = "Cln_IdAnbar"
        Me.Cln_IdAnbar.Visible = False
        '
        'Cln_Vahed
        '
        Me.Cln_Vahed.DataPropertyName = "Vahed"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.Color.Gainsboro
        Me.Cln_Vahed.DefaultCellStyle = DataGridViewCellStyle15
        Me.Cln_Vahed.HeaderText = "واحد"
        Me.Cln_Vahed.Name = "Cln_Vahed"
        Me.Cln_Vahed.Visible = False
        Me.Cln_Vahed.Width = 50
        '
        'Cln_FeEffective
        '
        Me.Cln_FeEffective.DataPropertyName = "FeEffective"
        Me.Cln_FeEffective.HeaderText = "FeEffectiv"
        Me.Cln_FeEffective.Name = "Cln_FeEffective"
        Me.Cln_FeEffective.Visible = False
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.ForeColor = System.Drawing.Color.Red
        Me.Label4.Location = New System.Drawing.Point(935, 363)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(183, 46)
        Me.Label4.TabIndex = 19
        Me.Label4.Text = "کالای بدون موجودی به صورت صد " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "در صد سود نمایش داده می شود."
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.RdoVizheh)
        Me.GroupBox5.Controls.Add(Me.RdoMozon)
        Me.GroupBox5.Controls.Add(Me.RdoFifo)
        Me.GroupBox5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox5.Location = New System.Drawing.Point(16, 98)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox5.Size = New System.Drawing.Size(278, 51)
        Me.GroupBox5.TabIndex = 79
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "فرمول محاسبه سود  :"
        Me.GroupBox5.Visible = False
        '
        'RdoVizheh
        '
        Me.RdoVizheh.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RdoVizheh.AutoSize = True
        Me.RdoVizheh.Location = New System.Drawing.Point(6, 18)
        Me.RdoVizheh.Name = "RdoVizheh"
        Me.RdoVizheh.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RdoVizheh.Size = New System.Drawing.Size(92, 25)
        Me.RdoVizheh.TabIndex = 83
        Me.RdoVizheh.Text = "شناسایی ویژه"
        Me.RdoVizheh.UseVisualStyleBackColor = True
        '
        'RdoMozon
        '
        Me.RdoMozon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RdoMozon.AutoSize = True
        Me.RdoMozon.Checked = True
        Me.RdoMozon.Location = New System.Drawing.Point(172, 19)
        Me.RdoMozon.Name = "RdoMozon"
        Me.RdoMozon.Size = New System.Drawing.Size(96, 25)
        Me.RdoMozon.TabIndex = 81
        Me.RdoMozon.TabStop = True
        Me.RdoMozon.Text = "میانگین موزون"
        Me.RdoMozon.UseVisualStyleBackColor = True
        '
        'RdoFifo
        '
        Me.RdoFifo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RdoFifo.AutoSize = True
        Me.RdoFifo.Location = New System.Drawing.Point(108, 19)
        Me.RdoFifo.Name = "RdoFifo"
        Me.RdoFifo.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RdoFifo.Size = New System.Drawing.Size(58, 25)
        Me.RdoFifo.TabIndex = 82
        Me.RdoFifo.Text = "FIFO"
        Me.RdoFifo.UseVisualStyleBackColor = True
        '
        'ToolStripStatusLabel7
        '
        Me.ToolStripStatusLabel7.Name = "ToolStripStatusLabel7"
        Me.ToolStripStatusLabel7.Size = New System.Drawing.Size(93, 25)
        Me.ToolStripStatusLabel7.Text = " ریز سود کالا F7 "
        '
        'TSBtnVideo
        '
        Me.TSBtnVideo.AutoSize = False
        Me.TSBtnVideo.DoubleClickEnabled = True
        Me.TSBtnVideo.DropDownButtonWidth = 8
        Me.TSBtnVideo.Image = CType(resources.GetObject("TSBtnVideo.Image"), System.Drawing.Image)
        Me.TSBtnVideo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBtnVideo.Margin = New System.Windows.Forms.Padding(0)
        Me.TSBtnVideo.Name = "TSBtnVideo"
        Me.TSBtnVideo.Size = New System.Drawing.Size(105, 30)
        Me.TSBtnVideo.Text = "ویدیو آموزشی"
        Me.TSBtnVideo.ToolTipText = "مشاهده انلاین ویدیو آموزشی"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.Transparent
        Me.StatusStrip1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSBtnVideo, Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2, Me.ToolStripStatusLabel3, Me.ToolStripStatusLabel4, Me.ToolStripStatusLabel6, Me.ToolStripStatusLabel7, Me.ToolStripStatusLabel8})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 561)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.ManagerRenderMode
        Me.StatusStrip1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StatusStrip1.Size = New System.Drawing.Size(1135, 30)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 98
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
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(90, 25)
        Me.ToolStripStatusLabel2.Text = "F2 محاسبه سود"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel3.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(80, 25)
        Me.ToolStripStatusLabel3.Text = "F3 ریز فاکتور"
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel4.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(97, 25)
        Me.ToolStripStatusLabel4.Text = "F4 ویرایش فاکتور"
        '
        'ToolStripStatusLabel6
        '
        Me.ToolStripStatusLabel6.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel6.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel6.Name = "ToolStripStatusLabel6"
        Me.ToolStripStatusLabel6.Size = New System.Drawing.Size(85, 25)
        Me.ToolStripStatusLabel6.Text = "F6 چاپ لیست"
        '
        'ToolStripStatusLabel8
        '
        Me.ToolStripStatusLabel8.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel8.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel8.Name = "ToolStripStatusLabel8"
        Me.ToolStripStatusLabel8.Size = New System.Drawing.Size(67, 25)
        Me.ToolStripStatusLabel8.Text = "ESC خروج"
        '
        'Btn_FactorSod
        '
        Me.Btn_FactorSod.Location = New System.Drawing.Point(8, 50)
        Me.Btn_FactorSod.Name = "Btn_FactorSod"
        Me.Btn_FactorSod.Size = New System.Drawing.Size(86, 32)
        Me.Btn_FactorSod.TabIndex = 7
        Me.Btn_FactorSod.Text = "سود فاکتور"
        Me.Btn_FactorSod.UseVisualStyleBackColor = True
        '
        'BtnShow
        '
        Me.BtnShow.Location = New System.Drawing.Point(8, 12)
        Me.BtnShow.Name = "BtnShow"
        Me.BtnShow.Size = New System.Drawing.Size(86, 32)
        Me.BtnShow.TabIndex = 6
        Me.BtnShow.Text = "محاسبه سود"
        Me.BtnShow.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.ChkSefr)
        Me.GroupBox4.Controls.Add(Me.ChkZyan)
        Me.GroupBox4.Controls.Add(Me.ChkSod)
        Me.GroupBox4.Location = New System.Drawing.Point(865, 82)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox4.Size = New System.Drawing.Size(264, 60)
        Me.GroupBox4.TabIndex = 99
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "محدودیت وضعیت"
        '
        'ChkSefr
        '
        Me.ChkSefr.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkSefr.AutoSize = True
        Me.ChkSefr.Checked = True
        Me.ChkSefr.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkSefr.Location = New System.Drawing.Point(22, 25)
        Me.ChkSefr.Name = "ChkSefr"
        Me.ChkSefr.Size = New System.Drawing.Size(50, 25)
        Me.ChkSefr.TabIndex = 83
        Me.ChkSefr.Text = "صفر"
        Me.ChkSefr.UseVisualStyleBackColor = True
        '
        'ChkZyan
        '
        Me.ChkZyan.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkZyan.AutoSize = True
        Me.ChkZyan.Checked = True
        Me.ChkZyan.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkZyan.Location = New System.Drawing.Point(107, 25)
        Me.ChkZyan.Name = "ChkZyan"
        Me.ChkZyan.Size = New System.Drawing.Size(50, 25)
        Me.ChkZyan.TabIndex = 82
        Me.ChkZyan.Text = "زیان"
        Me.ChkZyan.UseVisualStyleBackColor = True
        '
        'ChkSod
        '
        Me.ChkSod.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkSod.AutoSize = True
        Me.ChkSod.Checked = True
        Me.ChkSod.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkSod.Location = New System.Drawing.Point(190, 25)
        Me.ChkSod.Name = "ChkSod"
        Me.ChkSod.Size = New System.Drawing.Size(50, 25)
        Me.ChkSod.TabIndex = 81
        Me.ChkSod.Text = "سود"
        Me.ChkSod.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("B Traffic", 7.0!, System.Drawing.FontStyle.Bold)
        Me.Label13.Location = New System.Drawing.Point(219, 565)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label13.Size = New System.Drawing.Size(49, 18)
        Me.Label13.TabIndex = 106
        Me.Label13.Text = "سود مثبت"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.ChkTime)
        Me.GroupBox1.Controls.Add(Me.ChkTaDate)
        Me.GroupBox1.Controls.Add(Me.ChkAzDate)
        Me.GroupBox1.Controls.Add(Me.FarsiDate1)
        Me.GroupBox1.Controls.Add(Me.FarsiDate2)
        Me.GroupBox1.Location = New System.Drawing.Point(865, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox1.Size = New System.Drawing.Size(264, 79)
        Me.GroupBox1.TabIndex = 100
        Me.GroupBox1.TabStop = False
        '
        'ChkTime
        '
        Me.ChkTime.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkTime.AutoSize = True
        Me.ChkTime.Location = New System.Drawing.Point(147, 1)
        Me.ChkTime.Name = "ChkTime"
        Me.ChkTime.Size = New System.Drawing.Size(109, 25)
        Me.ChkTime.TabIndex = 9
        Me.ChkTime.Text = "محدودیت زمانی"
        Me.ChkTime.UseVisualStyleBackColor = True
        '
        'ChkTaDate
        '
        Me.ChkTaDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkTaDate.AutoSize = True
        Me.ChkTaDate.Location = New System.Drawing.Point(92, 32)
        Me.ChkTaDate.Name = "ChkTaDate"
        Me.ChkTaDate.Size = New System.Drawing.Size(36, 25)
        Me.ChkTaDate.TabIndex = 12
        Me.ChkTaDate.Text = "تا"
        Me.ChkTaDate.UseVisualStyleBackColor = True
        '
        'ChkAzDate
        '
        Me.ChkAzDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkAzDate.AutoSize = True
        Me.ChkAzDate.Location = New System.Drawing.Point(219, 33)
        Me.ChkAzDate.Name = "ChkAzDate"
        Me.ChkAzDate.Size = New System.Drawing.Size(37, 25)
        Me.ChkAzDate.TabIndex = 10
        Me.ChkAzDate.Text = "از"
        Me.ChkAzDate.UseVisualStyleBackColor = True
        '
        'FarsiDate1
        '
        Me.FarsiDate1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FarsiDate1.Enabled = False
        Me.FarsiDate1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FarsiDate1.Location = New System.Drawing.Point(135, 30)
        Me.FarsiDate1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FarsiDate1.Name = "FarsiDate1"
        Me.FarsiDate1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FarsiDate1.Size = New System.Drawing.Size(80, 29)
        Me.FarsiDate1.TabIndex = 11
        Me.FarsiDate1.ThisText = Nothing
        '
        'FarsiDate2
        '
        Me.FarsiDate2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FarsiDate2.Enabled = False
        Me.FarsiDate2.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FarsiDate2.Location = New System.Drawing.Point(9, 30)
        Me.FarsiDate2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FarsiDate2.Name = "FarsiDate2"
        Me.FarsiDate2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FarsiDate2.Size = New System.Drawing.Size(80, 29)
        Me.FarsiDate2.TabIndex = 13
        Me.FarsiDate2.ThisText = Nothing
        '
        'Label18
        '
        Me.Label18.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Pink
        Me.Label18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label18.Font = New System.Drawing.Font("B Traffic", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Label18.Location = New System.Drawing.Point(429, 563)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(23, 21)
        Me.Label18.TabIndex = 101
        Me.Label18.Text = "      "
        '
        'Label15
        '
        Me.Label15.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("B Traffic", 7.0!, System.Drawing.FontStyle.Bold)
        Me.Label15.Location = New System.Drawing.Point(379, 565)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label15.Size = New System.Drawing.Size(47, 18)
        Me.Label15.TabIndex = 104
        Me.Label15.Text = "سود منفی"
        '
        'Label16
        '
        Me.Label16.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.White
        Me.Label16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label16.Font = New System.Drawing.Font("B Traffic", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Label16.Location = New System.Drawing.Point(273, 563)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(23, 21)
        Me.Label16.TabIndex = 103
        Me.Label16.Text = "      "
        '
        'Label14
        '
        Me.Label14.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("B Traffic", 7.0!, System.Drawing.FontStyle.Bold)
        Me.Label14.Location = New System.Drawing.Point(303, 565)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label14.Size = New System.Drawing.Size(45, 18)
        Me.Label14.TabIndex = 105
        Me.Label14.Text = "سود صفر"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Font = New System.Drawing.Font("B Traffic", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Label2.Location = New System.Drawing.Point(188, 563)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(23, 21)
        Me.Label2.TabIndex = 107
        Me.Label2.Text = "      "
        '
        'Label17
        '
        Me.Label17.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Yellow
        Me.Label17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label17.Font = New System.Drawing.Font("B Traffic", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Label17.Location = New System.Drawing.Point(349, 563)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(23, 21)
        Me.Label17.TabIndex = 102
        Me.Label17.Text = "      "
        '
        'GroupBox8
        '
        Me.GroupBox8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox8.Controls.Add(Me.ChkUpdateEndFe)
        Me.GroupBox8.Location = New System.Drawing.Point(595, 82)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox8.Size = New System.Drawing.Size(264, 60)
        Me.GroupBox8.TabIndex = 110
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = " بهای تمام شده"
        '
        'ChkUpdateEndFe
        '
        Me.ChkUpdateEndFe.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkUpdateEndFe.AutoSize = True
        Me.ChkUpdateEndFe.Checked = True
        Me.ChkUpdateEndFe.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkUpdateEndFe.Location = New System.Drawing.Point(61, 24)
        Me.ChkUpdateEndFe.Name = "ChkUpdateEndFe"
        Me.ChkUpdateEndFe.Size = New System.Drawing.Size(153, 25)
        Me.ChkUpdateEndFe.TabIndex = 0
        Me.ChkUpdateEndFe.Text = "بروزرسانی بهای تمام شده"
        Me.ChkUpdateEndFe.UseVisualStyleBackColor = True
        '
        'BtnPrint
        '
        Me.BtnPrint.Location = New System.Drawing.Point(8, 88)
        Me.BtnPrint.Name = "BtnPrint"
        Me.BtnPrint.Size = New System.Drawing.Size(86, 32)
        Me.BtnPrint.TabIndex = 84
        Me.BtnPrint.Text = "چاپ لیست"
        Me.BtnPrint.UseVisualStyleBackColor = True
        '
        'TxtIdFac
        '
        Me.TxtIdFac.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtIdFac.BackColor = System.Drawing.SystemColors.Window
        Me.TxtIdFac.ForeColor = System.Drawing.Color.Gray
        Me.TxtIdFac.Location = New System.Drawing.Point(709, 11)
        Me.TxtIdFac.MaxLength = 20
        Me.TxtIdFac.Name = "TxtIdFac"
        Me.TxtIdFac.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtIdFac.ShortcutsEnabled = False
        Me.TxtIdFac.Size = New System.Drawing.Size(150, 29)
        Me.TxtIdFac.TabIndex = 112
        Me.TxtIdFac.Text = "شماره فاکتور"
        Me.TxtIdFac.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtUser
        '
        Me.TxtUser.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtUser.BackColor = System.Drawing.SystemColors.Window
        Me.TxtUser.ForeColor = System.Drawing.Color.Gray
        Me.TxtUser.Location = New System.Drawing.Point(564, 11)
        Me.TxtUser.MaxLength = 100
        Me.TxtUser.Name = "TxtUser"
        Me.TxtUser.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtUser.ShortcutsEnabled = False
        Me.TxtUser.Size = New System.Drawing.Size(141, 29)
        Me.TxtUser.TabIndex = 113
        Me.TxtUser.Text = "کاربر"
        Me.TxtUser.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtCity
        '
        Me.TxtCity.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtCity.BackColor = System.Drawing.SystemColors.Window
        Me.TxtCity.ForeColor = System.Drawing.Color.Gray
        Me.TxtCity.Location = New System.Drawing.Point(409, 11)
        Me.TxtCity.MaxLength = 100
        Me.TxtCity.Name = "TxtCity"
        Me.TxtCity.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtCity.ShortcutsEnabled = False
        Me.TxtCity.Size = New System.Drawing.Size(150, 29)
        Me.TxtCity.TabIndex = 114
        Me.TxtCity.Text = "شهرستان"
        Me.TxtCity.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtKala
        '
        Me.TxtKala.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtKala.BackColor = System.Drawing.SystemColors.Window
        Me.TxtKala.ForeColor = System.Drawing.Color.Gray
        Me.TxtKala.Location = New System.Drawing.Point(709, 48)
        Me.TxtKala.MaxLength = 20
        Me.TxtKala.Name = "TxtKala"
        Me.TxtKala.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtKala.ShortcutsEnabled = False
        Me.TxtKala.Size = New System.Drawing.Size(150, 29)
        Me.TxtKala.TabIndex = 115
        Me.TxtKala.Text = "کالا"
        Me.TxtKala.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtName
        '
        Me.TxtName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtName.BackColor = System.Drawing.SystemColors.Window
        Me.TxtName.ForeColor = System.Drawing.Color.Gray
        Me.TxtName.Location = New System.Drawing.Point(564, 48)
        Me.TxtName.MaxLength = 100
        Me.TxtName.Name = "TxtName"
        Me.TxtName.ShortcutsEnabled = False
        Me.TxtName.Size = New System.Drawing.Size(141, 29)
        Me.TxtName.TabIndex = 116
        Me.TxtName.Text = "طرف حساب"
        Me.TxtName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtVisitor
        '
        Me.TxtVisitor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtVisitor.BackColor = System.Drawing.SystemColors.Window
        Me.TxtVisitor.ForeColor = System.Drawing.Color.Gray
        Me.TxtVisitor.Location = New System.Drawing.Point(409, 47)
        Me.TxtVisitor.MaxLength = 100
        Me.TxtVisitor.Name = "TxtVisitor"
        Me.TxtVisitor.ShortcutsEnabled = False
        Me.TxtVisitor.Size = New System.Drawing.Size(150, 29)
        Me.TxtVisitor.TabIndex = 117
        Me.TxtVisitor.Text = "ویزیتور"
        Me.TxtVisitor.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtExitFactor
        '
        Me.TxtExitFactor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtExitFactor.BackColor = System.Drawing.SystemColors.Window
        Me.TxtExitFactor.ForeColor = System.Drawing.Color.Gray
        Me.TxtExitFactor.Location = New System.Drawing.Point(265, 12)
        Me.TxtExitFactor.MaxLength = 100
        Me.TxtExitFactor.Name = "TxtExitFactor"
        Me.TxtExitFactor.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtExitFactor.ShortcutsEnabled = False
        Me.TxtExitFactor.Size = New System.Drawing.Size(139, 29)
        Me.TxtExitFactor.TabIndex = 118
        Me.TxtExitFactor.Text = "خروجی"
        Me.TxtExitFactor.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtReciver
        '
        Me.TxtReciver.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtReciver.BackColor = System.Drawing.SystemColors.Window
        Me.TxtReciver.ForeColor = System.Drawing.Color.Gray
        Me.TxtReciver.Location = New System.Drawing.Point(265, 47)
        Me.TxtReciver.MaxLength = 100
        Me.TxtReciver.Name = "TxtReciver"
        Me.TxtReciver.ShortcutsEnabled = False
        Me.TxtReciver.Size = New System.Drawing.Size(139, 29)
        Me.TxtReciver.TabIndex = 119
        Me.TxtReciver.Text = "موزع"
        Me.TxtReciver.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtBatch
        '
        Me.TxtBatch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtBatch.BackColor = System.Drawing.SystemColors.Window
        Me.TxtBatch.ForeColor = System.Drawing.Color.Gray
        Me.TxtBatch.Location = New System.Drawing.Point(119, 12)
        Me.TxtBatch.MaxLength = 100
        Me.TxtBatch.Name = "TxtBatch"
        Me.TxtBatch.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtBatch.ShortcutsEnabled = False
        Me.TxtBatch.Size = New System.Drawing.Size(141, 29)
        Me.TxtBatch.TabIndex = 120
        Me.TxtBatch.Text = "بچ"
        Me.TxtBatch.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtIdUser
        '
        Me.TxtIdUser.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtIdUser.BackColor = System.Drawing.SystemColors.Window
        Me.TxtIdUser.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtIdUser.Location = New System.Drawing.Point(565, 11)
        Me.TxtIdUser.MaxLength = 100
        Me.TxtIdUser.Name = "TxtIdUser"
        Me.TxtIdUser.ReadOnly = True
        Me.TxtIdUser.ShortcutsEnabled = False
        Me.TxtIdUser.Size = New System.Drawing.Size(34, 29)
        Me.TxtIdUser.TabIndex = 121
        Me.TxtIdUser.Visible = False
        '
        'TxtIdCity
        '
        Me.TxtIdCity.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtIdCity.BackColor = System.Drawing.SystemColors.Window
        Me.TxtIdCity.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtIdCity.Location = New System.Drawing.Point(413, 11)
        Me.TxtIdCity.MaxLength = 100
        Me.TxtIdCity.Name = "TxtIdCity"
        Me.TxtIdCity.ReadOnly = True
        Me.TxtIdCity.ShortcutsEnabled = False
        Me.TxtIdCity.Size = New System.Drawing.Size(34, 29)
        Me.TxtIdCity.TabIndex = 122
        Me.TxtIdCity.Visible = False
        '
        'TxtIdKala
        '
        Me.TxtIdKala.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtIdKala.BackColor = System.Drawing.SystemColors.Window
        Me.TxtIdKala.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtIdKala.Location = New System.Drawing.Point(722, 11)
        Me.TxtIdKala.MaxLength = 100
        Me.TxtIdKala.Name = "TxtIdKala"
        Me.TxtIdKala.ReadOnly = True
        Me.TxtIdKala.ShortcutsEnabled = False
        Me.TxtIdKala.Size = New System.Drawing.Size(34, 29)
        Me.TxtIdKala.TabIndex = 123
        Me.TxtIdKala.Visible = False
        '
        'TxtIdName
        '
        Me.TxtIdName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtIdName.BackColor = System.Drawing.SystemColors.Window
        Me.TxtIdName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtIdName.Location = New System.Drawing.Point(566, 48)
        Me.TxtIdName.MaxLength = 100
        Me.TxtIdName.Name = "TxtIdName"
        Me.TxtIdName.ReadOnly = True
        Me.TxtIdName.ShortcutsEnabled = False
        Me.TxtIdName.Size = New System.Drawing.Size(34, 29)
        Me.TxtIdName.TabIndex = 125
        Me.TxtIdName.Visible = False
        '
        'TxtIdVisitor
        '
        Me.TxtIdVisitor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtIdVisitor.BackColor = System.Drawing.SystemColors.Window
        Me.TxtIdVisitor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtIdVisitor.Location = New System.Drawing.Point(411, 47)
        Me.TxtIdVisitor.MaxLength = 100
        Me.TxtIdVisitor.Name = "TxtIdVisitor"
        Me.TxtIdVisitor.ReadOnly = True
        Me.TxtIdVisitor.ShortcutsEnabled = False
        Me.TxtIdVisitor.Size = New System.Drawing.Size(34, 29)
        Me.TxtIdVisitor.TabIndex = 126
        Me.TxtIdVisitor.Visible = False
        '
        'TxtIdReciver
        '
        Me.TxtIdReciver.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtIdReciver.BackColor = System.Drawing.SystemColors.Window
        Me.TxtIdReciver.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtIdReciver.Location = New System.Drawing.Point(268, 47)
        Me.TxtIdReciver.MaxLength = 100
        Me.TxtIdReciver.Name = "TxtIdReciver"
        Me.TxtIdReciver.ReadOnly = True
        Me.TxtIdReciver.ShortcutsEnabled = False
        Me.TxtIdReciver.Size = New System.Drawing.Size(34, 29)
        Me.TxtIdReciver.TabIndex = 127
        Me.TxtIdReciver.Visible = False
        '
        'TxtIdBatch
        '
        Me.TxtIdBatch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtIdBatch.BackColor = System.Drawing.SystemColors.Window
        Me.TxtIdBatch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtIdBatch.Location = New System.Drawing.Point(121, 12)
        Me.TxtIdBatch.MaxLength = 100
        Me.TxtIdBatch.Name = "TxtIdBatch"
        Me.TxtIdBatch.ReadOnly = True
        Me.TxtIdBatch.ShortcutsEnabled = False
        Me.TxtIdBatch.Size = New System.Drawing.Size(34, 29)
        Me.TxtIdBatch.TabIndex = 128
        Me.TxtIdBatch.Visible = False
        '
        'PR
        '
        Me.PR.ForeColor = System.Drawing.Color.LimeGreen
        Me.PR.Location = New System.Drawing.Point(8, 126)
        Me.PR.Name = "PR"
        Me.PR.Size = New System.Drawing.Size(470, 23)
        Me.PR.TabIndex = 129
        '
        'TxtCounter
        '
        Me.TxtCounter.BackColor = System.Drawing.SystemColors.Window
        Me.TxtCounter.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtCounter.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtCounter.ForeColor = System.Drawing.Color.Firebrick
        Me.TxtCounter.Location = New System.Drawing.Point(480, 126)
        Me.TxtCounter.MaxLength = 100
        Me.TxtCounter.Multiline = True
        Me.TxtCounter.Name = "TxtCounter"
        Me.TxtCounter.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtCounter.ShortcutsEnabled = False
        Me.TxtCounter.Size = New System.Drawing.Size(109, 23)
        Me.TxtCounter.TabIndex = 130
        Me.TxtCounter.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TxtCounter.Visible = False
        '
        'TxtAvgSod
        '
        Me.TxtAvgSod.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TxtAvgSod.BackColor = System.Drawing.Color.White
        Me.TxtAvgSod.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtAvgSod.Location = New System.Drawing.Point(215, 374)
        Me.TxtAvgSod.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.TxtAvgSod.Name = "TxtAvgSod"
        Me.TxtAvgSod.ReadOnly = True
        Me.TxtAvgSod.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtAvgSod.Size = New System.Drawing.Size(108, 29)
        Me.TxtAvgSod.TabIndex = 112
        Me.TxtAvgSod.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.Location = New System.Drawing.Point(326, 379)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(69, 21)
        Me.Label1.TabIndex = 111
        Me.Label1.Text = "میانگین سود"
        '
        'AllKalaSod
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1135, 591)
        Me.Controls.Add(Me.TxtCounter)
        Me.Controls.Add(Me.PR)
        Me.Controls.Add(Me.TxtBatch)
        Me.Controls.Add(Me.TxtReciver)
        Me.Controls.Add(Me.TxtExitFactor)
        Me.Controls.Add(Me.TxtVisitor)
        Me.Controls.Add(Me.TxtName)
        Me.Controls.Add(Me.TxtKala)
        Me.Controls.Add(Me.TxtCity)
        Me.Controls.Add(Me.TxtUser)
        Me.Controls.Add(Me.TxtIdFac)
        Me.Controls.Add(Me.BtnPrint)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.Btn_FactorSod)
        Me.Controls.Add(Me.BtnShow)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.TxtIdUser)
        Me.Controls.Add(Me.TxtIdCity)
        Me.Controls.Add(Me.TxtIdKala)
        Me.Controls.Add(Me.TxtIdName)
        Me.Controls.Add(Me.TxtIdVisitor)
        Me.Controls.Add(Me.TxtIdReciver)
        Me.Controls.Add(Me.TxtIdBatch)
        Me.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "AllKalaSod"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "سود کالا"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
