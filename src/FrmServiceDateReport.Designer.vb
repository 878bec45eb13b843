<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmServiceDateReport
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmServiceDateReport))
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ChkDate = New System.Windows.Forms.CheckBox()
        Me.FarsiDate2 = New FarsiDate.FarsiDate()
        Me.FarsiDate1 = New FarsiDate.FarsiDate()
        Me.ChkFactor = New System.Windows.Forms.CheckBox()
        Me.GrBoxDgv = New System.Windows.Forms.GroupBox()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.BtnPrintList = New System.Windows.Forms.Button()
        Me.BtnShowFactor = New System.Windows.Forms.Button()
        Me.BtnPrintFactor = New System.Windows.Forms.Button()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.TxtFactor = New System.Windows.Forms.TextBox()
        Me.BtnShow = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ChkPeople = New System.Windows.Forms.CheckBox()
        Me.TxtPeople = New System.Windows.Forms.TextBox()
        Me.TxtIdPeople = New System.Windows.Forms.TextBox()
        Me.ChkKala = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.TxtKala = New System.Windows.Forms.TextBox()
        Me.TxtIdKala = New System.Windows.Forms.TextBox()
        Me.ChkAll = New System.Windows.Forms.CheckBox()
        Me.ChkVisitor = New System.Windows.Forms.CheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.TxtVisitor = New System.Windows.Forms.TextBox()
        Me.TxtIdVisitor = New System.Windows.Forms.TextBox()
        Me.ChkUser = New System.Windows.Forms.CheckBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.TxtUser = New System.Windows.Forms.TextBox()
        Me.TxtIdUser = New System.Windows.Forms.TextBox()
        Me.ClnIdFactor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnPeopleName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnKalaName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnCount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnMon = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnServiceDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnTell = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnAddress = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnSelect = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ClnIdPeople = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnIdKala = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnIdIdUser = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnIdVisitor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox5.SuspendLayout()
        Me.GrBoxDgv.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.Label2)
        Me.GroupBox5.Controls.Add(Me.Label1)
        Me.GroupBox5.Controls.Add(Me.ChkDate)
        Me.GroupBox5.Controls.Add(Me.FarsiDate2)
        Me.GroupBox5.Controls.Add(Me.FarsiDate1)
        Me.GroupBox5.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBox5.Location = New System.Drawing.Point(145, 3)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox5.Size = New System.Drawing.Size(207, 81)
        Me.GroupBox5.TabIndex = 106
        Me.GroupBox5.TabStop = False
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label2.Location = New System.Drawing.Point(80, 33)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(20, 21)
        Me.Label2.TabIndex = 89
        Me.Label2.Text = "تا:"
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(179, 34)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(21, 21)
        Me.Label1.TabIndex = 88
        Me.Label1.Text = "از:"
        '
        'ChkDate
        '
        Me.ChkDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkDate.AutoSize = True
        Me.ChkDate.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ChkDate.Location = New System.Drawing.Point(54, 0)
        Me.ChkDate.Name = "ChkDate"
        Me.ChkDate.Size = New System.Drawing.Size(146, 25)
        Me.ChkDate.TabIndex = 87
        Me.ChkDate.Text = "محدودیت تاریخ خدمات"
        Me.ChkDate.UseVisualStyleBackColor = True
        '
        'FarsiDate2
        '
        Me.FarsiDate2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FarsiDate2.Enabled = False
        Me.FarsiDate2.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.FarsiDate2.Location = New System.Drawing.Point(8, 29)
        Me.FarsiDate2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FarsiDate2.Name = "FarsiDate2"
        Me.FarsiDate2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.FarsiDate2.Size = New System.Drawing.Size(70, 29)
        Me.FarsiDate2.TabIndex = 30
        Me.FarsiDate2.ThisText = Nothing
        '
        'FarsiDate1
        '
        Me.FarsiDate1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FarsiDate1.Enabled = False
        Me.FarsiDate1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.FarsiDate1.Location = New System.Drawing.Point(104, 29)
        Me.FarsiDate1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FarsiDate1.Name = "FarsiDate1"
        Me.FarsiDate1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.FarsiDate1.Size = New System.Drawing.Size(70, 29)
        Me.FarsiDate1.TabIndex = 31
        Me.FarsiDate1.ThisText = Nothing
        '
        'ChkFactor
        '
        Me.ChkFactor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkFactor.AutoSize = True
        Me.ChkFactor.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ChkFactor.Location = New System.Drawing.Point(22, 0)
        Me.ChkFactor.Name = "ChkFactor"
        Me.ChkFactor.Size = New System.Drawing.Size(112, 25)
        Me.ChkFactor.TabIndex = 59
        Me.ChkFactor.Text = "محدودیت فاکتور"
        Me.ChkFactor.UseVisualStyleBackColor = True
        '
        'GrBoxDgv
        '
        Me.GrBoxDgv.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrBoxDgv.CausesValidation = False
        Me.GrBoxDgv.Controls.Add(Me.DGV)
        Me.GrBoxDgv.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GrBoxDgv.ForeColor = System.Drawing.Color.Black
        Me.GrBoxDgv.Location = New System.Drawing.Point(7, 156)
        Me.GrBoxDgv.Name = "GrBoxDgv"
        Me.GrBoxDgv.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GrBoxDgv.Size = New System.Drawing.Size(1140, 472)
        Me.GrBoxDgv.TabIndex = 109
        Me.GrBoxDgv.TabStop = False
        Me.GrBoxDgv.Text = "لیست فاکتور"
        '
        'DGV
        '
        Me.DGV.AllowDrop = True
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.AllowUserToResizeColumns = False
        Me.DGV.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DGV.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV.BackgroundColor = System.Drawing.Color.White
        Me.DGV.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGV.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ClnIdFactor, Me.ClnPeopleName, Me.ClnKalaName, Me.ClnCount, Me.ClnMon, Me.ClnServiceDate, Me.ClnTell, Me.ClnAddress, Me.ClnSelect, Me.ClnIdPeople, Me.ClnIdKala, Me.ClnIdIdUser, Me.ClnIdVisitor})
        Me.DGV.Cursor = System.Windows.Forms.Cursors.Default
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV.DefaultCellStyle = DataGridViewCellStyle3
        Me.DGV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV.GridColor = System.Drawing.SystemColors.ButtonFace
        Me.DGV.Location = New System.Drawing.Point(3, 25)
        Me.DGV.MultiSelect = False
        Me.DGV.Name = "DGV"
        Me.DGV.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DGV.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DGV.RowTemplate.Height = 30
        Me.DGV.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DGV.Size = New System.Drawing.Size(1134, 444)
        Me.DGV.TabIndex = 18
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.BtnPrintList)
        Me.GroupBox4.Controls.Add(Me.BtnShowFactor)
        Me.GroupBox4.Controls.Add(Me.BtnPrintFactor)
        Me.GroupBox4.Location = New System.Drawing.Point(4, 84)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox4.Size = New System.Drawing.Size(1143, 70)
        Me.GroupBox4.TabIndex = 110
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "عملیات"
        '
        'BtnPrintList
        '
        Me.BtnPrintList.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnPrintList.Location = New System.Drawing.Point(806, 25)
        Me.BtnPrintList.Name = "BtnPrintList"
        Me.BtnPrintList.Size = New System.Drawing.Size(107, 32)
        Me.BtnPrintList.TabIndex = 8
        Me.BtnPrintList.Text = "چاپ لیست"
        Me.BtnPrintList.UseVisualStyleBackColor = True
        '
        'BtnShowFactor
        '
        Me.BtnShowFactor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnShowFactor.Location = New System.Drawing.Point(1025, 25)
        Me.BtnShowFactor.Name = "BtnShowFactor"
        Me.BtnShowFactor.Size = New System.Drawing.Size(107, 32)
        Me.BtnShowFactor.TabIndex = 7
        Me.BtnShowFactor.Text = "ریز فاکتور"
        Me.BtnShowFactor.UseVisualStyleBackColor = True
        '
        'BtnPrintFactor
        '
        Me.BtnPrintFactor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnPrintFactor.Location = New System.Drawing.Point(915, 25)
        Me.BtnPrintFactor.Name = "BtnPrintFactor"
        Me.BtnPrintFactor.Size = New System.Drawing.Size(107, 32)
        Me.BtnPrintFactor.TabIndex = 6
        Me.BtnPrintFactor.Text = "چاپ فاکتور"
        Me.BtnPrintFactor.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox6.Controls.Add(Me.ChkFactor)
        Me.GroupBox6.Controls.Add(Me.TxtFactor)
        Me.GroupBox6.Location = New System.Drawing.Point(1006, 3)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox6.Size = New System.Drawing.Size(140, 81)
        Me.GroupBox6.TabIndex = 105
        Me.GroupBox6.TabStop = False
        '
        'TxtFactor
        '
        Me.TxtFactor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtFactor.BackColor = System.Drawing.SystemColors.Window
        Me.TxtFactor.Enabled = False
        Me.TxtFactor.Location = New System.Drawing.Point(6, 29)
        Me.TxtFactor.MaxLength = 20
        Me.TxtFactor.Name = "TxtFactor"
        Me.TxtFactor.ShortcutsEnabled = False
        Me.TxtFactor.Size = New System.Drawing.Size(127, 29)
        Me.TxtFactor.TabIndex = 86
        Me.TxtFactor.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'BtnShow
        '
        Me.BtnShow.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(186, Byte), Integer))
        Me.BtnShow.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.BtnShow.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnShow.ForeColor = System.Drawing.Color.White
        Me.BtnShow.Location = New System.Drawing.Point(12, 28)
        Me.BtnShow.Name = "BtnShow"
        Me.BtnShow.Size = New System.Drawing.Size(95, 34)
        Me.BtnShow.TabIndex = 79
        Me.BtnShow.Text = "نمایش"
        Me.BtnShow.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.ChkPeople)
        Me.GroupBox1.Controls.Add(Me.TxtPeople)
        Me.GroupBox1.Controls.Add(Me.TxtIdPeople)
        Me.GroupBox1.Location = New System.Drawing.Point(844, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox1.Size = New System.Drawing.Size(160, 81)
        Me.GroupBox1.TabIndex = 106
        Me.GroupBox1.TabStop = False
        '
        'ChkPeople
        '
        Me.ChkPeople.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkPeople.AutoSize = True
        Me.ChkPeople.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ChkPeople.Location = New System.Drawing.Point(12, 0)
        Me.ChkPeople.Name = "ChkPeople"
        Me.ChkPeople.Size = New System.Drawing.Size(143, 25)
        Me.ChkPeople.TabIndex = 59
        Me.ChkPeople.Text = "محدودیت طرف حساب"
        Me.ChkPeople.UseVisualStyleBackColor = True
        '
        'TxtPeople
        '
        Me.TxtPeople.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtPeople.BackColor = System.Drawing.SystemColors.Window
        Me.TxtPeople.Enabled = False
        Me.TxtPeople.Location = New System.Drawing.Point(6, 29)
        Me.TxtPeople.MaxLength = 20
        Me.TxtPeople.Name = "TxtPeople"
        Me.TxtPeople.ShortcutsEnabled = False
        Me.TxtPeople.Size = New System.Drawing.Size(148, 29)
        Me.TxtPeople.TabIndex = 86
        Me.TxtPeople.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtIdPeople
        '
        Me.TxtIdPeople.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtIdPeople.BackColor = System.Drawing.SystemColors.Window
        Me.TxtIdPeople.Location = New System.Drawing.Point(15, 29)
        Me.TxtIdPeople.MaxLength = 20
        Me.TxtIdPeople.Name = "TxtIdPeople"
        Me.TxtIdPeople.ShortcutsEnabled = False
        Me.TxtIdPeople.Size = New System.Drawing.Size(85, 29)
        Me.TxtIdPeople.TabIndex = 87
        Me.TxtIdPeople.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TxtIdPeople.Visible = False
        '
        'ChkKala
        '
        Me.ChkKala.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkKala.AutoSize = True
        Me.ChkKala.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ChkKala.Location = New System.Drawing.Point(58, 0)
        Me.ChkKala.Name = "ChkKala"
        Me.ChkKala.Size = New System.Drawing.Size(98, 25)
        Me.ChkKala.TabIndex = 59
        Me.ChkKala.Text = "محدودیت کالا"
        Me.ChkKala.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.ChkKala)
        Me.GroupBox2.Controls.Add(Me.TxtKala)
        Me.GroupBox2.Controls.Add(Me.TxtIdKala)
        Me.GroupBox2.Location = New System.Drawing.Point(356, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox2.Size = New System.Drawing.Size(160, 81)
        Me.GroupBox2.TabIndex = 107
        Me.GroupBox2.TabStop = False
        '
        'TxtKala
        '
        Me.TxtKala.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtKala.BackColor = System.Drawing.SystemColors.Window
        Me.TxtKala.Enabled = False
        Me.TxtKala.Location = New System.Drawing.Point(6, 29)
        Me.TxtKala.MaxLength = 20
        Me.TxtKala.Name = "TxtKala"
        Me.TxtKala.ShortcutsEnabled = False
        Me.TxtKala.Size = New System.Drawing.Size(148, 29)
        Me.TxtKala.TabIndex = 86
        Me.TxtKala.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtIdKala
        '
        Me.TxtIdKala.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtIdKala.BackColor = System.Drawing.SystemColors.Window
        Me.TxtIdKala.Location = New System.Drawing.Point(72, 29)
        Me.TxtIdKala.MaxLength = 20
        Me.TxtIdKala.Name = "TxtIdKala"
        Me.TxtIdKala.ShortcutsEnabled = False
        Me.TxtIdKala.Size = New System.Drawing.Size(30, 29)
        Me.TxtIdKala.TabIndex = 87
        Me.TxtIdKala.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TxtIdKala.Visible = False
        '
        'ChkAll
        '
        Me.ChkAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ChkAll.AutoSize = True
        Me.ChkAll.Location = New System.Drawing.Point(14, 628)
        Me.ChkAll.Name = "ChkAll"
        Me.ChkAll.Size = New System.Drawing.Size(84, 25)
        Me.ChkAll.TabIndex = 111
        Me.ChkAll.Text = "انتخاب همه"
        Me.ChkAll.UseVisualStyleBackColor = True
        '
        'ChkVisitor
        '
        Me.ChkVisitor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkVisitor.AutoSize = True
        Me.ChkVisitor.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ChkVisitor.Location = New System.Drawing.Point(41, 0)
        Me.ChkVisitor.Name = "ChkVisitor"
        Me.ChkVisitor.Size = New System.Drawing.Size(116, 25)
        Me.ChkVisitor.TabIndex = 59
        Me.ChkVisitor.Text = "محدودیت ویزیتور"
        Me.ChkVisitor.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.ChkVisitor)
        Me.GroupBox3.Controls.Add(Me.TxtVisitor)
        Me.GroupBox3.Controls.Add(Me.TxtIdVisitor)
        Me.GroupBox3.Location = New System.Drawing.Point(681, 3)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox3.Size = New System.Drawing.Size(160, 81)
        Me.GroupBox3.TabIndex = 107
        Me.GroupBox3.TabStop = False
        '
        'TxtVisitor
        '
        Me.TxtVisitor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtVisitor.BackColor = System.Drawing.SystemColors.Window
        Me.TxtVisitor.Enabled = False
        Me.TxtVisitor.Location = New System.Drawing.Point(6, 29)
        Me.TxtVisitor.MaxLength = 20
        Me.TxtVisitor.Name = "TxtVisitor"
        Me.TxtVisitor.ShortcutsEnabled = False
        Me.TxtVisitor.Size = New System.Drawing.Size(148, 29)
        Me.TxtVisitor.TabIndex = 86
        Me.TxtVisitor.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtIdVisitor
        '
        Me.TxtIdVisitor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtIdVisitor.BackColor = System.Drawing.SystemColors.Window
        Me.TxtIdVisitor.Location = New System.Drawing.Point(15, 29)
        Me.TxtIdVisitor.MaxLength = 20
        Me.TxtIdVisitor.Name = "TxtIdVisitor"
        Me.TxtIdVisitor.ShortcutsEnabled = False
        Me.TxtIdVisitor.Size = New System.Drawing.Size(85, 29)
        Me.TxtIdVisitor.TabIndex = 87
        Me.TxtIdVisitor.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TxtIdVisitor.Visible = False
        '
        'ChkUser
        '
        Me.ChkUser.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkUser.AutoSize = True
        Me.ChkUser.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ChkUser.Location = New System.Drawing.Point(50, 0)
        Me.ChkUser.Name = "ChkUser"
        Me.ChkUser.Size = New System.Drawing.Size(107, 25)
        Me.ChkUser.TabIndex = 59
        Me.ChkUser.Text = "محدودیت کاربر"
        Me.ChkUser.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox7.Controls.Add(Me.ChkUser)
        Me.GroupBox7.Controls.Add(Me.TxtUser)
        Me.GroupBox7.Controls.Add(Me.TxtIdUser)
        Me.GroupBox7.Location = New System.Drawing.Point(518, 3)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox7.Size = New System.Drawing.Size(160, 81)
        Me.GroupBox7.TabIndex = 108
        Me.GroupBox7.TabStop = False
        '
        'TxtUser
        '
        Me.TxtUser.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtUser.BackColor = System.Drawing.SystemColors.Window
        Me.TxtUser.Enabled = False
        Me.TxtUser.Location = New System.Drawing.Point(6, 29)
        Me.TxtUser.MaxLength = 20
        Me.TxtUser.Name = "TxtUser"
        Me.TxtUser.ShortcutsEnabled = False
        Me.TxtUser.Size = New System.Drawing.Size(148, 29)
        Me.TxtUser.TabIndex = 86
        Me.TxtUser.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtIdUser
        '
        Me.TxtIdUser.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtIdUser.BackColor = System.Drawing.SystemColors.Window
        Me.TxtIdUser.Location = New System.Drawing.Point(15, 29)
        Me.TxtIdUser.MaxLength = 20
        Me.TxtIdUser.Name = "TxtIdUser"
        Me.TxtIdUser.ShortcutsEnabled = False
        Me.TxtIdUser.Size = New System.Drawing.Size(85, 29)
        Me.TxtIdUser.TabIndex = 87
        Me.TxtIdUser.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TxtIdUser.Visible = False
        '
        'ClnIdFactor
        '
        Me.ClnIdFactor.DataPropertyName = "IdFactor"
        Me.ClnIdFactor.HeaderText = "شماره فاکتور"
        Me.ClnIdFactor.Name = "ClnIdFactor"
        Me.ClnIdFactor.ReadOnly = True
        Me.ClnIdFactor.Width = 98
        '
        'ClnPeopleName
        '
        Me.ClnPeopleName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ClnPeopleName.DataPropertyName = "PeopleName"
        Me.ClnPeopleName.HeaderText = "نام طرف حساب"
        Me.ClnPeopleName.Name = "ClnPeopleName"
        Me.ClnPeopleName.ReadOnly = True
        '
        'ClnKalaName
        '
        Me.ClnKalaName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ClnKalaName.DataPropertyName = "KalaName"
        Me.ClnKalaName.HeaderText = "نام کالا"
        Me.ClnKalaName.Name = "ClnKalaName"
        '
        'ClnCount
        '
        Me.ClnCount.DataPropertyName = "Count"
        Me.ClnCount.HeaderText = "تعداد"
        Me.ClnCount.Name = "ClnCount"
        Me.ClnCount.Width = 90
        '
        'ClnMon
        '
        Me.ClnMon.DataPropertyName = "Mon"
        Me.ClnMon.HeaderText = "مبلغ"
        Me.ClnMon.Name = "ClnMon"
        Me.ClnMon.Width = 130
        '
        'ClnServiceDate
        '
        Me.ClnServiceDate.DataPropertyName = "ServiceDate"
        Me.ClnServiceDate.HeaderText = "تاریخ خدمات"
        Me.ClnServiceDate.Name = "ClnServiceDate"
        Me.ClnServiceDate.ReadOnly = True
        '
        'ClnTell
        '
        Me.ClnTell.DataPropertyName = "Tell2"
        Me.ClnTell.HeaderText = "تلفن"
        Me.ClnTell.Name = "ClnTell"
        '
        'ClnAddress
        '
        Me.ClnAddress.DataPropertyName = "Address"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ClnAddress.DefaultCellStyle = DataGridViewCellStyle5
        Me.ClnAddress.HeaderText = "آدرس طرف حساب"
        Me.ClnAddress.Name = "ClnAddress"
        Me.ClnAddress.Width = 300
        '
        'ClnSelect
        '
        Me.ClnSelect.DataPropertyName = "Select"
        Me.ClnSelect.FalseValue = "0"
        Me.ClnSelect.HeaderText = "انتخاب"
        Me.ClnSelect.IndeterminateValue = "0"
        Me.ClnSelect.Name = "ClnSelect"
        Me.ClnSelect.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ClnSelect.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.ClnSelect.ThreeState = True
        Me.ClnSelect.ToolTipText = "انتخاب"
        Me.ClnSelect.TrueValue = "1"
        Me.ClnSelect.Width = 50
        '
        'ClnIdPeople
        '
        Me.ClnIdPeople.DataPropertyName = "IdPeople"
        Me.ClnIdPeople.HeaderText = "IdPeople"
        Me.ClnIdPeople.Name = "ClnIdPeople"
        Me.ClnIdPeople.Visible = False
        '
        'ClnIdKala
        '
        Me.ClnIdKala.DataPropertyName = "IdKala"
        Me.ClnIdKala.HeaderText = "IdKala"
        Me.ClnIdKala.Name = "ClnIdKala"
        Me.ClnIdKala.Visible = False
        '
        'ClnIdIdUser
        '
        Me.ClnIdIdUser.DataPropertyName = "IdUser"
        Me.ClnIdIdUser.HeaderText = "IdName"
        Me.ClnIdIdUser.Name = "ClnIdIdUser"
        Me.ClnIdIdUser.Visible = False
        '
        'ClnIdVisitor
        '
        Me.ClnIdVisitor.DataPropertyName = "IdVisitor"
        Me.ClnIdVisitor.HeaderText = "IdVisitor"
        Me.ClnIdVisitor.Name = "ClnIdVisitor"
        Me.ClnIdVisitor.Visible = False
        '
        'FrmServiceDateReport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1153, 657)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.ChkAll)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GrBoxDgv)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.BtnShow)
        Me.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "FrmServiceDateReport"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "گزارش خدمات"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GrBoxDgv.ResumeLayout(False)
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents ChkFactor As System.Windows.Forms.CheckBox
    Friend WithEvents FarsiDate2 As FarsiDate.FarsiDate
    Friend WithEvents FarsiDate1 As FarsiDate.FarsiDate
    Friend WithEvents GrBoxDgv As System.Windows.Forms.GroupBox
    Public WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnShowFactor As System.Windows.Forms.Button
    Friend WithEvents BtnPrintFactor As System.Windows.Forms.Button
    Friend WithEvents ChkDate As System.Windows.Forms.CheckBox
    Friend WithEvents BtnPrintList As System.Windows.Forms.Button
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents TxtFactor As System.Windows.Forms.TextBox
    Friend WithEvents BtnShow As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ChkPeople As System.Windows.Forms.CheckBox
    Friend WithEvents ChkKala As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents TxtKala As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdPeople As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdKala As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ChkAll As System.Windows.Forms.CheckBox
    Friend WithEvents ChkVisitor As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents TxtVisitor As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdVisitor As System.Windows.Forms.TextBox
    Friend WithEvents ChkUser As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents TxtUser As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdUser As System.Windows.Forms.TextBox
    Friend WithEvents ClnIdFactor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnPeopleName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnKalaName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnCount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnMon As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnServiceDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnTell As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnAddress As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnSelect As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ClnIdPeople As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnIdKala As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnIdIdUser As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnIdVisitor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TxtPeople As System.Windows.Forms.TextBox

End Class
