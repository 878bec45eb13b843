Partial Class FrmNewAnbarHandling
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
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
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
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.چاپبرحسبکدکالاToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.چاپبرحسبتاریخToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.چاپبرحسبنامکالاToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.چاپبرحسبتعدادکلToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.چاپبرحسبتعدادجزءToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.چاپبرحسبنامانبارToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.چاپبرحسبجمعکلمبلغToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FileSystemWatcher1 = New System.IO.FileSystemWatcher()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel9 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel11 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel8 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.cln_type = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_ManCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cln_name = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Vahed = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cln_count = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cln_b = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_vahed3sys = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_KolCountN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_JozCountN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_vahed3real = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_DifferenceKol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_DifferenceJoz = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Vahed3Difference = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cln_Buy = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cln_Money = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Code = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_DK = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Cln_KOL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_JOZ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Batch = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_shamsiExp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_MiladiExp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnVahed3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtIdKala = New System.Windows.Forms.TextBox()
        Me.TxtNamKala = New System.Windows.Forms.TextBox()
        Me.BtnAdvSelect = New System.Windows.Forms.Button()
        Me.lblmsgRedKsurat = New System.Windows.Forms.Label()
        Me.lblRed = New System.Windows.Forms.Label()
        Me.lblBlue = New System.Windows.Forms.Label()
        Me.lblmsgBlueEzafat = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.ChkDateEffect = New System.Windows.Forms.CheckBox()
        Me.ChkUseBarCode = New System.Windows.Forms.CheckBox()
        Me.Btnsave = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtAllMoney = New System.Windows.Forms.TextBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.StatusStrip3 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel6 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel7 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel12 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.btnAcceptEzafat = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtAllMoney1 = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.Cln_type1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_name1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Vahed1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Count1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_b1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Vahed3_1sys = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_KolCountN1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_JozCountN1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CLn_Vahed3_1real = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_DifferenceKol1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_DifferenceJoz1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Vahed3_1Difference = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Buy1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Money1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Code1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_DK1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Cln_KOL1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_JOZ1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Batch1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_ShamsiExp1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_MiladiExp1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.ChkFactorSell = New System.Windows.Forms.CheckBox()
        Me.TxtKsuratPeopleName = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.DGV2 = New System.Windows.Forms.DataGridView()
        Me.Cln_type2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_name2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Vahed2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Count2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_b2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_vahed3_2sys = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_KolCountN2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_JozCountN2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Vahed3_2real = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_DifferenceKol2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_DifferenceJoz2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_vahed3_2Difference = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Buy2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Money2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Code2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_DK2 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Cln_KOL2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_JOZ2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Batch2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_ShamsiExp2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_MiladiExp2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.btnAcceptKsurat = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxtAllMoney2 = New System.Windows.Forms.TextBox()
        Me.StatusStrip2 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel10 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TxtIdpeople2 = New System.Windows.Forms.TextBox()
        Me.txtEzafatPeopleName = New System.Windows.Forms.TextBox()
        Me.lblEzafatPeopleName = New System.Windows.Forms.Label()
        Me.TxtIdPeople = New System.Windows.Forms.TextBox()
        Me.TxtIdCityFac = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtKalaDate = New FarsiDate.FarsiDate()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxtDisc = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtAnbar = New System.Windows.Forms.TextBox()
        Me.txtAnbarId = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.CmbSort = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.CmbSortDirection = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.FileSystemWatcher1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.StatusStrip3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DGV2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 549)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(0, 13)
        Me.Label4.TabIndex = 71
        Me.Label4.Visible = False
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.چاپبرحسبکدکالاToolStripMenuItem, Me.چاپبرحسبتاریخToolStripMenuItem, Me.چاپبرحسبنامکالاToolStripMenuItem, Me.چاپبرحسبتعدادکلToolStripMenuItem, Me.چاپبرحسبتعدادجزءToolStripMenuItem, Me.چاپبرحسبنامانبارToolStripMenuItem, Me.چاپبرحسبجمعکلمبلغToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(205, 158)
        '
        'چاپبرحسبکدکالاToolStripMenuItem
        '
        Me.چاپبرحسبکدکالاToolStripMenuItem.Name = "چاپبرحسبکدکالاToolStripMenuItem"
        Me.چاپبرحسبکدکالاToolStripMenuItem.Size = New System.Drawing.Size(204, 22)
        Me.چاپبرحسبکدکالاToolStripMenuItem.Text = "چاپ بر حسب کد کالا"
        '
        'چاپبرحسبتاریخToolStripMenuItem
        '
        Me.چاپبرحسبتاریخToolStripMenuItem.Name = "چاپبرحسبتاریخToolStripMenuItem"
        Me.چاپبرحسبتاریخToolStripMenuItem.Size = New System.Drawing.Size(204, 22)
        Me.چاپبرحسبتاریخToolStripMenuItem.Text = "چاپ بر حسب تاریخ"
        '
        'چاپبرحسبنامکالاToolStripMenuItem
        '
        Me.چاپبرحسبنامکالاToolStripMenuItem.Name = "چاپبرحسبنامکالاToolStripMenuItem"
        Me.چاپبرحسبنامکالاToolStripMenuItem.Size = New System.Drawing.Size(204, 22)
        Me.چاپبرحسبنامکالاToolStripMenuItem.Text = "چاپ بر حسب نام کالا"
        '
        'چاپبرحسبتعدادکلToolStripMenuItem
        '
        Me.چاپبرحسبتعدادکلToolStripMenuItem.Name = "چاپبرحسبتعدادکلToolStripMenuItem"
        Me.چاپبرحسبتعدادکلToolStripMenuItem.Size = New System.Drawing.Size(204, 22)
        Me.چاپبرحسبتعدادکلToolStripMenuItem.Text = "چاپ بر حسب تعداد کل"
        '
        'چاپبرحسبتعدادجزءToolStripMenuItem
        '
        Me.چاپبرحسبتعدادجزءToolStripMenuItem.Name = "چاپبرحسبتعدادجزءToolStripMenuItem"
        Me.چاپبرحسبتعدادجزءToolStripMenuItem.Size = New System.Drawing.Size(204, 22)
        Me.چاپبرحسبتعدادجزءToolStripMenuItem.Text = "چاپ بر حسب تعداد جزء"
        '
        'چاپبرحسبنامانبارToolStripMenuItem
        '
        Me.چاپبرحسبنامانبارToolStripMenuItem.Name = "چاپبرحسبنامانبارToolStripMenuItem"
        Me.چاپبرحسبنامانبارToolStripMenuItem.Size = New System.Drawing.Size(204, 22)
        Me.چاپبرحسبنامانبارToolStripMenuItem.Text = "چاپ بر حسب نام انبار"
        '
        'چاپبرحسبجمعکلمبلغToolStripMenuItem
        '
        Me.چاپبرحسبجمعکلمبلغToolStripMenuItem.Name = "چاپبرحسبجمعکلمبلغToolStripMenuItem"
        Me.چاپبرحسبجمعکلمبلغToolStripMenuItem.Size = New System.Drawing.Size(204, 22)
        Me.چاپبرحسبجمعکلمبلغToolStripMenuItem.Text = "چاپ بر حسب جمع کل مبلغ"
        '
        'FileSystemWatcher1
        '
        Me.FileSystemWatcher1.EnableRaisingEvents = True
        Me.FileSystemWatcher1.SynchronizingObject = Me
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(13, 549)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(0, 13)
        Me.Label3.TabIndex = 50
        Me.Label3.Visible = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.Transparent
        Me.StatusStrip1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2, Me.ToolStripStatusLabel9, Me.ToolStripStatusLabel11, Me.ToolStripStatusLabel8})
        Me.StatusStrip1.Location = New System.Drawing.Point(3, 491)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.ManagerRenderMode
        Me.StatusStrip1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StatusStrip1.Size = New System.Drawing.Size(1173, 30)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 49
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
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(60, 25)
        Me.ToolStripStatusLabel2.Text = "F2 ذخیره"
        '
        'ToolStripStatusLabel9
        '
        Me.ToolStripStatusLabel9.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel9.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel9.Name = "ToolStripStatusLabel9"
        Me.ToolStripStatusLabel9.Size = New System.Drawing.Size(112, 25)
        Me.ToolStripStatusLabel9.Text = "F7 سابقه قیمت کالا "
        '
        'ToolStripStatusLabel11
        '
        Me.ToolStripStatusLabel11.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel11.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel11.Name = "ToolStripStatusLabel11"
        Me.ToolStripStatusLabel11.Size = New System.Drawing.Size(129, 25)
        Me.ToolStripStatusLabel11.Text = "F9 قیمت تمام شده کالا "
        '
        'ToolStripStatusLabel8
        '
        Me.ToolStripStatusLabel8.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel8.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel8.Name = "ToolStripStatusLabel8"
        Me.ToolStripStatusLabel8.Size = New System.Drawing.Size(67, 25)
        Me.ToolStripStatusLabel8.Text = "ESC خروج"
        '
        'DGV
        '
        Me.DGV.AllowUserToResizeRows = False
        Me.DGV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle24.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle24.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        DataGridViewCellStyle24.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle24.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle24.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle24.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle24
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.cln_type, Me.Cln_ManCode, Me.cln_name, Me.Cln_Vahed, Me.cln_count, Me.cln_b, Me.Cln_vahed3sys, Me.Cln_KolCountN, Me.Cln_JozCountN, Me.Cln_vahed3real, Me.Cln_DifferenceKol, Me.Cln_DifferenceJoz, Me.Cln_Vahed3Difference, Me.cln_Buy, Me.cln_Money, Me.Cln_Code, Me.Cln_DK, Me.Cln_KOL, Me.Cln_JOZ, Me.Cln_Batch, Me.Cln_shamsiExp, Me.Cln_MiladiExp, Me.ClnVahed3})
        Me.DGV.Location = New System.Drawing.Point(5, 22)
        Me.DGV.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.DGV.MultiSelect = False
        Me.DGV.Name = "DGV"
        Me.DGV.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DGV.Size = New System.Drawing.Size(1156, 379)
        Me.DGV.TabIndex = 0
        '
        'cln_type
        '
        Me.cln_type.DataPropertyName = "KalaGroupName"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Gainsboro
        Me.cln_type.DefaultCellStyle = DataGridViewCellStyle1
        Me.cln_type.HeaderText = "گروه کالا"
        Me.cln_type.Name = "cln_type"
        Me.cln_type.ReadOnly = True
        Me.cln_type.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cln_type.Width = 130
        '
        'Cln_ManCode
        '
        Me.Cln_ManCode.DataPropertyName = "Ex_Date"
        Me.Cln_ManCode.HeaderText = "کد دستی"
        Me.Cln_ManCode.Name = "Cln_ManCode"
        Me.Cln_ManCode.Width = 75
        '
        'cln_name
        '
        Me.cln_name.DataPropertyName = "NameKala"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.cln_name.DefaultCellStyle = DataGridViewCellStyle2
        Me.cln_name.HeaderText = "نام كالا"
        Me.cln_name.Name = "cln_name"
        Me.cln_name.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cln_name.Width = 280
        '
        'Cln_Vahed
        '
        Me.Cln_Vahed.DataPropertyName = "Vahed"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Cln_Vahed.DefaultCellStyle = DataGridViewCellStyle3
        Me.Cln_Vahed.HeaderText = "واحد کالا"
        Me.Cln_Vahed.Name = "Cln_Vahed"
        Me.Cln_Vahed.Width = 65
        '
        'cln_count
        '
        Me.cln_count.DataPropertyName = "sysKolCount"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle4.Format = "N2"
        Me.cln_count.DefaultCellStyle = DataGridViewCellStyle4
        Me.cln_count.HeaderText = "تعداد سیستمی"
        Me.cln_count.MaxInputLength = 10
        Me.cln_count.Name = "cln_count"
        Me.cln_count.ReadOnly = True
        Me.cln_count.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cln_count.Width = 70
        '
        'cln_b
        '
        Me.cln_b.DataPropertyName = "sysJozCount"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle5.Format = "N0"
        Me.cln_b.DefaultCellStyle = DataGridViewCellStyle5
        Me.cln_b.HeaderText = "نسبت جزء سیستمی"
        Me.cln_b.MaxInputLength = 10
        Me.cln_b.Name = "cln_b"
        Me.cln_b.ReadOnly = True
        Me.cln_b.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cln_b.Width = 75
        '
        'Cln_vahed3sys
        '
        Me.Cln_vahed3sys.DataPropertyName = "sysVahed3"
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.Silver
        Me.Cln_vahed3sys.DefaultCellStyle = DataGridViewCellStyle6
        Me.Cln_vahed3sys.HeaderText = "کارتن سیستمی"
        Me.Cln_vahed3sys.Name = "Cln_vahed3sys"
        Me.Cln_vahed3sys.ReadOnly = True
        Me.Cln_vahed3sys.Visible = False
        Me.Cln_vahed3sys.Width = 60
        '
        'Cln_KolCountN
        '
        Me.Cln_KolCountN.DataPropertyName = "realKolCount"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.Format = "N2"
        Me.Cln_KolCountN.DefaultCellStyle = DataGridViewCellStyle7
        Me.Cln_KolCountN.HeaderText = "تعداد واقعی"
        Me.Cln_KolCountN.Name = "Cln_KolCountN"
        Me.Cln_KolCountN.Width = 70
        '
        'Cln_JozCountN
        '
        Me.Cln_JozCountN.DataPropertyName = "realJozCount"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.Format = "N0"
        Me.Cln_JozCountN.DefaultCellStyle = DataGridViewCellStyle8
        Me.Cln_JozCountN.HeaderText = "نسبت جزء واقعی"
        Me.Cln_JozCountN.Name = "Cln_JozCountN"
        Me.Cln_JozCountN.Width = 83
        '
        'Cln_vahed3real
        '
        Me.Cln_vahed3real.DataPropertyName = "realvahed3"
        Me.Cln_vahed3real.HeaderText = "کارتن واقعی"
        Me.Cln_vahed3real.Name = "Cln_vahed3real"
        Me.Cln_vahed3real.Visible = False
        Me.Cln_vahed3real.Width = 60
        '
        'Cln_DifferenceKol
        '
        Me.Cln_DifferenceKol.DataPropertyName = "DifferenceKol"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle9.Format = "N2"
        Me.Cln_DifferenceKol.DefaultCellStyle = DataGridViewCellStyle9
        Me.Cln_DifferenceKol.HeaderText = "مغایرت کل"
        Me.Cln_DifferenceKol.Name = "Cln_DifferenceKol"
        Me.Cln_DifferenceKol.ReadOnly = True
        Me.Cln_DifferenceKol.Width = 70
        '
        'Cln_DifferenceJoz
        '
        Me.Cln_DifferenceJoz.DataPropertyName = "DifferenceJoz"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle10.Format = "N0"
        Me.Cln_DifferenceJoz.DefaultCellStyle = DataGridViewCellStyle10
        Me.Cln_DifferenceJoz.HeaderText = "مغایرت جزء"
        Me.Cln_DifferenceJoz.Name = "Cln_DifferenceJoz"
        Me.Cln_DifferenceJoz.Width = 75
        '
        'Cln_Vahed3Difference
        '
        Me.Cln_Vahed3Difference.DataPropertyName = "DifferenceVahed3"
        Me.Cln_Vahed3Difference.HeaderText = "مغایرت کارتن"
        Me.Cln_Vahed3Difference.Name = "Cln_Vahed3Difference"
        Me.Cln_Vahed3Difference.Visible = False
        Me.Cln_Vahed3Difference.Width = 60
        '
        'cln_Buy
        '
        Me.cln_Buy.DataPropertyName = "Fe"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.Format = "N0"
        DataGridViewCellStyle11.NullValue = Nothing
        Me.cln_Buy.DefaultCellStyle = DataGridViewCellStyle11
        Me.cln_Buy.HeaderText = "فی"
        Me.cln_Buy.MaxInputLength = 20
        Me.cln_Buy.Name = "Cln_Buy"
        Me.cln_Buy.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cln_Buy.Width = 95
        '
        'cln_Money
        '
        Me.cln_Money.DataPropertyName = "SumFe"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle12.Format = "N0"
        DataGridViewCellStyle12.NullValue = Nothing
        Me.cln_Money.DefaultCellStyle = DataGridViewCellStyle12
        Me.cln_Money.HeaderText = "جمع كل مبلغ"
        Me.cln_Money.Name = "Cln_Money"
        Me.cln_Money.ReadOnly = True
        Me.cln_Money.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cln_Money.Width = 115
        '
        'Cln_Code
        '
        Me.Cln_Code.DataPropertyName = "IdKala"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle13.NullValue = Nothing
        Me.Cln_Code.DefaultCellStyle = DataGridViewCellStyle13
        Me.Cln_Code.HeaderText = "کد کالا"
        Me.Cln_Code.Name = "Cln_Code"
        Me.Cln_Code.ReadOnly = True
        Me.Cln_Code.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Cln_Code.Visible = False
        '
        'Cln_DK
        '
        Me.Cln_DK.DataPropertyName = "DK"
        Me.Cln_DK.HeaderText = "دو واحده"
        Me.Cln_DK.Name = "Cln_DK"
        Me.Cln_DK.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Cln_DK.Visible = False
        '
        'Cln_KOL
        '
        Me.Cln_KOL.DataPropertyName = "DK_KOL"
        Me.Cln_KOL.HeaderText = "کل"
        Me.Cln_KOL.Name = "Cln_KOL"
        Me.Cln_KOL.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Cln_KOL.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Cln_KOL.Visible = False
        '
        'Cln_JOZ
        '
        Me.Cln_JOZ.DataPropertyName = "DK_JOZ"
        Me.Cln_JOZ.HeaderText = "جزء"
        Me.Cln_JOZ.Name = "Cln_JOZ"
        Me.Cln_JOZ.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Cln_JOZ.Visible = False
        '
        'Cln_Batch
        '
        Me.Cln_Batch.DataPropertyName = "Batch"
        Me.Cln_Batch.HeaderText = "بچ"
        Me.Cln_Batch.Name = "Cln_Batch"
        '
        'Cln_shamsiExp
        '
        Me.Cln_shamsiExp.DataPropertyName = "ShamsiExp"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle14.NullValue = Nothing
        Me.Cln_shamsiExp.DefaultCellStyle = DataGridViewCellStyle14
        Me.Cln_shamsiExp.HeaderText = "انقضاء(شمسی)"
        Me.Cln_shamsiExp.Name = "Cln_shamsiExp"
        '
        'Cln_MiladiExp
        '
        Me.Cln_MiladiExp.DataPropertyName = "MiladiExp"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Cln_MiladiExp.DefaultCellStyle = DataGridViewCellStyle15
        Me.Cln_MiladiExp.HeaderText = "انقضاء(میلادی)"
        Me.Cln_MiladiExp.Name = "Cln_MiladiExp"
        Me.Cln_MiladiExp.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'ClnVahed3
        '
        Me.ClnVahed3.DataPropertyName = "Vahed3"
        Me.ClnVahed3.HeaderText = "Vahed3"
        Me.ClnVahed3.Name = "ClnVahed3"
        Me.ClnVahed3.Visible = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.BackColor = System.Drawing.Color.White
        Me.GroupBox3.Controls.Add(Me.txtIdKala)
        Me.GroupBox3.Controls.Add(Me.TxtNamKala)
        Me.GroupBox3.Controls.Add(Me.BtnAdvSelect)
        Me.GroupBox3.Controls.Add(Me.lblmsgRedKsurat)
        Me.GroupBox3.Controls.Add(Me.lblRed)
        Me.GroupBox3.Controls.Add(Me.lblBlue)
        Me.GroupBox3.Controls.Add(Me.lblmsgBlueEzafat)
        Me.GroupBox3.Controls.Add(Me.DGV)
        Me.GroupBox3.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(8, 5)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.GroupBox3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox3.Size = New System.Drawing.Size(1166, 442)
        Me.GroupBox3.TabIndex = 48
        Me.GroupBox3.TabStop = False
        '
        'txtIdKala
        '
        Me.txtIdKala.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtIdKala.BackColor = System.Drawing.SystemColors.Window
        Me.txtIdKala.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIdKala.Location = New System.Drawing.Point(434, 406)
        Me.txtIdKala.MaxLength = 20
        Me.txtIdKala.Name = "txtIdKala"
        Me.txtIdKala.ReadOnly = True
        Me.txtIdKala.ShortcutsEnabled = False
        Me.txtIdKala.Size = New System.Drawing.Size(33, 29)
        Me.txtIdKala.TabIndex = 74
        Me.txtIdKala.Text = "0"
        Me.txtIdKala.Visible = False
        '
        'TxtNamKala
        '
        Me.TxtNamKala.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TxtNamKala.BackColor = System.Drawing.SystemColors.Window
        Me.TxtNamKala.ForeColor = System.Drawing.Color.Gray
        Me.TxtNamKala.Location = New System.Drawing.Point(122, 405)
        Me.TxtNamKala.MaxLength = 20
        Me.TxtNamKala.Name = "TxtNamKala"
        Me.TxtNamKala.ShortcutsEnabled = False
        Me.TxtNamKala.Size = New System.Drawing.Size(306, 29)
        Me.TxtNamKala.TabIndex = 73
        Me.TxtNamKala.Text = "جستجوی کالا"
        '
        'BtnAdvSelect
        '
        Me.BtnAdvSelect.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnAdvSelect.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BtnAdvSelect.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnAdvSelect.Location = New System.Drawing.Point(8, 405)
        Me.BtnAdvSelect.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnAdvSelect.Name = "BtnAdvSelect"
        Me.BtnAdvSelect.Size = New System.Drawing.Size(99, 30)
        Me.BtnAdvSelect.TabIndex = 72
        Me.BtnAdvSelect.Text = "انتخاب پیشرفته "
        Me.BtnAdvSelect.UseVisualStyleBackColor = True
        '
        'lblmsgRedKsurat
        '
        Me.lblmsgRedKsurat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblmsgRedKsurat.AutoSize = True
        Me.lblmsgRedKsurat.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblmsgRedKsurat.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblmsgRedKsurat.Location = New System.Drawing.Point(997, 409)
        Me.lblmsgRedKsurat.Name = "lblmsgRedKsurat"
        Me.lblmsgRedKsurat.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblmsgRedKsurat.Size = New System.Drawing.Size(125, 21)
        Me.lblmsgRedKsurat.TabIndex = 71
        Me.lblmsgRedKsurat.Text = "ردیف سبز رنگ اضافات"
        '
        'lblRed
        '
        Me.lblRed.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblRed.AutoSize = True
        Me.lblRed.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblRed.Location = New System.Drawing.Point(1129, 409)
        Me.lblRed.Name = "lblRed"
        Me.lblRed.Size = New System.Drawing.Size(19, 21)
        Me.lblRed.TabIndex = 70
        Me.lblRed.Text = "   "
        '
        'lblBlue
        '
        Me.lblBlue.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblBlue.AutoSize = True
        Me.lblBlue.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblBlue.Location = New System.Drawing.Point(931, 409)
        Me.lblBlue.Name = "lblBlue"
        Me.lblBlue.Size = New System.Drawing.Size(19, 21)
        Me.lblBlue.TabIndex = 69
        Me.lblBlue.Text = "   "
        '
        'lblmsgBlueEzafat
        '
        Me.lblmsgBlueEzafat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblmsgBlueEzafat.AutoSize = True
        Me.lblmsgBlueEzafat.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblmsgBlueEzafat.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblmsgBlueEzafat.Location = New System.Drawing.Point(778, 409)
        Me.lblmsgBlueEzafat.Name = "lblmsgBlueEzafat"
        Me.lblmsgBlueEzafat.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblmsgBlueEzafat.Size = New System.Drawing.Size(147, 21)
        Me.lblmsgBlueEzafat.TabIndex = 68
        Me.lblmsgBlueEzafat.Text = "ردیف صورتی رنگ کسورات "
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.Color.White
        Me.TabPage4.Controls.Add(Me.Label12)
        Me.TabPage4.Controls.Add(Me.CmbSortDirection)
        Me.TabPage4.Controls.Add(Me.Label11)
        Me.TabPage4.Controls.Add(Me.CmbSort)
        Me.TabPage4.Controls.Add(Me.ChkDateEffect)
        Me.TabPage4.Controls.Add(Me.ChkUseBarCode)
        Me.TabPage4.Controls.Add(Me.Label3)
        Me.TabPage4.Controls.Add(Me.StatusStrip1)
        Me.TabPage4.Controls.Add(Me.GroupBox3)
        Me.TabPage4.Controls.Add(Me.Btnsave)
        Me.TabPage4.Controls.Add(Me.Label2)
        Me.TabPage4.Controls.Add(Me.TxtAllMoney)
        Me.TabPage4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TabPage4.Location = New System.Drawing.Point(4, 30)
        Me.TabPage4.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.TabPage4.Size = New System.Drawing.Size(1179, 526)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "انبار گردانی"
        '
        'ChkDateEffect
        '
        Me.ChkDateEffect.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkDateEffect.AutoSize = True
        Me.ChkDateEffect.BackColor = System.Drawing.SystemColors.Control
        Me.ChkDateEffect.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ChkDateEffect.Location = New System.Drawing.Point(839, 459)
        Me.ChkDateEffect.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.ChkDateEffect.Name = "ChkDateEffect"
        Me.ChkDateEffect.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkDateEffect.Size = New System.Drawing.Size(179, 25)
        Me.ChkDateEffect.TabIndex = 145
        Me.ChkDateEffect.Text = "انبار گردانی منتهی به تاریخ سند"
        Me.ChkDateEffect.UseVisualStyleBackColor = False
        '
        'ChkUseBarCode
        '
        Me.ChkUseBarCode.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkUseBarCode.AutoSize = True
        Me.ChkUseBarCode.BackColor = System.Drawing.SystemColors.Control
        Me.ChkUseBarCode.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ChkUseBarCode.Location = New System.Drawing.Point(1027, 458)
        Me.ChkUseBarCode.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.ChkUseBarCode.Name = "ChkUseBarCode"
        Me.ChkUseBarCode.Size = New System.Drawing.Size(132, 25)
        Me.ChkUseBarCode.TabIndex = 144
        Me.ChkUseBarCode.Text = "فعال سازی بارکدخوان"
        Me.ChkUseBarCode.UseVisualStyleBackColor = False
        '
        'Btnsave
        '
        Me.Btnsave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Btnsave.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Btnsave.Location = New System.Drawing.Point(302, 459)
        Me.Btnsave.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.Btnsave.Name = "Btnsave"
        Me.Btnsave.Size = New System.Drawing.Size(122, 30)
        Me.Btnsave.TabIndex = 1
        Me.Btnsave.Text = "ذخيره"
        Me.Btnsave.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.Location = New System.Drawing.Point(230, 465)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(69, 21)
        Me.Label2.TabIndex = 28
        Me.Label2.Text = "جمع‌كل‌مبلغ :"
        '
        'TxtAllMoney
        '
        Me.TxtAllMoney.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TxtAllMoney.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtAllMoney.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtAllMoney.Location = New System.Drawing.Point(8, 460)
        Me.TxtAllMoney.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.TxtAllMoney.Name = "TxtAllMoney"
        Me.TxtAllMoney.ReadOnly = True
        Me.TxtAllMoney.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtAllMoney.Size = New System.Drawing.Size(218, 29)
        Me.TxtAllMoney.TabIndex = 27
        Me.TxtAllMoney.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(5, 51)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TabControl1.RightToLeftLayout = True
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1187, 560)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.TabControl1.TabIndex = 4
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.White
        Me.TabPage1.Controls.Add(Me.StatusStrip3)
        Me.TabPage1.Controls.Add(Me.btnAcceptEzafat)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.txtAllMoney1)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 30)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1179, 526)
        Me.TabPage1.TabIndex = 5
        Me.TabPage1.Text = "اضافات"
        '
        'StatusStrip3
        '
        Me.StatusStrip3.BackColor = System.Drawing.Color.Transparent
        Me.StatusStrip3.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.StatusStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel6, Me.ToolStripStatusLabel7, Me.ToolStripStatusLabel12})
        Me.StatusStrip3.Location = New System.Drawing.Point(3, 493)
        Me.StatusStrip3.Name = "StatusStrip3"
        Me.StatusStrip3.RenderMode = System.Windows.Forms.ToolStripRenderMode.ManagerRenderMode
        Me.StatusStrip3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StatusStrip3.Size = New System.Drawing.Size(1173, 30)
        Me.StatusStrip3.SizingGrip = False
        Me.StatusStrip3.TabIndex = 54
        '
        'ToolStripStatusLabel6
        '
        Me.ToolStripStatusLabel6.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel6.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel6.Name = "ToolStripStatusLabel6"
        Me.ToolStripStatusLabel6.Size = New System.Drawing.Size(56, 25)
        Me.ToolStripStatusLabel6.Text = "F1 راهنما"
        '
        'ToolStripStatusLabel7
        '
        Me.ToolStripStatusLabel7.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel7.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel7.Name = "ToolStripStatusLabel7"
        Me.ToolStripStatusLabel7.Size = New System.Drawing.Size(53, 25)
        Me.ToolStripStatusLabel7.Text = "F2 تایید"
        '
        'ToolStripStatusLabel12
        '
        Me.ToolStripStatusLabel12.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel12.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel12.Name = "ToolStripStatusLabel12"
        Me.ToolStripStatusLabel12.Size = New System.Drawing.Size(67, 25)
        Me.ToolStripStatusLabel12.Text = "ESC خروج"
        '
        'btnAcceptEzafat
        '
        Me.btnAcceptEzafat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAcceptEzafat.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnAcceptEzafat.Location = New System.Drawing.Point(314, 458)
        Me.btnAcceptEzafat.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.btnAcceptEzafat.Name = "btnAcceptEzafat"
        Me.btnAcceptEzafat.Size = New System.Drawing.Size(122, 30)
        Me.btnAcceptEzafat.TabIndex = 50
        Me.btnAcceptEzafat.Text = "تایید"
        Me.btnAcceptEzafat.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label7.Location = New System.Drawing.Point(232, 461)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(63, 21)
        Me.Label7.TabIndex = 52
        Me.Label7.Text = "جمع‌كل‌مبلغ"
        '
        'txtAllMoney1
        '
        Me.txtAllMoney1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtAllMoney1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtAllMoney1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtAllMoney1.Location = New System.Drawing.Point(8, 459)
        Me.txtAllMoney1.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.txtAllMoney1.Name = "txtAllMoney1"
        Me.txtAllMoney1.ReadOnly = True
        Me.txtAllMoney1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtAllMoney1.Size = New System.Drawing.Size(218, 29)
        Me.txtAllMoney1.TabIndex = 51
        Me.txtAllMoney1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.BackColor = System.Drawing.Color.White
        Me.GroupBox2.Controls.Add(Me.DGV1)
        Me.GroupBox2.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(8, 5)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox2.Size = New System.Drawing.Size(1166, 442)
        Me.GroupBox2.TabIndex = 53
        Me.GroupBox2.TabStop = False
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToDeleteRows = False
        Me.DGV1.AllowUserToResizeRows = False
        Me.DGV1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle32.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle32.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        DataGridViewCellStyle32.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle32.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle32.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle32.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle32
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_type1, Me.Cln_name1, Me.Cln_Vahed1, Me.Cln_Count1, Me.Cln_b1, Me.Cln_Vahed3_1sys, Me.Cln_KolCountN1, Me.Cln_JozCountN1, Me.CLn_Vahed3_1real, Me.Cln_DifferenceKol1, Me.Cln_DifferenceJoz1, Me.Cln_Vahed3_1Difference, Me.Cln_Buy1, Me.Cln_Money1, Me.Cln_Code1, Me.Cln_DK1, Me.Cln_KOL1, Me.Cln_JOZ1, Me.Cln_Batch1, Me.Cln_ShamsiExp1, Me.Cln_MiladiExp1})
        Me.DGV1.Location = New System.Drawing.Point(5, 22)
        Me.DGV1.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.DGV1.MultiSelect = False
        Me.DGV1.Name = "DGV1"
        Me.DGV1.ReadOnly = True
        Me.DGV1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DGV1.Size = New System.Drawing.Size(1156, 379)
        Me.DGV1.TabIndex = 1
        '
        'Cln_type1
        '
        Me.Cln_type1.DataPropertyName = "KalaGroupName"
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle25.BackColor = System.Drawing.Color.Gainsboro
        Me.Cln_type1.DefaultCellStyle = DataGridViewCellStyle25
        Me.Cln_type1.HeaderText = "گروه کالا"
        Me.Cln_type1.Name = "Cln_type1"
        Me.Cln_type1.ReadOnly = True
        Me.Cln_type1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Cln_type1.Width = 140
        '
        'Cln_name1
        '
        Me.Cln_name1.DataPropertyName = "NameKala"
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Cln_name1.DefaultCellStyle = DataGridViewCellStyle26
        Me.Cln_name1.HeaderText = "نام كالا"
        Me.Cln_name1.Name = "Cln_name1"
        Me.Cln_name1.ReadOnly = True
        Me.Cln_name1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Cln_name1.Width = 280
        '
        'Cln_Vahed1
        '
        Me.Cln_Vahed1.DataPropertyName = "Vahed"
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Cln_Vahed1.DefaultCellStyle = DataGridViewCellStyle27
        Me.Cln_Vahed1.HeaderText = "واحد کالا"
        Me.Cln_Vahed1.Name = "Cln_Vahed1"
        Me.Cln_Vahed1.ReadOnly = True
        Me.Cln_Vahed1.Width = 70
        '
        'Cln_Count1
        '
        Me.Cln_Count1.DataPropertyName = "sysKolCount"
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle28.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Cln_Count1.DefaultCellStyle = DataGridViewCellStyle28
        Me.Cln_Count1.HeaderText = "تعداد سیستمی"
        Me.Cln_Count1.MaxInputLength = 10
        Me.Cln_Count1.Name = "Cln_Count1"
        Me.Cln_Count1.ReadOnly = True
        Me.Cln_Count1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Cln_Count1.Width = 75
        '
        'Cln_b1
        '
        Me.Cln_b1.DataPropertyName = "sysJozCount"
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle29.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Cln_b1.DefaultCellStyle = DataGridViewCellStyle29
        Me.Cln_b1.HeaderText = "نسبت جزء سیستمی"
        Me.Cln_b1.MaxInputLength = 10
        Me.Cln_b1.Name = "Cln_b1"
        Me.Cln_b1.ReadOnly = True
        Me.Cln_b1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Cln_b1.Width = 80
        '
        'Cln_Vahed3_1sys
        '
        Me.Cln_Vahed3_1sys.DataPropertyName = "sysVahed3"
        Me.Cln_Vahed3_1sys.HeaderText = "کارتن سیستمی"
        Me.Cln_Vahed3_1sys.Name = "Cln_Vahed3_1sys"
        Me.Cln_Vahed3_1sys.ReadOnly = True
        Me.Cln_Vahed3_1sys.Visible = False
        Me.Cln_Vahed3_1sys.Width = 60
        '
        'Cln_KolCountN1
        '
        Me.Cln_KolCountN1.DataPropertyName = "realKolCount"
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Cln_KolCountN1.DefaultCellStyle = DataGridViewCellStyle30
        Me.Cln_KolCountN1.HeaderText = "تعداد واقعی"
        Me.Cln_KolCountN1.Name = "Cln_KolCountN1"
        Me.Cln_KolCountN1.ReadOnly = True
        Me.Cln_KolCountN1.Width = 75
        '
        'Cln_JozCountN1
        '
        Me.Cln_JozCountN1.DataPropertyName = "realJozCount"
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Cln_JozCountN1.DefaultCellStyle = DataGridViewCellStyle31
        Me.Cln_JozCountN1.HeaderText = "نسبت جزء واقعی"
        Me.Cln_JozCountN1.Name = "Cln_JozCountN1"
        Me.Cln_JozCountN1.ReadOnly = True
        Me.Cln_JozCountN1.Width = 83
        '
        'CLn_Vahed3_1real
        '
        Me.CLn_Vahed3_1real.DataPropertyName = "realVahed3"
        Me.CLn_Vahed3_1real.HeaderText = "کارتن واقعی"
        Me.CLn_Vahed3_1real.Name = "CLn_Vahed3_1real"
        Me.CLn_Vahed3_1real.ReadOnly = True
        Me.CLn_Vahed3_1real.Visible = False
        Me.CLn_Vahed3_1real.Width = 60
        '
        'Cln_DifferenceKol1
        '
        Me.Cln_DifferenceKol1.DataPropertyName = "DifferenceKol"
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle33.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Cln_DifferenceKol1.DefaultCellStyle = DataGridViewCellStyle33
        Me.Cln_DifferenceKol1.HeaderText = "مغایرت کل"
        Me.Cln_DifferenceKol1.Name = "Cln_DifferenceKol1"
        Me.Cln_DifferenceKol1.ReadOnly = True
        Me.Cln_DifferenceKol1.Width = 75
        '
        'Cln_DifferenceJoz1
        '
        Me.Cln_DifferenceJoz1.DataPropertyName = "DifferenceJoz"
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle34.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Cln_DifferenceJoz1.DefaultCellStyle = DataGridViewCellStyle34
        Me.Cln_DifferenceJoz1.HeaderText = "مغایرت جزء"
        Me.Cln_DifferenceJoz1.Name = "Cln_DifferenceJoz1"
        Me.Cln_DifferenceJoz1.ReadOnly = True
        Me.Cln_DifferenceJoz1.Width = 80
        '
        'Cln_Vahed3_1Difference
        '
        Me.Cln_Vahed3_1Difference.DataPropertyName = "DifferenceVahed3"
        Me.Cln_Vahed3_1Difference.HeaderText = "مغایرات کارتن"
        Me.Cln_Vahed3_1Difference.Name = "Cln_Vahed3_1Difference"
        Me.Cln_Vahed3_1Difference.ReadOnly = True
        Me.Cln_Vahed3_1Difference.Visible = False
        Me.Cln_Vahed3_1Difference.Width = 60
        '
        'Cln_Buy1
        '
        Me.Cln_Buy1.DataPropertyName = "Fe"
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle35.Format = "N0"
        Me.Cln_Buy1.DefaultCellStyle = DataGridViewCellStyle35
        Me.Cln_Buy1.HeaderText = "فی"
        Me.Cln_Buy1.MaxInputLength = 20
        Me.Cln_Buy1.Name = "Cln_Buy1"
        Me.Cln_Buy1.ReadOnly = True
        Me.Cln_Buy1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Cln_Buy1.Width = 95
        '
        'Cln_Money1
        '
        Me.Cln_Money1.DataPropertyName = "SumFe"
        DataGridViewCellStyle36.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle36.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle36.Format = "N0"
        Me.Cln_Money1.DefaultCellStyle = DataGridViewCellStyle36
        Me.Cln_Money1.HeaderText = "جمع كل مبلغ"
        Me.Cln_Money1.Name = "Cln_Money1"
        Me.Cln_Money1.ReadOnly = True
        Me.Cln_Money1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Cln_Money1.Width = 115
        '
        'Cln_Code1
        '
        Me.Cln_Code1.DataPropertyName = "IdKala"
        DataGridViewCellStyle37.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle37.NullValue = Nothing
        Me.Cln_Code1.DefaultCellStyle = DataGridViewCellStyle37
        Me.Cln_Code1.HeaderText = "کد کالا"
        Me.Cln_Code1.Name = "Cln_Code1"
        Me.Cln_Code1.ReadOnly = True
        Me.Cln_Code1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Cln_Code1.Visible = False
        '
        'Cln_DK1
        '
        Me.Cln_DK1.DataPropertyName = "DK"
        Me.Cln_DK1.HeaderText = "دو واحده"
        Me.Cln_DK1.Name = "Cln_DK1"
        Me.Cln_DK1.ReadOnly = True
        Me.Cln_DK1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Cln_DK1.Visible = False
        '
        'Cln_KOL1
        '
        Me.Cln_KOL1.DataPropertyName = "DK_KOL"
        Me.Cln_KOL1.HeaderText = "کل"
        Me.Cln_KOL1.Name = "Cln_KOL1"
        Me.Cln_KOL1.ReadOnly = True
        Me.Cln_KOL1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Cln_KOL1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Cln_KOL1.Visible = False
        '
        'Cln_JOZ1
        '
        Me.Cln_JOZ1.DataPropertyName = "DK_JOZ"
        Me.Cln_JOZ1.HeaderText = "جزء"
        Me.Cln_JOZ1.Name = "Cln_JOZ1"
        Me.Cln_JOZ1.ReadOnly = True
        Me.Cln_JOZ1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Cln_JOZ1.Visible = False
        '
        'Cln_Batch1
        '
        Me.Cln_Batch1.DataPropertyName = "Batch"
        Me.Cln_Batch1.HeaderText = "بچ"
        Me.Cln_Batch1.Name = "Cln_Batch1"
        Me.Cln_Batch1.ReadOnly = True
        '
        'Cln_ShamsiExp1
        '
        Me.Cln_ShamsiExp1.DataPropertyName = "ShamsiExp"
        DataGridViewCellStyle38.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle38.NullValue = Nothing
        Me.Cln_ShamsiExp1.DefaultCellStyle = DataGridViewCellStyle38
        Me.Cln_ShamsiExp1.HeaderText = "انقضاء(شمسی)"
        Me.Cln_ShamsiExp1.Name = "Cln_ShamsiExp1"
        Me.Cln_ShamsiExp1.ReadOnly = True
        '
        'Cln_MiladiExp1
        '
        Me.Cln_MiladiExp1.DataPropertyName = "MiladiExp"
        DataGridViewCellStyle39.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Cln_MiladiExp1.DefaultCellStyle = DataGridViewCellStyle39
        Me.Cln_MiladiExp1.HeaderText = "انقضاء(میلادی)"
        Me.Cln_MiladiExp1.Name = "Cln_MiladiExp1"
        Me.Cln_MiladiExp1.ReadOnly = True
        Me.Cln_MiladiExp1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.Color.White
        Me.TabPage5.Controls.Add(Me.ChkFactorSell)
        Me.TabPage5.Controls.Add(Me.TxtKsuratPeopleName)
        Me.TabPage5.Controls.Add(Me.GroupBox1)
        Me.TabPage5.Controls.Add(Me.Label10)
        Me.TabPage5.Controls.Add(Me.btnAcceptKsurat)
        Me.TabPage5.Controls.Add(Me.Label6)
        Me.TabPage5.Controls.Add(Me.TxtAllMoney2)
        Me.TabPage5.Controls.Add(Me.Label4)
        Me.TabPage5.Controls.Add(Me.StatusStrip2)
        Me.TabPage5.Controls.Add(Me.TxtIdpeople2)
        Me.TabPage5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TabPage5.Location = New System.Drawing.Point(4, 30)
        Me.TabPage5.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.TabPage5.Size = New System.Drawing.Size(1179, 526)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "کسورات"
        '
        'ChkFactorSell
        '
        Me.ChkFactorSell.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ChkFactorSell.AutoSize = True
        Me.ChkFactorSell.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ChkFactorSell.Location = New System.Drawing.Point(702, 461)
        Me.ChkFactorSell.Name = "ChkFactorSell"
        Me.ChkFactorSell.Size = New System.Drawing.Size(168, 25)
        Me.ChkFactorSell.TabIndex = 76
        Me.ChkFactorSell.Text = "ثبت به صورت فاکتور فروش "
        Me.ChkFactorSell.UseVisualStyleBackColor = True
        '
        'TxtKsuratPeopleName
        '
        Me.TxtKsuratPeopleName.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TxtKsuratPeopleName.Enabled = False
        Me.TxtKsuratPeopleName.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtKsuratPeopleName.Location = New System.Drawing.Point(442, 459)
        Me.TxtKsuratPeopleName.Name = "TxtKsuratPeopleName"
        Me.TxtKsuratPeopleName.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtKsuratPeopleName.Size = New System.Drawing.Size(179, 29)
        Me.TxtKsuratPeopleName.TabIndex = 68
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.BackColor = System.Drawing.Color.White
        Me.GroupBox1.Controls.Add(Me.DGV2)
        Me.GroupBox1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(8, 5)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox1.Size = New System.Drawing.Size(1166, 442)
        Me.GroupBox1.TabIndex = 75
        Me.GroupBox1.TabStop = False
        '
        'DGV2
        '
        Me.DGV2.AllowUserToAddRows = False
        Me.DGV2.AllowUserToDeleteRows = False
        Me.DGV2.AllowUserToResizeRows = False
        Me.DGV2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle40.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle40.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle40.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        DataGridViewCellStyle40.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle40.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle40.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle40.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle40
        Me.DGV2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_type2, Me.Cln_name2, Me.Cln_Vahed2, Me.Cln_Count2, Me.Cln_b2, Me.Cln_vahed3_2sys, Me.Cln_KolCountN2, Me.Cln_JozCountN2, Me.Cln_Vahed3_2real, Me.Cln_DifferenceKol2, Me.Cln_DifferenceJoz2, Me.Cln_vahed3_2Difference, Me.Cln_Buy2, Me.Cln_Money2, Me.Cln_Code2, Me.Cln_DK2, Me.Cln_KOL2, Me.Cln_JOZ2, Me.Cln_Batch2, Me.Cln_ShamsiExp2, Me.Cln_MiladiExp2})
        Me.DGV2.Location = New System.Drawing.Point(5, 22)
        Me.DGV2.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.DGV2.MultiSelect = False
        Me.DGV2.Name = "DGV2"
        Me.DGV2.ReadOnly = True
        Me.DGV2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DGV2.Size = New System.Drawing.Size(1156, 379)
        Me.DGV2.TabIndex = 1
        '
        'Cln_type2
        '
        Me.Cln_type2.DataPropertyName = "KalaGroupName"
        DataGridViewCellStyle41.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle41.BackColor = System.Drawing.Color.Gainsboro
        Me.Cln_type2.DefaultCellStyle = DataGridViewCellStyle41
        Me.Cln_type2.HeaderText = "گروه کالا"
        Me.Cln_type2.Name = "Cln_type2"
        Me.Cln_type2.ReadOnly = True
        Me.Cln_type2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Cln_type2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Cln_type2.Width = 150
        '
        'Cln_name2
        '
        Me.Cln_name2.DataPropertyName = "NameKala"
        DataGridViewCellStyle42.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Cln_name2.DefaultCellStyle = DataGridViewCellStyle42
        Me.Cln_name2.HeaderText = "نام كالا"
        Me.Cln_name2.Name = "Cln_name2"
        Me.Cln_name2.ReadOnly = True
        Me.Cln_name2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Cln_name2.Width = 250
        '
        'Cln_Vahed2
        '
        Me.Cln_Vahed2.DataPropertyName = "Vahed"
        DataGridViewCellStyle43.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Cln_Vahed2.DefaultCellStyle = DataGridViewCellStyle43
        Me.Cln_Vahed2.HeaderText = "واحد کالا"
        Me.Cln_Vahed2.Name = "Cln_Vahed2"
        Me.Cln_Vahed2.ReadOnly = True
        Me.Cln_Vahed2.Width = 70
        '
        'Cln_Count2
        '
        Me.Cln_Count2.DataPropertyName = "sysKolCount"
        DataGridViewCellStyle44.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle44.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Cln_Count2.DefaultCellStyle = DataGridViewCellStyle44
        Me.Cln_Count2.HeaderText = "تعداد سیستمی"
        Me.Cln_Count2.MaxInputLength = 10
        Me.Cln_Count2.Name = "Cln_Count2"
        Me.Cln_Count2.ReadOnly = True
        Me.Cln_Count2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Cln_Count2.Width = 75
        '
        'Cln_b2
        '
        Me.Cln_b2.DataPropertyName = "sysJozCount"
        DataGridViewCellStyle45.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle45.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Cln_b2.DefaultCellStyle = DataGridViewCellStyle45
        Me.Cln_b2.HeaderText = "نسبت جزء سیستمی"
        Me.Cln_b2.MaxInputLength = 10
        Me.Cln_b2.Name = "Cln_b2"
        Me.Cln_b2.ReadOnly = True
        Me.Cln_b2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Cln_vahed3_2sys
        '
        Me.Cln_vahed3_2sys.DataPropertyName = "sysVahed3"
        Me.Cln_vahed3_2sys.HeaderText = "کارتن سیستمی"
        Me.Cln_vahed3_2sys.Name = "Cln_vahed3_2sys"
        Me.Cln_vahed3_2sys.ReadOnly = True
        Me.Cln_vahed3_2sys.Visible = False
        Me.Cln_vahed3_2sys.Width = 60
        '
        'Cln_KolCountN2
        '
        Me.Cln_KolCountN2.DataPropertyName = "realKolCount"
        DataGridViewCellStyle46.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Cln_KolCountN2.DefaultCellStyle = DataGridViewCellStyle46
        Me.Cln_KolCountN2.HeaderText = "تعداد واقعی"
        Me.Cln_KolCountN2.Name = "Cln_KolCountN2"
        Me.Cln_KolCountN2.ReadOnly = True
        Me.Cln_KolCountN2.Width = 75
        '
        'Cln_JozCountN2
        '
        Me.Cln_JozCountN2.DataPropertyName = "realJozCount"
        DataGridViewCellStyle47.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Cln_JozCountN2.DefaultCellStyle = DataGridViewCellStyle47
        Me.Cln_JozCountN2.HeaderText = "نسبت جزء واقعی"
        Me.Cln_JozCountN2.Name = "Cln_JozCountN2"
        Me.Cln_JozCountN2.ReadOnly = True
        Me.Cln_JozCountN2.Width = 83
        '
        'Cln_Vahed3_2real
        '
        Me.Cln_Vahed3_2real.DataPropertyName = "realVahed3"
        Me.Cln_Vahed3_2real.HeaderText = "کارتن واقعی"
        Me.Cln_Vahed3_2real.Name = "Cln_Vahed3_2real"
        Me.Cln_Vahed3_2real.ReadOnly = True
        Me.Cln_Vahed3_2real.Visible = False
        Me.Cln_Vahed3_2real.Width = 60
        '
        'Cln_DifferenceKol2
        '
        Me.Cln_DifferenceKol2.DataPropertyName = "DifferenceKol"
        DataGridViewCellStyle48.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle48.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Cln_DifferenceKol2.DefaultCellStyle = DataGridViewCellStyle48
        Me.Cln_DifferenceKol2.HeaderText = "مغایرت کل"
        Me.Cln_DifferenceKol2.Name = "Cln_DifferenceKol2"
        Me.Cln_DifferenceKol2.ReadOnly = True
        Me.Cln_DifferenceKol2.Width = 75
        '
        'Cln_DifferenceJoz2
        '
        Me.Cln_DifferenceJoz2.DataPropertyName = "DifferenceJoz"
        DataGridViewCellStyle49.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle49.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Cln_DifferenceJoz2.DefaultCellStyle = DataGridViewCellStyle49
        Me.Cln_DifferenceJoz2.HeaderText = "مغایرت جزء"
        Me.Cln_DifferenceJoz2.Name = "Cln_DifferenceJoz2"
        Me.Cln_DifferenceJoz2.ReadOnly = True
        Me.Cln_DifferenceJoz2.Width = 80
        '
        'Cln_vahed3_2Difference
        '
        Me.Cln_vahed3_2Difference.DataPropertyName = "DifferenceVahed3"
        Me.Cln_vahed3_2Difference.HeaderText = "مغایرت کارتن"
        Me.Cln_vahed3_2Difference.Name = "Cln_vahed3_2Difference"
        Me.Cln_vahed3_2Difference.ReadOnly = True
        Me.Cln_vahed3_2Difference.Visible = False
        Me.Cln_vahed3_2Difference.Width = 60
        '
        'Cln_Buy2
        '
        Me.Cln_Buy2.DataPropertyName = "Fe"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle18.Format = "N0"
        Me.Cln_Buy2.DefaultCellStyle = DataGridViewCellStyle18
        Me.Cln_Buy2.HeaderText = "فی"
        Me.Cln_Buy2.MaxInputLength = 20
        Me.Cln_Buy2.Name = "Cln_Buy2"
        Me.Cln_Buy2.ReadOnly = True
        Me.Cln_Buy2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Cln_Buy2.Width = 95
        '
        'Cln_Money2
        '
        Me.Cln_Money2.DataPropertyName = "SumFe"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle19.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle19.Format = "N0"
        Me.Cln_Money2.DefaultCellStyle = DataGridViewCellStyle19
        Me.Cln_Money2.HeaderText = "جمع كل مبلغ"
        Me.Cln_Money2.Name = "Cln_Money2"
        Me.Cln_Money2.ReadOnly = True
        Me.Cln_Money2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Cln_Money2.Width = 115
        '
        'Cln_Code2
        '
        Me.Cln_Code2.DataPropertyName = "IdKala"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle20.NullValue = Nothing
        Me.Cln_Code2.DefaultCellStyle = DataGridViewCellStyle20
        Me.Cln_Code2.HeaderText = "کد کالا"
        Me.Cln_Code2.Name = "Cln_Code2"
        Me.Cln_Code2.ReadOnly = True
        Me.Cln_Code2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Cln_Code2.Visible = False
        '
        'Cln_DK2
        '
        Me.Cln_DK2.DataPropertyName = "DK"
        Me.Cln_DK2.HeaderText = "دو واحده"
        Me.Cln_DK2.Name = "Cln_DK2"
        Me.Cln_DK2.ReadOnly = True
        Me.Cln_DK2.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Cln_DK2.Visible = False
        '
        'Cln_KOL2
        '
        Me.Cln_KOL2.DataPropertyName = "DK_KOL"
        Me.Cln_KOL2.HeaderText = "کل"
        Me.Cln_KOL2.Name = "Cln_KOL2"
        Me.Cln_KOL2.ReadOnly = True
        Me.Cln_KOL2.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Cln_KOL2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Cln_KOL2.Visible = False
        '
        'Cln_JOZ2
        '
        Me.Cln_JOZ2.DataPropertyName = "DK_JOZ"
        Me.Cln_JOZ2.HeaderText = "جزء"
        Me.Cln_JOZ2.Name = "Cln_JOZ2"
        Me.Cln_JOZ2.ReadOnly = True
        Me.Cln_JOZ2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Cln_JOZ2.Visible = False
        '
        'Cln_Batch2
        '
        Me.Cln_Batch2.DataPropertyName = "Batch"
        Me.Cln_Batch2.HeaderText = "بچ"
        Me.Cln_Batch2.Name = "Cln_Batch2"
        Me.Cln_Batch2.ReadOnly = True
        '
        'Cln_ShamsiExp2
        '
        Me.Cln_ShamsiExp2.DataPropertyName = "ShamsiExp"
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle22.NullValue = Nothing
        Me.Cln_ShamsiExp2.DefaultCellStyle = DataGridViewCellStyle22
        Me.Cln_ShamsiExp2.HeaderText = "انقضاء(شمسی)"
        Me.Cln_ShamsiExp2.Name = "Cln_ShamsiExp2"
        Me.Cln_ShamsiExp2.ReadOnly = True
        '
        'Cln_MiladiExp2
        '
        Me.Cln_MiladiExp2.DataPropertyName = "MiladiExp"
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Cln_MiladiExp2.DefaultCellStyle = DataGridViewCellStyle23
        Me.Cln_MiladiExp2.HeaderText = "انقضاء(میلادی)"
        Me.Cln_MiladiExp2.Name = "Cln_MiladiExp2"
        Me.Cln_MiladiExp2.ReadOnly = True
        Me.Cln_MiladiExp2.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label10.Location = New System.Drawing.Point(624, 463)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label10.Size = New System.Drawing.Size(74, 21)
        Me.Label10.TabIndex = 69
        Me.Label10.Text = "طرف حساب:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnAcceptKsurat
        '
        Me.btnAcceptKsurat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAcceptKsurat.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnAcceptKsurat.Location = New System.Drawing.Point(314, 459)
        Me.btnAcceptKsurat.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.btnAcceptKsurat.Name = "btnAcceptKsurat"
        Me.btnAcceptKsurat.Size = New System.Drawing.Size(122, 30)
        Me.btnAcceptKsurat.TabIndex = 72
        Me.btnAcceptKsurat.Text = "تایید"
        Me.btnAcceptKsurat.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label6.Location = New System.Drawing.Point(232, 462)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(63, 21)
        Me.Label6.TabIndex = 74
        Me.Label6.Text = "جمع‌كل‌مبلغ"
        '
        'TxtAllMoney2
        '
        Me.TxtAllMoney2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TxtAllMoney2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtAllMoney2.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtAllMoney2.Location = New System.Drawing.Point(8, 460)
        Me.TxtAllMoney2.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.TxtAllMoney2.Name = "TxtAllMoney2"
        Me.TxtAllMoney2.ReadOnly = True
        Me.TxtAllMoney2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtAllMoney2.Size = New System.Drawing.Size(218, 29)
        Me.TxtAllMoney2.TabIndex = 73
        Me.TxtAllMoney2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'StatusStrip2
        '
        Me.StatusStrip2.BackColor = System.Drawing.Color.Transparent
        Me.StatusStrip2.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.StatusStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel5, Me.ToolStripStatusLabel4, Me.ToolStripStatusLabel10})
        Me.StatusStrip2.Location = New System.Drawing.Point(3, 491)
        Me.StatusStrip2.Name = "StatusStrip2"
        Me.StatusStrip2.RenderMode = System.Windows.Forms.ToolStripRenderMode.ManagerRenderMode
        Me.StatusStrip2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StatusStrip2.Size = New System.Drawing.Size(1173, 30)
        Me.StatusStrip2.SizingGrip = False
        Me.StatusStrip2.TabIndex = 68
        '
        'ToolStripStatusLabel5
        '
        Me.ToolStripStatusLabel5.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel5.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        Me.ToolStripStatusLabel5.Size = New System.Drawing.Size(56, 25)
        Me.ToolStripStatusLabel5.Text = "F1 راهنما"
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel4.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(53, 25)
        Me.ToolStripStatusLabel4.Text = "F2 تایید"
        '
        'ToolStripStatusLabel10
        '
        Me.ToolStripStatusLabel10.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel10.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel10.Name = "ToolStripStatusLabel10"
        Me.ToolStripStatusLabel10.Size = New System.Drawing.Size(67, 25)
        Me.ToolStripStatusLabel10.Text = "ESC خروج"
        '
        'TxtIdpeople2
        '
        Me.TxtIdpeople2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TxtIdpeople2.BackColor = System.Drawing.SystemColors.Window
        Me.TxtIdpeople2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtIdpeople2.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtIdpeople2.Location = New System.Drawing.Point(442, 459)
        Me.TxtIdpeople2.MaxLength = 20
        Me.TxtIdpeople2.Name = "TxtIdpeople2"
        Me.TxtIdpeople2.ReadOnly = True
        Me.TxtIdpeople2.ShortcutsEnabled = False
        Me.TxtIdpeople2.Size = New System.Drawing.Size(33, 29)
        Me.TxtIdpeople2.TabIndex = 70
        Me.TxtIdpeople2.Visible = False
        '
        'txtEzafatPeopleName
        '
        Me.txtEzafatPeopleName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtEzafatPeopleName.Location = New System.Drawing.Point(880, 13)
        Me.txtEzafatPeopleName.Name = "txtEzafatPeopleName"
        Me.txtEzafatPeopleName.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtEzafatPeopleName.Size = New System.Drawing.Size(234, 29)
        Me.txtEzafatPeopleName.TabIndex = 5
        '
        'lblEzafatPeopleName
        '
        Me.lblEzafatPeopleName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblEzafatPeopleName.AutoSize = True
        Me.lblEzafatPeopleName.Location = New System.Drawing.Point(1114, 16)
        Me.lblEzafatPeopleName.Name = "lblEzafatPeopleName"
        Me.lblEzafatPeopleName.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblEzafatPeopleName.Size = New System.Drawing.Size(74, 21)
        Me.lblEzafatPeopleName.TabIndex = 7
        Me.lblEzafatPeopleName.Text = "طرف حساب:"
        Me.lblEzafatPeopleName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtIdPeople
        '
        Me.TxtIdPeople.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtIdPeople.BackColor = System.Drawing.SystemColors.Window
        Me.TxtIdPeople.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtIdPeople.Location = New System.Drawing.Point(891, 13)
        Me.TxtIdPeople.MaxLength = 20
        Me.TxtIdPeople.Name = "TxtIdPeople"
        Me.TxtIdPeople.ReadOnly = True
        Me.TxtIdPeople.ShortcutsEnabled = False
        Me.TxtIdPeople.Size = New System.Drawing.Size(33, 29)
        Me.TxtIdPeople.TabIndex = 54
        Me.TxtIdPeople.Visible = False
        '
        'TxtIdCityFac
        '
        Me.TxtIdCityFac.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtIdCityFac.BackColor = System.Drawing.SystemColors.Window
        Me.TxtIdCityFac.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtIdCityFac.Location = New System.Drawing.Point(860, 13)
        Me.TxtIdCityFac.MaxLength = 20
        Me.TxtIdCityFac.Name = "TxtIdCityFac"
        Me.TxtIdCityFac.ReadOnly = True
        Me.TxtIdCityFac.ShortcutsEnabled = False
        Me.TxtIdCityFac.Size = New System.Drawing.Size(33, 29)
        Me.TxtIdCityFac.TabIndex = 58
        Me.TxtIdCityFac.Visible = False
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.Location = New System.Drawing.Point(615, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(41, 21)
        Me.Label1.TabIndex = 60
        Me.Label1.Text = "تاریخ :"
        '
        'TxtKalaDate
        '
        Me.TxtKalaDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtKalaDate.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtKalaDate.Location = New System.Drawing.Point(534, 13)
        Me.TxtKalaDate.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtKalaDate.Name = "TxtKalaDate"
        Me.TxtKalaDate.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtKalaDate.Size = New System.Drawing.Size(74, 29)
        Me.TxtKalaDate.TabIndex = 59
        Me.TxtKalaDate.ThisText = Nothing
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(458, 17)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label5.Size = New System.Drawing.Size(59, 21)
        Me.Label5.TabIndex = 62
        Me.Label5.Text = "توضیحات:"
        '
        'TxtDisc
        '
        Me.TxtDisc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtDisc.BackColor = System.Drawing.SystemColors.Window
        Me.TxtDisc.Location = New System.Drawing.Point(46, 13)
        Me.TxtDisc.MaxLength = 1000
        Me.TxtDisc.Name = "TxtDisc"
        Me.TxtDisc.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtDisc.ShortcutsEnabled = False
        Me.TxtDisc.Size = New System.Drawing.Size(411, 29)
        Me.TxtDisc.TabIndex = 61
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label8.Location = New System.Drawing.Point(817, 16)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label8.Size = New System.Drawing.Size(32, 21)
        Me.Label8.TabIndex = 64
        Me.Label8.Text = "انبار:"
        '
        'txtAnbar
        '
        Me.txtAnbar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAnbar.BackColor = System.Drawing.SystemColors.Window
        Me.txtAnbar.Location = New System.Drawing.Point(684, 13)
        Me.txtAnbar.MaxLength = 1000
        Me.txtAnbar.Name = "txtAnbar"
        Me.txtAnbar.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtAnbar.ShortcutsEnabled = False
        Me.txtAnbar.Size = New System.Drawing.Size(133, 29)
        Me.txtAnbar.TabIndex = 65
        '
        'txtAnbarId
        '
        Me.txtAnbarId.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAnbarId.BackColor = System.Drawing.SystemColors.Window
        Me.txtAnbarId.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAnbarId.Location = New System.Drawing.Point(684, 14)
        Me.txtAnbarId.MaxLength = 20
        Me.txtAnbarId.Name = "txtAnbarId"
        Me.txtAnbarId.ReadOnly = True
        Me.txtAnbarId.ShortcutsEnabled = False
        Me.txtAnbarId.Size = New System.Drawing.Size(33, 29)
        Me.txtAnbarId.TabIndex = 66
        Me.txtAnbarId.Text = "0"
        Me.txtAnbarId.Visible = False
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Red
        Me.Label9.Location = New System.Drawing.Point(665, 16)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label9.Size = New System.Drawing.Size(17, 21)
        Me.Label9.TabIndex = 67
        Me.Label9.Text = "*"
        '
        'CmbSort
        '
        Me.CmbSort.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CmbSort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbSort.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.CmbSort.FormattingEnabled = True
        Me.CmbSort.Location = New System.Drawing.Point(570, 462)
        Me.CmbSort.Name = "CmbSort"
        Me.CmbSort.Size = New System.Drawing.Size(145, 29)
        Me.CmbSort.TabIndex = 146
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label11.Location = New System.Drawing.Point(718, 467)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(77, 21)
        Me.Label11.TabIndex = 147
        Me.Label11.Text = "مرتب سازی :"
        '
        'CmbSortDirection
        '
        Me.CmbSortDirection.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CmbSortDirection.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbSortDirection.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.CmbSortDirection.FormattingEnabled = True
        Me.CmbSortDirection.Location = New System.Drawing.Point(442, 461)
        Me.CmbSortDirection.Name = "CmbSortDirection"
        Me.CmbSortDirection.Size = New System.Drawing.Size(79, 29)
        Me.CmbSortDirection.TabIndex = 148
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label12.Location = New System.Drawing.Point(524, 466)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(40, 21)
        Me.Label12.TabIndex = 149
        Me.Label12.Text = "جهت :"
        '
        'FrmNewAnbarHandling
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1197, 614)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtAnbarId)
        Me.Controls.Add(Me.txtAnbar)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TxtDisc)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TxtKalaDate)
        Me.Controls.Add(Me.TxtIdCityFac)
        Me.Controls.Add(Me.TxtIdPeople)
        Me.Controls.Add(Me.lblEzafatPeopleName)
        Me.Controls.Add(Me.txtEzafatPeopleName)
        Me.Controls.Add(Me.TabControl1)
        Me.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MinimizeBox = False
        Me.Name = "FrmNewAnbarHandling"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "انبار گردانی"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.FileSystemWatcher1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.StatusStrip3.ResumeLayout(False)
        Me.StatusStrip3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.DGV2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip2.ResumeLayout(False)
        Me.StatusStrip2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
