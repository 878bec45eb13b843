<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Kardex_Kala_Exp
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
        Me.components = New System.ComponentModel.Container()
        Me.ToolStripStatusLabel8 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TxtName = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ChkTime = New System.Windows.Forms.CheckBox()
        Me.ChkTaDate = New System.Windows.Forms.CheckBox()
        Me.FarsiDate1 = New FarsiDate.FarsiDate()
        Me.TxtOutDiscount = New System.Windows.Forms.TextBox()
        Me.TxtKolMandeh = New System.Windows.Forms.TextBox()
        Me.TxtJozMandeh = New System.Windows.Forms.TextBox()
        Me.TxtOutKol = New System.Windows.Forms.TextBox()
        Me.TxtOutJoz = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxtInKol = New System.Windows.Forms.TextBox()
        Me.TxtInJoz = New System.Windows.Forms.TextBox()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.ChkAzDate = New System.Windows.Forms.CheckBox()
        Me.FarsiDate2 = New FarsiDate.FarsiDate()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.TxtIdName = New System.Windows.Forms.TextBox()
        Me.TxtGroup = New System.Windows.Forms.TextBox()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.BtnMoein = New System.Windows.Forms.Button()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.FarsiDate3 = New FarsiDate.FarsiDate()
        Me.FarsiDate4 = New FarsiDate.FarsiDate()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.TxtSumJozBatch = New System.Windows.Forms.TextBox()
        Me.TxtSumKolBatch = New System.Windows.Forms.TextBox()
        Me.TxtBoxSecondaryBatch = New System.Windows.Forms.TextBox()
        Me.ChksecondaryBatch = New System.Windows.Forms.CheckBox()
        Me.TxtAnbarNam = New System.Windows.Forms.TextBox()
        Me.ChkAnbar = New System.Windows.Forms.CheckBox()
        Me.TxtIdAnbar = New System.Windows.Forms.TextBox()
        Me.BtnShowSanad = New System.Windows.Forms.Button()
        Me.Cln_Disc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Discount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_InJoz = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_OutKol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_OutJoz = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_KolMandeh = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_JozMandeh = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Pre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_SumKolBatch = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_SumjozBatch = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Date = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_AutoId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_TransId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TextBox21 = New System.Windows.Forms.TextBox()
        Me.TextBox22 = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TextBox23 = New System.Windows.Forms.TextBox()
        Me.TextBox24 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TextBox25 = New System.Windows.Forms.TextBox()
        Me.DataGridViewTextBoxColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn21 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn22 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn23 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn24 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn25 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.TxtPart = New System.Windows.Forms.TextBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.TxtIdPart = New System.Windows.Forms.TextBox()
        Me.ChkPart = New System.Windows.Forms.CheckBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TextBox19 = New System.Windows.Forms.TextBox()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.CheckBox7 = New System.Windows.Forms.CheckBox()
        Me.FarsiDate5 = New FarsiDate.FarsiDate()
        Me.FarsiDate6 = New FarsiDate.FarsiDate()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.TextBox26 = New System.Windows.Forms.TextBox()
        Me.TextBox27 = New System.Windows.Forms.TextBox()
        Me.TextBox28 = New System.Windows.Forms.TextBox()
        Me.TextBox29 = New System.Windows.Forms.TextBox()
        Me.TextBox30 = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TextBox31 = New System.Windows.Forms.TextBox()
        Me.TextBox32 = New System.Windows.Forms.TextBox()
        Me.DataGridView2 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn26 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtKolOutDiscount = New System.Windows.Forms.TextBox()
        Me.TxtJozOutDiscount = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtJozInDiscount = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtKolInDiscount = New System.Windows.Forms.TextBox()
        Me.BtnReport = New System.Windows.Forms.Button()
        Me.TxtInDiscount = New System.Windows.Forms.TextBox()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel6 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolFish = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel9 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel7 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ChBoxBaseOnTransfer = New System.Windows.Forms.CheckBox()
        Me.Cln_InKol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStripStatusLabel8
        '
        Me.ToolStripStatusLabel8.Name = "ToolStripStatusLabel8"
        Me.ToolStripStatusLabel8.Size = New System.Drawing.Size(172, 17)
        Me.ToolStripStatusLabel8.Text = ""
        '
        'TxtName
        '
        Me.TxtName.Location = New System.Drawing.Point(904, 20)
        Me.TxtName.Name = "TxtName"
        Me.TxtName.ReadOnly = True
        Me.TxtName.Size = New System.Drawing.Size(120, 21)
        Me.TxtName.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(1030, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 20)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "نام کالا"
        '
        'ChkTime
        '
        Me.ChkTime.AutoSize = True
        Me.ChkTime.Location = New System.Drawing.Point(992, 20)
        Me.ChkTime.Name = "ChkTime"
        Me.ChkTime.Size = New System.Drawing.Size(88, 20)
        Me.ChkTime.TabIndex = 2
        Me.ChkTime.Text = "محدوده زمانی"
        Me.ChkTime.UseVisualStyleBackColor = True
        '
        'ChkTaDate
        '
        Me.ChkTaDate.AutoSize = True
        Me.ChkTaDate.Location = New System.Drawing.Point(732, 20)
        Me.ChkTaDate.Name = "ChkTaDate"
        Me.ChkTaDate.Size = New System.Drawing.Size(66, 20)
        Me.ChkTaDate.TabIndex = 3
        Me.ChkTaDate.Text = "تا تاریخ"
        Me.ChkTaDate.UseVisualStyleBackColor = True
        '
        'FarsiDate1
        '
        Me.FarsiDate1.Location = New System.Drawing.Point(804, 20)
        Me.FarsiDate1.Name = "FarsiDate1"
        Me.FarsiDate1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FarsiDate1.Size = New System.Drawing.Size(110, 24)
        Me.FarsiDate1.TabIndex = 4
        Me.FarsiDate1.ThisText = Nothing
        '
        'TxtOutDiscount
        '
        Me.TxtOutDiscount.Location = New System.Drawing.Point(92, 47)
        Me.TxtOutDiscount.Name = "TxtOutDiscount"
        Me.TxtOutDiscount.ReadOnly = True
        Me.TxtOutDiscount.Size = New System.Drawing.Size(120, 21)
        Me.TxtOutDiscount.TabIndex = 5
        '
        'TxtKolMandeh
        '
        Me.TxtKolMandeh.Location = New System.Drawing.Point(189, 20)
        Me.TxtKolMandeh.Name = "TxtKolMandeh"
        Me.TxtKolMandeh.ReadOnly = True
        Me.TxtKolMandeh.Size = New System.Drawing.Size(120, 21)
        Me.TxtKolMandeh.TabIndex = 6
        '
        'TxtJozMandeh
        '
        Me.TxtJozMandeh.Location = New System.Drawing.Point(63, 20)
        Me.TxtJozMandeh.Name = "TxtJozMandeh"
        Me.TxtJozMandeh.ReadOnly = True
        Me.TxtJozMandeh.Size = New System.Drawing.Size(120, 21)
        Me.TxtJozMandeh.TabIndex = 7
        '
        'TxtOutKol
        '
        Me.TxtOutKol.Location = New System.Drawing.Point(530, 20)
        Me.TxtOutKol.Name = "TxtOutKol"
        Me.TxtOutKol.ReadOnly = True
        Me.TxtOutKol.Size = New System.Drawing.Size(120, 21)
        Me.TxtOutKol.TabIndex = 8
        '
        'TxtOutJoz
        '
        Me.TxtOutJoz.Location = New System.Drawing.Point(404, 20)
        Me.TxtOutJoz.Name = "TxtOutJoz"
        Me.TxtOutJoz.ReadOnly = True
        Me.TxtOutJoz.Size = New System.Drawing.Size(120, 21)
        Me.TxtOutJoz.TabIndex = 9
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(843, 20)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(55, 20)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "گروه کالا"
        '
        'TxtInKol
        '
        Me.TxtInKol.Location = New System.Drawing.Point(871, 20)
        Me.TxtInKol.Name = "TxtInKol"
        Me.TxtInKol.ReadOnly = True
        Me.TxtInKol.Size = New System.Drawing.Size(120, 21)
        Me.TxtInKol.TabIndex = 11
        '
        'TxtInJoz
        '
        Me.TxtInJoz.Location = New System.Drawing.Point(745, 20)
        Me.TxtInJoz.Name = "TxtInJoz"
        Me.TxtInJoz.ReadOnly = True
        Me.TxtInJoz.Size = New System.Drawing.Size(120, 21)
        Me.TxtInJoz.TabIndex = 12
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_Pre, Me.Cln_Date, Me.Cln_Disc, Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.Cln_InKol, Me.Cln_InJoz, Me.Cln_OutKol, Me.Cln_OutJoz, Me.Cln_KolMandeh, Me.Cln_JozMandeh, Me.Cln_SumKolBatch, Me.Cln_SumjozBatch, Me.DataGridViewTextBoxColumn4, Me.Cln_Discount, Me.Cln_AutoId, Me.Cln_TransId})
        Me.DGV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV.TabIndex = 13
        '
        'ChkAzDate
        '
        Me.ChkAzDate.AutoSize = True
        Me.ChkAzDate.Location = New System.Drawing.Point(920, 20)
        Me.ChkAzDate.Name = "ChkAzDate"
        Me.ChkAzDate.Size = New System.Drawing.Size(66, 20)
        Me.ChkAzDate.TabIndex = 14
        Me.ChkAzDate.Text = "از تاریخ"
        Me.ChkAzDate.UseVisualStyleBackColor = True
        '
        'FarsiDate2
        '
        Me.FarsiDate2.Location = New System.Drawing.Point(616, 20)
        Me.FarsiDate2.Name = "FarsiDate2"
        Me.FarsiDate2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FarsiDate2.Size = New System.Drawing.Size(110, 24)
        Me.FarsiDate2.TabIndex = 15
        Me.FarsiDate2.ThisText = Nothing
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(990, 20)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(90, 27)
        Me.Button1.TabIndex = 16
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.ChkTime)
        Me.GroupBox3.Controls.Add(Me.ChkAzDate)
        Me.GroupBox3.Controls.Add(Me.FarsiDate1)
        Me.GroupBox3.Controls.Add(Me.ChkTaDate)
        Me.GroupBox3.Controls.Add(Me.FarsiDate2)
        Me.GroupBox3.Controls.Add(Me.BtnMoein)
        Me.GroupBox3.Controls.Add(Me.BtnReport)
        Me.GroupBox3.Controls.Add(Me.BtnShowSanad)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 63)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(1088, 55)
        Me.GroupBox3.TabIndex = 17
        Me.GroupBox3.Text = "محدوده گزارش"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(218, 47)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(66, 20)
        Me.Label8.TabIndex = 18
        Me.Label8.Text = "تخفیف خروجی"
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(864, 20)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(120, 21)
        Me.TextBox4.TabIndex = 19
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(738, 20)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(120, 21)
        Me.TextBox5.TabIndex = 20
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(992, 47)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(88, 20)
        Me.Label9.TabIndex = 21
        Me.Label9.Text = "جمع بچ کل / جزء"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(642, 20)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(90, 20)
        Me.Label10.TabIndex = 22
        Me.Label10.Text = ""
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(516, 20)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(120, 21)
        Me.TextBox6.TabIndex = 23
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(390, 20)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(120, 21)
        Me.TextBox7.TabIndex = 24
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(294, 20)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(90, 20)
        Me.Label11.TabIndex = 25
        Me.Label11.Text = ""
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.TxtName)
        Me.GroupBox1.Controls.Add(Me.TxtIdName)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.TxtGroup)
        Me.GroupBox1.Controls.Add(Me.ChkPart)
        Me.GroupBox1.Controls.Add(Me.TxtPart)
        Me.GroupBox1.Controls.Add(Me.TxtIdPart)
        Me.GroupBox1.Controls.Add(Me.ChksecondaryBatch)
        Me.GroupBox1.Controls.Add(Me.TxtBoxSecondaryBatch)
        Me.GroupBox1.Controls.Add(Me.ChkAnbar)
        Me.GroupBox1.Controls.Add(Me.TxtAnbarNam)
        Me.GroupBox1.Controls.Add(Me.TxtIdAnbar)
        Me.GroupBox1.Controls.Add(Me.ChBoxBaseOnTransfer)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1088, 49)
        Me.GroupBox1.TabIndex = 26
        Me.GroupBox1.Text = "کالا"
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "Batch"
        Me.DataGridViewTextBoxColumn1.HeaderText = "بچ"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "Shamsi"
        Me.DataGridViewTextBoxColumn2.HeaderText = "انقضا شمسی"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "miladi"
        Me.DataGridViewTextBoxColumn3.HeaderText = "انقضا میلادی"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "fe"
        Me.DataGridViewTextBoxColumn4.HeaderText = "فی"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.HeaderText = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.HeaderText = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.HeaderText = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.HeaderText = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.HeaderText = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.HeaderText = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.HeaderText = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel8, Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2, Me.ToolStripStatusLabel3, Me.ToolStripStatusLabel6, Me.ToolFish, Me.ToolStripStatusLabel9, Me.ToolStripStatusLabel7})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 569)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StatusStrip1.Size = New System.Drawing.Size(1100, 22)
        Me.StatusStrip1.TabIndex = 27
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(168, 20)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(120, 21)
        Me.TextBox8.TabIndex = 28
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Button1)
        Me.GroupBox5.Controls.Add(Me.TextBox4)
        Me.GroupBox5.Controls.Add(Me.TextBox5)
        Me.GroupBox5.Controls.Add(Me.Label10)
        Me.GroupBox5.Controls.Add(Me.TextBox6)
        Me.GroupBox5.Controls.Add(Me.TextBox7)
        Me.GroupBox5.Controls.Add(Me.Label11)
        Me.GroupBox5.Controls.Add(Me.TextBox8)
        Me.GroupBox5.Controls.Add(Me.TextBox9)
        Me.GroupBox5.Controls.Add(Me.CheckBox1)
        Me.GroupBox5.Controls.Add(Me.CheckBox2)
        Me.GroupBox5.Controls.Add(Me.CheckBox3)
        Me.GroupBox5.Controls.Add(Me.FarsiDate3)
        Me.GroupBox5.Controls.Add(Me.FarsiDate4)
        Me.GroupBox5.Controls.Add(Me.TextBox10)
        Me.GroupBox5.Controls.Add(Me.TextBox11)
        Me.GroupBox5.Controls.Add(Me.TextBox12)
        Me.GroupBox5.Controls.Add(Me.TextBox13)
        Me.GroupBox5.Controls.Add(Me.Label12)
        Me.GroupBox5.Controls.Add(Me.TextBox14)
        Me.GroupBox5.Controls.Add(Me.Button2)
        Me.GroupBox5.Location = New System.Drawing.Point(6, 124)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(1088, 118)
        Me.GroupBox5.TabIndex = 29
        Me.GroupBox5.Text = ""
        Me.GroupBox5.Visible = False
        '
        'TxtIdName
        '
        Me.TxtIdName.Location = New System.Drawing.Point(778, 20)
        Me.TxtIdName.Name = "TxtIdName"
        Me.TxtIdName.Size = New System.Drawing.Size(120, 21)
        Me.TxtIdName.TabIndex = 30
        Me.TxtIdName.Visible = False
        '
        'TxtGroup
        '
        Me.TxtGroup.Location = New System.Drawing.Point(717, 20)
        Me.TxtGroup.Name = "TxtGroup"
        Me.TxtGroup.ReadOnly = True
        Me.TxtGroup.Size = New System.Drawing.Size(120, 21)
        Me.TxtGroup.TabIndex = 31
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(42, 20)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(120, 21)
        Me.TextBox9.TabIndex = 32
        '
        'BtnMoein
        '
        Me.BtnMoein.Location = New System.Drawing.Point(520, 20)
        Me.BtnMoein.Name = "BtnMoein"
        Me.BtnMoein.Size = New System.Drawing.Size(90, 27)
        Me.BtnMoein.TabIndex = 33
        Me.BtnMoein.Text = "نمایش (F2)"
        Me.BtnMoein.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.DataGridView1)
        Me.GroupBox6.Location = New System.Drawing.Point(6, 460)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(1088, 330)
        Me.GroupBox6.TabIndex = 34
        Me.GroupBox6.Text = ""
        Me.GroupBox6.Visible = False
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(950, 53)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(130, 20)
        Me.CheckBox1.TabIndex = 35
        Me.CheckBox1.Text = "CheckBox1"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(814, 53)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(130, 20)
        Me.CheckBox2.TabIndex = 36
        Me.CheckBox2.Text = "CheckBox2"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Location = New System.Drawing.Point(678, 53)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(130, 20)
        Me.CheckBox3.TabIndex = 37
        Me.CheckBox3.Text = "CheckBox3"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'FarsiDate3
        '
        Me.FarsiDate3.Location = New System.Drawing.Point(562, 53)
        Me.FarsiDate3.Name = "FarsiDate3"
        Me.FarsiDate3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FarsiDate3.Size = New System.Drawing.Size(110, 24)
        Me.FarsiDate3.TabIndex = 38
        Me.FarsiDate3.ThisText = Nothing
        '
        'FarsiDate4
        '
        Me.FarsiDate4.Location = New System.Drawing.Point(446, 53)
        Me.FarsiDate4.Name = "FarsiDate4"
        Me.FarsiDate4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FarsiDate4.Size = New System.Drawing.Size(110, 24)
        Me.FarsiDate4.TabIndex = 39
        Me.FarsiDate4.ThisText = Nothing
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(320, 53)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(120, 21)
        Me.TextBox10.TabIndex = 40
        '
        'DataGridView1
        '
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8, Me.DataGridViewTextBoxColumn9, Me.DataGridViewTextBoxColumn10, Me.DataGridViewTextBoxColumn11, Me.DataGridViewTextBoxColumn12, Me.DataGridViewTextBoxColumn13})
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.TabIndex = 41
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.DataGridView2)
        Me.GroupBox7.Location = New System.Drawing.Point(6, 460)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(1088, 330)
        Me.GroupBox7.TabIndex = 42
        Me.GroupBox7.Text = ""
        Me.GroupBox7.Visible = False
        '
        'TextBox11
        '
        Me.TextBox11.Location = New System.Drawing.Point(194, 53)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(120, 21)
        Me.TextBox11.TabIndex = 43
        '
        'TextBox12
        '
        Me.TextBox12.Location = New System.Drawing.Point(68, 53)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(120, 21)
        Me.TextBox12.TabIndex = 44
        '
        'TextBox13
        '
        Me.TextBox13.Location = New System.Drawing.Point(960, 83)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(120, 21)
        Me.TextBox13.TabIndex = 45
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(864, 83)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(90, 20)
        Me.Label12.TabIndex = 46
        Me.Label12.Text = ""
        '
        'TextBox14
        '
        Me.TextBox14.Location = New System.Drawing.Point(738, 83)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(120, 21)
        Me.TextBox14.TabIndex = 47
        '
        'TxtSumJozBatch
        '
        Me.TxtSumJozBatch.Location = New System.Drawing.Point(740, 47)
        Me.TxtSumJozBatch.Name = "TxtSumJozBatch"
        Me.TxtSumJozBatch.ReadOnly = True
        Me.TxtSumJozBatch.Size = New System.Drawing.Size(120, 21)
        Me.TxtSumJozBatch.TabIndex = 48
        '
        'TxtSumKolBatch
        '
        Me.TxtSumKolBatch.Location = New System.Drawing.Point(866, 47)
        Me.TxtSumKolBatch.Name = "TxtSumKolBatch"
        Me.TxtSumKolBatch.ReadOnly = True
        Me.TxtSumKolBatch.Size = New System.Drawing.Size(120, 21)
        Me.TxtSumKolBatch.TabIndex = 49
        '
        'TxtBoxSecondaryBatch
        '
        Me.TxtBoxSecondaryBatch.Enabled = False
        Me.TxtBoxSecondaryBatch.Location = New System.Drawing.Point(371, 20)
        Me.TxtBoxSecondaryBatch.Name = "TxtBoxSecondaryBatch"
        Me.TxtBoxSecondaryBatch.Size = New System.Drawing.Size(120, 21)
        Me.TxtBoxSecondaryBatch.TabIndex = 50
        '
        'ChksecondaryBatch
        '
        Me.ChksecondaryBatch.AutoSize = True
        Me.ChksecondaryBatch.Enabled = False
        Me.ChksecondaryBatch.Location = New System.Drawing.Point(497, 20)
        Me.ChksecondaryBatch.Name = "ChksecondaryBatch"
        Me.ChksecondaryBatch.Size = New System.Drawing.Size(49, 20)
        Me.ChksecondaryBatch.TabIndex = 51
        Me.ChksecondaryBatch.Text = "سریال"
        Me.ChksecondaryBatch.UseVisualStyleBackColor = True
        '
        'TxtAnbarNam
        '
        Me.TxtAnbarNam.Enabled = False
        Me.TxtAnbarNam.Location = New System.Drawing.Point(190, 20)
        Me.TxtAnbarNam.Name = "TxtAnbarNam"
        Me.TxtAnbarNam.Size = New System.Drawing.Size(120, 21)
        Me.TxtAnbarNam.TabIndex = 52
        '
        'ChkAnbar
        '
        Me.ChkAnbar.AutoSize = True
        Me.ChkAnbar.Location = New System.Drawing.Point(316, 20)
        Me.ChkAnbar.Name = "ChkAnbar"
        Me.ChkAnbar.Size = New System.Drawing.Size(49, 20)
        Me.ChkAnbar.TabIndex = 53
        Me.ChkAnbar.Text = "انبار"
        Me.ChkAnbar.UseVisualStyleBackColor = True
        '
        'TxtIdAnbar
        '
        Me.TxtIdAnbar.Location = New System.Drawing.Point(64, 20)
        Me.TxtIdAnbar.Name = "TxtIdAnbar"
        Me.TxtIdAnbar.Size = New System.Drawing.Size(120, 21)
        Me.TxtIdAnbar.TabIndex = 54
        Me.TxtIdAnbar.Visible = False
        '
        'BtnShowSanad
        '
        Me.BtnShowSanad.Location = New System.Drawing.Point(328, 20)
        Me.BtnShowSanad.Name = "BtnShowSanad"
        Me.BtnShowSanad.Size = New System.Drawing.Size(90, 27)
        Me.BtnShowSanad.TabIndex = 55
        Me.BtnShowSanad.Text = "نمایش سند"
        Me.BtnShowSanad.UseVisualStyleBackColor = True
        '
        'Cln_Disc
        '
        Me.Cln_Disc.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Cln_Disc.DataPropertyName = "Disc"
        Me.Cln_Disc.HeaderText = "شرح"
        Me.Cln_Disc.Name = "Cln_Disc"
        '
        'Cln_Discount
        '
        Me.Cln_Discount.DataPropertyName = "darsadmon"
        Me.Cln_Discount.HeaderText = "تخفیف"
        Me.Cln_Discount.Name = "Cln_Discount"
        '
        'Cln_InJoz
        '
        Me.Cln_InJoz.DataPropertyName = "injoz"
        Me.Cln_InJoz.HeaderText = "ورودی جزء"
        Me.Cln_InJoz.Name = "Cln_InJoz"
        '
        'Cln_OutKol
        '
        Me.Cln_OutKol.DataPropertyName = "outkol"
        Me.Cln_OutKol.HeaderText = "خروجی کل"
        Me.Cln_OutKol.Name = "Cln_OutKol"
        '
        'Cln_OutJoz
        '
        Me.Cln_OutJoz.DataPropertyName = "outjoz"
        Me.Cln_OutJoz.HeaderText = "خروجی جزء"
        Me.Cln_OutJoz.Name = "Cln_OutJoz"
        '
        'Cln_KolMandeh
        '
        Me.Cln_KolMandeh.DataPropertyName = "kolmandeh"
        Me.Cln_KolMandeh.HeaderText = "مانده کل"
        Me.Cln_KolMandeh.Name = "Cln_KolMandeh"
        '
        'Cln_JozMandeh
        '
        Me.Cln_JozMandeh.DataPropertyName = "jozmandeh"
        Me.Cln_JozMandeh.HeaderText = "مانده جزء"
        Me.Cln_JozMandeh.Name = "Cln_JozMandeh"
        '
        'Cln_Pre
        '
        Me.Cln_Pre.DataPropertyName = "pre"
        Me.Cln_Pre.HeaderText = "نوع"
        Me.Cln_Pre.Name = "Cln_Pre"
        Me.Cln_Pre.Visible = False
        '
        'Cln_SumKolBatch
        '
        Me.Cln_SumKolBatch.DataPropertyName = "SumKolBach"
        Me.Cln_SumKolBatch.HeaderText = "جمع بچ کل"
        Me.Cln_SumKolBatch.Name = "Cln_SumKolBatch"
        '
        'Cln_SumjozBatch
        '
        Me.Cln_SumjozBatch.DataPropertyName = "JozBatch"
        Me.Cln_SumjozBatch.HeaderText = "جمع بچ جزء"
        Me.Cln_SumjozBatch.Name = "Cln_SumjozBatch"
        '
        'Cln_Date
        '
        Me.Cln_Date.DataPropertyName = "D_date"
        Me.Cln_Date.HeaderText = "تاریخ"
        Me.Cln_Date.Name = "Cln_Date"
        '
        'Cln_AutoId
        '
        Me.Cln_AutoId.DataPropertyName = "IdFactor"
        Me.Cln_AutoId.HeaderText = "شماره سند"
        Me.Cln_AutoId.Name = "Cln_AutoId"
        Me.Cln_AutoId.Visible = False
        '
        'Cln_TransId
        '
        Me.Cln_TransId.DataPropertyName = "TransId"
        Me.Cln_TransId.HeaderText = "شماره انتقال"
        Me.Cln_TransId.Name = "Cln_TransId"
        Me.Cln_TransId.Visible = False
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.HeaderText = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(990, 20)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(90, 20)
        Me.Label14.TabIndex = 56
        Me.Label14.Text = ""
        '
        'TextBox21
        '
        Me.TextBox21.Location = New System.Drawing.Point(864, 20)
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Size = New System.Drawing.Size(120, 21)
        Me.TextBox21.TabIndex = 57
        '
        'TextBox22
        '
        Me.TextBox22.Location = New System.Drawing.Point(738, 20)
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Size = New System.Drawing.Size(120, 21)
        Me.TextBox22.TabIndex = 58
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(642, 20)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(90, 20)
        Me.Label15.TabIndex = 59
        Me.Label15.Text = ""
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(546, 20)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(90, 20)
        Me.Label16.TabIndex = 60
        Me.Label16.Text = ""
        '
        'TextBox23
        '
        Me.TextBox23.Location = New System.Drawing.Point(420, 20)
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.Size = New System.Drawing.Size(120, 21)
        Me.TextBox23.TabIndex = 61
        '
        'TextBox24
        '
        Me.TextBox24.Location = New System.Drawing.Point(294, 20)
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.Size = New System.Drawing.Size(120, 21)
        Me.TextBox24.TabIndex = 62
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(198, 20)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(90, 20)
        Me.Label17.TabIndex = 63
        Me.Label17.Text = ""
        '
        'DataGridViewTextBoxColumn15
        '
        Me.DataGridViewTextBoxColumn15.HeaderText = "DataGridViewTextBoxColumn15"
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        '
        'DataGridViewTextBoxColumn16
        '
        Me.DataGridViewTextBoxColumn16.HeaderText = "DataGridViewTextBoxColumn16"
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        '
        'TextBox25
        '
        Me.TextBox25.Location = New System.Drawing.Point(72, 20)
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.Size = New System.Drawing.Size(120, 21)
        Me.TextBox25.TabIndex = 64
        '
        'DataGridViewTextBoxColumn17
        '
        Me.DataGridViewTextBoxColumn17.HeaderText = "DataGridViewTextBoxColumn17"
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        '
        'DataGridViewTextBoxColumn19
        '
        Me.DataGridViewTextBoxColumn19.HeaderText = "DataGridViewTextBoxColumn19"
        Me.DataGridViewTextBoxColumn19.Name = "DataGridViewTextBoxColumn19"
        '
        'DataGridViewTextBoxColumn20
        '
        Me.DataGridViewTextBoxColumn20.HeaderText = "DataGridViewTextBoxColumn20"
        Me.DataGridViewTextBoxColumn20.Name = "DataGridViewTextBoxColumn20"
        '
        'DataGridViewTextBoxColumn21
        '
        Me.DataGridViewTextBoxColumn21.HeaderText = "DataGridViewTextBoxColumn21"
        Me.DataGridViewTextBoxColumn21.Name = "DataGridViewTextBoxColumn21"
        '
        'DataGridViewTextBoxColumn22
        '
        Me.DataGridViewTextBoxColumn22.HeaderText = "DataGridViewTextBoxColumn22"
        Me.DataGridViewTextBoxColumn22.Name = "DataGridViewTextBoxColumn22"
        '
        'DataGridViewTextBoxColumn23
        '
        Me.DataGridViewTextBoxColumn23.HeaderText = "DataGridViewTextBoxColumn23"
        Me.DataGridViewTextBoxColumn23.Name = "DataGridViewTextBoxColumn23"
        '
        'DataGridViewTextBoxColumn24
        '
        Me.DataGridViewTextBoxColumn24.HeaderText = "DataGridViewTextBoxColumn24"
        Me.DataGridViewTextBoxColumn24.Name = "DataGridViewTextBoxColumn24"
        '
        'DataGridViewTextBoxColumn25
        '
        Me.DataGridViewTextBoxColumn25.HeaderText = "DataGridViewTextBoxColumn25"
        Me.DataGridViewTextBoxColumn25.Name = "DataGridViewTextBoxColumn25"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.DGV)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 124)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(1088, 330)
        Me.GroupBox2.TabIndex = 65
        Me.GroupBox2.Text = "گردش کالا"
        '
        'TxtPart
        '
        Me.TxtPart.Enabled = False
        Me.TxtPart.Location = New System.Drawing.Point(552, 20)
        Me.TxtPart.Name = "TxtPart"
        Me.TxtPart.Size = New System.Drawing.Size(120, 21)
        Me.TxtPart.TabIndex = 66
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(990, 47)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(90, 27)
        Me.Button4.TabIndex = 67
        Me.Button4.Text = "Button4"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'TxtIdPart
        '
        Me.TxtIdPart.Location = New System.Drawing.Point(426, 20)
        Me.TxtIdPart.Name = "TxtIdPart"
        Me.TxtIdPart.Size = New System.Drawing.Size(120, 21)
        Me.TxtIdPart.TabIndex = 68
        Me.TxtIdPart.Visible = False
        '
        'ChkPart
        '
        Me.ChkPart.AutoSize = True
        Me.ChkPart.Location = New System.Drawing.Point(678, 20)
        Me.ChkPart.Name = "ChkPart"
        Me.ChkPart.Size = New System.Drawing.Size(33, 20)
        Me.ChkPart.TabIndex = 69
        Me.ChkPart.Text = "بچ"
        Me.ChkPart.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(894, 47)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(90, 27)
        Me.Button3.TabIndex = 70
        Me.Button3.Text = "Button3"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.Label2)
        Me.GroupBox9.Controls.Add(Me.TxtInKol)
        Me.GroupBox9.Controls.Add(Me.TxtInJoz)
        Me.GroupBox9.Controls.Add(Me.Label3)
        Me.GroupBox9.Controls.Add(Me.TxtOutKol)
        Me.GroupBox9.Controls.Add(Me.TxtOutJoz)
        Me.GroupBox9.Controls.Add(Me.Label4)
        Me.GroupBox9.Controls.Add(Me.TxtKolMandeh)
        Me.GroupBox9.Controls.Add(Me.TxtJozMandeh)
        Me.GroupBox9.Controls.Add(Me.Label9)
        Me.GroupBox9.Controls.Add(Me.TxtSumKolBatch)
        Me.GroupBox9.Controls.Add(Me.TxtSumJozBatch)
        Me.GroupBox9.Controls.Add(Me.Label5)
        Me.GroupBox9.Controls.Add(Me.TxtInDiscount)
        Me.GroupBox9.Controls.Add(Me.TxtKolInDiscount)
        Me.GroupBox9.Controls.Add(Me.TxtJozInDiscount)
        Me.GroupBox9.Controls.Add(Me.Label8)
        Me.GroupBox9.Controls.Add(Me.TxtOutDiscount)
        Me.GroupBox9.Controls.Add(Me.TxtKolOutDiscount)
        Me.GroupBox9.Controls.Add(Me.TxtJozOutDiscount)
        Me.GroupBox9.Location = New System.Drawing.Point(6, 460)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(1088, 103)
        Me.GroupBox9.TabIndex = 71
        Me.GroupBox9.Text = "جمع"
        '
        'TextBox18
        '
        Me.TextBox18.Location = New System.Drawing.Point(768, 47)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(120, 21)
        Me.TextBox18.TabIndex = 72
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(672, 47)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(90, 20)
        Me.Label13.TabIndex = 73
        Me.Label13.Text = ""
        '
        'TextBox19
        '
        Me.TextBox19.Location = New System.Drawing.Point(546, 47)
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(120, 21)
        Me.TextBox19.TabIndex = 74
        '
        'TextBox20
        '
        Me.TextBox20.Location = New System.Drawing.Point(420, 47)
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New System.Drawing.Size(120, 21)
        Me.TextBox20.TabIndex = 75
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.Label14)
        Me.GroupBox10.Controls.Add(Me.TextBox21)
        Me.GroupBox10.Controls.Add(Me.TextBox22)
        Me.GroupBox10.Controls.Add(Me.Label15)
        Me.GroupBox10.Controls.Add(Me.Label16)
        Me.GroupBox10.Controls.Add(Me.TextBox23)
        Me.GroupBox10.Controls.Add(Me.TextBox24)
        Me.GroupBox10.Controls.Add(Me.Label17)
        Me.GroupBox10.Controls.Add(Me.TextBox25)
        Me.GroupBox10.Controls.Add(Me.Button4)
        Me.GroupBox10.Controls.Add(Me.Button3)
        Me.GroupBox10.Controls.Add(Me.TextBox18)
        Me.GroupBox10.Controls.Add(Me.Label13)
        Me.GroupBox10.Controls.Add(Me.TextBox19)
        Me.GroupBox10.Controls.Add(Me.TextBox20)
        Me.GroupBox10.Controls.Add(Me.CheckBox5)
        Me.GroupBox10.Controls.Add(Me.CheckBox6)
        Me.GroupBox10.Controls.Add(Me.CheckBox7)
        Me.GroupBox10.Controls.Add(Me.FarsiDate5)
        Me.GroupBox10.Controls.Add(Me.FarsiDate6)
        Me.GroupBox10.Controls.Add(Me.TextBox26)
        Me.GroupBox10.Controls.Add(Me.TextBox27)
        Me.GroupBox10.Controls.Add(Me.TextBox28)
        Me.GroupBox10.Controls.Add(Me.TextBox29)
        Me.GroupBox10.Controls.Add(Me.TextBox30)
        Me.GroupBox10.Controls.Add(Me.Label18)
        Me.GroupBox10.Controls.Add(Me.TextBox31)
        Me.GroupBox10.Controls.Add(Me.TextBox32)
        Me.GroupBox10.Location = New System.Drawing.Point(6, 124)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(1088, 139)
        Me.GroupBox10.TabIndex = 76
        Me.GroupBox10.Text = ""
        Me.GroupBox10.Visible = False
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.Location = New System.Drawing.Point(284, 47)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(130, 20)
        Me.CheckBox5.TabIndex = 77
        Me.CheckBox5.Text = "CheckBox5"
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.Location = New System.Drawing.Point(148, 47)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(130, 20)
        Me.CheckBox6.TabIndex = 78
        Me.CheckBox6.Text = "CheckBox6"
        Me.CheckBox6.UseVisualStyleBackColor = True
        '
        'CheckBox7
        '
        Me.CheckBox7.AutoSize = True
        Me.CheckBox7.Location = New System.Drawing.Point(12, 47)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(130, 20)
        Me.CheckBox7.TabIndex = 79
        Me.CheckBox7.Text = "CheckBox7"
        Me.CheckBox7.UseVisualStyleBackColor = True
        '
        'FarsiDate5
        '
        Me.FarsiDate5.Location = New System.Drawing.Point(970, 80)
        Me.FarsiDate5.Name = "FarsiDate5"
        Me.FarsiDate5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FarsiDate5.Size = New System.Drawing.Size(110, 24)
        Me.FarsiDate5.TabIndex = 80
        Me.FarsiDate5.ThisText = Nothing
        '
        'FarsiDate6
        '
        Me.FarsiDate6.Location = New System.Drawing.Point(854, 80)
        Me.FarsiDate6.Name = "FarsiDate6"
        Me.FarsiDate6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FarsiDate6.Size = New System.Drawing.Size(110, 24)
        Me.FarsiDate6.TabIndex = 81
        Me.FarsiDate6.ThisText = Nothing
        '
        'GroupBox11
        '
        Me.GroupBox11.Location = New System.Drawing.Point(6, 124)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(1088, 48)
        Me.GroupBox11.TabIndex = 82
        Me.GroupBox11.Text = ""
        Me.GroupBox11.Visible = False
        '
        'TextBox26
        '
        Me.TextBox26.Location = New System.Drawing.Point(728, 80)
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.Size = New System.Drawing.Size(120, 21)
        Me.TextBox26.TabIndex = 83
        '
        'TextBox27
        '
        Me.TextBox27.Location = New System.Drawing.Point(602, 80)
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.Size = New System.Drawing.Size(120, 21)
        Me.TextBox27.TabIndex = 84
        '
        'TextBox28
        '
        Me.TextBox28.Location = New System.Drawing.Point(476, 80)
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.Size = New System.Drawing.Size(120, 21)
        Me.TextBox28.TabIndex = 85
        '
        'TextBox29
        '
        Me.TextBox29.Location = New System.Drawing.Point(350, 80)
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.Size = New System.Drawing.Size(120, 21)
        Me.TextBox29.TabIndex = 86
        '
        'TextBox30
        '
        Me.TextBox30.Location = New System.Drawing.Point(224, 80)
        Me.TextBox30.Name = "TextBox30"
        Me.TextBox30.Size = New System.Drawing.Size(120, 21)
        Me.TextBox30.TabIndex = 87
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(128, 80)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(90, 20)
        Me.Label18.TabIndex = 88
        Me.Label18.Text = ""
        '
        'TextBox31
        '
        Me.TextBox31.Location = New System.Drawing.Point(960, 110)
        Me.TextBox31.Name = "TextBox31"
        Me.TextBox31.Size = New System.Drawing.Size(120, 21)
        Me.TextBox31.TabIndex = 89
        '
        'TextBox32
        '
        Me.TextBox32.Location = New System.Drawing.Point(834, 110)
        Me.TextBox32.Name = "TextBox32"
        Me.TextBox32.Size = New System.Drawing.Size(120, 21)
        Me.TextBox32.TabIndex = 90
        '
        'DataGridView2
        '
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn14, Me.DataGridViewTextBoxColumn15, Me.DataGridViewTextBoxColumn16, Me.DataGridViewTextBoxColumn17, Me.DataGridViewTextBoxColumn19, Me.DataGridViewTextBoxColumn20, Me.DataGridViewTextBoxColumn21, Me.DataGridViewTextBoxColumn22, Me.DataGridViewTextBoxColumn23, Me.DataGridViewTextBoxColumn24, Me.DataGridViewTextBoxColumn25, Me.DataGridViewTextBoxColumn18, Me.DataGridViewTextBoxColumn26})
        Me.DataGridView2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.TabIndex = 91
        '
        'DataGridViewTextBoxColumn18
        '
        Me.DataGridViewTextBoxColumn18.HeaderText = "DataGridViewTextBoxColumn18"
        Me.DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18"
        '
        'DataGridViewTextBoxColumn26
        '
        Me.DataGridViewTextBoxColumn26.HeaderText = "DataGridViewTextBoxColumn26"
        Me.DataGridViewTextBoxColumn26.Name = "DataGridViewTextBoxColumn26"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(642, 83)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(90, 27)
        Me.Button2.TabIndex = 92
        Me.Button2.Text = "Button2"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(315, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(83, 20)
        Me.Label4.TabIndex = 93
        Me.Label4.Text = "مانده کل / جزء"
        '
        'TxtKolOutDiscount
        '
        Me.TxtKolOutDiscount.Location = New System.Drawing.Point(960, 74)
        Me.TxtKolOutDiscount.Name = "TxtKolOutDiscount"
        Me.TxtKolOutDiscount.ReadOnly = True
        Me.TxtKolOutDiscount.Size = New System.Drawing.Size(120, 21)
        Me.TxtKolOutDiscount.TabIndex = 94
        '
        'TxtJozOutDiscount
        '
        Me.TxtJozOutDiscount.Location = New System.Drawing.Point(834, 74)
        Me.TxtJozOutDiscount.Name = "TxtJozOutDiscount"
        Me.TxtJozOutDiscount.ReadOnly = True
        Me.TxtJozOutDiscount.Size = New System.Drawing.Size(120, 21)
        Me.TxtJozOutDiscount.TabIndex = 95
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(668, 47)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(66, 20)
        Me.Label5.TabIndex = 96
        Me.Label5.Text = "تخفیف ورودی"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(656, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(83, 20)
        Me.Label3.TabIndex = 97
        Me.Label3.Text = "خروجی کل / جزء"
        '
        'TxtJozInDiscount
        '
        Me.TxtJozInDiscount.Location = New System.Drawing.Point(290, 47)
        Me.TxtJozInDiscount.Name = "TxtJozInDiscount"
        Me.TxtJozInDiscount.ReadOnly = True
        Me.TxtJozInDiscount.Size = New System.Drawing.Size(120, 21)
        Me.TxtJozInDiscount.TabIndex = 98
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(997, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(83, 20)
        Me.Label2.TabIndex = 99
        Me.Label2.Text = "ورودی کل / جزء"
        '
        'TxtKolInDiscount
        '
        Me.TxtKolInDiscount.Location = New System.Drawing.Point(416, 47)
        Me.TxtKolInDiscount.Name = "TxtKolInDiscount"
        Me.TxtKolInDiscount.ReadOnly = True
        Me.TxtKolInDiscount.Size = New System.Drawing.Size(120, 21)
        Me.TxtKolInDiscount.TabIndex = 100
        '
        'BtnReport
        '
        Me.BtnReport.Location = New System.Drawing.Point(424, 20)
        Me.BtnReport.Name = "BtnReport"
        Me.BtnReport.Size = New System.Drawing.Size(90, 27)
        Me.BtnReport.TabIndex = 101
        Me.BtnReport.Text = "چاپ (F3)"
        Me.BtnReport.UseVisualStyleBackColor = True
        '
        'TxtInDiscount
        '
        Me.TxtInDiscount.Location = New System.Drawing.Point(542, 47)
        Me.TxtInDiscount.Name = "TxtInDiscount"
        Me.TxtInDiscount.ReadOnly = True
        Me.TxtInDiscount.Size = New System.Drawing.Size(120, 21)
        Me.TxtInDiscount.TabIndex = 102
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
        Me.ToolStripStatusLabel2.Text = "F2: نمایش"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(60, 17)
        Me.ToolStripStatusLabel3.Text = "F3: چاپ"
        '
        'ToolStripStatusLabel6
        '
        Me.ToolStripStatusLabel6.Name = "ToolStripStatusLabel6"
        Me.ToolStripStatusLabel6.Size = New System.Drawing.Size(100, 17)
        Me.ToolStripStatusLabel6.Text = "F5: بازخوانی"
        '
        'ToolFish
        '
        Me.ToolFish.Name = "ToolFish"
        Me.ToolFish.Size = New System.Drawing.Size(68, 17)
        Me.ToolFish.Text = ""
        '
        'ToolStripStatusLabel9
        '
        Me.ToolStripStatusLabel9.Name = "ToolStripStatusLabel9"
        Me.ToolStripStatusLabel9.Size = New System.Drawing.Size(172, 17)
        Me.ToolStripStatusLabel9.Text = ""
        '
        'ToolStripStatusLabel7
        '
        Me.ToolStripStatusLabel7.Name = "ToolStripStatusLabel7"
        Me.ToolStripStatusLabel7.Size = New System.Drawing.Size(76, 17)
        Me.ToolStripStatusLabel7.Text = "Esc: خروج"
        '
        'ChBoxBaseOnTransfer
        '
        Me.ChBoxBaseOnTransfer.AutoSize = True
        Me.ChBoxBaseOnTransfer.Location = New System.Drawing.Point(41, 20)
        Me.ChBoxBaseOnTransfer.Name = "ChBoxBaseOnTransfer"
        Me.ChBoxBaseOnTransfer.Size = New System.Drawing.Size(143, 20)
        Me.ChBoxBaseOnTransfer.TabIndex = 103
        Me.ChBoxBaseOnTransfer.Text = "بر اساس انتقالات انبار"
        Me.ChBoxBaseOnTransfer.UseVisualStyleBackColor = True
        '
        'Cln_InKol
        '
        Me.Cln_InKol.DataPropertyName = "inkol"
        Me.Cln_InKol.HeaderText = "ورودی کل"
        Me.Cln_InKol.Name = "Cln_InKol"
        '
        'Kardex_Kala_Exp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1100, 591)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox9)
        Me.Controls.Add(Me.GroupBox10)
        Me.Controls.Add(Me.GroupBox11)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.KeyPreview = True
        Me.Name = "Kardex_Kala_Exp"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "کاردکس کالا  تاریخ انقضا"
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents DataGridViewTextBoxColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TextBox23 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox24 As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents DataGridViewTextBoxColumn15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TextBox25 As System.Windows.Forms.TextBox
    Friend WithEvents DataGridViewTextBoxColumn17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn22 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn23 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn24 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn25 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents TxtPart As System.Windows.Forms.TextBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents TxtIdPart As System.Windows.Forms.TextBox
    Friend WithEvents ChkPart As System.Windows.Forms.CheckBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents FarsiDate5 As FarsiDate.FarsiDate
    Friend WithEvents FarsiDate6 As FarsiDate.FarsiDate
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox26 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox27 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox28 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox29 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox30 As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TextBox31 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox32 As System.Windows.Forms.TextBox
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn26 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtKolOutDiscount As System.Windows.Forms.TextBox
    Friend WithEvents TxtJozOutDiscount As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtJozInDiscount As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtKolInDiscount As System.Windows.Forms.TextBox
    Friend WithEvents BtnReport As System.Windows.Forms.Button
    Friend WithEvents TxtInDiscount As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel6 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolFish As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel9 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel7 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ChBoxBaseOnTransfer As System.Windows.Forms.CheckBox
    Friend WithEvents Cln_InKol As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
