<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDefineSabadRCity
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
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmDefineSabadRCity))
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.Cln_SabadName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_IdSabad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BtnAdd = New System.Windows.Forms.Button()
        Me.Cln_Id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_IdUser2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_IdCity = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_City = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV2 = New System.Windows.Forms.DataGridView()
        Me.Cln_Ostan = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BtnDelCity = New System.Windows.Forms.Button()
        Me.BtndelSabad = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Btnedit = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.DGV3 = New System.Windows.Forms.DataGridView()
        Me.Cln_IdVisitor3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_NamVisitor1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.txtSabadName = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtVisitorName = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.DGV4 = New System.Windows.Forms.DataGridView()
        Me.Cln_NameVisitor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_IdSabad4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_NameSabad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_IdVisitor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Id4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.BtnDelVisitor = New System.Windows.Forms.Button()
        Me.BtnEditVS = New System.Windows.Forms.Button()
        Me.BtndelSabad2 = New System.Windows.Forms.Button()
        Me.BtnCancelVS = New System.Windows.Forms.Button()
        Me.BtnSaveVS = New System.Windows.Forms.Button()
        Me.BtnAddVS = New System.Windows.Forms.Button()
        Me.GroupBox8.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGV2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.DGV3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.DGV4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox9.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox8
        '
        Me.GroupBox8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox8.Controls.Add(Me.DGV)
        Me.GroupBox8.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GroupBox8.Location = New System.Drawing.Point(442, 44)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox8.Size = New System.Drawing.Size(233, 452)
        Me.GroupBox8.TabIndex = 52
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "سبد"
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_SabadName, Me.Cln_IdSabad})
        Me.DGV.Location = New System.Drawing.Point(9, 28)
        Me.DGV.MultiSelect = False
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        Me.DGV.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DGV.Size = New System.Drawing.Size(216, 418)
        Me.DGV.TabIndex = 27
        '
        'Cln_SabadName
        '
        Me.Cln_SabadName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Cln_SabadName.DataPropertyName = "SabadName"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Cln_SabadName.DefaultCellStyle = DataGridViewCellStyle13
        Me.Cln_SabadName.HeaderText = "سبد"
        Me.Cln_SabadName.Name = "Cln_SabadName"
        Me.Cln_SabadName.ReadOnly = True
        '
        'Cln_IdSabad
        '
        Me.Cln_IdSabad.DataPropertyName = "IdSabad"
        Me.Cln_IdSabad.HeaderText = "کد سبد"
        Me.Cln_IdSabad.Name = "Cln_IdSabad"
        Me.Cln_IdSabad.ReadOnly = True
        Me.Cln_IdSabad.Visible = False
        '
        'BtnAdd
        '
        Me.BtnAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnAdd.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnAdd.Location = New System.Drawing.Point(531, 8)
        Me.BtnAdd.Name = "BtnAdd"
        Me.BtnAdd.Size = New System.Drawing.Size(111, 30)
        Me.BtnAdd.TabIndex = 49
        Me.BtnAdd.Text = "جدید"
        Me.BtnAdd.UseVisualStyleBackColor = True
        '
        'Cln_Id
        '
        Me.Cln_Id.DataPropertyName = "Id"
        Me.Cln_Id.HeaderText = "Id"
        Me.Cln_Id.Name = "Cln_Id"
        Me.Cln_Id.ReadOnly = True
        Me.Cln_Id.Visible = False
        '
        'Cln_IdUser2
        '
        Me.Cln_IdUser2.DataPropertyName = "IdUser"
        Me.Cln_IdUser2.HeaderText = "IdUser"
        Me.Cln_IdUser2.Name = "Cln_IdUser2"
        Me.Cln_IdUser2.ReadOnly = True
        Me.Cln_IdUser2.Visible = False
        '
        'Cln_IdCity
        '
        Me.Cln_IdCity.DataPropertyName = "IdCity"
        Me.Cln_IdCity.HeaderText = "IdCity"
        Me.Cln_IdCity.Name = "Cln_Idcity"
        Me.Cln_IdCity.ReadOnly = True
        Me.Cln_IdCity.Visible = False
        '
        'Cln_City
        '
        Me.Cln_City.DataPropertyName = "NamCI"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Cln_City.DefaultCellStyle = DataGridViewCellStyle21
        Me.Cln_City.HeaderText = "شهرستان"
        Me.Cln_City.Name = "Cln_City"
        Me.Cln_City.ReadOnly = True
        Me.Cln_City.Width = 200
        '
        'DGV2
        '
        Me.DGV2.AllowUserToAddRows = False
        Me.DGV2.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_Ostan, Me.Cln_City, Me.Cln_IdCity, Me.Cln_IdUser2, Me.Cln_Id})
        Me.DGV2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV2.Location = New System.Drawing.Point(3, 25)
        Me.DGV2.MultiSelect = False
        Me.DGV2.Name = "DGV2"
        Me.DGV2.ReadOnly = True
        Me.DGV2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DGV2.Size = New System.Drawing.Size(422, 424)
        Me.DGV2.TabIndex = 27
        '
        'Cln_Ostan
        '
        Me.Cln_Ostan.DataPropertyName = "NamO"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Cln_Ostan.DefaultCellStyle = DataGridViewCellStyle2
        Me.Cln_Ostan.HeaderText = "استان"
        Me.Cln_Ostan.Name = "Cln_Ostan"
        Me.Cln_Ostan.ReadOnly = True
        Me.Cln_Ostan.Width = 120
        '
        'BtnDelCity
        '
        Me.BtnDelCity.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnDelCity.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnDelCity.Location = New System.Drawing.Point(180, 8)
        Me.BtnDelCity.Name = "BtnDelCity"
        Me.BtnDelCity.Size = New System.Drawing.Size(111, 30)
        Me.BtnDelCity.TabIndex = 55
        Me.BtnDelCity.Text = "حذف شهرستان"
        Me.BtnDelCity.UseVisualStyleBackColor = True
        '
        'BtndelSabad
        '
        Me.BtndelSabad.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtndelSabad.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtndelSabad.Location = New System.Drawing.Point(297, 8)
        Me.BtndelSabad.Name = "BtndelSabad"
        Me.BtndelSabad.Size = New System.Drawing.Size(111, 30)
        Me.BtndelSabad.TabIndex = 50
        Me.BtndelSabad.Text = "حذف سبد"
        Me.BtndelSabad.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.DGV2)
        Me.GroupBox1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(8, 44)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox1.Size = New System.Drawing.Size(428, 452)
        Me.GroupBox1.TabIndex = 53
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "شهرستان ممنوعه"
        '
        'Btnedit
        '
        Me.Btnedit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Btnedit.Location = New System.Drawing.Point(414, 8)
        Me.Btnedit.Name = "Btnedit"
        Me.Btnedit.Size = New System.Drawing.Size(111, 30)
        Me.Btnedit.TabIndex = 51
        Me.Btnedit.Text = "ویرایش"
        Me.Btnedit.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TabControl1.RightToLeftLayout = True
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(688, 532)
        Me.TabControl1.TabIndex = 57
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.BtnAdd)
        Me.TabPage1.Controls.Add(Me.GroupBox8)
        Me.TabPage1.Controls.Add(Me.BtnDelCity)
        Me.TabPage1.Controls.Add(Me.Btnedit)
        Me.TabPage1.Controls.Add(Me.BtndelSabad)
        Me.TabPage1.Location = New System.Drawing.Point(4, 30)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(680, 498)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "سبدکالا و شهرستان ممنوعه"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        Me.TabPage2.Controls.Add(Me.GroupBox7)
        Me.TabPage2.Controls.Add(Me.GroupBox3)
        Me.TabPage2.Controls.Add(Me.GroupBox9)
        Me.TabPage2.Location = New System.Drawing.Point(4, 30)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(680, 498)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "ویزیتور و سبد ممنوعه"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.DGV3)
        Me.GroupBox2.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(369, 132)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(302, 360)
        Me.GroupBox2.TabIndex = 42
        Me.GroupBox2.TabStop = False
        '
        'DGV3
        '
        Me.DGV3.AllowUserToAddRows = False
        Me.DGV3.AllowUserToDeleteRows = False
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle20.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle20.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        DataGridViewCellStyle20.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV3.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle20
        Me.DGV3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV3.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_IdVisitor3, Me.Cln_NamVisitor1})
        Me.DGV3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV3.Location = New System.Drawing.Point(3, 25)
        Me.DGV3.MultiSelect = False
        Me.DGV3.Name = "DGV3"
        Me.DGV3.ReadOnly = True
        Me.DGV3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DGV3.Size = New System.Drawing.Size(296, 332)
        Me.DGV3.TabIndex = 28
        '
        'Cln_IdVisitor3
        '
        Me.Cln_IdVisitor3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Cln_IdVisitor3.DataPropertyName = "IdVisitor"
        Me.Cln_IdVisitor3.HeaderText = "کد "
        Me.Cln_IdVisitor3.Name = "Cln_IdVisitor3"
        Me.Cln_IdVisitor3.ReadOnly = True
        Me.Cln_IdVisitor3.Width = 70
        '
        'Cln_NamVisitor1
        '
        Me.Cln_NamVisitor1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Cln_NamVisitor1.DataPropertyName = "NameVisitor"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Cln_NamVisitor1.DefaultCellStyle = DataGridViewCellStyle3
        Me.Cln_NamVisitor1.HeaderText = "ویزیتور"
        Me.Cln_NamVisitor1.Name = "Cln_NamVisitor1"
        Me.Cln_NamVisitor1.ReadOnly = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox7.Controls.Add(Me.txtSabadName)
        Me.GroupBox7.Controls.Add(Me.Label1)
        Me.GroupBox7.Controls.Add(Me.TxtVisitorName)
        Me.GroupBox7.Controls.Add(Me.Label8)
        Me.GroupBox7.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GroupBox7.Location = New System.Drawing.Point(7, -7)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox7.Size = New System.Drawing.Size(669, 66)
        Me.GroupBox7.TabIndex = 39
        Me.GroupBox7.TabStop = False
        '
        'txtSabadName
        '
        Me.txtSabadName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSabadName.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtSabadName.Location = New System.Drawing.Point(58, 21)
        Me.txtSabadName.MaxLength = 49
        Me.txtSabadName.Name = "txtSabadName"
        Me.txtSabadName.Size = New System.Drawing.Size(208, 29)
        Me.txtSabadName.TabIndex = 108
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.Location = New System.Drawing.Point(272, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 21)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = " سبد ممنوعه"
        '
        'TxtVisitorName
        '
        Me.TxtVisitorName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtVisitorName.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtVisitorName.Location = New System.Drawing.Point(401, 21)
        Me.TxtVisitorName.MaxLength = 49
        Me.TxtVisitorName.Name = "TxtVisitorName"
        Me.TxtVisitorName.Size = New System.Drawing.Size(186, 29)
        Me.TxtVisitorName.TabIndex = 9
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label8.Location = New System.Drawing.Point(593, 24)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(61, 21)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "نام ویزیتور"
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.DGV4)
        Me.GroupBox3.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(5, 132)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(358, 360)
        Me.GroupBox3.TabIndex = 41
        Me.GroupBox3.TabStop = False
        '
        'DGV4
        '
        Me.DGV4.AllowUserToAddRows = False
        Me.DGV4.AllowUserToDeleteRows = False
        Me.DGV4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV4.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DGV4.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV4.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_NameVisitor, Me.Cln_IdSabad4, Me.Cln_NameSabad, Me.Cln_IdVisitor, Me.Cln_Id4})
        Me.DGV4.Location = New System.Drawing.Point(6, 21)
        Me.DGV4.MultiSelect = False
        Me.DGV4.Name = "DGV4"
        Me.DGV4.ReadOnly = True
        Me.DGV4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DGV4.Size = New System.Drawing.Size(346, 333)
        Me.DGV4.TabIndex = 16
        '
        'Cln_NameVisitor
        '
        Me.Cln_NameVisitor.DataPropertyName = "NameVisitor"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.Cln_NameVisitor.DefaultCellStyle = DataGridViewCellStyle5
        Me.Cln_NameVisitor.HeaderText = "ویزیتور"
        Me.Cln_NameVisitor.Name = "Cln_NameVisitor"
        Me.Cln_NameVisitor.ReadOnly = True
        Me.Cln_NameVisitor.Visible = False
        Me.Cln_NameVisitor.Width = 150
        '
        'Cln_IdSabad4
        '
        Me.Cln_IdSabad4.DataPropertyName = "IdSabad"
        Me.Cln_IdSabad4.HeaderText = "کد سبد"
        Me.Cln_IdSabad4.Name = "Cln_IdSabad4"
        Me.Cln_IdSabad4.ReadOnly = True
        Me.Cln_IdSabad4.Width = 75
        '
        'Cln_NameSabad
        '
        Me.Cln_NameSabad.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Cln_NameSabad.DataPropertyName = "NameSabad"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Cln_NameSabad.DefaultCellStyle = DataGridViewCellStyle6
        Me.Cln_NameSabad.HeaderText = "سبد"
        Me.Cln_NameSabad.Name = "Cln_NameSabad"
        Me.Cln_NameSabad.ReadOnly = True
        '
        'Cln_IdVisitor
        '
        Me.Cln_IdVisitor.DataPropertyName = "IdVisitor"
        Me.Cln_IdVisitor.HeaderText = "کدویزیتور"
        Me.Cln_IdVisitor.Name = "Cln_IdVisitor"
        Me.Cln_IdVisitor.ReadOnly = True
        Me.Cln_IdVisitor.Visible = False
        '
        'Cln_Id4
        '
        Me.Cln_Id4.DataPropertyName = "Id"
        Me.Cln_Id4.HeaderText = "کد رابطه"
        Me.Cln_Id4.Name = "Cln_Id4"
        Me.Cln_Id4.ReadOnly = True
        Me.Cln_Id4.Visible = False
        '
        'GroupBox9
        '
        Me.GroupBox9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox9.Controls.Add(Me.BtnDelVisitor)
        Me.GroupBox9.Controls.Add(Me.BtnEditVS)
        Me.GroupBox9.Controls.Add(Me.BtndelSabad2)
        Me.GroupBox9.Controls.Add(Me.BtnCancelVS)
        Me.GroupBox9.Controls.Add(Me.BtnSaveVS)
        Me.GroupBox9.Controls.Add(Me.BtnAddVS)
        Me.GroupBox9.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GroupBox9.Location = New System.Drawing.Point(5, 83)
        Me.GroupBox9.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GroupBox9.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox9.Size = New System.Drawing.Size(666, 51)
        Me.GroupBox9.TabIndex = 40
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "عمليات"
        '
        'BtnDelVisitor
        '
        Me.BtnDelVisitor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnDelVisitor.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnDelVisitor.Location = New System.Drawing.Point(457, 19)
        Me.BtnDelVisitor.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnDelVisitor.Name = "BtnDelVisitor"
        Me.BtnDelVisitor.Size = New System.Drawing.Size(83, 29)
        Me.BtnDelVisitor.TabIndex = 16
        Me.BtnDelVisitor.Text = "حذف ویزیتور "
        Me.BtnDelVisitor.UseVisualStyleBackColor = True
        '
        'BtnEditVS
        '
        Me.BtnEditVS.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnEditVS.Location = New System.Drawing.Point(285, 19)
        Me.BtnEditVS.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnEditVS.Name = "BtnEditVS"
        Me.BtnEditVS.Size = New System.Drawing.Size(83, 29)
        Me.BtnEditVS.TabIndex = 13
        Me.BtnEditVS.Text = "ويرايش"
        Me.BtnEditVS.UseVisualStyleBackColor = True
        '
        'BtndelSabad2
        '
        Me.BtndelSabad2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtndelSabad2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtndelSabad2.Location = New System.Drawing.Point(371, 19)
        Me.BtndelSabad2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtndelSabad2.Name = "BtndelSabad2"
        Me.BtndelSabad2.Size = New System.Drawing.Size(83, 29)
        Me.BtndelSabad2.TabIndex = 12
        Me.BtndelSabad2.Text = "حذف سبد"
        Me.BtndelSabad2.UseVisualStyleBackColor = True
        '
        'BtnCancelVS
        '
        Me.BtnCancelVS.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnCancelVS.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnCancelVS.Location = New System.Drawing.Point(112, 19)
        Me.BtnCancelVS.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnCancelVS.Name = "BtnCancelVS"
        Me.BtnCancelVS.Size = New System.Drawing.Size(83, 29)
        Me.BtnCancelVS.TabIndex = 15
        Me.BtnCancelVS.Text = "لغو"
        Me.BtnCancelVS.UseVisualStyleBackColor = True
        '
        'BtnSaveVS
        '
        Me.BtnSaveVS.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSaveVS.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSaveVS.Location = New System.Drawing.Point(199, 19)
        Me.BtnSaveVS.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnSaveVS.Name = "BtnSaveVS"
        Me.BtnSaveVS.Size = New System.Drawing.Size(83, 29)
        Me.BtnSaveVS.TabIndex = 14
        Me.BtnSaveVS.Text = "ذخيره"
        Me.BtnSaveVS.UseVisualStyleBackColor = True
        '
        'BtnAddVS
        '
        Me.BtnAddVS.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnAddVS.Enabled = False
        Me.BtnAddVS.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnAddVS.Location = New System.Drawing.Point(544, 19)
        Me.BtnAddVS.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnAddVS.Name = "BtnAddVS"
        Me.BtnAddVS.Size = New System.Drawing.Size(83, 29)
        Me.BtnAddVS.TabIndex = 8
        Me.BtnAddVS.Text = "جديد"
        Me.BtnAddVS.UseVisualStyleBackColor = True
        '
        'FrmDefineSabadRCity
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(688, 532)
        Me.Controls.Add(Me.TabControl1)
        Me.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.Name = "FrmDefineSabadRCity"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "رابطه سبد کالا و شهرستان ممنوعه"
        Me.GroupBox8.ResumeLayout(False)
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGV2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.DGV3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.DGV4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox9.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents BtnAdd As System.Windows.Forms.Button
    Friend WithEvents Cln_Id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_IdUser2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_IdCity As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_City As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV2 As System.Windows.Forms.DataGridView
    Friend WithEvents Cln_Ostan As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BtnDelCity As System.Windows.Forms.Button
    Friend WithEvents BtndelSabad As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Btnedit As System.Windows.Forms.Button
    Friend WithEvents Cln_SabadName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_IdSabad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents DGV3 As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtVisitorName As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents DGV4 As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnDelVisitor As System.Windows.Forms.Button
    Friend WithEvents BtnEditVS As System.Windows.Forms.Button
    Friend WithEvents BtndelSabad2 As System.Windows.Forms.Button
    Friend WithEvents BtnCancelVS As System.Windows.Forms.Button
    Friend WithEvents BtnSaveVS As System.Windows.Forms.Button
    Friend WithEvents BtnAddVS As System.Windows.Forms.Button
    Friend WithEvents txtSabadName As System.Windows.Forms.TextBox
    Friend WithEvents Cln_NameVisitor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_IdSabad4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_NameSabad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_IdVisitor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Id4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_IdVisitor3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_NamVisitor1 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
