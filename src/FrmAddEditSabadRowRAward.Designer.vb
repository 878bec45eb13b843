<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAddEditSabadRowRAward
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
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmAddEditSabadRowRAward))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TxtIdGroup = New System.Windows.Forms.TextBox()
        Me.TxtIdSabad = New System.Windows.Forms.TextBox()
        Me.Ls = New System.Windows.Forms.Label()
        Me.TxtSabad = New System.Windows.Forms.TextBox()
        Me.ChkComGroup = New Janus.Windows.GridEX.EditControls.CheckedComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.Cln_Row = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Namkala = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Batch = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_ShamsiExp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_MiladiExp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_DKol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_DJoz = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Dk = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Cln_Kol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_JOZ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_IdKala = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel8 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ChkActive = New System.Windows.Forms.CheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.ChkTime = New System.Windows.Forms.CheckBox()
        Me.GrBTime = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.FarsiDate1 = New FarsiDate.FarsiDate()
        Me.FarsiDate2 = New FarsiDate.FarsiDate()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GrBTime.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.TxtIdGroup)
        Me.GroupBox1.Controls.Add(Me.TxtIdSabad)
        Me.GroupBox1.Controls.Add(Me.Ls)
        Me.GroupBox1.Controls.Add(Me.TxtSabad)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 1)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox1.Size = New System.Drawing.Size(508, 69)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "مشخصات سبد"
        '
        'TxtIdGroup
        '
        Me.TxtIdGroup.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtIdGroup.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtIdGroup.Location = New System.Drawing.Point(237, 25)
        Me.TxtIdGroup.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.TxtIdGroup.MaxLength = 50
        Me.TxtIdGroup.Name = "TxtIdGroup"
        Me.TxtIdGroup.Size = New System.Drawing.Size(10, 29)
        Me.TxtIdGroup.TabIndex = 111
        Me.TxtIdGroup.Visible = False
        '
        'TxtIdSabad
        '
        Me.TxtIdSabad.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtIdSabad.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtIdSabad.Location = New System.Drawing.Point(248, 25)
        Me.TxtIdSabad.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.TxtIdSabad.MaxLength = 50
        Me.TxtIdSabad.Name = "TxtIdSabad"
        Me.TxtIdSabad.Size = New System.Drawing.Size(10, 29)
        Me.TxtIdSabad.TabIndex = 110
        Me.TxtIdSabad.Visible = False
        '
        'Ls
        '
        Me.Ls.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Ls.AutoSize = True
        Me.Ls.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Ls.Location = New System.Drawing.Point(455, 32)
        Me.Ls.Name = "Ls"
        Me.Ls.Size = New System.Drawing.Size(46, 19)
        Me.Ls.TabIndex = 32
        Me.Ls.Text = "نام سبد :"
        '
        'TxtSabad
        '
        Me.TxtSabad.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtSabad.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtSabad.Location = New System.Drawing.Point(20, 26)
        Me.TxtSabad.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.TxtSabad.MaxLength = 50
        Me.TxtSabad.Name = "TxtSabad"
        Me.TxtSabad.Size = New System.Drawing.Size(431, 29)
        Me.TxtSabad.TabIndex = 0
        '
        'ChkComGroup
        '
        Me.ChkComGroup.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkComGroup.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        Me.ChkComGroup.ControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        GridEXLayout1.LayoutString = resources.GetString("ChkComGroup_DesignTimeLayout.LayoutString")
        Me.ChkComGroup.DesignTimeLayout = GridEXLayout1
        Me.ChkComGroup.DropDownButtonsVisible = False
        Me.ChkComGroup.DropDownDisplayMember = "nam"
        Me.ChkComGroup.DropDownValueMember = "id"
        Me.ChkComGroup.Enabled = False
        Me.ChkComGroup.FlatBorderColor = System.Drawing.SystemColors.ActiveBorder
        Me.ChkComGroup.HoverMode = Janus.Windows.GridEX.HoverMode.Flat
        Me.ChkComGroup.Location = New System.Drawing.Point(7, 28)
        Me.ChkComGroup.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ChkComGroup.Name = "ChkComGroup"
        Me.ChkComGroup.SaveSettings = False
        Me.ChkComGroup.Size = New System.Drawing.Size(153, 29)
        Me.ChkComGroup.TabIndex = 106
        Me.ChkComGroup.ValueItemDataMember = "(None)"
        Me.ChkComGroup.ValuesDataMember = Nothing
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.Location = New System.Drawing.Point(164, 34)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(58, 19)
        Me.Label2.TabIndex = 45
        Me.Label2.Text = "گروه ویژه :"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.DGV)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 139)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox2.Size = New System.Drawing.Size(508, 360)
        Me.GroupBox2.TabIndex = 39
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "تخفیفات"
        '
        'DGV
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_Row, Me.Cln_Namkala, Me.Cln_Batch, Me.Cln_ShamsiExp, Me.Cln_MiladiExp, Me.Cln_DKol, Me.Cln_DJoz, Me.Cln_Dk, Me.Cln_Kol, Me.Cln_JOZ, Me.Cln_IdKala})
        Me.DGV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV.Location = New System.Drawing.Point(3, 25)
        Me.DGV.MultiSelect = False
        Me.DGV.Name = "DGV"
        Me.DGV.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DGV.Size = New System.Drawing.Size(502, 332)
        Me.DGV.TabIndex = 28
        '
        'Cln_Row
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Cln_Row.DefaultCellStyle = DataGridViewCellStyle2
        Me.Cln_Row.Frozen = True
        Me.Cln_Row.HeaderText = "تعداد سطر"
        Me.Cln_Row.Name = "Cln_Row"
        Me.Cln_Row.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Cln_Row.Width = 60
        '
        'Cln_Namkala
        '
        Me.Cln_Namkala.HeaderText = "کالا جهت جایزه"
        Me.Cln_Namkala.Name = "Cln_Namkala"
        Me.Cln_Namkala.Width = 299
        '
        'Cln_Batch
        '
        Me.Cln_Batch.HeaderText = "سری ساخت"
        Me.Cln_Batch.Name = "Cln_Batch"
        Me.Cln_Batch.Visible = False
        Me.Cln_Batch.Width = 50
        '
        'Cln_ShamsiExp
        '
        Me.Cln_ShamsiExp.HeaderText = "انقضا شمسی"
        Me.Cln_ShamsiExp.Name = "Cln_ShamsiExp"
        Me.Cln_ShamsiExp.Visible = False
        Me.Cln_ShamsiExp.Width = 75
        '
        'Cln_MiladiExp
        '
        Me.Cln_MiladiExp.HeaderText = "انقضا میلادی"
        Me.Cln_MiladiExp.Name = "Cln_MiladiExp"
        Me.Cln_MiladiExp.Visible = False
        '
        'Cln_DKol
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Cln_DKol.DefaultCellStyle = DataGridViewCellStyle3
        Me.Cln_DKol.HeaderText = "جایزه کل"
        Me.Cln_DKol.Name = "Cln_DKol"
        Me.Cln_DKol.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Cln_DKol.Width = 50
        '
        'Cln_DJoz
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Cln_DJoz.DefaultCellStyle = DataGridViewCellStyle4
        Me.Cln_DJoz.HeaderText = "جایزه جز"
        Me.Cln_DJoz.Name = "Cln_DJoz"
        Me.Cln_DJoz.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Cln_DJoz.Width = 50
        '
        'Cln_Dk
        '
        Me.Cln_Dk.HeaderText = "DK"
        Me.Cln_Dk.Name = "Cln_Dk"
        Me.Cln_Dk.Visible = False
        '
        'Cln_Kol
        '
        Me.Cln_Kol.HeaderText = "DK_KOL"
        Me.Cln_Kol.Name = "Cln_Kol"
        Me.Cln_Kol.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Cln_Kol.Visible = False
        '
        'Cln_JOZ
        '
        Me.Cln_JOZ.HeaderText = "DK_JOZ"
        Me.Cln_JOZ.Name = "Cln_JOZ"
        Me.Cln_JOZ.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Cln_JOZ.Visible = False
        '
        'Cln_IdKala
        '
        Me.Cln_IdKala.HeaderText = "Cln_IdKala"
        Me.Cln_IdKala.Name = "Cln_IdKala"
        Me.Cln_IdKala.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Cln_IdKala.Visible = False
        '
        'BtnSave
        '
        Me.BtnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSave.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BtnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSave.Location = New System.Drawing.Point(88, 506)
        Me.BtnSave.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(75, 30)
        Me.BtnSave.TabIndex = 41
        Me.BtnSave.Text = "ذخیره"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'BtnCancel
        '
        Me.BtnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnCancel.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BtnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnCancel.Location = New System.Drawing.Point(10, 506)
        Me.BtnCancel.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(75, 30)
        Me.BtnCancel.TabIndex = 42
        Me.BtnCancel.Text = "انصراف"
        Me.BtnCancel.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.Transparent
        Me.StatusStrip1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2, Me.ToolStripStatusLabel3, Me.ToolStripStatusLabel8})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 542)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.ManagerRenderMode
        Me.StatusStrip1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StatusStrip1.Size = New System.Drawing.Size(519, 30)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 43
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
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel3.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(67, 25)
        Me.ToolStripStatusLabel3.Text = "F3 انصراف"
        '
        'ToolStripStatusLabel8
        '
        Me.ToolStripStatusLabel8.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel8.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel8.Name = "ToolStripStatusLabel8"
        Me.ToolStripStatusLabel8.Size = New System.Drawing.Size(67, 25)
        Me.ToolStripStatusLabel8.Text = "ESC خروج"
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label4.Location = New System.Drawing.Point(456, 506)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label4.Size = New System.Drawing.Size(52, 21)
        Me.Label4.TabIndex = 46
        Me.Label4.Text = "وضعیت :"
        '
        'ChkActive
        '
        Me.ChkActive.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkActive.AutoSize = True
        Me.ChkActive.Checked = True
        Me.ChkActive.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkActive.Location = New System.Drawing.Point(405, 505)
        Me.ChkActive.Name = "ChkActive"
        Me.ChkActive.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkActive.Size = New System.Drawing.Size(50, 25)
        Me.ChkActive.TabIndex = 47
        Me.ChkActive.Text = "فعال"
        Me.ChkActive.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.ChkComGroup)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Location = New System.Drawing.Point(287, 73)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox3.Size = New System.Drawing.Size(227, 70)
        Me.GroupBox3.TabIndex = 107
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "گروه ویژه"
        '
        'ChkTime
        '
        Me.ChkTime.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkTime.AutoSize = True
        Me.ChkTime.Location = New System.Drawing.Point(155, 71)
        Me.ChkTime.Name = "ChkTime"
        Me.ChkTime.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkTime.Size = New System.Drawing.Size(106, 25)
        Me.ChkTime.TabIndex = 109
        Me.ChkTime.Text = "بازه زمانی اعتبار"
        Me.ChkTime.UseVisualStyleBackColor = True
        '
        'GrBTime
        '
        Me.GrBTime.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrBTime.Controls.Add(Me.Label1)
        Me.GrBTime.Controls.Add(Me.Label3)
        Me.GrBTime.Controls.Add(Me.FarsiDate1)
        Me.GrBTime.Controls.Add(Me.FarsiDate2)
        Me.GrBTime.Enabled = False
        Me.GrBTime.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GrBTime.Location = New System.Drawing.Point(6, 73)
        Me.GrBTime.Name = "GrBTime"
        Me.GrBTime.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GrBTime.Size = New System.Drawing.Size(275, 70)
        Me.GrBTime.TabIndex = 108
        Me.GrBTime.TabStop = False
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.Location = New System.Drawing.Point(114, 35)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(23, 21)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "تا :"
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.Location = New System.Drawing.Point(245, 35)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(24, 21)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "از :"
        '
        'FarsiDate1
        '
        Me.FarsiDate1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FarsiDate1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FarsiDate1.Location = New System.Drawing.Point(143, 30)
        Me.FarsiDate1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FarsiDate1.Name = "FarsiDate1"
        Me.FarsiDate1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FarsiDate1.Size = New System.Drawing.Size(99, 29)
        Me.FarsiDate1.TabIndex = 11
        Me.FarsiDate1.ThisText = Nothing
        '
        'FarsiDate2
        '
        Me.FarsiDate2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FarsiDate2.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FarsiDate2.Location = New System.Drawing.Point(11, 30)
        Me.FarsiDate2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FarsiDate2.Name = "FarsiDate2"
        Me.FarsiDate2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FarsiDate2.Size = New System.Drawing.Size(99, 29)
        Me.FarsiDate2.TabIndex = 13
        Me.FarsiDate2.ThisText = Nothing
        '
        'FrmAddEditSabadRowRAward
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(519, 572)
        Me.Controls.Add(Me.ChkTime)
        Me.Controls.Add(Me.GrBTime)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.ChkActive)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.BtnCancel)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.Name = "FrmAddEditSabadRowRAward"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "تعرف رابطه سبد و جایزه"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GrBTime.ResumeLayout(False)
        Me.GrBTime.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ChkComGroup As Janus.Windows.GridEX.EditControls.CheckedComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Ls As System.Windows.Forms.Label
    Friend WithEvents TxtSabad As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel8 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TxtIdSabad As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdGroup As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ChkActive As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Cln_Row As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Namkala As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Batch As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_ShamsiExp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_MiladiExp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_DKol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_DJoz As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Dk As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Cln_Kol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_JOZ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_IdKala As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ChkTime As System.Windows.Forms.CheckBox
    Friend WithEvents GrBTime As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents FarsiDate1 As FarsiDate.FarsiDate
    Friend WithEvents FarsiDate2 As FarsiDate.FarsiDate
    Friend WithEvents txt_dgv As New System.Windows.Forms.DataGridViewTextBoxEditingControl
End Class
