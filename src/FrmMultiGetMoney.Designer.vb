Partial Class FrmMultiGetMoney
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMultiGetMoney))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TxtDriverName = New System.Windows.Forms.TextBox()
        Me.TxtReciverName = New System.Windows.Forms.TextBox()
        Me.LblDriver = New System.Windows.Forms.Label()
        Me.LblReciver = New System.Windows.Forms.Label()
        Me.ChkPrinResid = New System.Windows.Forms.CheckBox()
        Me.FarsiDate1 = New FarsiDate.FarsiDate()
        Me.LblDate = New System.Windows.Forms.Label()
        Me.TxtExitFactor = New System.Windows.Forms.TextBox()
        Me.LblExitFactor = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.LEdit = New System.Windows.Forms.TextBox()
        Me.LOk = New System.Windows.Forms.TextBox()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnCancle = New System.Windows.Forms.Button()
        Me.Traz = New CYVOVO.Traz()
        Me.TrazBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtMonCash = New System.Windows.Forms.TextBox()
        Me.TxtMonHavaleh = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtMonchk = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtMonDiscount = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtMandeh = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Cln_IdFactor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_SellKhales = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_PeopleName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Mandeh = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_TypeResid = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Cln_ManualSanad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_BoxName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_MonCash = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_DarsadCash = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_DescCash = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_NameBankHavaleh = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_MonHavaleh = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_FollowUpNumber = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_DescHavaleh = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_MonChk = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_DescChk = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_MonDiscount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_DarsadDiscount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_DescDiscount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_SumMonGet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Promise = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.Cln_AllDesc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_LLimit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_IdBank = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_IdPeople = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_IdSanad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_IdBox = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Inserted = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Remain = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_IdPos = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Traz, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrazBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.TxtDriverName)
        Me.GroupBox1.Controls.Add(Me.TxtReciverName)
        Me.GroupBox1.Controls.Add(Me.LblDriver)
        Me.GroupBox1.Controls.Add(Me.LblReciver)
        Me.GroupBox1.Controls.Add(Me.ChkPrinResid)
        Me.GroupBox1.Controls.Add(Me.FarsiDate1)
        Me.GroupBox1.Controls.Add(Me.LblDate)
        Me.GroupBox1.Controls.Add(Me.TxtExitFactor)
        Me.GroupBox1.Controls.Add(Me.LblExitFactor)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 2)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox1.Size = New System.Drawing.Size(1095, 70)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'TxtDriverName
        '
        Me.TxtDriverName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtDriverName.BackColor = System.Drawing.Color.White
        Me.TxtDriverName.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.TxtDriverName.Location = New System.Drawing.Point(280, 24)
        Me.TxtDriverName.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.TxtDriverName.Name = "TxtDriverName"
        Me.TxtDriverName.ReadOnly = True
        Me.TxtDriverName.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtDriverName.Size = New System.Drawing.Size(140, 29)
        Me.TxtDriverName.TabIndex = 55
        Me.TxtDriverName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtReciverName
        '
        Me.TxtReciverName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtReciverName.BackColor = System.Drawing.Color.White
        Me.TxtReciverName.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.TxtReciverName.Location = New System.Drawing.Point(484, 24)
        Me.TxtReciverName.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.TxtReciverName.Name = "TxtReciverName"
        Me.TxtReciverName.ReadOnly = True
        Me.TxtReciverName.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtReciverName.Size = New System.Drawing.Size(140, 29)
        Me.TxtReciverName.TabIndex = 54
        Me.TxtReciverName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LblDriver
        '
        Me.LblDriver.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblDriver.AutoSize = True
        Me.LblDriver.Location = New System.Drawing.Point(423, 27)
        Me.LblDriver.Name = "LblDriver"
        Me.LblDriver.Size = New System.Drawing.Size(46, 21)
        Me.LblDriver.TabIndex = 36
        Me.LblDriver.Text = "راننده :"
        '
        'LblReciver
        '
        Me.LblReciver.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblReciver.AutoSize = True
        Me.LblReciver.Location = New System.Drawing.Point(628, 27)
        Me.LblReciver.Name = "LblReciver"
        Me.LblReciver.Size = New System.Drawing.Size(40, 21)
        Me.LblReciver.TabIndex = 34
        Me.LblReciver.Text = "موزع :"
        '
        'ChkPrinResid
        '
        Me.ChkPrinResid.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkPrinResid.AutoSize = True
        Me.ChkPrinResid.Location = New System.Drawing.Point(180, 24)
        Me.ChkPrinResid.Name = "ChkPrinResid"
        Me.ChkPrinResid.Size = New System.Drawing.Size(81, 25)
        Me.ChkPrinResid.TabIndex = 33
        Me.ChkPrinResid.Text = "چاپ رسید"
        Me.ChkPrinResid.UseVisualStyleBackColor = True
        Me.ChkPrinResid.Visible = False
        '
        'FarsiDate1
        '
        Me.FarsiDate1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FarsiDate1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FarsiDate1.Location = New System.Drawing.Point(679, 24)
        Me.FarsiDate1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FarsiDate1.Name = "FarsiDate1"
        Me.FarsiDate1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FarsiDate1.Size = New System.Drawing.Size(115, 29)
        Me.FarsiDate1.TabIndex = 32
        Me.FarsiDate1.ThisText = Nothing
        '
        'LblDate
        '
        Me.LblDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblDate.AutoSize = True
        Me.LblDate.Location = New System.Drawing.Point(798, 29)
        Me.LblDate.Name = "LblDate"
        Me.LblDate.Size = New System.Drawing.Size(41, 21)
        Me.LblDate.TabIndex = 6
        Me.LblDate.Text = "تاریخ :"
        '
        'TxtExitFactor
        '
        Me.TxtExitFactor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtExitFactor.Location = New System.Drawing.Point(853, 24)
        Me.TxtExitFactor.Name = "TxtExitFactor"
        Me.TxtExitFactor.Size = New System.Drawing.Size(149, 29)
        Me.TxtExitFactor.TabIndex = 1
        Me.TxtExitFactor.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LblExitFactor
        '
        Me.LblExitFactor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblExitFactor.AutoSize = True
        Me.LblExitFactor.Location = New System.Drawing.Point(1006, 29)
        Me.LblExitFactor.Name = "LblExitFactor"
        Me.LblExitFactor.Size = New System.Drawing.Size(82, 21)
        Me.LblExitFactor.TabIndex = 0
        Me.LblExitFactor.Text = "شماره خروجی :"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.DGV)
        Me.GroupBox2.Controls.Add(Me.LEdit)
        Me.GroupBox2.Controls.Add(Me.LOk)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 80)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox2.Size = New System.Drawing.Size(1095, 475)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_IdFactor, Me.Cln_SellKhales, Me.Cln_PeopleName, Me.Cln_Mandeh, Me.Cln_TypeResid, Me.Cln_ManualSanad, Me.Cln_BoxName, Me.Cln_MonCash, Me.Cln_DarsadCash, Me.Cln_DescCash, Me.Cln_NameBankHavaleh, Me.Cln_MonHavaleh, Me.Cln_FollowUpNumber, Me.Cln_DescHavaleh, Me.Cln_MonChk, Me.Cln_DescChk, Me.Cln_MonDiscount, Me.Cln_DarsadDiscount, Me.Cln_DescDiscount, Me.Cln_SumMonGet, Me.Cln_Promise, Me.Cln_AllDesc, Me.Cln_LLimit, Me.Cln_IdBank, Me.Cln_IdPeople, Me.Cln_IdSanad, Me.Cln_IdBox, Me.Cln_Inserted, Me.Cln_Remain, Me.Cln_IdPos})
        Me.DGV.Location = New System.Drawing.Point(6, 20)
        Me.DGV.Name = "DGV"
        Me.DGV.Size = New System.Drawing.Size(1082, 449)
        Me.DGV.TabIndex = 0
        '
        'LEdit
        '
        Me.LEdit.Location = New System.Drawing.Point(370, 233)
        Me.LEdit.Name = "LEdit"
        Me.LEdit.Size = New System.Drawing.Size(100, 29)
        Me.LEdit.TabIndex = 1
        '
        'LOk
        '
        Me.LOk.Location = New System.Drawing.Point(425, 198)
        Me.LOk.Name = "LOk"
        Me.LOk.Size = New System.Drawing.Size(100, 29)
        Me.LOk.TabIndex = 2
        Me.LOk.Visible = False
        '
        'BtnSave
        '
        Me.BtnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSave.Location = New System.Drawing.Point(1004, 564)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(88, 30)
        Me.BtnSave.TabIndex = 99
        Me.BtnSave.Text = "ثبت"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'BtnCancle
        '
        Me.BtnCancle.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnCancle.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnCancle.Location = New System.Drawing.Point(910, 564)
        Me.BtnCancle.Name = "BtnCancle"
        Me.BtnCancle.Size = New System.Drawing.Size(88, 30)
        Me.BtnCancle.TabIndex = 100
        Me.BtnCancle.Text = "انصراف"
        Me.BtnCancle.UseVisualStyleBackColor = True
        '
        'Traz
        '
        Me.Traz.DataSetName = "Traz"
        Me.Traz.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'TrazBindingSource
        '
        Me.TrazBindingSource.DataSource = Me.Traz
        Me.TrazBindingSource.Position = 0
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.Location = New System.Drawing.Point(619, 568)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(50, 21)
        Me.Label1.TabIndex = 108
        Me.Label1.Text = "مبلغ نقد"
        '
        'TxtMonCash
        '
        Me.TxtMonCash.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtMonCash.BackColor = System.Drawing.SystemColors.Window
        Me.TxtMonCash.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtMonCash.Location = New System.Drawing.Point(522, 563)
        Me.TxtMonCash.MaxLength = 50
        Me.TxtMonCash.Name = "TxtMonCash"
        Me.TxtMonCash.ReadOnly = True
        Me.TxtMonCash.ShortcutsEnabled = False
        Me.TxtMonCash.Size = New System.Drawing.Size(97, 29)
        Me.TxtMonCash.TabIndex = 110
        Me.TxtMonCash.Text = "0"
        Me.TxtMonCash.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtMonHavaleh
        '
        Me.TxtMonHavaleh.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtMonHavaleh.BackColor = System.Drawing.SystemColors.Window
        Me.TxtMonHavaleh.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtMonHavaleh.Location = New System.Drawing.Point(355, 563)
        Me.TxtMonHavaleh.MaxLength = 50
        Me.TxtMonHavaleh.Name = "TxtMonHavaleh"
        Me.TxtMonHavaleh.ReadOnly = True
        Me.TxtMonHavaleh.ShortcutsEnabled = False
        Me.TxtMonHavaleh.Size = New System.Drawing.Size(97, 29)
        Me.TxtMonHavaleh.TabIndex = 112
        Me.TxtMonHavaleh.Text = "0"
        Me.TxtMonHavaleh.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.Location = New System.Drawing.Point(452, 568)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label2.Size = New System.Drawing.Size(56, 21)
        Me.Label2.TabIndex = 111
        Me.Label2.Text = "مبلغ حواله"
        '
        'TxtMonchk
        '
        Me.TxtMonchk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtMonchk.BackColor = System.Drawing.SystemColors.Window
        Me.TxtMonchk.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtMonchk.Location = New System.Drawing.Point(200, 562)
        Me.TxtMonchk.MaxLength = 50
        Me.TxtMonchk.Name = "TxtMonchk"
        Me.TxtMonchk.ReadOnly = True
        Me.TxtMonchk.ShortcutsEnabled = False
        Me.TxtMonchk.Size = New System.Drawing.Size(97, 29)
        Me.TxtMonchk.TabIndex = 114
        Me.TxtMonchk.Text = "0"
        Me.TxtMonchk.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.Location = New System.Drawing.Point(296, 567)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3.Size = New System.Drawing.Size(52, 21)
        Me.Label3.TabIndex = 113
        Me.Label3.Text = "مبلغ چک"
        '
        'TxtMonDiscount
        '
        Me.TxtMonDiscount.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtMonDiscount.BackColor = System.Drawing.SystemColors.Window
        Me.TxtMonDiscount.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtMonDiscount.Location = New System.Drawing.Point(17, 560)
        Me.TxtMonDiscount.MaxLength = 50
        Me.TxtMonDiscount.Name = "TxtMonDiscount"
        Me.TxtMonDiscount.ReadOnly = True
        Me.TxtMonDiscount.ShortcutsEnabled = False
        Me.TxtMonDiscount.Size = New System.Drawing.Size(97, 29)
        Me.TxtMonDiscount.TabIndex = 116
        Me.TxtMonDiscount.Text = "0"
        Me.TxtMonDiscount.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label4.Location = New System.Drawing.Point(111, 565)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label4.Size = New System.Drawing.Size(69, 21)
        Me.Label4.TabIndex = 115
        Me.Label4.Text = "مبلغ تخفیف "
        '
        'TxtMandeh
        '
        Me.TxtMandeh.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtMandeh.BackColor = System.Drawing.SystemColors.Window
        Me.TxtMandeh.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtMandeh.Location = New System.Drawing.Point(685, 565)
        Me.TxtMandeh.MaxLength = 50
        Me.TxtMandeh.Name = "TxtMandeh"
        Me.TxtMandeh.ReadOnly = True
        Me.TxtMandeh.ShortcutsEnabled = False
        Me.TxtMandeh.Size = New System.Drawing.Size(92, 29)
        Me.TxtMandeh.TabIndex = 118
        Me.TxtMandeh.Text = "0"
        Me.TxtMandeh.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label5.Location = New System.Drawing.Point(790, 570)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label5.Size = New System.Drawing.Size(37, 21)
        Me.Label5.TabIndex = 117
        Me.Label5.Text = "مانده"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.Transparent
        Me.StatusStrip1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 599)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.ManagerRenderMode
        Me.StatusStrip1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StatusStrip1.Size = New System.Drawing.Size(1109, 29)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 119
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel1.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(99, 24)
        Me.ToolStripStatusLabel1.Text = "F4 حذف حواله بانکی"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.ForeColor = System.Drawing.Color.Blue
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(363, 24)
        Me.ToolStripStatusLabel2.Text = ".اسنادی که در بخش مالی به دائم تبدیل شده اند,در ویرایش غیر قابل مشاهده هستند"
        Me.ToolStripStatusLabel2.Visible = False
        '
        'Cln_IdFactor
        '
        Me.Cln_IdFactor.DataPropertyName = "Idfactor"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Cln_IdFactor.DefaultCellStyle = DataGridViewCellStyle1
        Me.Cln_IdFactor.HeaderText = "شماره فاکتور"
        Me.Cln_IdFactor.Name = "Cln_IdFactor"
        Me.Cln_IdFactor.ReadOnly = True
        Me.Cln_IdFactor.Width = 80
        '
        'Cln_SellKhales
        '
        Me.Cln_SellKhales.DataPropertyName = "SellKhales"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle2.Format = "N0"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.Cln_SellKhales.DefaultCellStyle = DataGridViewCellStyle2
        Me.Cln_SellKhales.HeaderText = "خالص فاکتور"
        Me.Cln_SellKhales.Name = "Cln_SellKhales"
        Me.Cln_SellKhales.ReadOnly = True
        '
        'Cln_PeopleName
        '
        Me.Cln_PeopleName.DataPropertyName = "PeopleNam"
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Cln_PeopleName.DefaultCellStyle = DataGridViewCellStyle3
        Me.Cln_PeopleName.HeaderText = "طرف حساب"
        Me.Cln_PeopleName.Name = "Cln_PeopleName"
        Me.Cln_PeopleName.ReadOnly = True
        Me.Cln_PeopleName.Width = 150
        '
        'Cln_Mandeh
        '
        Me.Cln_Mandeh.DataPropertyName = "Mandeh"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle4.Format = "N0"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.Cln_Mandeh.DefaultCellStyle = DataGridViewCellStyle4
        Me.Cln_Mandeh.HeaderText = "مانده کل"
        Me.Cln_Mandeh.Name = "Cln_Mandeh"
        Me.Cln_Mandeh.ReadOnly = True
        '
        'Cln_TypeResid
        '
        Me.Cln_TypeResid.DataPropertyName = "TypeResid"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Cln_TypeResid.DefaultCellStyle = DataGridViewCellStyle5
        Me.Cln_TypeResid.HeaderText = "نوع تسویه"
        Me.Cln_TypeResid.Items.AddRange(New Object() {"نقد", "چک", "نسیه", "ترکیبی"})
        Me.Cln_TypeResid.Name = "Cln_TypeResid"
        Me.Cln_TypeResid.Width = 70
        '
        'Cln_ManualSanad
        '
        Me.Cln_ManualSanad.DataPropertyName = "Sanad"
        Me.Cln_ManualSanad.HeaderText = "سند دفتری"
        Me.Cln_ManualSanad.Name = "Cln_ManualSanad"
        '
        'Cln_BoxName
        '
        Me.Cln_BoxName.DataPropertyName = "NamBox"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Cln_BoxName.DefaultCellStyle = DataGridViewCellStyle6
        Me.Cln_BoxName.HeaderText = "صندوق"
        Me.Cln_BoxName.Name = "Cln_BoxName"
        Me.Cln_BoxName.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Cln_BoxName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Cln_MonCash
        '
        Me.Cln_MonCash.DataPropertyName = "Cash"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.Format = "N0"
        Me.Cln_MonCash.DefaultCellStyle = DataGridViewCellStyle7
        Me.Cln_MonCash.HeaderText = "مبلغ نقد"
        Me.Cln_MonCash.Name = "Cln_MonCash"
        '
        'Cln_DarsadCash
        '
        Me.Cln_DarsadCash.DataPropertyName = "DarCash"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Cln_DarsadCash.DefaultCellStyle = DataGridViewCellStyle8
        Me.Cln_DarsadCash.HeaderText = "درصد نقد"
        Me.Cln_DarsadCash.Name = "Cln_DarsadCash"
        Me.Cln_DarsadCash.Width = 45
        '
        'Cln_DescCash
        '
        Me.Cln_DescCash.DataPropertyName = "DiscCash"
        Me.Cln_DescCash.HeaderText = "شرح نقد"
        Me.Cln_DescCash.Name = "Cln_DescCash"
        '
        'Cln_NameBankHavaleh
        '
        Me.Cln_NameBankHavaleh.DataPropertyName = "Namebank"
        Me.Cln_NameBankHavaleh.HeaderText = "نام بانک"
        Me.Cln_NameBankHavaleh.Name = "Cln_NameBankHavaleh"
        Me.Cln_NameBankHavaleh.Width = 120
        '
        'Cln_MonHavaleh
        '
        Me.Cln_MonHavaleh.DataPropertyName = "MonHavaleh"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle9.Format = "N0"
        DataGridViewCellStyle9.NullValue = Nothing
        Me.Cln_MonHavaleh.DefaultCellStyle = DataGridViewCellStyle9
        Me.Cln_MonHavaleh.HeaderText = "مبلغ حواله"
        Me.Cln_MonHavaleh.Name = "Cln_MonHavaleh"
        Me.Cln_MonHavaleh.ReadOnly = True
        '
        'Cln_FollowUpNumber
        '
        Me.Cln_FollowUpNumber.DataPropertyName = "FollowUpIdHavale"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle10.NullValue = Nothing
        Me.Cln_FollowUpNumber.DefaultCellStyle = DataGridViewCellStyle10
        Me.Cln_FollowUpNumber.HeaderText = "شماره پیگیری حواله"
        Me.Cln_FollowUpNumber.Name = "Cln_FollowUpNumber"
        Me.Cln_FollowUpNumber.ReadOnly = True
        '
        'Cln_DescHavaleh
        '
        Me.Cln_DescHavaleh.DataPropertyName = "DiscHavaleh"
        Me.Cln_DescHavaleh.HeaderText = "شرح حواله"
        Me.Cln_DescHavaleh.Name = "Cln_DescHavaleh"
        '
        'Cln_MonChk
        '
        Me.Cln_MonChk.DataPropertyName = "MonPayChk"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle11.Format = "N0"
        Me.Cln_MonChk.DefaultCellStyle = DataGridViewCellStyle11
        Me.Cln_MonChk.HeaderText = "مبلغ چک"
        Me.Cln_MonChk.Name = "Cln_MonChk"
        '
        'Cln_DescChk
        '
        Me.Cln_DescChk.DataPropertyName = "DiscChk"
        Me.Cln_DescChk.HeaderText = "شرح چک"
        Me.Cln_DescChk.Name = "Cln_DescChk"
        '
        'Cln_MonDiscount
        '
        Me.Cln_MonDiscount.DataPropertyName = "Discount"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.Format = "N0"
        Me.Cln_MonDiscount.DefaultCellStyle = DataGridViewCellStyle12
        Me.Cln_MonDiscount.HeaderText = "مبلغ تخفیف"
        Me.Cln_MonDiscount.Name = "Cln_MonDiscount"
        '
        'Cln_DarsadDiscount
        '
        Me.Cln_DarsadDiscount.DataPropertyName = "DarDiscount"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Cln_DarsadDiscount.DefaultCellStyle = DataGridViewCellStyle13
        Me.Cln_DarsadDiscount.HeaderText = "درصد تخفیف"
        Me.Cln_DarsadDiscount.Name = "Cln_DarsadDiscount"
        Me.Cln_DarsadDiscount.Width = 50
        '
        'Cln_DescDiscount
        '
        Me.Cln_DescDiscount.DataPropertyName = "DiscDiscount"
        Me.Cln_DescDiscount.HeaderText = "شرح تخفیف"
        Me.Cln_DescDiscount.Name = "Cln_DescDiscount"
        '
        'Cln_SumMonGet
        '
        Me.Cln_SumMonGet.DataPropertyName = "SumMonGet"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle14.Format = "N0"
        Me.Cln_SumMonGet.DefaultCellStyle = DataGridViewCellStyle14
        Me.Cln_SumMonGet.HeaderText = "جمع کل"
        Me.Cln_SumMonGet.Name = "Cln_SumMonGet"
        Me.Cln_SumMonGet.ReadOnly = True
        Me.Cln_SumMonGet.Width = 130
        '
        'Cln_Promise
        '
        Me.Cln_Promise.DataPropertyName = "BtnText"
        Me.Cln_Promise.HeaderText = "ارتباط با وعده"
        Me.Cln_Promise.Name = "Cln_Promise"
        Me.Cln_Promise.Text = "ارتباط با وعده"
        Me.Cln_Promise.ToolTipText = "ارتباط با وعده"
        '
        'Cln_AllDesc
        '
        Me.Cln_AllDesc.DataPropertyName = "AllDisc"
        Me.Cln_AllDesc.HeaderText = "شرح ردیف"
        Me.Cln_AllDesc.Name = "Cln_AllDesc"
        '
        'Cln_LLimit
        '
        Me.Cln_LLimit.DataPropertyName = "LLimit"
        Me.Cln_LLimit.HeaderText = "LLimit"
        Me.Cln_LLimit.Name = "Cln_LLimit"
        Me.Cln_LLimit.Visible = False
        '
        'Cln_IdBank
        '
        Me.Cln_IdBank.DataPropertyName = "IdBankHavaleh"
        Me.Cln_IdBank.HeaderText = "IdBank"
        Me.Cln_IdBank.Name = "Cln_IdBank"
        Me.Cln_IdBank.Visible = False
        '
        'Cln_IdPeople
        '
        Me.Cln_IdPeople.DataPropertyName = "IdName"
        Me.Cln_IdPeople.HeaderText = "IdPeople"
        Me.Cln_IdPeople.Name = "Cln_IdPeople"
        Me.Cln_IdPeople.Visible = False
        '
        'Cln_IdSanad
        '
        Me.Cln_IdSanad.DataPropertyName = "id"
        Me.Cln_IdSanad.HeaderText = "IdSanad"
        Me.Cln_IdSanad.Name = "Cln_IdSanad"
        Me.Cln_IdSanad.Visible = False
        '
        'Cln_IdBox
        '
        Me.Cln_IdBox.DataPropertyName = "IdBox"
        Me.Cln_IdBox.HeaderText = "IdBox"
        Me.Cln_IdBox.Name = "Cln_IdBox"
        Me.Cln_IdBox.Visible = False
        '
        'Cln_Inserted
        '
        Me.Cln_Inserted.HeaderText = "Cln_Inserted"
        Me.Cln_Inserted.Name = "Cln_Inserted"
        Me.Cln_Inserted.Visible = False
        '
        'Cln_Remain
        '
        Me.Cln_Remain.DataPropertyName = "Remain"
        Me.Cln_Remain.HeaderText = "Remain"
        Me.Cln_Remain.Name = "Cln_Remain"
        Me.Cln_Remain.Visible = False
        '
        'Cln_IdPos
        '
        Me.Cln_IdPos.DataPropertyName = "IdPos"
        Me.Cln_IdPos.HeaderText = "IdPos"
        Me.Cln_IdPos.Name = "Cln_Idpos"
        Me.Cln_IdPos.Visible = False
        Me.Cln_IdPos.Width = 40
        '
        'FrmMultiGetMoney
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1109, 628)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.TxtMandeh)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TxtMonDiscount)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TxtMonchk)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TxtMonHavaleh)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TxtMonCash)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.BtnCancle)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "FrmMultiGetMoney"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "دریافت گروهی بر حسب خروجی"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Traz, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrazBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
