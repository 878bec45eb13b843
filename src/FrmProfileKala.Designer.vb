Partial Class FrmProfileKala
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle38 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle39 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle40 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle41 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle42 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle43 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle44 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle45 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle46 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle47 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle48 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle49 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle50 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle52 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle51 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmProfileKala))
        Dim DataGridViewCellStyle53 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle54 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle55 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle56 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Lidkala = New System.Windows.Forms.Label()
        Me.LState = New System.Windows.Forms.Label()
        Me.Lidname = New System.Windows.Forms.Label()
        Me.Lkala = New System.Windows.Forms.Label()
        Me.TxtBatch = New System.Windows.Forms.TextBox()
        Me.RdoFifo = New System.Windows.Forms.RadioButton()
        Me.RdoMozon = New System.Windows.Forms.RadioButton()
        Me.RdoVizheh = New System.Windows.Forms.RadioButton()
        Me.TxtCount = New System.Windows.Forms.TextBox()
        Me.Rb2 = New System.Windows.Forms.RadioButton()
        Me.Rb1 = New System.Windows.Forms.RadioButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.CmbFac = New System.Windows.Forms.ComboBox()
        Me.DGV2 = New System.Windows.Forms.DataGridView()
        Me.Cln_date = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_People = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_IdFactor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cln_Kol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Joz = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Sell = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_MonDiscount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_darsaddiscount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_EndFe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Tallmonw = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Tallmonk = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.RdoFifoWMA = New System.Windows.Forms.RadioButton()
        Me.DGV3 = New System.Windows.Forms.DataGridView()
        Me.Cln_date1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_People1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_IdFactor1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Batch = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cln_Kol1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Joz1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Sell1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_EndFe1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_T = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TxtMandeJoz = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TxtMandeKol = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TxtKalaName = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtKalaOneGroup = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtKalaTwoGroup = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TxtSabadName = New System.Windows.Forms.TextBox()
        Me.TxtDescribKala = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TxtShortDesc = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TxtKalaJoz = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxtKalaKol = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TxtIdManual = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TxtKalaId = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.PCImage = New System.Windows.Forms.PictureBox()
        Me.TxtS = New System.Windows.Forms.TextBox()
        Me.GroupBoxSerch = New System.Windows.Forms.GroupBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.GropBoxMojodi = New System.Windows.Forms.GroupBox()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.TSBtnVideo = New System.Windows.Forms.ToolStripSplitButton()
        Me.TSBtnRelation = New System.Windows.Forms.ToolStripButton()
        Me.Cln_Ostan = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_City = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Cost = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_BCost = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_EndCost = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Level4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Level5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Level = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_CostKala = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.DGV2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.DGV3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PCImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxSerch.SuspendLayout()
        Me.GropBoxMojodi.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Lidkala
        '
        Me.Lidkala.AutoSize = True
        Me.Lidkala.Location = New System.Drawing.Point(647, 622)
        Me.Lidkala.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Lidkala.Name = "Lidkala"
        Me.Lidkala.Size = New System.Drawing.Size(0, 21)
        Me.Lidkala.TabIndex = 104
        Me.Lidkala.Visible = False
        '
        'LState
        '
        Me.LState.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LState.AutoSize = True
        Me.LState.Location = New System.Drawing.Point(499, 570)
        Me.LState.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LState.Name = "LState"
        Me.LState.Size = New System.Drawing.Size(0, 21)
        Me.LState.TabIndex = 105
        Me.LState.Visible = False
        '
        'Lidname
        '
        Me.Lidname.AutoSize = True
        Me.Lidname.Location = New System.Drawing.Point(638, 624)
        Me.Lidname.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Lidname.Name = "Lidname"
        Me.Lidname.Size = New System.Drawing.Size(0, 21)
        Me.Lidname.TabIndex = 106
        Me.Lidname.Visible = False
        '
        'Lkala
        '
        Me.Lkala.AutoSize = True
        Me.Lkala.Location = New System.Drawing.Point(674, 624)
        Me.Lkala.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Lkala.Name = "Lkala"
        Me.Lkala.Size = New System.Drawing.Size(0, 21)
        Me.Lkala.TabIndex = 107
        Me.Lkala.Visible = False
        '
        'TxtBatch
        '
        Me.TxtBatch.Location = New System.Drawing.Point(657, 620)
        Me.TxtBatch.Name = "TxtBatch"
        Me.TxtBatch.Size = New System.Drawing.Size(10, 29)
        Me.TxtBatch.TabIndex = 108
        Me.TxtBatch.Visible = False
        '
        'RdoFifo
        '
        Me.RdoFifo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.RdoFifo.AutoSize = True
        Me.RdoFifo.Location = New System.Drawing.Point(225, 356)
        Me.RdoFifo.Name = "RdoFifo"
        Me.RdoFifo.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RdoFifo.Size = New System.Drawing.Size(58, 25)
        Me.RdoFifo.TabIndex = 82
        Me.RdoFifo.Text = "FIFO"
        Me.RdoFifo.UseVisualStyleBackColor = True
        '
        'RdoMozon
        '
        Me.RdoMozon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.RdoMozon.AutoSize = True
        Me.RdoMozon.Checked = True
        Me.RdoMozon.Location = New System.Drawing.Point(187, 330)
        Me.RdoMozon.Name = "RdoMozon"
        Me.RdoMozon.Size = New System.Drawing.Size(96, 25)
        Me.RdoMozon.TabIndex = 81
        Me.RdoMozon.TabStop = True
        Me.RdoMozon.Text = "میانگین موزون"
        Me.RdoMozon.UseVisualStyleBackColor = True
        '
        'RdoVizheh
        '
        Me.RdoVizheh.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.RdoVizheh.AutoSize = True
        Me.RdoVizheh.Location = New System.Drawing.Point(83, 330)
        Me.RdoVizheh.Name = "RdoVizheh"
        Me.RdoVizheh.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RdoVizheh.Size = New System.Drawing.Size(92, 25)
        Me.RdoVizheh.TabIndex = 83
        Me.RdoVizheh.Text = "شناسایی ویژه"
        Me.RdoVizheh.UseVisualStyleBackColor = True
        '
        'TxtCount
        '
        Me.TxtCount.BackColor = System.Drawing.Color.White
        Me.TxtCount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCount.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtCount.Location = New System.Drawing.Point(77, 26)
        Me.TxtCount.Margin = New System.Windows.Forms.Padding(4, 6, 4, 6)
        Me.TxtCount.MaxLength = 4
        Me.TxtCount.Name = "TxtCount"
        Me.TxtCount.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtCount.ShortcutsEnabled = False
        Me.TxtCount.Size = New System.Drawing.Size(49, 29)
        Me.TxtCount.TabIndex = 100
        Me.TxtCount.Text = "10"
        Me.TxtCount.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Rb2
        '
        Me.Rb2.AutoSize = True
        Me.Rb2.Location = New System.Drawing.Point(18, 16)
        Me.Rb2.Name = "Rb2"
        Me.Rb2.Size = New System.Drawing.Size(124, 25)
        Me.Rb2.TabIndex = 103
        Me.Rb2.Text = "قیمت تمام شده کالا"
        Me.Rb2.UseVisualStyleBackColor = True
        '
        'Rb1
        '
        Me.Rb1.AutoSize = True
        Me.Rb1.Checked = True
        Me.Rb1.Location = New System.Drawing.Point(154, 16)
        Me.Rb1.Name = "Rb1"
        Me.Rb1.Size = New System.Drawing.Size(105, 25)
        Me.Rb1.TabIndex = 102
        Me.Rb1.TabStop = True
        Me.Rb1.Text = "سابقه قیمت کالا"
        Me.Rb1.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label4.Location = New System.Drawing.Point(9, 29)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 21)
        Me.Label4.TabIndex = 101
        Me.Label4.Text = "گردش آخر"
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(666, 30)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(59, 21)
        Me.Label5.TabIndex = 99
        Me.Label5.Text = "نوع فاکتور"
        '
        'CmbFac
        '
        Me.CmbFac.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmbFac.BackColor = System.Drawing.Color.White
        Me.CmbFac.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbFac.FormattingEnabled = True
        Me.CmbFac.Items.AddRange(New Object() {"خرید", "برگشت از خرید", "فروش", "برگشت از فروش", "خدمات"})
        Me.CmbFac.Location = New System.Drawing.Point(510, 27)
        Me.CmbFac.Name = "CmbFac"
        Me.CmbFac.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmbFac.Size = New System.Drawing.Size(154, 29)
        Me.CmbFac.TabIndex = 97
        '
        'DGV2
        '
        Me.DGV2.AllowUserToAddRows = False
        Me.DGV2.AllowUserToDeleteRows = False
        Me.DGV2.AllowUserToOrderColumns = True
        Me.DGV2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle35.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle35.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle35.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle35.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle35.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle35.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle35
        Me.DGV2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_date, Me.Cln_People, Me.Cln_IdFactor, Me.cln_Kol, Me.Cln_Joz, Me.Cln_Sell, Me.Cln_MonDiscount, Me.Cln_darsaddiscount, Me.Cln_EndFe})
        Me.DGV2.Location = New System.Drawing.Point(6, 70)
        Me.DGV2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.DGV2.MultiSelect = False
        Me.DGV2.Name = "DGV2"
        Me.DGV2.ReadOnly = True
        Me.DGV2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DGV2.Size = New System.Drawing.Size(721, 258)
        Me.DGV2.TabIndex = 104
        '
        'Cln_date
        '
        Me.Cln_date.DataPropertyName = "d_date"
        Me.Cln_date.HeaderText = "تاریخ"
        Me.Cln_date.Name = "Cln_date"
        Me.Cln_date.ReadOnly = True
        Me.Cln_date.Width = 85
        '
        'Cln_People
        '
        Me.Cln_People.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Cln_People.DataPropertyName = "Nam"
        DataGridViewCellStyle36.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Cln_People.DefaultCellStyle = DataGridViewCellStyle36
        Me.Cln_People.HeaderText = "طرف حساب"
        Me.Cln_People.Name = "Cln_People"
        Me.Cln_People.ReadOnly = True
        Me.Cln_People.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'Cln_IdFactor
        '
        Me.Cln_IdFactor.DataPropertyName = "idfactor"
        DataGridViewCellStyle37.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.Cln_IdFactor.DefaultCellStyle = DataGridViewCellStyle37
        Me.Cln_IdFactor.HeaderText = "فاکتور"
        Me.Cln_IdFactor.Name = "Cln_IdFactor"
        Me.Cln_IdFactor.ReadOnly = True
        Me.Cln_IdFactor.Width = 65
        '
        'cln_Kol
        '
        Me.cln_Kol.DataPropertyName = "KolCount"
        DataGridViewCellStyle38.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle38.NullValue = "0"
        Me.cln_Kol.DefaultCellStyle = DataGridViewCellStyle38
        Me.cln_Kol.HeaderText = "تعداد کل"
        Me.cln_Kol.Name = "cln_Kol"
        Me.cln_Kol.ReadOnly = True
        Me.cln_Kol.Width = 80
        '
        'Cln_Joz
        '
        Me.Cln_Joz.DataPropertyName = "JozCount"
        DataGridViewCellStyle39.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle39.NullValue = "0"
        Me.Cln_Joz.DefaultCellStyle = DataGridViewCellStyle39
        Me.Cln_Joz.HeaderText = "تعداد جزء"
        Me.Cln_Joz.Name = "Cln_Joz"
        Me.Cln_Joz.ReadOnly = True
        Me.Cln_Joz.Width = 85
        '
        'Cln_Sell
        '
        Me.Cln_Sell.DataPropertyName = "Fe"
        DataGridViewCellStyle40.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle40.NullValue = "0"
        DataGridViewCellStyle40.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Cln_Sell.DefaultCellStyle = DataGridViewCellStyle40
        Me.Cln_Sell.FillWeight = 80.0!
        Me.Cln_Sell.HeaderText = "فی"
        Me.Cln_Sell.Name = "Cln_Sell"
        Me.Cln_Sell.ReadOnly = True
        Me.Cln_Sell.Width = 80
        '
        'Cln_MonDiscount
        '
        Me.Cln_MonDiscount.DataPropertyName = "DarsadMon"
        DataGridViewCellStyle41.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle41.Format = "N0"
        DataGridViewCellStyle41.NullValue = Nothing
        Me.Cln_MonDiscount.DefaultCellStyle = DataGridViewCellStyle41
        Me.Cln_MonDiscount.HeaderText = "تخفیف"
        Me.Cln_MonDiscount.Name = "Cln_MonDiscount"
        Me.Cln_MonDiscount.ReadOnly = True
        Me.Cln_MonDiscount.Width = 70
        '
        'Cln_darsaddiscount
        '
        Me.Cln_darsaddiscount.DataPropertyName = "darsaddiscount"
        DataGridViewCellStyle42.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Cln_darsaddiscount.DefaultCellStyle = DataGridViewCellStyle42
        Me.Cln_darsaddiscount.HeaderText = "درصد تخفیف"
        Me.Cln_darsaddiscount.Name = "Cln_darsaddiscount"
        Me.Cln_darsaddiscount.ReadOnly = True
        Me.Cln_darsaddiscount.Width = 45
        '
        'Cln_EndFe
        '
        Me.Cln_EndFe.DataPropertyName = "EndFe"
        DataGridViewCellStyle43.Format = "N0"
        DataGridViewCellStyle43.NullValue = Nothing
        Me.Cln_EndFe.DefaultCellStyle = DataGridViewCellStyle43
        Me.Cln_EndFe.HeaderText = "فی تمام شده"
        Me.Cln_EndFe.Name = "Cln_EndFe"
        Me.Cln_EndFe.ReadOnly = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label9.Location = New System.Drawing.Point(130, 31)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(85, 21)
        Me.Label9.TabIndex = 97
        Me.Label9.Text = "سابقه بر حسب "
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label10.Location = New System.Drawing.Point(432, 349)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(76, 21)
        Me.Label10.TabIndex = 105
        Me.Label10.Text = "میانگین قیمت"
        '
        'Tallmonw
        '
        Me.Tallmonw.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tallmonw.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Tallmonw.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Tallmonw.Location = New System.Drawing.Point(314, 344)
        Me.Tallmonw.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Tallmonw.Name = "Tallmonw"
        Me.Tallmonw.ReadOnly = True
        Me.Tallmonw.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Tallmonw.Size = New System.Drawing.Size(115, 29)
        Me.Tallmonw.TabIndex = 106
        Me.Tallmonw.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label13
        '
        Me.Label13.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label13.Location = New System.Drawing.Point(636, 349)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(90, 21)
        Me.Label13.TabIndex = 107
        Me.Label13.Text = "میانگین فی خرید"
        '
        'Tallmonk
        '
        Me.Tallmonk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tallmonk.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Tallmonk.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Tallmonk.Location = New System.Drawing.Point(517, 344)
        Me.Tallmonk.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Tallmonk.Name = "Tallmonk"
        Me.Tallmonk.ReadOnly = True
        Me.Tallmonk.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Tallmonk.Size = New System.Drawing.Size(115, 29)
        Me.Tallmonk.TabIndex = 108
        Me.Tallmonk.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.GroupBox3)
        Me.GroupBox2.Controls.Add(Me.RdoFifoWMA)
        Me.GroupBox2.Controls.Add(Me.DGV3)
        Me.GroupBox2.Controls.Add(Me.Tallmonk)
        Me.GroupBox2.Controls.Add(Me.RdoVizheh)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.RdoMozon)
        Me.GroupBox2.Controls.Add(Me.Tallmonw)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.RdoFifo)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.DGV2)
        Me.GroupBox2.Controls.Add(Me.CmbFac)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.TxtCount)
        Me.GroupBox2.Enabled = False
        Me.GroupBox2.Location = New System.Drawing.Point(6, 5)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox2.Size = New System.Drawing.Size(733, 385)
        Me.GroupBox2.TabIndex = 96
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "اطلاعات قیمت"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Rb1)
        Me.GroupBox3.Controls.Add(Me.Rb2)
        Me.GroupBox3.Location = New System.Drawing.Point(216, 12)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox3.Size = New System.Drawing.Size(268, 47)
        Me.GroupBox3.TabIndex = 114
        Me.GroupBox3.TabStop = False
        '
        'RdoFifoWMA
        '
        Me.RdoFifoWMA.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RdoFifoWMA.AutoSize = True
        Me.RdoFifoWMA.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.RdoFifoWMA.Location = New System.Drawing.Point(39, 355)
        Me.RdoFifoWMA.Name = "RdoFifoWMA"
        Me.RdoFifoWMA.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RdoFifoWMA.Size = New System.Drawing.Size(136, 25)
        Me.RdoFifoWMA.TabIndex = 114
        Me.RdoFifoWMA.Text = "میانگین موزون متحرک"
        Me.RdoFifoWMA.UseVisualStyleBackColor = True
        '
        'DGV3
        '
        Me.DGV3.AllowUserToAddRows = False
        Me.DGV3.AllowUserToDeleteRows = False
        Me.DGV3.AllowUserToOrderColumns = True
        Me.DGV3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle44.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle44.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle44.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle44.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle44.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle44.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle44.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV3.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle44
        Me.DGV3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV3.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_date1, Me.Cln_People1, Me.Cln_IdFactor1, Me.Cln_Batch, Me.cln_Kol1, Me.Cln_Joz1, Me.Cln_Sell1, Me.Cln_EndFe1, Me.Cln_T})
        Me.DGV3.Location = New System.Drawing.Point(7, 70)
        Me.DGV3.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.DGV3.MultiSelect = False
        Me.DGV3.Name = "DGV3"
        Me.DGV3.ReadOnly = True
        Me.DGV3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DGV3.Size = New System.Drawing.Size(720, 258)
        Me.DGV3.TabIndex = 109
        Me.DGV3.Visible = False
        '
        'Cln_date1
        '
        Me.Cln_date1.DataPropertyName = "d_date"
        DataGridViewCellStyle45.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.Cln_date1.DefaultCellStyle = DataGridViewCellStyle45
        Me.Cln_date1.HeaderText = "تاریخ"
        Me.Cln_date1.Name = "Cln_date1"
        Me.Cln_date1.ReadOnly = True
        '
        'Cln_People1
        '
        Me.Cln_People1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Cln_People1.DataPropertyName = "Nam"
        DataGridViewCellStyle46.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Cln_People1.DefaultCellStyle = DataGridViewCellStyle46
        Me.Cln_People1.HeaderText = "طرف حساب"
        Me.Cln_People1.Name = "Cln_People1"
        Me.Cln_People1.ReadOnly = True
        '
        'Cln_IdFactor1
        '
        Me.Cln_IdFactor1.DataPropertyName = "idfactor"
        DataGridViewCellStyle47.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.Cln_IdFactor1.DefaultCellStyle = DataGridViewCellStyle47
        Me.Cln_IdFactor1.HeaderText = "فاکتور"
        Me.Cln_IdFactor1.Name = "Cln_IdFactor1"
        Me.Cln_IdFactor1.ReadOnly = True
        Me.Cln_IdFactor1.Width = 70
        '
        'Cln_Batch
        '
        Me.Cln_Batch.DataPropertyName = "Batch"
        Me.Cln_Batch.HeaderText = "سری ساخت"
        Me.Cln_Batch.Name = "Cln_Batch"
        Me.Cln_Batch.ReadOnly = True
        '
        'cln_Kol1
        '
        Me.cln_Kol1.DataPropertyName = "KolCount"
        DataGridViewCellStyle48.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle48.NullValue = "0"
        Me.cln_Kol1.DefaultCellStyle = DataGridViewCellStyle48
        Me.cln_Kol1.HeaderText = "تعداد کل"
        Me.cln_Kol1.Name = "Cln_Kol1"
        Me.cln_Kol1.ReadOnly = True
        Me.cln_Kol1.Width = 80
        '
        'Cln_Joz1
        '
        Me.Cln_Joz1.DataPropertyName = "JozCount"
        DataGridViewCellStyle49.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle49.NullValue = "0"
        Me.Cln_Joz1.DefaultCellStyle = DataGridViewCellStyle49
        Me.Cln_Joz1.HeaderText = "تعداد جزء"
        Me.Cln_Joz1.Name = "Cln_Joz1"
        Me.Cln_Joz1.ReadOnly = True
        Me.Cln_Joz1.Width = 85
        '
        'Cln_Sell1
        '
        Me.Cln_Sell1.DataPropertyName = "Fe2"
        DataGridViewCellStyle50.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle50.Format = "N0"
        DataGridViewCellStyle50.NullValue = "0"
        Me.Cln_Sell1.DefaultCellStyle = DataGridViewCellStyle50
        Me.Cln_Sell1.HeaderText = "فی خرید"
        Me.Cln_Sell1.Name = "Cln_Sell1"
        Me.Cln_Sell1.ReadOnly = True
        '
        'Cln_EndFe1
        '
        Me.Cln_EndFe1.DataPropertyName = "EndCost"
        DataGridViewCellStyle52.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle52.Format = "N0"
        DataGridViewCellStyle52.NullValue = "0"
        Me.Cln_EndFe1.DefaultCellStyle = DataGridViewCellStyle52
        Me.Cln_EndFe1.HeaderText = "فی تمام شده"
        Me.Cln_EndFe1.Name = "Cln_EndFe1"
        Me.Cln_EndFe1.ReadOnly = True
        '
        'Cln_T
        '
        Me.Cln_T.DataPropertyName = "T"
        Me.Cln_T.HeaderText = "T"
        Me.Cln_T.Name = "Cln_T"
        Me.Cln_T.ReadOnly = True
        Me.Cln_T.Visible = False
        '
        'TxtMandeJoz
        '
        Me.TxtMandeJoz.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtMandeJoz.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtMandeJoz.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtMandeJoz.Location = New System.Drawing.Point(6, 20)
        Me.TxtMandeJoz.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtMandeJoz.Name = "TxtMandeJoz"
        Me.TxtMandeJoz.ReadOnly = True
        Me.TxtMandeJoz.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtMandeJoz.Size = New System.Drawing.Size(79, 29)
        Me.TxtMandeJoz.TabIndex = 113
        Me.TxtMandeJoz.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label17
        '
        Me.Label17.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label17.Location = New System.Drawing.Point(90, 25)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(59, 21)
        Me.Label17.TabIndex = 112
        Me.Label17.Text = "مانده جزء"
        '
        'TxtMandeKol
        '
        Me.TxtMandeKol.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtMandeKol.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtMandeKol.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtMandeKol.Location = New System.Drawing.Point(153, 20)
        Me.TxtMandeKol.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtMandeKol.Name = "TxtMandeKol"
        Me.TxtMandeKol.ReadOnly = True
        Me.TxtMandeKol.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtMandeKol.Size = New System.Drawing.Size(85, 29)
        Me.TxtMandeKol.TabIndex = 111
        Me.TxtMandeKol.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label16
        '
        Me.Label16.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label16.Location = New System.Drawing.Point(244, 24)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(54, 21)
        Me.Label16.TabIndex = 110
        Me.Label16.Text = "مانده کل"
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        DataGridViewCellStyle51.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle51.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle51.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle51.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle51.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle51.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle51.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle51
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_Ostan, Me.Cln_City, Me.Cln_Cost, Me.Cln_BCost, Me.Cln_EndCost, Me.Cln_Level4, Me.Cln_Level5, Me.Cln_Level, Me.Cln_CostKala})
        Me.DGV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV.Location = New System.Drawing.Point(3, 25)
        Me.DGV.MultiSelect = False
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        Me.DGV.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DGV.Size = New System.Drawing.Size(727, 149)
        Me.DGV.TabIndex = 1
        '
        'GroupBox6
        '
        Me.GroupBox6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox6.Controls.Add(Me.DGV)
        Me.GroupBox6.Enabled = False
        Me.GroupBox6.Location = New System.Drawing.Point(6, 395)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox6.Size = New System.Drawing.Size(733, 177)
        Me.GroupBox6.TabIndex = 93
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "کالا و قیمت در شهرستان"
        '
        'Label8
        '
        Me.Label8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label8.Location = New System.Drawing.Point(256, 239)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(24, 21)
        Me.Label8.TabIndex = 20
        Me.Label8.Text = "نام"
        '
        'TxtKalaName
        '
        Me.TxtKalaName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtKalaName.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtKalaName.Location = New System.Drawing.Point(9, 236)
        Me.TxtKalaName.MaxLength = 100
        Me.TxtKalaName.Name = "TxtKalaName"
        Me.TxtKalaName.ReadOnly = True
        Me.TxtKalaName.Size = New System.Drawing.Size(227, 29)
        Me.TxtKalaName.TabIndex = 7
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.Location = New System.Drawing.Point(238, 274)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 21)
        Me.Label1.TabIndex = 22
        Me.Label1.Text = "گروه اصلی"
        '
        'TxtKalaOneGroup
        '
        Me.TxtKalaOneGroup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtKalaOneGroup.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtKalaOneGroup.Location = New System.Drawing.Point(9, 269)
        Me.TxtKalaOneGroup.MaxLength = 100
        Me.TxtKalaOneGroup.Name = "TxtKalaOneGroup"
        Me.TxtKalaOneGroup.ReadOnly = True
        Me.TxtKalaOneGroup.Size = New System.Drawing.Size(227, 29)
        Me.TxtKalaOneGroup.TabIndex = 21
        '
        'Label2
        '
        Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.Location = New System.Drawing.Point(238, 306)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(62, 21)
        Me.Label2.TabIndex = 24
        Me.Label2.Text = "گروه فرعی"
        '
        'TxtKalaTwoGroup
        '
        Me.TxtKalaTwoGroup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtKalaTwoGroup.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtKalaTwoGroup.Location = New System.Drawing.Point(9, 301)
        Me.TxtKalaTwoGroup.MaxLength = 100
        Me.TxtKalaTwoGroup.Name = "TxtKalaTwoGroup"
        Me.TxtKalaTwoGroup.ReadOnly = True
        Me.TxtKalaTwoGroup.Size = New System.Drawing.Size(227, 29)
        Me.TxtKalaTwoGroup.TabIndex = 23
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.TxtSabadName)
        Me.GroupBox1.Controls.Add(Me.TxtDescribKala)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.TxtShortDesc)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.TxtKalaJoz)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.TxtKalaKol)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.TxtIdManual)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.TxtKalaId)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.PCImage)
        Me.GroupBox1.Controls.Add(Me.TxtKalaName)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.TxtKalaOneGroup)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.TxtKalaTwoGroup)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Enabled = False
        Me.GroupBox1.Location = New System.Drawing.Point(745, 65)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox1.Size = New System.Drawing.Size(303, 448)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "مشخصات کالا"
        '
        'Label15
        '
        Me.Label15.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label15.Location = New System.Drawing.Point(240, 419)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(50, 21)
        Me.Label15.TabIndex = 134
        Me.Label15.Text = "سبد کالا"
        '
        'TxtSabadName
        '
        Me.TxtSabadName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtSabadName.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtSabadName.Location = New System.Drawing.Point(10, 415)
        Me.TxtSabadName.MaxLength = 100
        Me.TxtSabadName.Name = "TxtSabadName"
        Me.TxtSabadName.ReadOnly = True
        Me.TxtSabadName.Size = New System.Drawing.Size(214, 29)
        Me.TxtSabadName.TabIndex = 133
        '
        'TxtDescribKala
        '
        Me.TxtDescribKala.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtDescribKala.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtDescribKala.Location = New System.Drawing.Point(10, 366)
        Me.TxtDescribKala.MaxLength = 100
        Me.TxtDescribKala.Multiline = True
        Me.TxtDescribKala.Name = "TxtDescribKala"
        Me.TxtDescribKala.ReadOnly = True
        Me.TxtDescribKala.Size = New System.Drawing.Size(214, 46)
        Me.TxtDescribKala.TabIndex = 131
        '
        'Label14
        '
        Me.Label14.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label14.Location = New System.Drawing.Point(230, 372)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(67, 21)
        Me.Label14.TabIndex = 132
        Me.Label14.Text = "توضیح کامل"
        '
        'TxtShortDesc
        '
        Me.TxtShortDesc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtShortDesc.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtShortDesc.Location = New System.Drawing.Point(10, 334)
        Me.TxtShortDesc.MaxLength = 100
        Me.TxtShortDesc.Name = "TxtShortDesc"
        Me.TxtShortDesc.ReadOnly = True
        Me.TxtShortDesc.Size = New System.Drawing.Size(214, 29)
        Me.TxtShortDesc.TabIndex = 129
        '
        'Label12
        '
        Me.Label12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label12.Location = New System.Drawing.Point(229, 339)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(68, 21)
        Me.Label12.TabIndex = 130
        Me.Label12.Text = "توضیح کوتاه"
        '
        'TxtKalaJoz
        '
        Me.TxtKalaJoz.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtKalaJoz.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtKalaJoz.Location = New System.Drawing.Point(9, 203)
        Me.TxtKalaJoz.MaxLength = 7
        Me.TxtKalaJoz.Name = "TxtKalaJoz"
        Me.TxtKalaJoz.ReadOnly = True
        Me.TxtKalaJoz.ShortcutsEnabled = False
        Me.TxtKalaJoz.Size = New System.Drawing.Size(75, 29)
        Me.TxtKalaJoz.TabIndex = 126
        Me.TxtKalaJoz.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label6.Location = New System.Drawing.Point(88, 207)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(62, 21)
        Me.Label6.TabIndex = 128
        Me.Label6.Text = "نسبت جزء"
        '
        'TxtKalaKol
        '
        Me.TxtKalaKol.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtKalaKol.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtKalaKol.Location = New System.Drawing.Point(161, 203)
        Me.TxtKalaKol.MaxLength = 7
        Me.TxtKalaKol.Name = "TxtKalaKol"
        Me.TxtKalaKol.ReadOnly = True
        Me.TxtKalaKol.ShortcutsEnabled = False
        Me.TxtKalaKol.Size = New System.Drawing.Size(75, 29)
        Me.TxtKalaKol.TabIndex = 125
        Me.TxtKalaKol.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label7.Location = New System.Drawing.Point(241, 206)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(57, 21)
        Me.Label7.TabIndex = 127
        Me.Label7.Text = "نسبت کل"
        '
        'TxtIdManual
        '
        Me.TxtIdManual.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtIdManual.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtIdManual.Location = New System.Drawing.Point(9, 171)
        Me.TxtIdManual.MaxLength = 7
        Me.TxtIdManual.Name = "TxtIdManual"
        Me.TxtIdManual.ReadOnly = True
        Me.TxtIdManual.ShortcutsEnabled = False
        Me.TxtIdManual.Size = New System.Drawing.Size(75, 29)
        Me.TxtIdManual.TabIndex = 119
        Me.TxtIdManual.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label18
        '
        Me.Label18.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label18.Location = New System.Drawing.Point(88, 176)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(55, 21)
        Me.Label18.TabIndex = 120
        Me.Label18.Text = "کد دستی"
        '
        'TxtKalaId
        '
        Me.TxtKalaId.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtKalaId.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtKalaId.Location = New System.Drawing.Point(161, 171)
        Me.TxtKalaId.MaxLength = 7
        Me.TxtKalaId.Name = "TxtKalaId"
        Me.TxtKalaId.ReadOnly = True
        Me.TxtKalaId.ShortcutsEnabled = False
        Me.TxtKalaId.Size = New System.Drawing.Size(75, 29)
        Me.TxtKalaId.TabIndex = 117
        Me.TxtKalaId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.Location = New System.Drawing.Point(251, 176)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 21)
        Me.Label3.TabIndex = 118
        Me.Label3.Text = "کدکالا"
        '
        'PCImage
        '
        Me.PCImage.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PCImage.BackColor = System.Drawing.Color.White
        Me.PCImage.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PCImage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PCImage.Location = New System.Drawing.Point(38, 19)
        Me.PCImage.Name = "PCImage"
        Me.PCImage.Size = New System.Drawing.Size(184, 149)
        Me.PCImage.TabIndex = 116
        Me.PCImage.TabStop = False
        '
        'TxtS
        '
        Me.TxtS.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtS.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtS.Location = New System.Drawing.Point(17, 21)
        Me.TxtS.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.TxtS.MaxLength = 100
        Me.TxtS.Name = "TxtS"
        Me.TxtS.Size = New System.Drawing.Size(196, 27)
        Me.TxtS.TabIndex = 0
        Me.TxtS.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBoxSerch
        '
        Me.GroupBoxSerch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBoxSerch.Controls.Add(Me.Label11)
        Me.GroupBoxSerch.Controls.Add(Me.TxtS)
        Me.GroupBoxSerch.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBoxSerch.Location = New System.Drawing.Point(745, 5)
        Me.GroupBoxSerch.Name = "GroupBoxSerch"
        Me.GroupBoxSerch.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBoxSerch.Size = New System.Drawing.Size(305, 60)
        Me.GroupBoxSerch.TabIndex = 111
        Me.GroupBoxSerch.TabStop = False
        Me.GroupBoxSerch.Text = "انتخاب کالا"
        '
        'Label11
        '
        Me.Label11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Maroon
        Me.Label11.Location = New System.Drawing.Point(218, 24)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(75, 21)
        Me.Label11.TabIndex = 125
        Me.Label11.Text = "جستجوی کالا:"
        '
        'GropBoxMojodi
        '
        Me.GropBoxMojodi.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GropBoxMojodi.Controls.Add(Me.TxtMandeJoz)
        Me.GropBoxMojodi.Controls.Add(Me.Label16)
        Me.GropBoxMojodi.Controls.Add(Me.TxtMandeKol)
        Me.GropBoxMojodi.Controls.Add(Me.Label17)
        Me.GropBoxMojodi.Location = New System.Drawing.Point(745, 512)
        Me.GropBoxMojodi.Name = "GropBoxMojodi"
        Me.GropBoxMojodi.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GropBoxMojodi.Size = New System.Drawing.Size(303, 57)
        Me.GropBoxMojodi.TabIndex = 112
        Me.GropBoxMojodi.TabStop = False
        Me.GropBoxMojodi.Text = "موجودی کالا"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.Transparent
        Me.StatusStrip1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSBtnVideo, Me.TSBtnRelation})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 575)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.ManagerRenderMode
        Me.StatusStrip1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StatusStrip1.Size = New System.Drawing.Size(1055, 29)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 113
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
        Me.TSBtnVideo.Size = New System.Drawing.Size(105, 29)
        Me.TSBtnVideo.Text = "ویدیو آموزشی"
        Me.TSBtnVideo.ToolTipText = "مشاهده انلاین ویدیو آموزشی"
        Me.TSBtnRelation.Name = "TSBtnRelation"
        Me.TSBtnRelation.Text = "روابط کالا"
        '
        'Cln_Ostan
        '
        Me.Cln_Ostan.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Cln_Ostan.DataPropertyName = "NamO"
        Me.Cln_Ostan.HeaderText = "استان"
        Me.Cln_Ostan.Name = "Cln_Ostan"
        Me.Cln_Ostan.ReadOnly = True
        '
        'Cln_City
        '
        Me.Cln_City.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Cln_City.DataPropertyName = "NamCi"
        Me.Cln_City.HeaderText = "شهرستان"
        Me.Cln_City.Name = "Cln_City"
        Me.Cln_City.ReadOnly = True
        '
        'Cln_Cost
        '
        Me.Cln_Cost.DataPropertyName = "CostSmalKala"
        DataGridViewCellStyle53.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle53.Format = "N0"
        DataGridViewCellStyle53.NullValue = "0"
        Me.Cln_Cost.DefaultCellStyle = DataGridViewCellStyle53
        Me.Cln_Cost.HeaderText = "خرده"
        Me.Cln_Cost.MaxInputLength = 20
        Me.Cln_Cost.Name = "Cln_Cost"
        Me.Cln_Cost.ReadOnly = True
        '
        'Cln_BCost
        '
        Me.Cln_BCost.DataPropertyName = "CostBigKala"
        DataGridViewCellStyle54.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle54.Format = "N0"
        DataGridViewCellStyle54.NullValue = "0"
        Me.Cln_BCost.DefaultCellStyle = DataGridViewCellStyle54
        Me.Cln_BCost.HeaderText = "عمده"
        Me.Cln_BCost.Name = "Cln_BCost"
        Me.Cln_BCost.ReadOnly = True
        '
        'Cln_EndCost
        '
        Me.Cln_EndCost.DataPropertyName = "EndCost"
        DataGridViewCellStyle55.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle55.Format = "N0"
        DataGridViewCellStyle55.NullValue = "0"
        Me.Cln_EndCost.DefaultCellStyle = DataGridViewCellStyle55
        Me.Cln_EndCost.HeaderText = "مصرف کننده"
        Me.Cln_EndCost.Name = "Cln_EndCost"
        Me.Cln_EndCost.ReadOnly = True
        '
        'Cln_Level4
        '
        Me.Cln_Level4.DataPropertyName = "CostLevel_4"
        Me.Cln_Level4.HeaderText = "سطح 4"
        Me.Cln_Level4.Name = "Cln_Level4"
        Me.Cln_Level4.ReadOnly = True
        '
        'Cln_Level5
        '
        Me.Cln_Level5.DataPropertyName = "CostLevel_5"
        Me.Cln_Level5.HeaderText = "سطح 5"
        Me.Cln_Level5.Name = "Cln_Level5"
        Me.Cln_Level5.ReadOnly = True
        '
        'Cln_Level
        '
        Me.Cln_Level.DataPropertyName = "namLevel"
        Me.Cln_Level.HeaderText = "سطح قیمت"
        Me.Cln_Level.MinimumWidth = 200
        Me.Cln_Level.Name = "Cln_Level"
        Me.Cln_Level.ReadOnly = True
        Me.Cln_Level.Visible = False
        Me.Cln_Level.Width = 200
        '
        'Cln_CostKala
        '
        Me.Cln_CostKala.DataPropertyName = "CostKala"
        DataGridViewCellStyle56.Format = "N0"
        Me.Cln_CostKala.DefaultCellStyle = DataGridViewCellStyle56
        Me.Cln_CostKala.HeaderText = "قیمت"
        Me.Cln_CostKala.MinimumWidth = 150
        Me.Cln_CostKala.Name = "Cln_CostKala"
        Me.Cln_CostKala.ReadOnly = True
        Me.Cln_CostKala.Visible = False
        Me.Cln_CostKala.Width = 150
        '
        'FrmProfileKala
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1055, 604)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.GropBoxMojodi)
        Me.Controls.Add(Me.GroupBoxSerch)
        Me.Controls.Add(Me.TxtBatch)
        Me.Controls.Add(Me.Lkala)
        Me.Controls.Add(Me.Lidname)
        Me.Controls.Add(Me.LState)
        Me.Controls.Add(Me.Lidkala)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "FrmProfileKala"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "استعلام کالا"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.DGV2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.DGV3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PCImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxSerch.ResumeLayout(False)
        Me.GroupBoxSerch.PerformLayout()
        Me.GropBoxMojodi.ResumeLayout(False)
        Me.GropBoxMojodi.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
