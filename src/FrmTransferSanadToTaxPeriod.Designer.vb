Partial Class FrmTransferSanadToTaxPeriod
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmTransferSanadToTaxPeriod))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ChkAllCurrent = New System.Windows.Forms.CheckBox()
        Me.DGVCurrent = New System.Windows.Forms.DataGridView()
        Me.Cln_IdSanadCurrent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Date = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_TypeSanad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_MonBed = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_MonBes = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Pname = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_SelectCurrent = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Cln_IdTypeSanad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_IdSanad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_IdInNewperiodM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_IdName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_IdNameCrnt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ProgBar = New System.Windows.Forms.ProgressBar()
        Me.ChkTransfer = New System.Windows.Forms.CheckBox()
        Me.DGVTransfer = New System.Windows.Forms.DataGridView()
        Me.Cln_IdSanadTax = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_IdInCurrentPeriod = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_IdInNewperiod = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_DateTax = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_SelectTax = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Cln_IdTypeSanadTax = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_TypeDestination = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BtnTransfer = New System.Windows.Forms.Button()
        Me.BtnRoolBack = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtTypeSanad = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ChkSanad = New System.Windows.Forms.CheckBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.CmboListMon = New System.Windows.Forms.ComboBox()
        Me.ChkDate = New System.Windows.Forms.CheckBox()
        Me.btnShow = New System.Windows.Forms.Button()
        Me.FarsiDate2 = New FarsiDate.FarsiDate()
        Me.FarsiDate1 = New FarsiDate.FarsiDate()
        Me.ChkTaDate = New System.Windows.Forms.CheckBox()
        Me.ChkAzDate = New System.Windows.Forms.CheckBox()
        Me.GpBoxTaxPeriod = New System.Windows.Forms.GroupBox()
        Me.CmbPeriod = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.CmbAccount = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.BtnSendDefine = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.BtnSetting = New System.Windows.Forms.Button()
        Me.BtnRefresh = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ChkUpdatePeopleValue = New System.Windows.Forms.CheckBox()
        Me.ChkUpdatePrimaryKala = New System.Windows.Forms.CheckBox()
        Me.ChkUpdateSetting = New System.Windows.Forms.CheckBox()
        Me.ChkOficialFactor = New System.Windows.Forms.CheckBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.TxtPeople = New System.Windows.Forms.TextBox()
        Me.ChkPeople = New System.Windows.Forms.CheckBox()
        Me.TxtIdPeople = New System.Windows.Forms.TextBox()
        Me.GrpTransferType = New System.Windows.Forms.GroupBox()
        Me.RdBtnCopy = New System.Windows.Forms.RadioButton()
        Me.RdBtnInsert = New System.Windows.Forms.RadioButton()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.ChkBankBox = New System.Windows.Forms.CheckBox()
        Me.RdBtnBox = New System.Windows.Forms.RadioButton()
        Me.Txt_Bnk_Box = New System.Windows.Forms.TextBox()
        Me.RdBtnBank = New System.Windows.Forms.RadioButton()
        Me.Txt_Id_Bnk_Box = New System.Windows.Forms.TextBox()
        Me.ChkUpdatekalaValue = New System.Windows.Forms.CheckBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.TxtIdSanad = New System.Windows.Forms.TextBox()
        Me.RdBtnMaghsad = New System.Windows.Forms.RadioButton()
        Me.RdBtnMabda = New System.Windows.Forms.RadioButton()
        Me.ChkIdSanad = New System.Windows.Forms.CheckBox()
        Me.BtnSendChk = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ChkSellToBuy = New System.Windows.Forms.CheckBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Btn_ListErorrTransfer = New System.Windows.Forms.Button()
        Me.LblCount_Erorr = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DGVCurrent, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.DGVTransfer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GpBoxTaxPeriod.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GrpTransferType.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ChkAllCurrent)
        Me.GroupBox1.Controls.Add(Me.DGVCurrent)
        Me.GroupBox1.Location = New System.Drawing.Point(566, 174)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox1.Size = New System.Drawing.Size(529, 520)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "دوره فعلی"
        '
        'ChkAllCurrent
        '
        Me.ChkAllCurrent.AutoSize = True
        Me.ChkAllCurrent.Location = New System.Drawing.Point(427, 544)
        Me.ChkAllCurrent.Name = "ChkAllCurrent"
        Me.ChkAllCurrent.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkAllCurrent.Size = New System.Drawing.Size(47, 23)
        Me.ChkAllCurrent.TabIndex = 1
        Me.ChkAllCurrent.Text = "همه"
        Me.ChkAllCurrent.UseVisualStyleBackColor = True
        '
        'DGVCurrent
        '
        Me.DGVCurrent.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVCurrent.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_IdSanadCurrent, Me.Cln_Date, Me.Cln_TypeSanad, Me.Cln_MonBed, Me.Cln_MonBes, Me.Cln_Pname, Me.Cln_SelectCurrent, Me.Cln_IdTypeSanad, Me.Cln_IdSanad, Me.Cln_IdInNewperiodM, Me.Cln_IdName, Me.Cln_IdNameCrnt})
        Me.DGVCurrent.Location = New System.Drawing.Point(9, 26)
        Me.DGVCurrent.Name = "DGVCurrent"
        Me.DGVCurrent.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DGVCurrent.Size = New System.Drawing.Size(513, 488)
        Me.DGVCurrent.TabIndex = 0
        '
        'Cln_IdSanadCurrent
        '
        Me.Cln_IdSanadCurrent.DataPropertyName = "AutoId"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Cln_IdSanadCurrent.DefaultCellStyle = DataGridViewCellStyle14
        Me.Cln_IdSanadCurrent.HeaderText = "شماره سند"
        Me.Cln_IdSanadCurrent.Name = "Cln_IdSanadCurrent"
        Me.Cln_IdSanadCurrent.Width = 80
        '
        'Cln_Date
        '
        Me.Cln_Date.DataPropertyName = "D_date"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Cln_Date.DefaultCellStyle = DataGridViewCellStyle15
        Me.Cln_Date.HeaderText = "تاریخ"
        Me.Cln_Date.Name = "Cln_Date"
        Me.Cln_Date.Width = 80
        '
        'Cln_TypeSanad
        '
        Me.Cln_TypeSanad.DataPropertyName = "TypeSanad"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Cln_TypeSanad.DefaultCellStyle = DataGridViewCellStyle16
        Me.Cln_TypeSanad.HeaderText = "نوع سند"
        Me.Cln_TypeSanad.Name = "Cln_TypeSanad"
        Me.Cln_TypeSanad.Width = 140
        '
        'Cln_MonBed
        '
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Cln_MonBed.DefaultCellStyle = DataGridViewCellStyle17
        Me.Cln_MonBed.HeaderText = "بدهکار"
        Me.Cln_MonBed.Name = "Cln_MonBed"
        Me.Cln_MonBed.Visible = False
        Me.Cln_MonBed.Width = 85
        '
        'Cln_MonBes
        '
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Cln_MonBes.DefaultCellStyle = DataGridViewCellStyle18
        Me.Cln_MonBes.HeaderText = "بستانکار"
        Me.Cln_MonBes.Name = "Cln_MonBes"
        Me.Cln_MonBes.Visible = False
        Me.Cln_MonBes.Width = 85
        '
        'Cln_Pname
        '
        Me.Cln_Pname.DataPropertyName = "Pname"
        Me.Cln_Pname.HeaderText = "طرف حساب"
        Me.Cln_Pname.Name = "Cln_Pname"
        Me.Cln_Pname.Width = 110
        '
        'Cln_SelectCurrent
        '
        Me.Cln_SelectCurrent.HeaderText = "انتخاب"
        Me.Cln_SelectCurrent.Name = "Cln_SelectCurrent"
        Me.Cln_SelectCurrent.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Cln_SelectCurrent.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Cln_SelectCurrent.Width = 60
        '
        'Cln_IdTypeSanad
        '
        Me.Cln_IdTypeSanad.DataPropertyName = "IdTypeSanad"
        Me.Cln_IdTypeSanad.HeaderText = "IdTypeSanad"
        Me.Cln_IdTypeSanad.Name = "Cln_IdTypeSanad"
        Me.Cln_IdTypeSanad.Visible = False
        '
        'Cln_IdSanad
        '
        Me.Cln_IdSanad.HeaderText = "IdSanad"
        Me.Cln_IdSanad.Name = "Cln_IdSanad"
        Me.Cln_IdSanad.Visible = False
        '
        'Cln_IdInNewperiodM
        '
        Me.Cln_IdInNewperiodM.DataPropertyName = "IdInNewperiod"
        Me.Cln_IdInNewperiodM.HeaderText = "IdInNewperiodM"
        Me.Cln_IdInNewperiodM.Name = "Cln_IdInNewperiodM"
        Me.Cln_IdInNewperiodM.Visible = False
        '
        'Cln_IdName
        '
        Me.Cln_IdName.DataPropertyName = "IdName"
        Me.Cln_IdName.HeaderText = "IdName"
        Me.Cln_IdName.Name = "Cln_IdName"
        Me.Cln_IdName.Visible = False
        '
        'Cln_IdNameCrnt
        '
        Me.Cln_IdNameCrnt.DataPropertyName = "IdName"
        Me.Cln_IdNameCrnt.HeaderText = "IdName"
        Me.Cln_IdNameCrnt.Name = "Cln_IdNameCrnt"
        Me.Cln_IdNameCrnt.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ProgBar)
        Me.GroupBox2.Controls.Add(Me.ChkTransfer)
        Me.GroupBox2.Controls.Add(Me.DGVTransfer)
        Me.GroupBox2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox2.Location = New System.Drawing.Point(5, 174)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox2.Size = New System.Drawing.Size(494, 520)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "دوره مالیاتی"
        '
        'ProgBar
        '
        Me.ProgBar.ForeColor = System.Drawing.Color.Green
        Me.ProgBar.Location = New System.Drawing.Point(7, 494)
        Me.ProgBar.Name = "ProgBar"
        Me.ProgBar.Size = New System.Drawing.Size(477, 19)
        Me.ProgBar.Step = 1
        Me.ProgBar.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.ProgBar.TabIndex = 132
        Me.ProgBar.Visible = False
        '
        'ChkTransfer
        '
        Me.ChkTransfer.AutoSize = True
        Me.ChkTransfer.Location = New System.Drawing.Point(421, 547)
        Me.ChkTransfer.Name = "ChkTransfer"
        Me.ChkTransfer.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkTransfer.Size = New System.Drawing.Size(47, 23)
        Me.ChkTransfer.TabIndex = 3
        Me.ChkTransfer.Text = "همه"
        Me.ChkTransfer.UseVisualStyleBackColor = True
        '
        'DGVTransfer
        '
        Me.DGVTransfer.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVTransfer.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_IdSanadTax, Me.Cln_IdInCurrentPeriod, Me.Cln_IdInNewperiod, Me.Cln_DateTax, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.Cln_SelectTax, Me.Cln_IdTypeSanadTax, Me.Cln_TypeDestination})
        Me.DGVTransfer.Location = New System.Drawing.Point(5, 26)
        Me.DGVTransfer.Name = "DGVTransfer"
        Me.DGVTransfer.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DGVTransfer.Size = New System.Drawing.Size(479, 488)
        Me.DGVTransfer.TabIndex = 2
        '
        'Cln_IdSanadTax
        '
        Me.Cln_IdSanadTax.DataPropertyName = "AutoId"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Cln_IdSanadTax.DefaultCellStyle = DataGridViewCellStyle19
        Me.Cln_IdSanadTax.HeaderText = "شماره سند"
        Me.Cln_IdSanadTax.Name = "Cln_IdSanadTax"
        Me.Cln_IdSanadTax.Visible = False
        '
        'Cln_IdInCurrentPeriod
        '
        Me.Cln_IdInCurrentPeriod.DataPropertyName = "IdInCurrentPeriod"
        Me.Cln_IdInCurrentPeriod.HeaderText = "ش سند در مبدا"
        Me.Cln_IdInCurrentPeriod.Name = "Cln_IdInCurrentPeriod"
        Me.Cln_IdInCurrentPeriod.Width = 90
        '
        'Cln_IdInNewperiod
        '
        Me.Cln_IdInNewperiod.DataPropertyName = "IdInNewperiod"
        Me.Cln_IdInNewperiod.HeaderText = "ش سند در مقصد"
        Me.Cln_IdInNewperiod.Name = "Cln_IdInNewperiod"
        Me.Cln_IdInNewperiod.Width = 90
        '
        'Cln_DateTax
        '
        Me.Cln_DateTax.DataPropertyName = "D_date"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Cln_DateTax.DefaultCellStyle = DataGridViewCellStyle20
        Me.Cln_DateTax.HeaderText = "تاریخ"
        Me.Cln_DateTax.Name = "Cln_DateTax"
        Me.Cln_DateTax.Width = 85
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "TypeSanad"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle21
        Me.DataGridViewTextBoxColumn3.HeaderText = "نوع سند"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Width = 120
        '
        'DataGridViewTextBoxColumn4
        '
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle22
        Me.DataGridViewTextBoxColumn4.HeaderText = "بدهکار"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.Visible = False
        Me.DataGridViewTextBoxColumn4.Width = 85
        '
        'DataGridViewTextBoxColumn5
        '
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle23
        Me.DataGridViewTextBoxColumn5.HeaderText = "بستانکار"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.Visible = False
        Me.DataGridViewTextBoxColumn5.Width = 85
        '
        'Cln_SelectTax
        '
        Me.Cln_SelectTax.HeaderText = "انتخاب"
        Me.Cln_SelectTax.Name = "Cln_SelectTax"
        Me.Cln_SelectTax.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Cln_SelectTax.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Cln_SelectTax.Width = 50
        '
        'Cln_IdTypeSanadTax
        '
        Me.Cln_IdTypeSanadTax.DataPropertyName = "IdTypeSanad"
        Me.Cln_IdTypeSanadTax.HeaderText = "IdTypeSanadTax"
        Me.Cln_IdTypeSanadTax.Name = "Cln_IdTypeSanadTax"
        Me.Cln_IdTypeSanadTax.Visible = False
        '
        'Cln_TypeDestination
        '
        Me.Cln_TypeDestination.DataPropertyName = "TypeDestination"
        Me.Cln_TypeDestination.HeaderText = "TypeDestination"
        Me.Cln_TypeDestination.Name = "Cln_TypeDestination"
        Me.Cln_TypeDestination.Visible = False
        '
        'BtnTransfer
        '
        Me.BtnTransfer.BackgroundImage = CType(resources.GetObject("BtnTransfer.BackgroundImage"), System.Drawing.Image)
        Me.BtnTransfer.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.BtnTransfer.FlatAppearance.BorderSize = 0
        Me.BtnTransfer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnTransfer.Location = New System.Drawing.Point(517, 548)
        Me.BtnTransfer.Name = "BtnTransfer"
        Me.BtnTransfer.Size = New System.Drawing.Size(32, 30)
        Me.BtnTransfer.TabIndex = 2
        Me.BtnTransfer.UseVisualStyleBackColor = True
        '
        'BtnRoolBack
        '
        Me.BtnRoolBack.BackgroundImage = CType(resources.GetObject("BtnRoolBack.BackgroundImage"), System.Drawing.Image)
        Me.BtnRoolBack.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.BtnRoolBack.FlatAppearance.BorderSize = 0
        Me.BtnRoolBack.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnRoolBack.Location = New System.Drawing.Point(517, 585)
        Me.BtnRoolBack.Name = "BtnRoolBack"
        Me.BtnRoolBack.Size = New System.Drawing.Size(32, 30)
        Me.BtnRoolBack.TabIndex = 3
        Me.BtnRoolBack.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.txtTypeSanad)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.ChkSanad)
        Me.GroupBox3.Location = New System.Drawing.Point(917, 1)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox3.Size = New System.Drawing.Size(183, 59)
        Me.GroupBox3.TabIndex = 106
        Me.GroupBox3.TabStop = False
        '
        'txtTypeSanad
        '
        Me.txtTypeSanad.Enabled = False
        Me.txtTypeSanad.Location = New System.Drawing.Point(6, 22)
        Me.txtTypeSanad.Name = "txtTypeSanad"
        Me.txtTypeSanad.Size = New System.Drawing.Size(126, 27)
        Me.txtTypeSanad.TabIndex = 105
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(137, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 19)
        Me.Label1.TabIndex = 103
        Me.Label1.Text = "نوع سند"
        '
        'ChkSanad
        '
        Me.ChkSanad.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkSanad.AutoSize = True
        Me.ChkSanad.Location = New System.Drawing.Point(124, 0)
        Me.ChkSanad.Name = "ChkSanad"
        Me.ChkSanad.Size = New System.Drawing.Size(50, 23)
        Me.ChkSanad.TabIndex = 59
        Me.ChkSanad.Text = "اسناد"
        Me.ChkSanad.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.CmboListMon)
        Me.GroupBox5.Controls.Add(Me.ChkDate)
        Me.GroupBox5.Controls.Add(Me.btnShow)
        Me.GroupBox5.Controls.Add(Me.FarsiDate2)
        Me.GroupBox5.Controls.Add(Me.FarsiDate1)
        Me.GroupBox5.Controls.Add(Me.ChkTaDate)
        Me.GroupBox5.Controls.Add(Me.ChkAzDate)
        Me.GroupBox5.Location = New System.Drawing.Point(211, 1)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox5.Size = New System.Drawing.Size(287, 92)
        Me.GroupBox5.TabIndex = 107
        Me.GroupBox5.TabStop = False
        '
        'CmboListMon
        '
        Me.CmboListMon.Enabled = False
        Me.CmboListMon.FormattingEnabled = True
        Me.CmboListMon.Items.AddRange(New Object() {"فروردین", "اردیبهشت", "خرداد", "تیر", "مرداد", "شهریور", "مهر", "آبان", "آذر", "دی", "بهمن", "اسفند"})
        Me.CmboListMon.Location = New System.Drawing.Point(161, 18)
        Me.CmboListMon.Name = "CmboListMon"
        Me.CmboListMon.Size = New System.Drawing.Size(111, 27)
        Me.CmboListMon.TabIndex = 75
        '
        'ChkDate
        '
        Me.ChkDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkDate.AutoSize = True
        Me.ChkDate.Location = New System.Drawing.Point(178, 0)
        Me.ChkDate.Name = "ChkDate"
        Me.ChkDate.Size = New System.Drawing.Size(100, 23)
        Me.ChkDate.TabIndex = 59
        Me.ChkDate.Text = "محدودیت زمانی"
        Me.ChkDate.UseVisualStyleBackColor = True
        '
        'btnShow
        '
        Me.btnShow.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnShow.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnShow.Location = New System.Drawing.Point(161, 53)
        Me.btnShow.Name = "btnShow"
        Me.btnShow.Size = New System.Drawing.Size(111, 28)
        Me.btnShow.TabIndex = 109
        Me.btnShow.Text = "نمایش"
        Me.btnShow.UseVisualStyleBackColor = False
        '
        'FarsiDate2
        '
        Me.FarsiDate2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FarsiDate2.Enabled = False
        Me.FarsiDate2.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FarsiDate2.Location = New System.Drawing.Point(4, 54)
        Me.FarsiDate2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FarsiDate2.Name = "FarsiDate2"
        Me.FarsiDate2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FarsiDate2.Size = New System.Drawing.Size(94, 29)
        Me.FarsiDate2.TabIndex = 30
        Me.FarsiDate2.ThisText = Nothing
        '
        'FarsiDate1
        '
        Me.FarsiDate1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FarsiDate1.Enabled = False
        Me.FarsiDate1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FarsiDate1.Location = New System.Drawing.Point(4, 19)
        Me.FarsiDate1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FarsiDate1.Name = "FarsiDate1"
        Me.FarsiDate1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FarsiDate1.Size = New System.Drawing.Size(94, 29)
        Me.FarsiDate1.TabIndex = 31
        Me.FarsiDate1.ThisText = Nothing
        '
        'ChkTaDate
        '
        Me.ChkTaDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkTaDate.AutoSize = True
        Me.ChkTaDate.Enabled = False
        Me.ChkTaDate.Location = New System.Drawing.Point(105, 58)
        Me.ChkTaDate.Name = "ChkTaDate"
        Me.ChkTaDate.Size = New System.Drawing.Size(34, 23)
        Me.ChkTaDate.TabIndex = 33
        Me.ChkTaDate.Text = "تا"
        Me.ChkTaDate.UseVisualStyleBackColor = True
        '
        'ChkAzDate
        '
        Me.ChkAzDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkAzDate.AutoSize = True
        Me.ChkAzDate.Enabled = False
        Me.ChkAzDate.Location = New System.Drawing.Point(105, 22)
        Me.ChkAzDate.Name = "ChkAzDate"
        Me.ChkAzDate.Size = New System.Drawing.Size(35, 23)
        Me.ChkAzDate.TabIndex = 32
        Me.ChkAzDate.Text = "از"
        Me.ChkAzDate.UseVisualStyleBackColor = True
        '
        'GpBoxTaxPeriod
        '
        Me.GpBoxTaxPeriod.Controls.Add(Me.CmbPeriod)
        Me.GpBoxTaxPeriod.Controls.Add(Me.Label5)
        Me.GpBoxTaxPeriod.Controls.Add(Me.CmbAccount)
        Me.GpBoxTaxPeriod.Controls.Add(Me.Label4)
        Me.GpBoxTaxPeriod.Location = New System.Drawing.Point(5, 1)
        Me.GpBoxTaxPeriod.Name = "GpBoxTaxPeriod"
        Me.GpBoxTaxPeriod.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GpBoxTaxPeriod.Size = New System.Drawing.Size(201, 92)
        Me.GpBoxTaxPeriod.TabIndex = 108
        Me.GpBoxTaxPeriod.TabStop = False
        Me.GpBoxTaxPeriod.Text = "دوره مالیاتی مقصد"
        '
        'CmbPeriod
        '
        Me.CmbPeriod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbPeriod.FormattingEnabled = True
        Me.CmbPeriod.Location = New System.Drawing.Point(7, 55)
        Me.CmbPeriod.Name = "CmbPeriod"
        Me.CmbPeriod.Size = New System.Drawing.Size(119, 27)
        Me.CmbPeriod.TabIndex = 109
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(132, 63)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(51, 19)
        Me.Label5.TabIndex = 110
        Me.Label5.Text = "دوره مالی"
        '
        'CmbAccount
        '
        Me.CmbAccount.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbAccount.FormattingEnabled = True
        Me.CmbAccount.Location = New System.Drawing.Point(7, 16)
        Me.CmbAccount.Name = "CmbAccount"
        Me.CmbAccount.Size = New System.Drawing.Size(119, 27)
        Me.CmbAccount.TabIndex = 109
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(129, 19)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(66, 19)
        Me.Label4.TabIndex = 110
        Me.Label4.Text = "نام حسابداری"
        '
        'BtnSendDefine
        '
        Me.BtnSendDefine.BackgroundImage = CType(resources.GetObject("BtnSendDefine.BackgroundImage"), System.Drawing.Image)
        Me.BtnSendDefine.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.BtnSendDefine.FlatAppearance.BorderSize = 0
        Me.BtnSendDefine.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSendDefine.Location = New System.Drawing.Point(513, 281)
        Me.BtnSendDefine.Name = "BtnSendDefine"
        Me.BtnSendDefine.Size = New System.Drawing.Size(32, 30)
        Me.BtnSendDefine.TabIndex = 109
        Me.BtnSendDefine.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(509, 264)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 19)
        Me.Label2.TabIndex = 111
        Me.Label2.Text = "تعاریف"
        '
        'BtnSetting
        '
        Me.BtnSetting.BackgroundImage = CType(resources.GetObject("BtnSetting.BackgroundImage"), System.Drawing.Image)
        Me.BtnSetting.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.BtnSetting.FlatAppearance.BorderSize = 0
        Me.BtnSetting.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSetting.Location = New System.Drawing.Point(517, 214)
        Me.BtnSetting.Name = "BtnSetting"
        Me.BtnSetting.Size = New System.Drawing.Size(32, 30)
        Me.BtnSetting.TabIndex = 112
        Me.BtnSetting.UseVisualStyleBackColor = True
        '
        'BtnRefresh
        '
        Me.BtnRefresh.BackgroundImage = CType(resources.GetObject("BtnRefresh.BackgroundImage"), System.Drawing.Image)
        Me.BtnRefresh.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.BtnRefresh.FlatAppearance.BorderSize = 0
        Me.BtnRefresh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnRefresh.Location = New System.Drawing.Point(519, 441)
        Me.BtnRefresh.Name = "BtnRefresh"
        Me.BtnRefresh.Size = New System.Drawing.Size(32, 30)
        Me.BtnRefresh.TabIndex = 113
        Me.BtnRefresh.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(506, 381)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 19)
        Me.Label3.TabIndex = 114
        Me.Label3.Text = "بروزرسانی"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(507, 188)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(46, 19)
        Me.Label6.TabIndex = 115
        Me.Label6.Text = "تنظیمات"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(522, 400)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(30, 19)
        Me.Label7.TabIndex = 116
        Me.Label7.Text = "کالا و"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(503, 419)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(64, 19)
        Me.Label8.TabIndex = 117
        Me.Label8.Text = "طرف حساب"
        '
        'ChkUpdatePeopleValue
        '
        Me.ChkUpdatePeopleValue.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkUpdatePeopleValue.AutoSize = True
        Me.ChkUpdatePeopleValue.Location = New System.Drawing.Point(724, 61)
        Me.ChkUpdatePeopleValue.Name = "ChkUpdatePeopleValue"
        Me.ChkUpdatePeopleValue.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkUpdatePeopleValue.Size = New System.Drawing.Size(371, 23)
        Me.ChkUpdatePeopleValue.TabIndex = 118
        Me.ChkUpdatePeopleValue.Text = "اطلاعات طرف حساب های یکسان در دوره مقصد با  دوره مبدا همسان سازی شود "
        Me.ChkUpdatePeopleValue.UseVisualStyleBackColor = True
        '
        'ChkUpdatePrimaryKala
        '
        Me.ChkUpdatePrimaryKala.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkUpdatePrimaryKala.AutoSize = True
        Me.ChkUpdatePrimaryKala.Location = New System.Drawing.Point(750, 126)
        Me.ChkUpdatePrimaryKala.Name = "ChkUpdatePrimaryKala"
        Me.ChkUpdatePrimaryKala.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkUpdatePrimaryKala.Size = New System.Drawing.Size(345, 23)
        Me.ChkUpdatePrimaryKala.TabIndex = 119
        Me.ChkUpdatePrimaryKala.Text = "اطلاعات اول دوره کالا در مبدا جایگزین اطلاعات اول دوره کالا در مقصد شود"
        Me.ChkUpdatePrimaryKala.UseVisualStyleBackColor = True
        '
        'ChkUpdateSetting
        '
        Me.ChkUpdateSetting.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkUpdateSetting.AutoSize = True
        Me.ChkUpdateSetting.Location = New System.Drawing.Point(665, 104)
        Me.ChkUpdateSetting.Name = "ChkUpdateSetting"
        Me.ChkUpdateSetting.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkUpdateSetting.Size = New System.Drawing.Size(430, 23)
        Me.ChkUpdateSetting.TabIndex = 120
        Me.ChkUpdateSetting.Text = "تنظیمات  سیستم و کاربر و مشخصات شرکت در مقصد  مجدد با اطلاعات مبدا  بروز رسانی ش" &
    "ود"
        Me.ChkUpdateSetting.UseVisualStyleBackColor = True
        '
        'ChkOficialFactor
        '
        Me.ChkOficialFactor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkOficialFactor.AutoSize = True
        Me.ChkOficialFactor.Location = New System.Drawing.Point(12, 145)
        Me.ChkOficialFactor.Name = "ChkOficialFactor"
        Me.ChkOficialFactor.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkOficialFactor.Size = New System.Drawing.Size(100, 23)
        Me.ChkOficialFactor.TabIndex = 121
        Me.ChkOficialFactor.Text = "فاکتورهای رسمی"
        Me.ChkOficialFactor.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.TxtPeople)
        Me.GroupBox4.Controls.Add(Me.ChkPeople)
        Me.GroupBox4.Controls.Add(Me.TxtIdPeople)
        Me.GroupBox4.Location = New System.Drawing.Point(724, 1)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox4.Size = New System.Drawing.Size(186, 59)
        Me.GroupBox4.TabIndex = 122
        Me.GroupBox4.TabStop = False
        '
        'TxtPeople
        '
        Me.TxtPeople.Location = New System.Drawing.Point(15, 19)
        Me.TxtPeople.Name = "TxtPeople"
        Me.TxtPeople.Size = New System.Drawing.Size(165, 27)
        Me.TxtPeople.TabIndex = 1
        '
        'ChkPeople
        '
        Me.ChkPeople.AutoSize = True
        Me.ChkPeople.Location = New System.Drawing.Point(86, 0)
        Me.ChkPeople.Name = "ChkPeople"
        Me.ChkPeople.Size = New System.Drawing.Size(83, 23)
        Me.ChkPeople.TabIndex = 0
        Me.ChkPeople.Text = "طرف حساب"
        Me.ChkPeople.UseVisualStyleBackColor = True
        '
        'TxtIdPeople
        '
        Me.TxtIdPeople.Location = New System.Drawing.Point(53, 19)
        Me.TxtIdPeople.Name = "TxtIdPeople"
        Me.TxtIdPeople.Size = New System.Drawing.Size(100, 27)
        Me.TxtIdPeople.TabIndex = 2
        Me.TxtIdPeople.Visible = False
        '
        'GrpTransferType
        '
        Me.GrpTransferType.Controls.Add(Me.RdBtnCopy)
        Me.GrpTransferType.Controls.Add(Me.RdBtnInsert)
        Me.GrpTransferType.Location = New System.Drawing.Point(5, 94)
        Me.GrpTransferType.Name = "GrpTransferType"
        Me.GrpTransferType.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GrpTransferType.Size = New System.Drawing.Size(111, 45)
        Me.GrpTransferType.TabIndex = 123
        Me.GrpTransferType.TabStop = False
        Me.GrpTransferType.Text = "شیوه انتقال"
        '
        'RdBtnCopy
        '
        Me.RdBtnCopy.AutoSize = True
        Me.RdBtnCopy.Location = New System.Drawing.Point(57, 17)
        Me.RdBtnCopy.Name = "RdBtnCopy"
        Me.RdBtnCopy.Size = New System.Drawing.Size(43, 23)
        Me.RdBtnCopy.TabIndex = 1
        Me.RdBtnCopy.Text = "کپی"
        Me.RdBtnCopy.UseVisualStyleBackColor = True
        '
        'RdBtnInsert
        '
        Me.RdBtnInsert.AutoSize = True
        Me.RdBtnInsert.Checked = True
        Me.RdBtnInsert.Location = New System.Drawing.Point(5, 17)
        Me.RdBtnInsert.Name = "RdBtnInsert"
        Me.RdBtnInsert.Size = New System.Drawing.Size(46, 23)
        Me.RdBtnInsert.TabIndex = 0
        Me.RdBtnInsert.TabStop = True
        Me.RdBtnInsert.Text = "درج"
        Me.RdBtnInsert.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(1048, 145)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox1.Size = New System.Drawing.Size(47, 23)
        Me.CheckBox1.TabIndex = 124
        Me.CheckBox1.Text = "همه"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(448, 147)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox2.Size = New System.Drawing.Size(47, 23)
        Me.CheckBox2.TabIndex = 125
        Me.CheckBox2.Text = "همه"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.ChkBankBox)
        Me.GroupBox7.Controls.Add(Me.RdBtnBox)
        Me.GroupBox7.Controls.Add(Me.Txt_Bnk_Box)
        Me.GroupBox7.Controls.Add(Me.RdBtnBank)
        Me.GroupBox7.Controls.Add(Me.Txt_Id_Bnk_Box)
        Me.GroupBox7.Location = New System.Drawing.Point(507, 1)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox7.Size = New System.Drawing.Size(211, 70)
        Me.GroupBox7.TabIndex = 126
        Me.GroupBox7.TabStop = False
        '
        'ChkBankBox
        '
        Me.ChkBankBox.AutoSize = True
        Me.ChkBankBox.Location = New System.Drawing.Point(120, 0)
        Me.ChkBankBox.Name = "ChkBankBox"
        Me.ChkBankBox.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkBankBox.Size = New System.Drawing.Size(85, 23)
        Me.ChkBankBox.TabIndex = 127
        Me.ChkBankBox.Text = "بانک/صندوق"
        Me.ChkBankBox.UseVisualStyleBackColor = True
        '
        'RdBtnBox
        '
        Me.RdBtnBox.AutoSize = True
        Me.RdBtnBox.Enabled = False
        Me.RdBtnBox.Location = New System.Drawing.Point(146, 41)
        Me.RdBtnBox.Name = "RdBtnBox"
        Me.RdBtnBox.Size = New System.Drawing.Size(59, 23)
        Me.RdBtnBox.TabIndex = 1
        Me.RdBtnBox.Text = "صندوق"
        Me.RdBtnBox.UseVisualStyleBackColor = True
        '
        'Txt_Bnk_Box
        '
        Me.Txt_Bnk_Box.Enabled = False
        Me.Txt_Bnk_Box.Location = New System.Drawing.Point(6, 26)
        Me.Txt_Bnk_Box.Name = "Txt_Bnk_Box"
        Me.Txt_Bnk_Box.Size = New System.Drawing.Size(134, 27)
        Me.Txt_Bnk_Box.TabIndex = 127
        '
        'RdBtnBank
        '
        Me.RdBtnBank.AutoSize = True
        Me.RdBtnBank.Checked = True
        Me.RdBtnBank.Enabled = False
        Me.RdBtnBank.Location = New System.Drawing.Point(157, 19)
        Me.RdBtnBank.Name = "RdBtnBank"
        Me.RdBtnBank.Size = New System.Drawing.Size(48, 23)
        Me.RdBtnBank.TabIndex = 0
        Me.RdBtnBank.TabStop = True
        Me.RdBtnBank.Text = "بانک"
        Me.RdBtnBank.UseVisualStyleBackColor = True
        '
        'Txt_Id_Bnk_Box
        '
        Me.Txt_Id_Bnk_Box.Location = New System.Drawing.Point(41, 26)
        Me.Txt_Id_Bnk_Box.Name = "Txt_Id_Bnk_Box"
        Me.Txt_Id_Bnk_Box.Size = New System.Drawing.Size(72, 27)
        Me.Txt_Id_Bnk_Box.TabIndex = 128
        Me.Txt_Id_Bnk_Box.Visible = False
        '
        'ChkUpdatekalaValue
        '
        Me.ChkUpdatekalaValue.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkUpdatekalaValue.AutoSize = True
        Me.ChkUpdatekalaValue.Location = New System.Drawing.Point(767, 82)
        Me.ChkUpdatekalaValue.Name = "ChkUpdatekalaValue"
        Me.ChkUpdatekalaValue.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkUpdatekalaValue.Size = New System.Drawing.Size(328, 23)
        Me.ChkUpdatekalaValue.TabIndex = 127
        Me.ChkUpdatekalaValue.Text = "اطلاعات کالاهای یکسان در دوره مقصد با  دوره مبدا همسان سازی شود "
        Me.ChkUpdatekalaValue.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.TxtIdSanad)
        Me.GroupBox6.Controls.Add(Me.RdBtnMaghsad)
        Me.GroupBox6.Controls.Add(Me.RdBtnMabda)
        Me.GroupBox6.Controls.Add(Me.ChkIdSanad)
        Me.GroupBox6.Location = New System.Drawing.Point(122, 99)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox6.Size = New System.Drawing.Size(200, 69)
        Me.GroupBox6.TabIndex = 128
        Me.GroupBox6.TabStop = False
        '
        'TxtIdSanad
        '
        Me.TxtIdSanad.Enabled = False
        Me.TxtIdSanad.Location = New System.Drawing.Point(76, 25)
        Me.TxtIdSanad.Name = "TxtIdSanad"
        Me.TxtIdSanad.Size = New System.Drawing.Size(111, 27)
        Me.TxtIdSanad.TabIndex = 3
        '
        'RdBtnMaghsad
        '
        Me.RdBtnMaghsad.AutoSize = True
        Me.RdBtnMaghsad.Enabled = False
        Me.RdBtnMaghsad.Location = New System.Drawing.Point(8, 40)
        Me.RdBtnMaghsad.Name = "RdBtnMaghsad"
        Me.RdBtnMaghsad.Size = New System.Drawing.Size(54, 23)
        Me.RdBtnMaghsad.TabIndex = 2
        Me.RdBtnMaghsad.Text = "مقصد"
        Me.RdBtnMaghsad.UseVisualStyleBackColor = True
        '
        'RdBtnMabda
        '
        Me.RdBtnMabda.AutoSize = True
        Me.RdBtnMabda.Checked = True
        Me.RdBtnMabda.Enabled = False
        Me.RdBtnMabda.Location = New System.Drawing.Point(12, 12)
        Me.RdBtnMabda.Name = "RdBtnMabda"
        Me.RdBtnMabda.Size = New System.Drawing.Size(45, 23)
        Me.RdBtnMabda.TabIndex = 1
        Me.RdBtnMabda.TabStop = True
        Me.RdBtnMabda.Text = "مبدا"
        Me.RdBtnMabda.UseVisualStyleBackColor = True
        '
        'ChkIdSanad
        '
        Me.ChkIdSanad.AutoSize = True
        Me.ChkIdSanad.Location = New System.Drawing.Point(114, 0)
        Me.ChkIdSanad.Name = "ChkIdSanad"
        Me.ChkIdSanad.Size = New System.Drawing.Size(77, 23)
        Me.ChkIdSanad.TabIndex = 0
        Me.ChkIdSanad.Text = "شماره سند"
        Me.ChkIdSanad.UseVisualStyleBackColor = True
        '
        'BtnSendChk
        '
        Me.BtnSendChk.BackgroundImage = CType(resources.GetObject("BtnSendChk.BackgroundImage"), System.Drawing.Image)
        Me.BtnSendChk.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.BtnSendChk.FlatAppearance.BorderSize = 0
        Me.BtnSendChk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSendChk.Location = New System.Drawing.Point(516, 336)
        Me.BtnSendChk.Name = "BtnSendChk"
        Me.BtnSendChk.Size = New System.Drawing.Size(32, 30)
        Me.BtnSendChk.TabIndex = 129
        Me.BtnSendChk.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(496, 314)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(66, 19)
        Me.Label9.TabIndex = 130
        Me.Label9.Text = "چک اول دوره"
        '
        'ChkSellToBuy
        '
        Me.ChkSellToBuy.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkSellToBuy.AutoSize = True
        Me.ChkSellToBuy.Location = New System.Drawing.Point(520, 147)
        Me.ChkSellToBuy.Name = "ChkSellToBuy"
        Me.ChkSellToBuy.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkSellToBuy.Size = New System.Drawing.Size(179, 23)
        Me.ChkSellToBuy.TabIndex = 131
        Me.ChkSellToBuy.Text = "انتقال فاکتور فروش به صورت خرید"
        Me.ChkSellToBuy.UseVisualStyleBackColor = True
        Me.ChkSellToBuy.Visible = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1.Location = New System.Drawing.Point(467, 94)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(153, 27)
        Me.Button1.TabIndex = 110
        Me.Button1.Text = "باز ارسال چک دریافت و پرداخت"
        Me.Button1.UseVisualStyleBackColor = False
        Me.Button1.Visible = False
        '
        'Btn_ListErorrTransfer
        '
        Me.Btn_ListErorrTransfer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Btn_ListErorrTransfer.BackColor = System.Drawing.Color.Transparent
        Me.Btn_ListErorrTransfer.BackgroundImage = CType(resources.GetObject("Btn_ListErorrTransfer.BackgroundImage"), System.Drawing.Image)
        Me.Btn_ListErorrTransfer.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Btn_ListErorrTransfer.FlatAppearance.BorderSize = 0
        Me.Btn_ListErorrTransfer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn_ListErorrTransfer.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Btn_ListErorrTransfer.Location = New System.Drawing.Point(507, 486)
        Me.Btn_ListErorrTransfer.Name = "Btn_ListErorrTransfer"
        Me.Btn_ListErorrTransfer.Size = New System.Drawing.Size(27, 29)
        Me.Btn_ListErorrTransfer.TabIndex = 25
        Me.Btn_ListErorrTransfer.UseVisualStyleBackColor = False
        '
        'LblCount_Erorr
        '
        Me.LblCount_Erorr.AutoSize = True
        Me.LblCount_Erorr.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.LblCount_Erorr.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LblCount_Erorr.Location = New System.Drawing.Point(540, 492)
        Me.LblCount_Erorr.Name = "LblCount_Erorr"
        Me.LblCount_Erorr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblCount_Erorr.Size = New System.Drawing.Size(17, 19)
        Me.LblCount_Erorr.TabIndex = 4
        Me.LblCount_Erorr.Text = "0"
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("B Traffic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label10.Location = New System.Drawing.Point(505, 517)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(60, 24)
        Me.Label10.TabIndex = 3
        Me.Label10.Text = "خطا انتقال"
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button2.Location = New System.Drawing.Point(467, 122)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(155, 27)
        Me.Button2.TabIndex = 132
        Me.Button2.Text = "باز ارسال چک اول دوره"
        Me.Button2.UseVisualStyleBackColor = False
        Me.Button2.Visible = False
        '
        'FrmTransferSanadToTaxPeriod
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1104, 701)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.LblCount_Erorr)
        Me.Controls.Add(Me.Btn_ListErorrTransfer)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.ChkSellToBuy)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.BtnSendChk)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.ChkUpdatekalaValue)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.GrpTransferType)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.ChkOficialFactor)
        Me.Controls.Add(Me.ChkUpdateSetting)
        Me.Controls.Add(Me.ChkUpdatePrimaryKala)
        Me.Controls.Add(Me.ChkUpdatePeopleValue)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.BtnRefresh)
        Me.Controls.Add(Me.BtnSetting)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.BtnSendDefine)
        Me.Controls.Add(Me.GpBoxTaxPeriod)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.BtnRoolBack)
        Me.Controls.Add(Me.BtnTransfer)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Bold)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmTransferSanadToTaxPeriod"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "انتخاب و انتقال اسناد به دوره مالی"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.DGVCurrent, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.DGVTransfer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GpBoxTaxPeriod.ResumeLayout(False)
        Me.GpBoxTaxPeriod.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GrpTransferType.ResumeLayout(False)
        Me.GrpTransferType.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
