<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMojodyMoneyKalaExp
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMojodyMoneyKalaExp))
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
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel8 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ChkKala = New System.Windows.Forms.CheckBox()
        Me.ChkSelectBatch = New System.Windows.Forms.CheckBox()
        Me.TxtPart = New System.Windows.Forms.TextBox()
        Me.TxtIdPart = New System.Windows.Forms.TextBox()
        Me.TxtName = New System.Windows.Forms.TextBox()
        Me.TxtIdName = New System.Windows.Forms.TextBox()
        Me.TxtGroup = New System.Windows.Forms.TextBox()
        Me.Cmbtwo = New System.Windows.Forms.ComboBox()
        Me.CmbOne = New System.Windows.Forms.ComboBox()
        Me.ChkGroup = New System.Windows.Forms.CheckBox()
        Me.ChkTwoGroup = New System.Windows.Forms.CheckBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.RdoP = New System.Windows.Forms.RadioButton()
        Me.RdoZ = New System.Windows.Forms.RadioButton()
        Me.RdoN = New System.Windows.Forms.RadioButton()
        Me.ChkMojody = New System.Windows.Forms.CheckBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.rdoNameKala = New System.Windows.Forms.RadioButton()
        Me.rdoidkala = New System.Windows.Forms.RadioButton()
        Me.chkSort = New System.Windows.Forms.CheckBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.RdoEnd = New System.Windows.Forms.RadioButton()
        Me.RdoBuy = New System.Windows.Forms.RadioButton()
        Me.ChkFe = New System.Windows.Forms.CheckBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.FarsiDate2 = New FarsiDate.FarsiDate()
        Me.ChkTaDate = New System.Windows.Forms.CheckBox()
        Me.ChkDate = New System.Windows.Forms.CheckBox()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel6 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TxtEndAllMon = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtAllMon = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.RdoVizheh = New System.Windows.Forms.RadioButton()
        Me.RdoFifo = New System.Windows.Forms.RadioButton()
        Me.RdoMozon = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.Cln_Id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Code = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_GroupOne = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_GroupTwo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Nam = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Batch = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_KolCount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_JozCount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Fe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Mon = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_EndFe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_EndMon = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Active = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RdoFifoWMA = New System.Windows.Forms.RadioButton()
        Me.FarsiDate1 = New FarsiDate.FarsiDate()
        Me.ChkAzDate = New System.Windows.Forms.CheckBox()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.BtnShow = New System.Windows.Forms.Button()
        Me.BtnSearch = New System.Windows.Forms.Button()
        Me.BtnReport = New System.Windows.Forms.Button()
        Me.BtnKardex = New System.Windows.Forms.Button()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStripStatusLabel5
        '
        Me.ToolStripStatusLabel5.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel5.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        Me.ToolStripStatusLabel5.Size = New System.Drawing.Size(92, 25)
        Me.ToolStripStatusLabel5.Text = "F6 کاردکس کالا"
        '
        'ToolStripStatusLabel8
        '
        Me.ToolStripStatusLabel8.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel8.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel8.Name = "ToolStripStatusLabel8"
        Me.ToolStripStatusLabel8.Size = New System.Drawing.Size(67, 25)
        Me.ToolStripStatusLabel8.Text = "ESC خروج"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.ChkKala)
        Me.GroupBox2.Controls.Add(Me.ChkSelectBatch)
        Me.GroupBox2.Controls.Add(Me.TxtPart)
        Me.GroupBox2.Controls.Add(Me.TxtIdPart)
        Me.GroupBox2.Controls.Add(Me.TxtName)
        Me.GroupBox2.Controls.Add(Me.TxtIdName)
        Me.GroupBox2.Controls.Add(Me.TxtGroup)
        Me.GroupBox2.Controls.Add(Me.Cmbtwo)
        Me.GroupBox2.Controls.Add(Me.CmbOne)
        Me.GroupBox2.Controls.Add(Me.ChkGroup)
        Me.GroupBox2.Controls.Add(Me.ChkTwoGroup)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Location = New System.Drawing.Point(177, 428)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox2.Size = New System.Drawing.Size(926, 59)
        Me.GroupBox2.TabIndex = 90
        Me.GroupBox2.TabStop = False
        '
        'ChkKala
        '
        Me.ChkKala.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkKala.AutoSize = True
        Me.ChkKala.Location = New System.Drawing.Point(435, 26)
        Me.ChkKala.Name = "ChkKala"
        Me.ChkKala.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkKala.Size = New System.Drawing.Size(42, 23)
        Me.ChkKala.TabIndex = 100
        Me.ChkKala.Text = "کالا"
        Me.ChkKala.UseVisualStyleBackColor = True
        '
        'ChkSelectBatch
        '
        Me.ChkSelectBatch.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkSelectBatch.AutoSize = True
        Me.ChkSelectBatch.Location = New System.Drawing.Point(209, 25)
        Me.ChkSelectBatch.Name = "ChkSelectBatch"
        Me.ChkSelectBatch.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkSelectBatch.Size = New System.Drawing.Size(39, 23)
        Me.ChkSelectBatch.TabIndex = 99
        Me.ChkSelectBatch.Text = "بچ"
        Me.ChkSelectBatch.UseVisualStyleBackColor = True
        '
        'TxtPart
        '
        Me.TxtPart.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtPart.Location = New System.Drawing.Point(10, 21)
        Me.TxtPart.Name = "TxtPart"
        Me.TxtPart.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtPart.Size = New System.Drawing.Size(151, 27)
        Me.TxtPart.TabIndex = 97
        '
        'TxtIdPart
        '
        Me.TxtIdPart.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtIdPart.Location = New System.Drawing.Point(10, 21)
        Me.TxtIdPart.Name = "TxtIdPart"
        Me.TxtIdPart.Size = New System.Drawing.Size(76, 27)
        Me.TxtIdPart.TabIndex = 98
        '
        'TxtName
        '
        Me.TxtName.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtName.Location = New System.Drawing.Point(282, 21)
        Me.TxtName.Name = "TxtName"
        Me.TxtName.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtName.Size = New System.Drawing.Size(148, 27)
        Me.TxtName.TabIndex = 94
        '
        'TxtIdName
        '
        Me.TxtIdName.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtIdName.Location = New System.Drawing.Point(298, 21)
        Me.TxtIdName.Name = "TxtIdName"
        Me.TxtIdName.Size = New System.Drawing.Size(100, 27)
        Me.TxtIdName.TabIndex = 95
        '
        'TxtGroup
        '
        Me.TxtGroup.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtGroup.Location = New System.Drawing.Point(298, 21)
        Me.TxtGroup.Name = "TxtGroup"
        Me.TxtGroup.Size = New System.Drawing.Size(100, 27)
        Me.TxtGroup.TabIndex = 96
        '
        'Cmbtwo
        '
        Me.Cmbtwo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmbtwo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmbtwo.Enabled = False
        Me.Cmbtwo.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Cmbtwo.FormattingEnabled = True
        Me.Cmbtwo.Location = New System.Drawing.Point(501, 22)
        Me.Cmbtwo.Name = "Cmbtwo"
        Me.Cmbtwo.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Cmbtwo.Size = New System.Drawing.Size(137, 29)
        Me.Cmbtwo.TabIndex = 59
        '
        'CmbOne
        '
        Me.CmbOne.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmbOne.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbOne.Enabled = False
        Me.CmbOne.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CmbOne.FormattingEnabled = True
        Me.CmbOne.Location = New System.Drawing.Point(738, 24)
        Me.CmbOne.Name = "CmbOne"
        Me.CmbOne.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmbOne.Size = New System.Drawing.Size(119, 29)
        Me.CmbOne.TabIndex = 58
        '
        'ChkGroup
        '
        Me.ChkGroup.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkGroup.AutoSize = True
        Me.ChkGroup.Location = New System.Drawing.Point(818, 0)
        Me.ChkGroup.Name = "ChkGroup"
        Me.ChkGroup.Size = New System.Drawing.Size(99, 23)
        Me.ChkGroup.TabIndex = 57
        Me.ChkGroup.Text = "محدودیت گروه"
        Me.ChkGroup.UseVisualStyleBackColor = True
        '
        'ChkTwoGroup
        '
        Me.ChkTwoGroup.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkTwoGroup.AutoSize = True
        Me.ChkTwoGroup.Enabled = False
        Me.ChkTwoGroup.Location = New System.Drawing.Point(641, 25)
        Me.ChkTwoGroup.Name = "ChkTwoGroup"
        Me.ChkTwoGroup.Size = New System.Drawing.Size(77, 23)
        Me.ChkTwoGroup.TabIndex = 56
        Me.ChkTwoGroup.Text = "گروه فرعی"
        Me.ChkTwoGroup.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label9.Location = New System.Drawing.Point(860, 27)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(60, 21)
        Me.Label9.TabIndex = 52
        Me.Label9.Text = "گروه اصلی"
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.RdoP)
        Me.GroupBox3.Controls.Add(Me.RdoZ)
        Me.GroupBox3.Controls.Add(Me.RdoN)
        Me.GroupBox3.Controls.Add(Me.ChkMojody)
        Me.GroupBox3.Location = New System.Drawing.Point(9, 491)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox3.Size = New System.Drawing.Size(295, 53)
        Me.GroupBox3.TabIndex = 91
        Me.GroupBox3.TabStop = False
        '
        'RdoP
        '
        Me.RdoP.AutoSize = True
        Me.RdoP.Enabled = False
        Me.RdoP.Location = New System.Drawing.Point(9, 23)
        Me.RdoP.Name = "RdoP"
        Me.RdoP.Size = New System.Drawing.Size(88, 23)
        Me.RdoP.TabIndex = 62
        Me.RdoP.TabStop = True
        Me.RdoP.Text = "موجودی مثبت"
        Me.RdoP.UseVisualStyleBackColor = True
        '
        'RdoZ
        '
        Me.RdoZ.AutoSize = True
        Me.RdoZ.Enabled = False
        Me.RdoZ.Location = New System.Drawing.Point(104, 23)
        Me.RdoZ.Name = "RdoZ"
        Me.RdoZ.Size = New System.Drawing.Size(85, 23)
        Me.RdoZ.TabIndex = 61
        Me.RdoZ.TabStop = True
        Me.RdoZ.Text = "موجودی صفر"
        Me.RdoZ.UseVisualStyleBackColor = True
        '
        'RdoN
        '
        Me.RdoN.AutoSize = True
        Me.RdoN.Enabled = False
        Me.RdoN.Location = New System.Drawing.Point(197, 23)
        Me.RdoN.Name = "RdoN"
        Me.RdoN.Size = New System.Drawing.Size(86, 23)
        Me.RdoN.TabIndex = 60
        Me.RdoN.TabStop = True
        Me.RdoN.Text = "موجودی منفی"
        Me.RdoN.UseVisualStyleBackColor = True
        '
        'ChkMojody
        '
        Me.ChkMojody.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkMojody.AutoSize = True
        Me.ChkMojody.Location = New System.Drawing.Point(168, 0)
        Me.ChkMojody.Name = "ChkMojody"
        Me.ChkMojody.Size = New System.Drawing.Size(112, 23)
        Me.ChkMojody.TabIndex = 58
        Me.ChkMojody.Text = "محدودیت موجودی"
        Me.ChkMojody.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.rdoNameKala)
        Me.GroupBox4.Controls.Add(Me.rdoidkala)
        Me.GroupBox4.Controls.Add(Me.chkSort)
        Me.GroupBox4.Location = New System.Drawing.Point(309, 491)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox4.Size = New System.Drawing.Size(143, 53)
        Me.GroupBox4.TabIndex = 93
        Me.GroupBox4.TabStop = False
        '
        'rdoNameKala
        '
        Me.rdoNameKala.AutoSize = True
        Me.rdoNameKala.Enabled = False
        Me.rdoNameKala.Location = New System.Drawing.Point(6, 24)
        Me.rdoNameKala.Name = "rdoNameKala"
        Me.rdoNameKala.Size = New System.Drawing.Size(55, 23)
        Me.rdoNameKala.TabIndex = 61
        Me.rdoNameKala.TabStop = True
        Me.rdoNameKala.Text = "نام کالا"
        Me.rdoNameKala.UseVisualStyleBackColor = True
        '
        'rdoidkala
        '
        Me.rdoidkala.AutoSize = True
        Me.rdoidkala.Enabled = False
        Me.rdoidkala.Location = New System.Drawing.Point(72, 24)
        Me.rdoidkala.Name = "rdoidkala"
        Me.rdoidkala.Size = New System.Drawing.Size(56, 23)
        Me.rdoidkala.TabIndex = 60
        Me.rdoidkala.TabStop = True
        Me.rdoidkala.Text = "کد کالا"
        Me.rdoidkala.UseVisualStyleBackColor = True
        '
        'chkSort
        '
        Me.chkSort.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkSort.AutoSize = True
        Me.chkSort.Location = New System.Drawing.Point(13, 0)
        Me.chkSort.Name = "chkSort"
        Me.chkSort.Size = New System.Drawing.Size(122, 23)
        Me.chkSort.TabIndex = 58
        Me.chkSort.Text = "مرتب کردن بر اساس"
        Me.chkSort.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.RdoEnd)
        Me.GroupBox5.Controls.Add(Me.RdoBuy)
        Me.GroupBox5.Controls.Add(Me.ChkFe)
        Me.GroupBox5.Location = New System.Drawing.Point(458, 491)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox5.Size = New System.Drawing.Size(152, 53)
        Me.GroupBox5.TabIndex = 94
        Me.GroupBox5.TabStop = False
        '
        'RdoEnd
        '
        Me.RdoEnd.AutoSize = True
        Me.RdoEnd.Enabled = False
        Me.RdoEnd.Location = New System.Drawing.Point(3, 24)
        Me.RdoEnd.Name = "RdoEnd"
        Me.RdoEnd.Size = New System.Drawing.Size(83, 23)
        Me.RdoEnd.TabIndex = 61
        Me.RdoEnd.Text = "فی تمام شده"
        Me.RdoEnd.UseVisualStyleBackColor = True
        '
        'RdoBuy
        '
        Me.RdoBuy.AutoSize = True
        Me.RdoBuy.Checked = True
        Me.RdoBuy.Enabled = False
        Me.RdoBuy.Location = New System.Drawing.Point(84, 24)
        Me.RdoBuy.Name = "RdoBuy"
        Me.RdoBuy.Size = New System.Drawing.Size(64, 23)
        Me.RdoBuy.TabIndex = 60
        Me.RdoBuy.TabStop = True
        Me.RdoBuy.Text = "فی خرید"
        Me.RdoBuy.UseVisualStyleBackColor = True
        '
        'ChkFe
        '
        Me.ChkFe.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkFe.AutoSize = True
        Me.ChkFe.Checked = True
        Me.ChkFe.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkFe.Enabled = False
        Me.ChkFe.Location = New System.Drawing.Point(60, 0)
        Me.ChkFe.Name = "ChkFe"
        Me.ChkFe.Size = New System.Drawing.Size(84, 23)
        Me.ChkFe.TabIndex = 58
        Me.ChkFe.Text = "قیمت انتخابی"
        Me.ChkFe.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox6.Controls.Add(Me.FarsiDate2)
        Me.GroupBox6.Controls.Add(Me.ChkTaDate)
        Me.GroupBox6.Controls.Add(Me.ChkDate)
        Me.GroupBox6.Location = New System.Drawing.Point(10, 429)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox6.Size = New System.Drawing.Size(165, 58)
        Me.GroupBox6.TabIndex = 95
        Me.GroupBox6.TabStop = False
        '
        'FarsiDate2
        '
        Me.FarsiDate2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FarsiDate2.Enabled = False
        Me.FarsiDate2.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FarsiDate2.Location = New System.Drawing.Point(6, 20)
        Me.FarsiDate2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FarsiDate2.Name = "FarsiDate2"
        Me.FarsiDate2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FarsiDate2.Size = New System.Drawing.Size(114, 29)
        Me.FarsiDate2.TabIndex = 60
        Me.FarsiDate2.ThisText = Nothing
        '
        'ChkTaDate
        '
        Me.ChkTaDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkTaDate.AutoSize = True
        Me.ChkTaDate.Enabled = False
        Me.ChkTaDate.Location = New System.Drawing.Point(125, 24)
        Me.ChkTaDate.Name = "ChkTaDate"
        Me.ChkTaDate.Size = New System.Drawing.Size(34, 23)
        Me.ChkTaDate.TabIndex = 61
        Me.ChkTaDate.Text = "تا"
        Me.ChkTaDate.UseVisualStyleBackColor = True
        '
        'ChkDate
        '
        Me.ChkDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkDate.AutoSize = True
        Me.ChkDate.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ChkDate.Location = New System.Drawing.Point(57, -2)
        Me.ChkDate.Name = "ChkDate"
        Me.ChkDate.Size = New System.Drawing.Size(100, 23)
        Me.ChkDate.TabIndex = 59
        Me.ChkDate.Text = "محدودیت زمانی"
        Me.ChkDate.UseVisualStyleBackColor = True
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel2.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(155, 25)
        Me.ToolStripStatusLabel2.Text = "رنگ خاکستری:کالای غیر فعال"
        '
        'ToolStripStatusLabel6
        '
        Me.ToolStripStatusLabel6.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel6.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel6.Name = "ToolStripStatusLabel6"
        Me.ToolStripStatusLabel6.Size = New System.Drawing.Size(70, 25)
        Me.ToolStripStatusLabel6.Text = "F5 بازخوانی"
        '
        'TxtEndAllMon
        '
        Me.TxtEndAllMon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TxtEndAllMon.BackColor = System.Drawing.SystemColors.Window
        Me.TxtEndAllMon.Location = New System.Drawing.Point(6, 384)
        Me.TxtEndAllMon.MaxLength = 100
        Me.TxtEndAllMon.Name = "TxtEndAllMon"
        Me.TxtEndAllMon.ReadOnly = True
        Me.TxtEndAllMon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtEndAllMon.Size = New System.Drawing.Size(102, 27)
        Me.TxtEndAllMon.TabIndex = 93
        Me.TxtEndAllMon.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(450, 385)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(77, 19)
        Me.Label4.TabIndex = 92
        Me.Label4.Text = "تعداد رقم اعشار"
        '
        'TxtAllMon
        '
        Me.TxtAllMon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TxtAllMon.BackColor = System.Drawing.SystemColors.Window
        Me.TxtAllMon.Location = New System.Drawing.Point(210, 383)
        Me.TxtAllMon.MaxLength = 100
        Me.TxtAllMon.Name = "TxtAllMon"
        Me.TxtAllMon.ReadOnly = True
        Me.TxtAllMon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtAllMon.Size = New System.Drawing.Size(102, 27)
        Me.TxtAllMon.TabIndex = 10
        Me.TxtAllMon.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(320, 385)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(68, 19)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "موجودی ریالی"
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.Location = New System.Drawing.Point(393, 383)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(24, 23)
        Me.Button2.TabIndex = 91
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(420, 383)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(24, 23)
        Me.Button1.TabIndex = 90
        Me.Button1.UseVisualStyleBackColor = True
        '
        'RdoVizheh
        '
        Me.RdoVizheh.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RdoVizheh.AutoSize = True
        Me.RdoVizheh.Location = New System.Drawing.Point(730, 388)
        Me.RdoVizheh.Name = "RdoVizheh"
        Me.RdoVizheh.Size = New System.Drawing.Size(85, 23)
        Me.RdoVizheh.TabIndex = 87
        Me.RdoVizheh.Text = "شناسایی ویژه"
        Me.RdoVizheh.UseVisualStyleBackColor = True
        '
        'RdoFifo
        '
        Me.RdoFifo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RdoFifo.AutoSize = True
        Me.RdoFifo.Location = New System.Drawing.Point(816, 388)
        Me.RdoFifo.Name = "RdoFifo"
        Me.RdoFifo.Size = New System.Drawing.Size(57, 23)
        Me.RdoFifo.TabIndex = 86
        Me.RdoFifo.Text = "FIFO"
        Me.RdoFifo.UseVisualStyleBackColor = True
        '
        'RdoMozon
        '
        Me.RdoMozon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RdoMozon.AutoSize = True
        Me.RdoMozon.Checked = True
        Me.RdoMozon.Location = New System.Drawing.Point(876, 388)
        Me.RdoMozon.Name = "RdoMozon"
        Me.RdoMozon.Size = New System.Drawing.Size(88, 23)
        Me.RdoMozon.TabIndex = 85
        Me.RdoMozon.TabStop = True
        Me.RdoMozon.Text = "میانگین موزون"
        Me.RdoMozon.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(966, 391)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(102, 19)
        Me.Label1.TabIndex = 84
        Me.Label1.Text = "فرمول محاسبه قیمت:"
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_Id, Me.Cln_Code, Me.Cln_GroupOne, Me.Cln_GroupTwo, Me.Cln_Nam, Me.Cln_Batch, Me.Cln_KolCount, Me.Cln_JozCount, Me.Cln_Fe, Me.Cln_Mon, Me.Cln_EndFe, Me.Cln_EndMon, Me.Cln_Active})
        Me.DGV.Location = New System.Drawing.Point(6, 26)
        Me.DGV.MultiSelect = False
        Me.DGV.Name = "DGV"
        Me.DGV.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DGV.Size = New System.Drawing.Size(1080, 351)
        Me.DGV.TabIndex = 4
        '
        'Cln_Id
        '
        Me.Cln_Id.DataPropertyName = "ID"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Cln_Id.DefaultCellStyle = DataGridViewCellStyle2
        Me.Cln_Id.HeaderText = "کد"
        Me.Cln_Id.Name = "Cln_Id"
        Me.Cln_Id.ReadOnly = True
        Me.Cln_Id.Width = 80
        '
        'Cln_Code
        '
        Me.Cln_Code.DataPropertyName = "Ex_date"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Cln_Code.DefaultCellStyle = DataGridViewCellStyle3
        Me.Cln_Code.HeaderText = "کد دستی"
        Me.Cln_Code.Name = "Cln_Code"
        Me.Cln_Code.ReadOnly = True
        Me.Cln_Code.Width = 80
        '
        'Cln_GroupOne
        '
        Me.Cln_GroupOne.DataPropertyName = "GroupOne"
        Me.Cln_GroupOne.HeaderText = "گروه اصلی"
        Me.Cln_GroupOne.Name = "Cln_GroupOne"
        '
        'Cln_GroupTwo
        '
        Me.Cln_GroupTwo.DataPropertyName = "GroupTwo"
        Me.Cln_GroupTwo.HeaderText = "گروه فرعی"
        Me.Cln_GroupTwo.Name = "Cln_GroupTwo"
        '
        'Cln_Nam
        '
        Me.Cln_Nam.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Cln_Nam.DataPropertyName = "Nam"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Cln_Nam.DefaultCellStyle = DataGridViewCellStyle4
        Me.Cln_Nam.HeaderText = "نام کالا"
        Me.Cln_Nam.Name = "Cln_Nam"
        Me.Cln_Nam.ReadOnly = True
        Me.Cln_Nam.Width = 230
        '
        'Cln_Batch
        '
        Me.Cln_Batch.DataPropertyName = "Batch"
        Me.Cln_Batch.HeaderText = "بچ"
        Me.Cln_Batch.Name = "Cln_Batch"
        '
        'Cln_KolCount
        '
        Me.Cln_KolCount.DataPropertyName = "KolCount"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Cln_KolCount.DefaultCellStyle = DataGridViewCellStyle5
        Me.Cln_KolCount.HeaderText = "تعداد کل"
        Me.Cln_KolCount.Name = "Cln_KolCount"
        Me.Cln_KolCount.ReadOnly = True
        Me.Cln_KolCount.Width = 80
        '
        'Cln_JozCount
        '
        Me.Cln_JozCount.DataPropertyName = "JozCount"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Cln_JozCount.DefaultCellStyle = DataGridViewCellStyle6
        Me.Cln_JozCount.HeaderText = "تعداد جزء"
        Me.Cln_JozCount.Name = "cln_JozCount"
        Me.Cln_JozCount.ReadOnly = True
        Me.Cln_JozCount.Width = 90
        '
        'Cln_Fe
        '
        Me.Cln_Fe.DataPropertyName = "Fe"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.Format = "N2"
        DataGridViewCellStyle7.NullValue = "0"
        Me.Cln_Fe.DefaultCellStyle = DataGridViewCellStyle7
        Me.Cln_Fe.HeaderText = "فی خرید"
        Me.Cln_Fe.Name = "cln_fe"
        Me.Cln_Fe.ReadOnly = True
        Me.Cln_Fe.Width = 80
        '
        'Cln_Mon
        '
        Me.Cln_Mon.DataPropertyName = "AllMon"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.Format = "N2"
        DataGridViewCellStyle8.NullValue = "0"
        Me.Cln_Mon.DefaultCellStyle = DataGridViewCellStyle8
        Me.Cln_Mon.HeaderText = "جمع مبلغ"
        Me.Cln_Mon.Name = "Cln_Mon"
        Me.Cln_Mon.ReadOnly = True
        '
        'Cln_EndFe
        '
        Me.Cln_EndFe.DataPropertyName = "EndFe"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.Format = "N2"
        DataGridViewCellStyle9.NullValue = "0"
        Me.Cln_EndFe.DefaultCellStyle = DataGridViewCellStyle9
        Me.Cln_EndFe.HeaderText = "فی تمام شده"
        Me.Cln_EndFe.Name = "cln_endfe"
        '
        'Cln_EndMon
        '
        Me.Cln_EndMon.DataPropertyName = "EndAllMon"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.Format = "N2"
        DataGridViewCellStyle10.NullValue = "0"
        Me.Cln_EndMon.DefaultCellStyle = DataGridViewCellStyle10
        Me.Cln_EndMon.HeaderText = "جمع مبلغ(تمام شده)"
        Me.Cln_EndMon.Name = "Cln_EndMon"
        Me.Cln_EndMon.Width = 120
        '
        'Cln_Active
        '
        Me.Cln_Active.DataPropertyName = "Activ"
        Me.Cln_Active.HeaderText = "Active"
        Me.Cln_Active.Name = "Cln_Active"
        Me.Cln_Active.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.RdoFifoWMA)
        Me.GroupBox1.Controls.Add(Me.TxtEndAllMon)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Button2)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.RdoVizheh)
        Me.GroupBox1.Controls.Add(Me.RdoFifo)
        Me.GroupBox1.Controls.Add(Me.RdoMozon)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.TxtAllMon)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.DGV)
        Me.GroupBox1.Controls.Add(Me.FarsiDate1)
        Me.GroupBox1.Controls.Add(Me.ChkAzDate)
        Me.GroupBox1.Location = New System.Drawing.Point(10, 2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox1.Size = New System.Drawing.Size(1093, 419)
        Me.GroupBox1.TabIndex = 86
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "موجودی کالا"
        '
        'RdoFifoWMA
        '
        Me.RdoFifoWMA.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RdoFifoWMA.AutoSize = True
        Me.RdoFifoWMA.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.RdoFifoWMA.Location = New System.Drawing.Point(588, 387)
        Me.RdoFifoWMA.Name = "RdoFifoWMA"
        Me.RdoFifoWMA.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RdoFifoWMA.Size = New System.Drawing.Size(136, 25)
        Me.RdoFifoWMA.TabIndex = 101
        Me.RdoFifoWMA.Text = "میانگین موزون متحرک"
        Me.RdoFifoWMA.UseVisualStyleBackColor = True
        '
        'FarsiDate1
        '
        Me.FarsiDate1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FarsiDate1.Enabled = False
        Me.FarsiDate1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FarsiDate1.Location = New System.Drawing.Point(379, 207)
        Me.FarsiDate1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FarsiDate1.Name = "FarsiDate1"
        Me.FarsiDate1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FarsiDate1.Size = New System.Drawing.Size(100, 29)
        Me.FarsiDate1.TabIndex = 31
        Me.FarsiDate1.ThisText = Nothing
        Me.FarsiDate1.Visible = False
        '
        'ChkAzDate
        '
        Me.ChkAzDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkAzDate.AutoSize = True
        Me.ChkAzDate.Enabled = False
        Me.ChkAzDate.Location = New System.Drawing.Point(490, 210)
        Me.ChkAzDate.Name = "ChkAzDate"
        Me.ChkAzDate.Size = New System.Drawing.Size(35, 23)
        Me.ChkAzDate.TabIndex = 32
        Me.ChkAzDate.Text = "از"
        Me.ChkAzDate.UseVisualStyleBackColor = True
        Me.ChkAzDate.Visible = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.Transparent
        Me.StatusStrip1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel4, Me.ToolStripStatusLabel3, Me.ToolStripStatusLabel6, Me.ToolStripStatusLabel5, Me.ToolStripStatusLabel2, Me.ToolStripStatusLabel8})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 551)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.ManagerRenderMode
        Me.StatusStrip1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StatusStrip1.Size = New System.Drawing.Size(1110, 30)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 87
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel1.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(56, 25)
        Me.ToolStripStatusLabel1.Text = "F1 راهنما"
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel4.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(89, 25)
        Me.ToolStripStatusLabel4.Text = "F2 چاپ گزارش"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel3.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(65, 25)
        Me.ToolStripStatusLabel3.Text = "F3 جستجو"
        '
        'BtnShow
        '
        Me.BtnShow.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnShow.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BtnShow.Location = New System.Drawing.Point(993, 501)
        Me.BtnShow.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.BtnShow.Name = "BtnShow"
        Me.BtnShow.Size = New System.Drawing.Size(95, 30)
        Me.BtnShow.TabIndex = 100
        Me.BtnShow.Text = "نمایش"
        Me.BtnShow.UseVisualStyleBackColor = True
        '
        'BtnSearch
        '
        Me.BtnSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSearch.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BtnSearch.Location = New System.Drawing.Point(800, 501)
        Me.BtnSearch.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.BtnSearch.Name = "BtnSearch"
        Me.BtnSearch.Size = New System.Drawing.Size(95, 30)
        Me.BtnSearch.TabIndex = 98
        Me.BtnSearch.Text = "جستجو"
        Me.BtnSearch.UseVisualStyleBackColor = True
        '
        'BtnReport
        '
        Me.BtnReport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnReport.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BtnReport.Location = New System.Drawing.Point(704, 501)
        Me.BtnReport.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.BtnReport.Name = "BtnReport"
        Me.BtnReport.Size = New System.Drawing.Size(95, 30)
        Me.BtnReport.TabIndex = 97
        Me.BtnReport.Text = "چاپ گزارش"
        Me.BtnReport.UseVisualStyleBackColor = True
        '
        'BtnKardex
        '
        Me.BtnKardex.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnKardex.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BtnKardex.Location = New System.Drawing.Point(896, 501)
        Me.BtnKardex.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.BtnKardex.Name = "BtnKardex"
        Me.BtnKardex.Size = New System.Drawing.Size(95, 30)
        Me.BtnKardex.TabIndex = 99
        Me.BtnKardex.Text = "کاردکس کالا"
        Me.BtnKardex.UseVisualStyleBackColor = True
        '
        'FrmMojodyMoneyKalaExp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1110, 581)
        Me.Controls.Add(Me.BtnShow)
        Me.Controls.Add(Me.BtnSearch)
        Me.Controls.Add(Me.BtnReport)
        Me.Controls.Add(Me.BtnKardex)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "FrmMojodyMoneyKalaExp"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "گزارش ریالی بچ"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStripStatusLabel5 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel8 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Cmbtwo As System.Windows.Forms.ComboBox
    Friend WithEvents CmbOne As System.Windows.Forms.ComboBox
    Friend WithEvents ChkGroup As System.Windows.Forms.CheckBox
    Friend WithEvents ChkTwoGroup As System.Windows.Forms.CheckBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents RdoP As System.Windows.Forms.RadioButton
    Friend WithEvents RdoZ As System.Windows.Forms.RadioButton
    Friend WithEvents RdoN As System.Windows.Forms.RadioButton
    Friend WithEvents ChkMojody As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents rdoNameKala As System.Windows.Forms.RadioButton
    Friend WithEvents rdoidkala As System.Windows.Forms.RadioButton
    Friend WithEvents chkSort As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents RdoEnd As System.Windows.Forms.RadioButton
    Friend WithEvents RdoBuy As System.Windows.Forms.RadioButton
    Friend WithEvents ChkFe As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents FarsiDate2 As FarsiDate.FarsiDate
    Friend WithEvents ChkTaDate As System.Windows.Forms.CheckBox
    Friend WithEvents ChkDate As System.Windows.Forms.CheckBox
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel6 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TxtEndAllMon As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtAllMon As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents RdoVizheh As System.Windows.Forms.RadioButton
    Friend WithEvents RdoFifo As System.Windows.Forms.RadioButton
    Friend WithEvents RdoMozon As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents FarsiDate1 As FarsiDate.FarsiDate
    Friend WithEvents ChkAzDate As System.Windows.Forms.CheckBox
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel4 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TxtName As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdName As System.Windows.Forms.TextBox
    Friend WithEvents TxtGroup As System.Windows.Forms.TextBox
    Friend WithEvents ChkKala As System.Windows.Forms.CheckBox
    Friend WithEvents ChkSelectBatch As System.Windows.Forms.CheckBox
    Friend WithEvents TxtPart As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdPart As System.Windows.Forms.TextBox
    Friend WithEvents RdoFifoWMA As System.Windows.Forms.RadioButton
    Friend WithEvents Cln_Id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Code As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_GroupOne As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_GroupTwo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Nam As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Batch As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_KolCount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_JozCount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Fe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Mon As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_EndFe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_EndMon As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Active As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents BtnShow As System.Windows.Forms.Button
    Friend WithEvents BtnSearch As System.Windows.Forms.Button
    Friend WithEvents BtnReport As System.Windows.Forms.Button
    Friend WithEvents BtnKardex As System.Windows.Forms.Button
End Class
