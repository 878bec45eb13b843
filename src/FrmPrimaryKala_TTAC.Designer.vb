Partial Class FrmPrimaryKala_TTAC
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmPrimaryKala_TTAC))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RdoDate_Sanad = New System.Windows.Forms.RadioButton()
        Me.RdoDate_Now = New System.Windows.Forms.RadioButton()
        Me.TxtUnsuccessful = New System.Windows.Forms.TextBox()
        Me.TxtNotSent = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Txtcancellation = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ChkAll = New System.Windows.Forms.CheckBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TxtRad = New System.Windows.Forms.TextBox()
        Me.TxtOK = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TxtInprocess = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.Cln_Id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Select = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Cln_Idkala = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Name = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_GTIN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_IRC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_KolCount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_JozCount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Anbar = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_idanbar = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_LotNumber = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_ShamsiExp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_XD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_SuccessedM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_EventDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_message = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_NameTypeExchange = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_TypeExchange = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CLn_eventId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_StatusCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CLn_Successed = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_GLNSource = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Joz = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Kol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_DK = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Cln_MD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_UOM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Id_TTac = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_TypeWarehouseSend = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_TypeWarehouseSendName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_IsCanceled = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_T_time = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_D_date = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LblMsg = New System.Windows.Forms.Label()
        Me.BtnRetry = New System.Windows.Forms.Button()
        Me.BtnResponse = New System.Windows.Forms.Button()
        Me.Btnsave = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel11 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel8 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Ls = New System.Windows.Forms.Label()
        Me.TxtNameKala = New System.Windows.Forms.TextBox()
        Me.TxtIdKala = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Rdocancellation = New System.Windows.Forms.RadioButton()
        Me.ChkLimitSend = New System.Windows.Forms.CheckBox()
        Me.RdoFailed = New System.Windows.Forms.RadioButton()
        Me.RdoOk = New System.Windows.Forms.RadioButton()
        Me.RdoRad = New System.Windows.Forms.RadioButton()
        Me.RdoInprocess = New System.Windows.Forms.RadioButton()
        Me.RdoNotSent = New System.Windows.Forms.RadioButton()
        Me.BtnShow = New System.Windows.Forms.Button()
        Me.CmbAdd_Dec = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.BtnCancelEvent = New System.Windows.Forms.Button()
        Me.TxtManual_EventId = New System.Windows.Forms.TextBox()
        Me.BtnDestroying = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.RdoDate_Sanad)
        Me.GroupBox1.Controls.Add(Me.RdoDate_Now)
        Me.GroupBox1.Controls.Add(Me.TxtUnsuccessful)
        Me.GroupBox1.Controls.Add(Me.TxtNotSent)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Txtcancellation)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.ChkAll)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.TxtRad)
        Me.GroupBox1.Controls.Add(Me.TxtOK)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.TxtInprocess)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.DGV)
        Me.GroupBox1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(8, 69)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox1.Size = New System.Drawing.Size(1185, 442)
        Me.GroupBox1.TabIndex = 68
        Me.GroupBox1.TabStop = False
        '
        'RdoDate_Sanad
        '
        Me.RdoDate_Sanad.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.RdoDate_Sanad.AutoSize = True
        Me.RdoDate_Sanad.Checked = True
        Me.RdoDate_Sanad.Location = New System.Drawing.Point(138, 412)
        Me.RdoDate_Sanad.Name = "RdoDate_Sanad"
        Me.RdoDate_Sanad.Size = New System.Drawing.Size(143, 25)
        Me.RdoDate_Sanad.TabIndex = 153
        Me.RdoDate_Sanad.TabStop = True
        Me.RdoDate_Sanad.Text = "ارسال به تاریخ اول دوره "
        Me.RdoDate_Sanad.UseVisualStyleBackColor = True
        '
        'RdoDate_Now
        '
        Me.RdoDate_Now.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.RdoDate_Now.AutoSize = True
        Me.RdoDate_Now.Location = New System.Drawing.Point(4, 411)
        Me.RdoDate_Now.Name = "RdoDate_Now"
        Me.RdoDate_Now.Size = New System.Drawing.Size(124, 25)
        Me.RdoDate_Now.TabIndex = 153
        Me.RdoDate_Now.Text = "ارسال به تاریخ امروز"
        Me.RdoDate_Now.UseVisualStyleBackColor = True
        '
        'TxtUnsuccessful
        '
        Me.TxtUnsuccessful.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtUnsuccessful.BackColor = System.Drawing.Color.IndianRed
        Me.TxtUnsuccessful.Location = New System.Drawing.Point(404, 408)
        Me.TxtUnsuccessful.MaxLength = 20
        Me.TxtUnsuccessful.Name = "TxtUnsuccessful"
        Me.TxtUnsuccessful.ReadOnly = True
        Me.TxtUnsuccessful.ShortcutsEnabled = False
        Me.TxtUnsuccessful.Size = New System.Drawing.Size(70, 29)
        Me.TxtUnsuccessful.TabIndex = 157
        Me.TxtUnsuccessful.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtNotSent
        '
        Me.TxtNotSent.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtNotSent.BackColor = System.Drawing.Color.White
        Me.TxtNotSent.Location = New System.Drawing.Point(987, 408)
        Me.TxtNotSent.MaxLength = 20
        Me.TxtNotSent.Name = "TxtNotSent"
        Me.TxtNotSent.ReadOnly = True
        Me.TxtNotSent.ShortcutsEnabled = False
        Me.TxtNotSent.Size = New System.Drawing.Size(71, 29)
        Me.TxtNotSent.TabIndex = 129
        Me.TxtNotSent.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(478, 412)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(73, 21)
        Me.Label6.TabIndex = 156
        Me.Label6.Text = "ارسال ناموفق"
        '
        'Txtcancellation
        '
        Me.Txtcancellation.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Txtcancellation.BackColor = System.Drawing.Color.LightGray
        Me.Txtcancellation.Location = New System.Drawing.Point(301, 407)
        Me.Txtcancellation.MaxLength = 20
        Me.Txtcancellation.Name = "Txtcancellation"
        Me.Txtcancellation.ReadOnly = True
        Me.Txtcancellation.ShortcutsEnabled = False
        Me.Txtcancellation.Size = New System.Drawing.Size(55, 29)
        Me.Txtcancellation.TabIndex = 155
        Me.Txtcancellation.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(1062, 412)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(68, 21)
        Me.Label1.TabIndex = 128
        Me.Label1.Text = "ارسال نشده"
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(360, 411)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(38, 21)
        Me.Label4.TabIndex = 154
        Me.Label4.Text = "ابطالی"
        '
        'ChkAll
        '
        Me.ChkAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkAll.AutoSize = True
        Me.ChkAll.Location = New System.Drawing.Point(1132, 411)
        Me.ChkAll.Name = "ChkAll"
        Me.ChkAll.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkAll.Size = New System.Drawing.Size(48, 25)
        Me.ChkAll.TabIndex = 127
        Me.ChkAll.Text = "همه"
        Me.ChkAll.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(625, 412)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(49, 21)
        Me.Label10.TabIndex = 126
        Me.Label10.Text = "رد شده"
        '
        'TxtRad
        '
        Me.TxtRad.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtRad.BackColor = System.Drawing.Color.MistyRose
        Me.TxtRad.Location = New System.Drawing.Point(555, 408)
        Me.TxtRad.MaxLength = 20
        Me.TxtRad.Name = "TxtRad"
        Me.TxtRad.ReadOnly = True
        Me.TxtRad.ShortcutsEnabled = False
        Me.TxtRad.Size = New System.Drawing.Size(65, 29)
        Me.TxtRad.TabIndex = 125
        Me.TxtRad.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtOK
        '
        Me.TxtOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtOK.BackColor = System.Drawing.Color.LightGreen
        Me.TxtOK.Location = New System.Drawing.Point(678, 408)
        Me.TxtOK.MaxLength = 20
        Me.TxtOK.Name = "TxtOK"
        Me.TxtOK.ReadOnly = True
        Me.TxtOK.ShortcutsEnabled = False
        Me.TxtOK.Size = New System.Drawing.Size(77, 29)
        Me.TxtOK.TabIndex = 123
        Me.TxtOK.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(760, 413)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(59, 21)
        Me.Label7.TabIndex = 124
        Me.Label7.Text = "تایید شده"
        '
        'TxtInprocess
        '
        Me.TxtInprocess.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtInprocess.BackColor = System.Drawing.Color.LemonChiffon
        Me.TxtInprocess.Location = New System.Drawing.Point(823, 408)
        Me.TxtInprocess.MaxLength = 20
        Me.TxtInprocess.Name = "TxtInprocess"
        Me.TxtInprocess.ReadOnly = True
        Me.TxtInprocess.ShortcutsEnabled = False
        Me.TxtInprocess.Size = New System.Drawing.Size(64, 29)
        Me.TxtInprocess.TabIndex = 122
        Me.TxtInprocess.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(890, 412)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(93, 21)
        Me.Label5.TabIndex = 121
        Me.Label5.Text = " در صف پردازش"
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.AllowUserToResizeRows = False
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
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_Id, Me.Cln_Select, Me.Cln_Idkala, Me.Cln_Name, Me.Cln_GTIN, Me.Cln_IRC, Me.Cln_KolCount, Me.Cln_JozCount, Me.Cln_Anbar, Me.Cln_idanbar, Me.Cln_LotNumber, Me.Cln_ShamsiExp, Me.Cln_XD, Me.Cln_SuccessedM, Me.Cln_EventDate, Me.Cln_message, Me.Cln_NameTypeExchange, Me.Cln_TypeExchange, Me.CLn_eventId, Me.Cln_StatusCode, Me.CLn_Successed, Me.Cln_GLNSource, Me.Cln_Joz, Me.Cln_Kol, Me.Cln_DK, Me.Cln_MD, Me.Cln_UOM, Me.Cln_Id_TTac, Me.Cln_TypeWarehouseSend, Me.Cln_TypeWarehouseSendName, Me.Cln_IsCanceled, Me.Cln_T_time, Me.Cln_D_date})
        Me.DGV.Location = New System.Drawing.Point(5, 22)
        Me.DGV.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.DGV.MultiSelect = False
        Me.DGV.Name = "DGV"
        Me.DGV.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DGV.Size = New System.Drawing.Size(1175, 383)
        Me.DGV.TabIndex = 0
        '
        'Cln_Id
        '
        Me.Cln_Id.DataPropertyName = "ID"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Cln_Id.DefaultCellStyle = DataGridViewCellStyle2
        Me.Cln_Id.HeaderText = "کد "
        Me.Cln_Id.Name = "Cln_Id"
        Me.Cln_Id.Visible = False
        Me.Cln_Id.Width = 40
        '
        'Cln_Select
        '
        Me.Cln_Select.FillWeight = 45.0!
        Me.Cln_Select.HeaderText = "انتخاب"
        Me.Cln_Select.Name = "Cln_Select"
        Me.Cln_Select.Width = 45
        '
        'Cln_Idkala
        '
        Me.Cln_Idkala.DataPropertyName = "IdKala"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle3.NullValue = Nothing
        Me.Cln_Idkala.DefaultCellStyle = DataGridViewCellStyle3
        Me.Cln_Idkala.FillWeight = 85.0!
        Me.Cln_Idkala.HeaderText = "کد کالا"
        Me.Cln_Idkala.Name = "Cln_Idkala"
        Me.Cln_Idkala.ReadOnly = True
        Me.Cln_Idkala.Width = 80
        '
        'Cln_Name
        '
        Me.Cln_Name.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Cln_Name.DataPropertyName = "Namekala"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Cln_Name.DefaultCellStyle = DataGridViewCellStyle4
        Me.Cln_Name.HeaderText = "نام كالا"
        Me.Cln_Name.Name = "Cln_Name"
        Me.Cln_Name.ReadOnly = True
        Me.Cln_Name.Width = 150
        '
        'Cln_GTIN
        '
        Me.Cln_GTIN.DataPropertyName = "GTIN"
        Me.Cln_GTIN.HeaderText = "GTIN"
        Me.Cln_GTIN.Name = "Cln_GTIN"
        Me.Cln_GTIN.ReadOnly = True
        Me.Cln_GTIN.Visible = False
        '
        'Cln_IRC
        '
        Me.Cln_IRC.DataPropertyName = "IRC"
        Me.Cln_IRC.HeaderText = "IRC"
        Me.Cln_IRC.Name = "Cln_IRC"
        Me.Cln_IRC.ReadOnly = True
        '
        'Cln_KolCount
        '
        Me.Cln_KolCount.DataPropertyName = "KolCount"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Cln_KolCount.DefaultCellStyle = DataGridViewCellStyle5
        Me.Cln_KolCount.HeaderText = "تعداد"
        Me.Cln_KolCount.MaxInputLength = 10
        Me.Cln_KolCount.Name = "Cln_KolCount"
        Me.Cln_KolCount.Width = 80
        '
        'Cln_JozCount
        '
        Me.Cln_JozCount.DataPropertyName = "JozCount"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Cln_JozCount.DefaultCellStyle = DataGridViewCellStyle6
        Me.Cln_JozCount.HeaderText = "نسبت جزء"
        Me.Cln_JozCount.MaxInputLength = 10
        Me.Cln_JozCount.Name = "Cln_JozCount"
        Me.Cln_JozCount.Width = 90
        '
        'Cln_Anbar
        '
        Me.Cln_Anbar.DataPropertyName = "Anbar"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Cln_Anbar.DefaultCellStyle = DataGridViewCellStyle7
        Me.Cln_Anbar.HeaderText = "انبار"
        Me.Cln_Anbar.Name = "Cln_Anbar"
        Me.Cln_Anbar.ReadOnly = True
        Me.Cln_Anbar.Width = 90
        '
        'Cln_idanbar
        '
        Me.Cln_idanbar.DataPropertyName = "Idanbar"
        Me.Cln_idanbar.HeaderText = "کد انبار"
        Me.Cln_idanbar.Name = "Cln_idanbar"
        Me.Cln_idanbar.ReadOnly = True
        Me.Cln_idanbar.Visible = False
        '
        'Cln_LotNumber
        '
        Me.Cln_LotNumber.DataPropertyName = "LotNumber"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Cln_LotNumber.DefaultCellStyle = DataGridViewCellStyle8
        Me.Cln_LotNumber.HeaderText = "بچ"
        Me.Cln_LotNumber.Name = "Cln_LotNumber"
        Me.Cln_LotNumber.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Cln_LotNumber.Width = 60
        '
        'Cln_ShamsiExp
        '
        Me.Cln_ShamsiExp.DataPropertyName = "ShamsiExp"
        Me.Cln_ShamsiExp.HeaderText = "انقضاء(شمسی)"
        Me.Cln_ShamsiExp.Name = "Cln_ShamsiExp"
        Me.Cln_ShamsiExp.Width = 65
        '
        'Cln_XD
        '
        Me.Cln_XD.DataPropertyName = "XD"
        Me.Cln_XD.HeaderText = "انقضاء(میلادی)"
        Me.Cln_XD.Name = "Cln_XD"
        Me.Cln_XD.Width = 65
        '
        'Cln_SuccessedM
        '
        Me.Cln_SuccessedM.DataPropertyName = "SuccessedM"
        Me.Cln_SuccessedM.HeaderText = "وضعیت ارسال"
        Me.Cln_SuccessedM.Name = "Cln_SuccessedM"
        Me.Cln_SuccessedM.ReadOnly = True
        Me.Cln_SuccessedM.Width = 65
        '
        'Cln_EventDate
        '
        Me.Cln_EventDate.DataPropertyName = "EventDate"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Cln_EventDate.DefaultCellStyle = DataGridViewCellStyle9
        Me.Cln_EventDate.HeaderText = "تاریخ رویداد"
        Me.Cln_EventDate.Name = "Cln_EventDate"
        Me.Cln_EventDate.ReadOnly = True
        Me.Cln_EventDate.Width = 80
        '
        'Cln_message
        '
        Me.Cln_message.DataPropertyName = "message"
        Me.Cln_message.HeaderText = "پیغام دریافتی"
        Me.Cln_message.Name = "Cln_message"
        Me.Cln_message.ReadOnly = True
        Me.Cln_message.Width = 120
        '
        'Cln_NameTypeExchange
        '
        Me.Cln_NameTypeExchange.DataPropertyName = "NameTypeExchange"
        Me.Cln_NameTypeExchange.HeaderText = "نوع تبادل"
        Me.Cln_NameTypeExchange.Name = "Cln_NameTypeExchange"
        Me.Cln_NameTypeExchange.ReadOnly = True
        Me.Cln_NameTypeExchange.Visible = False
        Me.Cln_NameTypeExchange.Width = 60
        '
        'Cln_TypeExchange
        '
        Me.Cln_TypeExchange.DataPropertyName = "TypeExchange"
        Me.Cln_TypeExchange.HeaderText = "TypeExchange"
        Me.Cln_TypeExchange.Name = "Cln_TypeExchange"
        Me.Cln_TypeExchange.Visible = False
        '
        'CLn_eventId
        '
        Me.CLn_eventId.DataPropertyName = "eventId"
        Me.CLn_eventId.HeaderText = "شناسه رخداد"
        Me.CLn_eventId.Name = "CLn_eventId"
        '
        'Cln_StatusCode
        '
        Me.Cln_StatusCode.DataPropertyName = "StatusCode"
        Me.Cln_StatusCode.HeaderText = "StatusCode"
        Me.Cln_StatusCode.Name = "Cln_StatusCode"
        Me.Cln_StatusCode.Visible = False
        '
        'CLn_Successed
        '
        Me.CLn_Successed.DataPropertyName = "Successed"
        Me.CLn_Successed.HeaderText = "Successed"
        Me.CLn_Successed.Name = "CLn_Successed"
        Me.CLn_Successed.Visible = False
        '
        'Cln_GLNSource
        '
        Me.Cln_GLNSource.DataPropertyName = "GLNSource"
        Me.Cln_GLNSource.HeaderText = "GLNSource"
        Me.Cln_GLNSource.Name = "Cln_GLNSource"
        Me.Cln_GLNSource.Visible = False
        '
        'Cln_Joz
        '
        Me.Cln_Joz.DataPropertyName = "DK_JOZ"
        Me.Cln_Joz.HeaderText = "جزء"
        Me.Cln_Joz.Name = "Cln_Joz"
        Me.Cln_Joz.Visible = False
        '
        'Cln_Kol
        '
        Me.Cln_Kol.DataPropertyName = "DK_Kol"
        Me.Cln_Kol.HeaderText = "کل"
        Me.Cln_Kol.Name = "Cln_Kol"
        Me.Cln_Kol.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Cln_Kol.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Cln_Kol.Visible = False
        '
        'Cln_DK
        '
        Me.Cln_DK.DataPropertyName = "DK"
        Me.Cln_DK.HeaderText = "دو واحده"
        Me.Cln_DK.Name = "Cln_DK"
        Me.Cln_DK.Visible = False
        '
        'Cln_MD
        '
        Me.Cln_MD.DataPropertyName = "MD"
        Me.Cln_MD.HeaderText = "MD"
        Me.Cln_MD.Name = "Cln_MD"
        Me.Cln_MD.Visible = False
        '
        'Cln_UOM
        '
        Me.Cln_UOM.DataPropertyName = "UOM"
        Me.Cln_UOM.HeaderText = "UOM"
        Me.Cln_UOM.Name = "Cln_UOM"
        Me.Cln_UOM.Visible = False
        '
        'Cln_Id_TTac
        '
        Me.Cln_Id_TTac.DataPropertyName = "Id_TTac"
        Me.Cln_Id_TTac.HeaderText = "Id_TTac"
        Me.Cln_Id_TTac.Name = "Cln_Id_TTac"
        Me.Cln_Id_TTac.Visible = False
        '
        'Cln_TypeWarehouseSend
        '
        Me.Cln_TypeWarehouseSend.HeaderText = "TypeWarehouseSend"
        Me.Cln_TypeWarehouseSend.Name = "Cln_TypeWarehouseSend"
        Me.Cln_TypeWarehouseSend.Visible = False
        '
        'Cln_TypeWarehouseSendName
        '
        Me.Cln_TypeWarehouseSendName.DataPropertyName = "TypeWarehouseSendName"
        Me.Cln_TypeWarehouseSendName.HeaderText = "نوع ارسال کالا"
        Me.Cln_TypeWarehouseSendName.Name = "Cln_TypeWarehouseSendName"
        Me.Cln_TypeWarehouseSendName.Width = 85
        '
        'Cln_IsCanceled
        '
        Me.Cln_IsCanceled.DataPropertyName = "IsCanceled"
        Me.Cln_IsCanceled.HeaderText = "ابطالی"
        Me.Cln_IsCanceled.Name = "Cln_IsCanceled"
        Me.Cln_IsCanceled.Visible = False
        Me.Cln_IsCanceled.Width = 60
        '
        'Cln_T_time
        '
        Me.Cln_T_time.DataPropertyName = "T_time"
        Me.Cln_T_time.HeaderText = "تاریخ اول دوره "
        Me.Cln_T_time.Name = "Cln_T_time"
        Me.Cln_T_time.Visible = False
        '
        'Cln_D_date
        '
        Me.Cln_D_date.DataPropertyName = "D_date"
        Me.Cln_D_date.HeaderText = "تاریخ اول دوره"
        Me.Cln_D_date.Name = "Cln_D_date"
        '
        'LblMsg
        '
        Me.LblMsg.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblMsg.AutoSize = True
        Me.LblMsg.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.LblMsg.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.LblMsg.ForeColor = System.Drawing.Color.Maroon
        Me.LblMsg.Location = New System.Drawing.Point(20, 549)
        Me.LblMsg.Name = "LblMsg"
        Me.LblMsg.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.LblMsg.Size = New System.Drawing.Size(378, 21)
        Me.LblMsg.TabIndex = 150
        Me.LblMsg.Text = " در حال بروز رسانی "" کالاهای  در صف پردازش "" می باشد   لطفا صبر کنید  ..."
        Me.LblMsg.Visible = False
        '
        'BtnRetry
        '
        Me.BtnRetry.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnRetry.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BtnRetry.Location = New System.Drawing.Point(936, 513)
        Me.BtnRetry.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.BtnRetry.Name = "BtnRetry"
        Me.BtnRetry.Size = New System.Drawing.Size(82, 30)
        Me.BtnRetry.TabIndex = 132
        Me.BtnRetry.Text = "ارسال مجدد"
        Me.BtnRetry.UseVisualStyleBackColor = True
        '
        'BtnResponse
        '
        Me.BtnResponse.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnResponse.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BtnResponse.Location = New System.Drawing.Point(1021, 513)
        Me.BtnResponse.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.BtnResponse.Name = "BtnResponse"
        Me.BtnResponse.Size = New System.Drawing.Size(82, 30)
        Me.BtnResponse.TabIndex = 131
        Me.BtnResponse.Text = "به روز رسانی"
        Me.BtnResponse.UseVisualStyleBackColor = True
        '
        'Btnsave
        '
        Me.Btnsave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Btnsave.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Btnsave.Location = New System.Drawing.Point(1104, 513)
        Me.Btnsave.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.Btnsave.Name = "Btnsave"
        Me.Btnsave.Size = New System.Drawing.Size(87, 30)
        Me.Btnsave.TabIndex = 130
        Me.Btnsave.Text = "ارسال اطلاعات"
        Me.Btnsave.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.Transparent
        Me.StatusStrip1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2, Me.ToolStripStatusLabel3, Me.ToolStripStatusLabel4, Me.ToolStripStatusLabel11, Me.ToolStripStatusLabel8})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 548)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.ManagerRenderMode
        Me.StatusStrip1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StatusStrip1.Size = New System.Drawing.Size(1198, 29)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 133
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel1.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(54, 24)
        Me.ToolStripStatusLabel1.Text = "F1 راهنما"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel2.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(55, 24)
        Me.ToolStripStatusLabel2.Text = "F2 ذخیره"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel3.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(75, 24)
        Me.ToolStripStatusLabel3.Text = "F3 کالای جدید"
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel4.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(73, 24)
        Me.ToolStripStatusLabel4.Text = "F4 حذف همه"
        '
        'ToolStripStatusLabel11
        '
        Me.ToolStripStatusLabel11.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel11.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel11.Name = "ToolStripStatusLabel11"
        Me.ToolStripStatusLabel11.Size = New System.Drawing.Size(103, 24)
        Me.ToolStripStatusLabel11.Text = "Delete حذف سطر "
        '
        'ToolStripStatusLabel8
        '
        Me.ToolStripStatusLabel8.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel8.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel8.Name = "ToolStripStatusLabel8"
        Me.ToolStripStatusLabel8.Size = New System.Drawing.Size(64, 24)
        Me.ToolStripStatusLabel8.Text = "ESC خروج"
        '
        'Ls
        '
        Me.Ls.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Ls.AutoSize = True
        Me.Ls.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Ls.Location = New System.Drawing.Point(1081, 32)
        Me.Ls.Name = "Ls"
        Me.Ls.Size = New System.Drawing.Size(65, 19)
        Me.Ls.TabIndex = 134
        Me.Ls.Text = "جستجوی  کالا"
        '
        'TxtNameKala
        '
        Me.TxtNameKala.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TxtNameKala.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtNameKala.Location = New System.Drawing.Point(715, 27)
        Me.TxtNameKala.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.TxtNameKala.MaxLength = 50
        Me.TxtNameKala.Name = "TxtNameKala"
        Me.TxtNameKala.Size = New System.Drawing.Size(360, 27)
        Me.TxtNameKala.TabIndex = 135
        Me.TxtNameKala.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtIdKala
        '
        Me.TxtIdKala.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TxtIdKala.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtIdKala.Location = New System.Drawing.Point(746, 27)
        Me.TxtIdKala.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.TxtIdKala.MaxLength = 50
        Me.TxtIdKala.Name = "TxtIdKala"
        Me.TxtIdKala.Size = New System.Drawing.Size(155, 27)
        Me.TxtIdKala.TabIndex = 136
        Me.TxtIdKala.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.Ls)
        Me.GroupBox3.Controls.Add(Me.TxtNameKala)
        Me.GroupBox3.Controls.Add(Me.GroupBox6)
        Me.GroupBox3.Controls.Add(Me.BtnShow)
        Me.GroupBox3.Controls.Add(Me.TxtIdKala)
        Me.GroupBox3.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(9, 2)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox3.Size = New System.Drawing.Size(1179, 72)
        Me.GroupBox3.TabIndex = 137
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "پارامترهای جستجو"
        '
        'GroupBox6
        '
        Me.GroupBox6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox6.Controls.Add(Me.Rdocancellation)
        Me.GroupBox6.Controls.Add(Me.ChkLimitSend)
        Me.GroupBox6.Controls.Add(Me.RdoFailed)
        Me.GroupBox6.Controls.Add(Me.RdoOk)
        Me.GroupBox6.Controls.Add(Me.RdoRad)
        Me.GroupBox6.Controls.Add(Me.RdoInprocess)
        Me.GroupBox6.Controls.Add(Me.RdoNotSent)
        Me.GroupBox6.Location = New System.Drawing.Point(137, 14)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox6.Size = New System.Drawing.Size(559, 52)
        Me.GroupBox6.TabIndex = 116
        Me.GroupBox6.TabStop = False
        '
        'Rdocancellation
        '
        Me.Rdocancellation.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Rdocancellation.AutoSize = True
        Me.Rdocancellation.Enabled = False
        Me.Rdocancellation.Location = New System.Drawing.Point(9, 20)
        Me.Rdocancellation.Name = "Rdocancellation"
        Me.Rdocancellation.Size = New System.Drawing.Size(56, 25)
        Me.Rdocancellation.TabIndex = 152
        Me.Rdocancellation.Text = "ابطالی"
        Me.Rdocancellation.UseVisualStyleBackColor = True
        '
        'ChkLimitSend
        '
        Me.ChkLimitSend.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkLimitSend.AutoSize = True
        Me.ChkLimitSend.Location = New System.Drawing.Point(440, 0)
        Me.ChkLimitSend.Name = "ChkLimitSend"
        Me.ChkLimitSend.Size = New System.Drawing.Size(109, 25)
        Me.ChkLimitSend.TabIndex = 60
        Me.ChkLimitSend.Text = "محدودیت ارسال"
        Me.ChkLimitSend.UseVisualStyleBackColor = True
        '
        'RdoFailed
        '
        Me.RdoFailed.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RdoFailed.AutoSize = True
        Me.RdoFailed.Enabled = False
        Me.RdoFailed.Location = New System.Drawing.Point(81, 21)
        Me.RdoFailed.Name = "RdoFailed"
        Me.RdoFailed.Size = New System.Drawing.Size(73, 25)
        Me.RdoFailed.TabIndex = 151
        Me.RdoFailed.Text = "نامشخص"
        Me.RdoFailed.UseVisualStyleBackColor = True
        '
        'RdoOk
        '
        Me.RdoOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RdoOk.AutoSize = True
        Me.RdoOk.Enabled = False
        Me.RdoOk.Location = New System.Drawing.Point(247, 21)
        Me.RdoOk.Name = "RdoOk"
        Me.RdoOk.Size = New System.Drawing.Size(77, 25)
        Me.RdoOk.TabIndex = 26
        Me.RdoOk.Text = "تایید شده"
        Me.RdoOk.UseVisualStyleBackColor = True
        '
        'RdoRad
        '
        Me.RdoRad.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RdoRad.AutoSize = True
        Me.RdoRad.Enabled = False
        Me.RdoRad.Location = New System.Drawing.Point(160, 20)
        Me.RdoRad.Name = "RdoRad"
        Me.RdoRad.Size = New System.Drawing.Size(67, 25)
        Me.RdoRad.TabIndex = 23
        Me.RdoRad.Text = "رد شده"
        Me.RdoRad.UseVisualStyleBackColor = True
        '
        'RdoInprocess
        '
        Me.RdoInprocess.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RdoInprocess.AutoSize = True
        Me.RdoInprocess.Enabled = False
        Me.RdoInprocess.Location = New System.Drawing.Point(341, 20)
        Me.RdoInprocess.Name = "RdoInprocess"
        Me.RdoInprocess.Size = New System.Drawing.Size(108, 25)
        Me.RdoInprocess.TabIndex = 25
        Me.RdoInprocess.Text = "در صف پردازش"
        Me.RdoInprocess.UseVisualStyleBackColor = True
        '
        'RdoNotSent
        '
        Me.RdoNotSent.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RdoNotSent.AutoSize = True
        Me.RdoNotSent.Checked = True
        Me.RdoNotSent.Enabled = False
        Me.RdoNotSent.Location = New System.Drawing.Point(470, 21)
        Me.RdoNotSent.Name = "RdoNotSent"
        Me.RdoNotSent.Size = New System.Drawing.Size(86, 25)
        Me.RdoNotSent.TabIndex = 22
        Me.RdoNotSent.TabStop = True
        Me.RdoNotSent.Text = "ارسال نشده"
        Me.RdoNotSent.UseVisualStyleBackColor = True
        '
        'BtnShow
        '
        Me.BtnShow.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnShow.Location = New System.Drawing.Point(11, 23)
        Me.BtnShow.Name = "BtnShow"
        Me.BtnShow.Size = New System.Drawing.Size(105, 30)
        Me.BtnShow.TabIndex = 2
        Me.BtnShow.Text = "نمايش کالا"
        Me.BtnShow.UseVisualStyleBackColor = True
        '
        'CmbAdd_Dec
        '
        Me.CmbAdd_Dec.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmbAdd_Dec.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbAdd_Dec.FormattingEnabled = True
        Me.CmbAdd_Dec.Items.AddRange(New Object() {"ارسال به صورت اضافه به انبار ", "ارسال به صورت کاهش از انبار "})
        Me.CmbAdd_Dec.Location = New System.Drawing.Point(708, 513)
        Me.CmbAdd_Dec.Name = "CmbAdd_Dec"
        Me.CmbAdd_Dec.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmbAdd_Dec.Size = New System.Drawing.Size(161, 29)
        Me.CmbAdd_Dec.TabIndex = 52
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(872, 518)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 21)
        Me.Label2.TabIndex = 130
        Me.Label2.Text = "نوع ارسال "
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Label3.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Maroon
        Me.Label3.Location = New System.Drawing.Point(15, 518)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3.Size = New System.Drawing.Size(289, 21)
        Me.Label3.TabIndex = 153
        Me.Label3.Text = " نمونه شناسه 89d40446-ab43-409f-b2f9-1ae8e95ff02f"
        '
        'BtnCancelEvent
        '
        Me.BtnCancelEvent.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnCancelEvent.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BtnCancelEvent.Location = New System.Drawing.Point(535, 512)
        Me.BtnCancelEvent.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.BtnCancelEvent.Name = "BtnCancelEvent"
        Me.BtnCancelEvent.Size = New System.Drawing.Size(83, 30)
        Me.BtnCancelEvent.TabIndex = 155
        Me.BtnCancelEvent.Text = "ابطال دستی"
        Me.BtnCancelEvent.UseVisualStyleBackColor = True
        '
        'TxtManual_EventId
        '
        Me.TxtManual_EventId.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtManual_EventId.BackColor = System.Drawing.SystemColors.Window
        Me.TxtManual_EventId.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtManual_EventId.ForeColor = System.Drawing.Color.Black
        Me.TxtManual_EventId.HideSelection = False
        Me.TxtManual_EventId.Location = New System.Drawing.Point(316, 513)
        Me.TxtManual_EventId.MaxLength = 100
        Me.TxtManual_EventId.Name = "TxtManual_EventId"
        Me.TxtManual_EventId.Size = New System.Drawing.Size(213, 29)
        Me.TxtManual_EventId.TabIndex = 152
        '
        'BtnDestroying
        '
        Me.BtnDestroying.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnDestroying.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BtnDestroying.Location = New System.Drawing.Point(620, 513)
        Me.BtnDestroying.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.BtnDestroying.Name = "BtnDestroying"
        Me.BtnDestroying.Size = New System.Drawing.Size(82, 30)
        Me.BtnDestroying.TabIndex = 156
        Me.BtnDestroying.Text = "ابطال"
        Me.BtnDestroying.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Label8.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Maroon
        Me.Label8.Location = New System.Drawing.Point(387, 550)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label8.Size = New System.Drawing.Size(332, 21)
        Me.Label8.TabIndex = 153
        Me.Label8.Text = "سند های با حالت  'نامشخص'  لازم به یک بار بروز رسانی  می باشند"
        '
        'FrmPrimaryKala_TTAC
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1198, 577)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.LblMsg)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.BtnDestroying)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.BtnCancelEvent)
        Me.Controls.Add(Me.TxtManual_EventId)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.CmbAdd_Dec)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.BtnRetry)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.BtnResponse)
        Me.Controls.Add(Me.Btnsave)
        Me.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "FrmPrimaryKala_TTAC"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ثبت موجودی اول دوره"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
