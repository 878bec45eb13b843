Partial Class FrmFloatingCoding
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim ChkComGroup_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmFloatingCoding))
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.DGVDetailRelation = New System.Windows.Forms.DataGridView()
        Me.Cln_MoeinName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_RefMoein = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGVRelation = New System.Windows.Forms.DataGridView()
        Me.Cln_CenterName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_CenterCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.BtnSelectedCancel = New System.Windows.Forms.Button()
        Me.BtnSelectedSave = New System.Windows.Forms.Button()
        Me.BtnSelectedEdit = New System.Windows.Forms.Button()
        Me.BtnSelectedDel = New System.Windows.Forms.Button()
        Me.BtnSelectedNew = New System.Windows.Forms.Button()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.ChkComGroup = New Janus.Windows.GridEX.EditControls.CheckedComboBox()
        Me.TxtMoeinRefrence = New System.Windows.Forms.TextBox()
        Me.LblMoeinCode = New System.Windows.Forms.Label()
        Me.TxtMoeinName = New System.Windows.Forms.TextBox()
        Me.LblMoeinName = New System.Windows.Forms.Label()
        Me.LblSelectedOneFloating = New System.Windows.Forms.Label()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.TimeValue = New System.Windows.Forms.NumericUpDown()
        Me.Lbllength = New System.Windows.Forms.Label()
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnEdit = New System.Windows.Forms.Button()
        Me.BtnDelete = New System.Windows.Forms.Button()
        Me.BtnNew = New System.Windows.Forms.Button()
        Me.TxtCode = New System.Windows.Forms.TextBox()
        Me.TxtName = New System.Windows.Forms.TextBox()
        Me.LblTafsilNameOne = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.Cln_Id1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Code1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Name1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Length = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.TxtNameSection = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CmbDefine = New System.Windows.Forms.ComboBox()
        Me.TxtIdSection = New System.Windows.Forms.TextBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.TxtFloatingTafsilCode = New System.Windows.Forms.TextBox()
        Me.TxtFloatingTafsilName = New System.Windows.Forms.TextBox()
        Me.LblNameTafsil = New System.Windows.Forms.Label()
        Me.LblAutoFloating = New System.Windows.Forms.Label()
        Me.CmbOne = New System.Windows.Forms.ComboBox()
        Me.BtnCancelAuto = New System.Windows.Forms.Button()
        Me.BtnSaveAuto = New System.Windows.Forms.Button()
        Me.BtnEditAuto = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.ChkAll = New System.Windows.Forms.CheckBox()
        Me.DGVAutoAndFloating = New System.Windows.Forms.DataGridView()
        Me.Cln_FloatingCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Name = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_TypeName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_GroupName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Select = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Cln_GroupCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Type = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_IdAuto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_TblId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.LblFloatCodesearch = New System.Windows.Forms.Label()
        Me.TxtTafsilSearch = New System.Windows.Forms.TextBox()
        Me.LblTafsilSearch = New System.Windows.Forms.Label()
        Me.TxtCodeRefrence = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.DGVTafsil = New System.Windows.Forms.DataGridView()
        Me.Cln_ManualCodeTafsil = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_ManualNameTafsil = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_ManualGroupName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_ManualGroupCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TafsilCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_AutoIdManual = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_StAuto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.ChkRAuto = New System.Windows.Forms.CheckBox()
        Me.CmbRAuto = New System.Windows.Forms.ComboBox()
        Me.LblFloatCode = New System.Windows.Forms.Label()
        Me.TxtCodefloat = New System.Windows.Forms.TextBox()
        Me.TxtTafsil = New System.Windows.Forms.TextBox()
        Me.LblManualTafsil = New System.Windows.Forms.Label()
        Me.LblCenterName = New System.Windows.Forms.Label()
        Me.CmbGroup = New System.Windows.Forms.ComboBox()
        Me.BtnCancelManual = New System.Windows.Forms.Button()
        Me.BtnSaveManual = New System.Windows.Forms.Button()
        Me.BtnEditManual = New System.Windows.Forms.Button()
        Me.BtnDeleteManual = New System.Windows.Forms.Button()
        Me.BtnNewManual = New System.Windows.Forms.Button()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        CType(Me.DGVDetailRelation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVRelation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.TimeValue, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.DGVAutoAndFloating, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.DGVTafsil, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox10.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.GroupBox7)
        Me.TabPage3.Controls.Add(Me.GroupBox6)
        Me.TabPage3.Controls.Add(Me.GroupBox5)
        Me.TabPage3.Location = New System.Drawing.Point(4, 28)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(690, 629)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = " معین و مراکز شناور"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.DGVDetailRelation)
        Me.GroupBox7.Controls.Add(Me.DGVRelation)
        Me.GroupBox7.Location = New System.Drawing.Point(6, 176)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(671, 447)
        Me.GroupBox7.TabIndex = 2
        Me.GroupBox7.TabStop = False
        '
        'DGVDetailRelation
        '
        Me.DGVDetailRelation.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVDetailRelation.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_MoeinName, Me.Cln_RefMoein})
        Me.DGVDetailRelation.Location = New System.Drawing.Point(327, 15)
        Me.DGVDetailRelation.Name = "DGVDetailRelation"
        Me.DGVDetailRelation.Size = New System.Drawing.Size(335, 415)
        Me.DGVDetailRelation.TabIndex = 2
        '
        'Cln_MoeinName
        '
        Me.Cln_MoeinName.DataPropertyName = "RelatedMoeinName"
        Me.Cln_MoeinName.HeaderText = "معین"
        Me.Cln_MoeinName.Name = "Cln_MoeinName"
        Me.Cln_MoeinName.ReadOnly = True
        Me.Cln_MoeinName.Width = 170
        '
        'Cln_RefMoein
        '
        Me.Cln_RefMoein.DataPropertyName = "RelatedMoeinRefrence"
        Me.Cln_RefMoein.HeaderText = "کد معین"
        Me.Cln_RefMoein.Name = "Cln_RefMoein"
        Me.Cln_RefMoein.ReadOnly = True
        Me.Cln_RefMoein.Width = 120
        '
        'DGVRelation
        '
        Me.DGVRelation.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVRelation.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_CenterName, Me.Cln_CenterCode})
        Me.DGVRelation.Location = New System.Drawing.Point(6, 15)
        Me.DGVRelation.Name = "DGVRelation"
        Me.DGVRelation.Size = New System.Drawing.Size(315, 415)
        Me.DGVRelation.TabIndex = 0
        '
        'Cln_CenterName
        '
        Me.Cln_CenterName.DataPropertyName = "CenterName"
        Me.Cln_CenterName.HeaderText = "مرکز شناور"
        Me.Cln_CenterName.Name = "Cln_CenterName"
        Me.Cln_CenterName.ReadOnly = True
        Me.Cln_CenterName.Width = 270
        '
        'Cln_CenterCode
        '
        Me.Cln_CenterCode.DataPropertyName = "CenterCode"
        Me.Cln_CenterCode.HeaderText = "CenterCode"
        Me.Cln_CenterCode.Name = "Cln_CenterCode"
        Me.Cln_CenterCode.Visible = False
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.BtnSelectedCancel)
        Me.GroupBox6.Controls.Add(Me.BtnSelectedSave)
        Me.GroupBox6.Controls.Add(Me.BtnSelectedEdit)
        Me.GroupBox6.Controls.Add(Me.BtnSelectedDel)
        Me.GroupBox6.Controls.Add(Me.BtnSelectedNew)
        Me.GroupBox6.Location = New System.Drawing.Point(6, 112)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(671, 58)
        Me.GroupBox6.TabIndex = 1
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "عملیات"
        '
        'BtnSelectedCancel
        '
        Me.BtnSelectedCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSelectedCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSelectedCancel.Location = New System.Drawing.Point(175, 23)
        Me.BtnSelectedCancel.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnSelectedCancel.Name = "BtnSelectedCancel"
        Me.BtnSelectedCancel.Size = New System.Drawing.Size(75, 30)
        Me.BtnSelectedCancel.TabIndex = 17
        Me.BtnSelectedCancel.Text = "لغو"
        Me.BtnSelectedCancel.UseVisualStyleBackColor = True
        '
        'BtnSelectedSave
        '
        Me.BtnSelectedSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSelectedSave.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSelectedSave.Location = New System.Drawing.Point(335, 23)
        Me.BtnSelectedSave.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnSelectedSave.Name = "BtnSelectedSave"
        Me.BtnSelectedSave.Size = New System.Drawing.Size(75, 30)
        Me.BtnSelectedSave.TabIndex = 16
        Me.BtnSelectedSave.Text = "ذخیره"
        Me.BtnSelectedSave.UseVisualStyleBackColor = True
        '
        'BtnSelectedEdit
        '
        Me.BtnSelectedEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSelectedEdit.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSelectedEdit.Location = New System.Drawing.Point(413, 23)
        Me.BtnSelectedEdit.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnSelectedEdit.Name = "BtnSelectedEdit"
        Me.BtnSelectedEdit.Size = New System.Drawing.Size(75, 30)
        Me.BtnSelectedEdit.TabIndex = 15
        Me.BtnSelectedEdit.Text = "ویرایش"
        Me.BtnSelectedEdit.UseVisualStyleBackColor = True
        '
        'BtnSelectedDel
        '
        Me.BtnSelectedDel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSelectedDel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSelectedDel.Location = New System.Drawing.Point(256, 23)
        Me.BtnSelectedDel.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnSelectedDel.Name = "BtnSelectedDel"
        Me.BtnSelectedDel.Size = New System.Drawing.Size(75, 30)
        Me.BtnSelectedDel.TabIndex = 14
        Me.BtnSelectedDel.Text = "حذف"
        Me.BtnSelectedDel.UseVisualStyleBackColor = True
        '
        'BtnSelectedNew
        '
        Me.BtnSelectedNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSelectedNew.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSelectedNew.Location = New System.Drawing.Point(489, 23)
        Me.BtnSelectedNew.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnSelectedNew.Name = "BtnSelectedNew"
        Me.BtnSelectedNew.Size = New System.Drawing.Size(75, 30)
        Me.BtnSelectedNew.TabIndex = 13
        Me.BtnSelectedNew.Text = "جديد"
        Me.BtnSelectedNew.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.ChkComGroup)
        Me.GroupBox5.Controls.Add(Me.TxtMoeinRefrence)
        Me.GroupBox5.Controls.Add(Me.LblMoeinCode)
        Me.GroupBox5.Controls.Add(Me.TxtMoeinName)
        Me.GroupBox5.Controls.Add(Me.LblMoeinName)
        Me.GroupBox5.Controls.Add(Me.LblSelectedOneFloating)
        Me.GroupBox5.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(671, 100)
        Me.GroupBox5.TabIndex = 0
        Me.GroupBox5.TabStop = False
        '
        'ChkComGroup
        '
        Me.ChkComGroup.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkComGroup.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        Me.ChkComGroup.ControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        ChkComGroup_DesignTimeLayout.LayoutString = resources.GetString("ChkComGroup_DesignTimeLayout.LayoutString")
        Me.ChkComGroup.DesignTimeLayout = ChkComGroup_DesignTimeLayout
        Me.ChkComGroup.DropDownButtonsVisible = False
        Me.ChkComGroup.DropDownDisplayMember = "Name"
        Me.ChkComGroup.DropDownValueMember = "Code"
        Me.ChkComGroup.Enabled = False
        Me.ChkComGroup.FlatBorderColor = System.Drawing.SystemColors.ActiveBorder
        Me.ChkComGroup.HoverMode = Janus.Windows.GridEX.HoverMode.Highlight
        Me.ChkComGroup.Location = New System.Drawing.Point(413, 54)
        Me.ChkComGroup.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ChkComGroup.Name = "ChkComGroup"
        Me.ChkComGroup.SaveSettings = False
        Me.ChkComGroup.Size = New System.Drawing.Size(172, 27)
        Me.ChkComGroup.TabIndex = 102
        Me.ChkComGroup.ValueItemDataMember = "(None)"
        Me.ChkComGroup.ValuesDataMember = Nothing
        '
        'TxtMoeinRefrence
        '
        Me.TxtMoeinRefrence.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtMoeinRefrence.Location = New System.Drawing.Point(6, 18)
        Me.TxtMoeinRefrence.Name = "TxtMoeinRefrence"
        Me.TxtMoeinRefrence.Size = New System.Drawing.Size(120, 27)
        Me.TxtMoeinRefrence.TabIndex = 11
        '
        'LblMoeinCode
        '
        Me.LblMoeinCode.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblMoeinCode.AutoSize = True
        Me.LblMoeinCode.Location = New System.Drawing.Point(151, 21)
        Me.LblMoeinCode.Name = "LblMoeinCode"
        Me.LblMoeinCode.Size = New System.Drawing.Size(46, 19)
        Me.LblMoeinCode.TabIndex = 10
        Me.LblMoeinCode.Text = "کد معین"
        '
        'TxtMoeinName
        '
        Me.TxtMoeinName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtMoeinName.Location = New System.Drawing.Point(203, 18)
        Me.TxtMoeinName.Name = "TxtMoeinName"
        Me.TxtMoeinName.Size = New System.Drawing.Size(382, 27)
        Me.TxtMoeinName.TabIndex = 9
        '
        'LblMoeinName
        '
        Me.LblMoeinName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblMoeinName.AutoSize = True
        Me.LblMoeinName.Location = New System.Drawing.Point(591, 21)
        Me.LblMoeinName.Name = "LblMoeinName"
        Me.LblMoeinName.Size = New System.Drawing.Size(61, 19)
        Me.LblMoeinName.TabIndex = 8
        Me.LblMoeinName.Text = "معین مرتبط"
        '
        'LblSelectedOneFloating
        '
        Me.LblSelectedOneFloating.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblSelectedOneFloating.AutoSize = True
        Me.LblSelectedOneFloating.Location = New System.Drawing.Point(589, 62)
        Me.LblSelectedOneFloating.Name = "LblSelectedOneFloating"
        Me.LblSelectedOneFloating.Size = New System.Drawing.Size(60, 19)
        Me.LblSelectedOneFloating.TabIndex = 0
        Me.LblSelectedOneFloating.Text = "مرکز شناور "
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 28)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(690, 629)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "مراکز شناور"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.TimeValue)
        Me.GroupBox2.Controls.Add(Me.Lbllength)
        Me.GroupBox2.Controls.Add(Me.BtnCancel)
        Me.GroupBox2.Controls.Add(Me.BtnSave)
        Me.GroupBox2.Controls.Add(Me.BtnEdit)
        Me.GroupBox2.Controls.Add(Me.BtnDelete)
        Me.GroupBox2.Controls.Add(Me.BtnNew)
        Me.GroupBox2.Controls.Add(Me.TxtCode)
        Me.GroupBox2.Controls.Add(Me.TxtName)
        Me.GroupBox2.Controls.Add(Me.LblTafsilNameOne)
        Me.GroupBox2.Location = New System.Drawing.Point(19, 16)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(661, 105)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        '
        'TimeValue
        '
        Me.TimeValue.Location = New System.Drawing.Point(44, 26)
        Me.TimeValue.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.TimeValue.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.TimeValue.Name = "TimeValue"
        Me.TimeValue.Size = New System.Drawing.Size(48, 27)
        Me.TimeValue.TabIndex = 25
        Me.TimeValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TimeValue.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'Lbllength
        '
        Me.Lbllength.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbllength.AutoSize = True
        Me.Lbllength.Location = New System.Drawing.Point(104, 29)
        Me.Lbllength.Name = "Lbllength"
        Me.Lbllength.Size = New System.Drawing.Size(126, 19)
        Me.Lbllength.TabIndex = 13
        Me.Lbllength.Text = "تعداد ارقام کد تفصیل شناور"
        '
        'BtnCancel
        '
        Me.BtnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnCancel.Location = New System.Drawing.Point(234, 70)
        Me.BtnCancel.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(75, 30)
        Me.BtnCancel.TabIndex = 12
        Me.BtnCancel.Text = "لغو"
        Me.BtnCancel.UseVisualStyleBackColor = True
        '
        'BtnSave
        '
        Me.BtnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSave.Location = New System.Drawing.Point(315, 70)
        Me.BtnSave.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(75, 30)
        Me.BtnSave.TabIndex = 11
        Me.BtnSave.Text = "ذخیره"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'BtnEdit
        '
        Me.BtnEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnEdit.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnEdit.Location = New System.Drawing.Point(396, 70)
        Me.BtnEdit.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnEdit.Name = "BtnEdit"
        Me.BtnEdit.Size = New System.Drawing.Size(75, 30)
        Me.BtnEdit.TabIndex = 10
        Me.BtnEdit.Text = "ویرایش"
        Me.BtnEdit.UseVisualStyleBackColor = True
        '
        'BtnDelete
        '
        Me.BtnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnDelete.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnDelete.Location = New System.Drawing.Point(477, 70)
        Me.BtnDelete.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnDelete.Name = "BtnDelete"
        Me.BtnDelete.Size = New System.Drawing.Size(75, 30)
        Me.BtnDelete.TabIndex = 9
        Me.BtnDelete.Text = "حذف"
        Me.BtnDelete.UseVisualStyleBackColor = True
        '
        'BtnNew
        '
        Me.BtnNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnNew.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnNew.Location = New System.Drawing.Point(558, 70)
        Me.BtnNew.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnNew.Name = "BtnNew"
        Me.BtnNew.Size = New System.Drawing.Size(75, 30)
        Me.BtnNew.TabIndex = 8
        Me.BtnNew.Text = "جديد"
        Me.BtnNew.UseVisualStyleBackColor = True
        '
        'TxtCode
        '
        Me.TxtCode.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtCode.Location = New System.Drawing.Point(520, 26)
        Me.TxtCode.Name = "TxtCode"
        Me.TxtCode.Size = New System.Drawing.Size(71, 27)
        Me.TxtCode.TabIndex = 2
        '
        'TxtName
        '
        Me.TxtName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtName.Location = New System.Drawing.Point(236, 26)
        Me.TxtName.Name = "TxtName"
        Me.TxtName.Size = New System.Drawing.Size(269, 27)
        Me.TxtName.TabIndex = 1
        '
        'LblTafsilNameOne
        '
        Me.LblTafsilNameOne.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblTafsilNameOne.AutoSize = True
        Me.LblTafsilNameOne.Location = New System.Drawing.Point(598, 29)
        Me.LblTafsilNameOne.Name = "LblTafsilNameOne"
        Me.LblTafsilNameOne.Size = New System.Drawing.Size(39, 19)
        Me.LblTafsilNameOne.TabIndex = 0
        Me.LblTafsilNameOne.Text = "شناور ۱"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.DGV)
        Me.GroupBox1.Location = New System.Drawing.Point(19, 127)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(661, 486)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'DGV
        '
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_Id1, Me.Cln_Code1, Me.Cln_Name1, Me.Cln_Length})
        Me.DGV.Location = New System.Drawing.Point(23, 26)
        Me.DGV.Name = "DGV"
        Me.DGV.Size = New System.Drawing.Size(610, 454)
        Me.DGV.TabIndex = 0
        '
        'Cln_Id1
        '
        Me.Cln_Id1.DataPropertyName = "Id"
        Me.Cln_Id1.HeaderText = "Id1"
        Me.Cln_Id1.Name = "Cln_Id1"
        Me.Cln_Id1.Visible = False
        '
        'Cln_Code1
        '
        Me.Cln_Code1.DataPropertyName = "Code"
        Me.Cln_Code1.HeaderText = "کد شناور ۱"
        Me.Cln_Code1.Name = "Cln_Code1"
        Me.Cln_Code1.ReadOnly = True
        Me.Cln_Code1.Width = 120
        '
        'Cln_Name1
        '
        Me.Cln_Name1.DataPropertyName = "Name"
        Me.Cln_Name1.HeaderText = "نام شناور ۱"
        Me.Cln_Name1.Name = "Cln_Name1"
        Me.Cln_Name1.ReadOnly = True
        Me.Cln_Name1.Width = 355
        '
        'Cln_Length
        '
        Me.Cln_Length.DataPropertyName = "Length"
        Me.Cln_Length.HeaderText = "تعداد ارقام"
        Me.Cln_Length.Name = "Cln_Length"
        Me.Cln_Length.ReadOnly = True
        Me.Cln_Length.Width = 90
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Location = New System.Drawing.Point(4, 4)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TabControl1.RightToLeftLayout = True
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(698, 661)
        Me.TabControl1.TabIndex = 1
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox9)
        Me.TabPage2.Controls.Add(Me.GroupBox8)
        Me.TabPage2.Controls.Add(Me.GroupBox4)
        Me.TabPage2.Location = New System.Drawing.Point(4, 28)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(690, 629)
        Me.TabPage2.TabIndex = 3
        Me.TabPage2.Text = "تعاریف اتوماتیک و مراکز شناور"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.TxtNameSection)
        Me.GroupBox9.Controls.Add(Me.Label3)
        Me.GroupBox9.Controls.Add(Me.Label2)
        Me.GroupBox9.Controls.Add(Me.CmbDefine)
        Me.GroupBox9.Controls.Add(Me.TxtIdSection)
        Me.GroupBox9.Location = New System.Drawing.Point(16, 6)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(668, 62)
        Me.GroupBox9.TabIndex = 3
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "جستجو"
        '
        'TxtNameSection
        '
        Me.TxtNameSection.Location = New System.Drawing.Point(49, 26)
        Me.TxtNameSection.Name = "TxtNameSection"
        Me.TxtNameSection.Size = New System.Drawing.Size(220, 27)
        Me.TxtNameSection.TabIndex = 23
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(294, 29)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(21, 19)
        Me.Label3.TabIndex = 22
        Me.Label3.Text = "نام"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(588, 29)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 19)
        Me.Label2.TabIndex = 21
        Me.Label2.Text = "تعاریف"
        '
        'CmbDefine
        '
        Me.CmbDefine.FormattingEnabled = True
        Me.CmbDefine.Items.AddRange(New Object() {"طرف حساب", "صندوق", "بانک", "گروه اصلی سرمایه", "سرمایه فرعی", "گروه اصلی اموال", "اموال فرعی", "گروه اصلی هزینه", "هزینه", "گروه اصلی درآمد", "درآمد"})
        Me.CmbDefine.Location = New System.Drawing.Point(334, 26)
        Me.CmbDefine.Name = "CmbDefine"
        Me.CmbDefine.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmbDefine.Size = New System.Drawing.Size(227, 27)
        Me.CmbDefine.TabIndex = 20
        '
        'TxtIdSection
        '
        Me.TxtIdSection.Location = New System.Drawing.Point(134, 26)
        Me.TxtIdSection.Name = "TxtIdSection"
        Me.TxtIdSection.Size = New System.Drawing.Size(38, 27)
        Me.TxtIdSection.TabIndex = 24
        Me.TxtIdSection.Visible = False
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.TxtFloatingTafsilCode)
        Me.GroupBox8.Controls.Add(Me.TxtFloatingTafsilName)
        Me.GroupBox8.Controls.Add(Me.LblNameTafsil)
        Me.GroupBox8.Controls.Add(Me.LblAutoFloating)
        Me.GroupBox8.Controls.Add(Me.CmbOne)
        Me.GroupBox8.Controls.Add(Me.BtnCancelAuto)
        Me.GroupBox8.Controls.Add(Me.BtnSaveAuto)
        Me.GroupBox8.Controls.Add(Me.BtnEditAuto)
        Me.GroupBox8.Location = New System.Drawing.Point(16, 74)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(668, 102)
        Me.GroupBox8.TabIndex = 2
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "عملیات"
        '
        'TxtFloatingTafsilCode
        '
        Me.TxtFloatingTafsilCode.Location = New System.Drawing.Point(199, 26)
        Me.TxtFloatingTafsilCode.Name = "TxtFloatingTafsilCode"
        Me.TxtFloatingTafsilCode.Size = New System.Drawing.Size(70, 27)
        Me.TxtFloatingTafsilCode.TabIndex = 25
        '
        'TxtFloatingTafsilName
        '
        Me.TxtFloatingTafsilName.Location = New System.Drawing.Point(49, 26)
        Me.TxtFloatingTafsilName.Name = "TxtFloatingTafsilName"
        Me.TxtFloatingTafsilName.Size = New System.Drawing.Size(147, 27)
        Me.TxtFloatingTafsilName.TabIndex = 24
        '
        'LblNameTafsil
        '
        Me.LblNameTafsil.AutoSize = True
        Me.LblNameTafsil.Location = New System.Drawing.Point(294, 29)
        Me.LblNameTafsil.Name = "LblNameTafsil"
        Me.LblNameTafsil.Size = New System.Drawing.Size(21, 19)
        Me.LblNameTafsil.TabIndex = 23
        Me.LblNameTafsil.Text = "نام"
        '
        'LblAutoFloating
        '
        Me.LblAutoFloating.AutoSize = True
        Me.LblAutoFloating.Location = New System.Drawing.Point(570, 29)
        Me.LblAutoFloating.Name = "LblAutoFloating"
        Me.LblAutoFloating.Size = New System.Drawing.Size(58, 19)
        Me.LblAutoFloating.TabIndex = 19
        Me.LblAutoFloating.Text = "مرکز شناور"
        '
        'CmbOne
        '
        Me.CmbOne.FormattingEnabled = True
        Me.CmbOne.Location = New System.Drawing.Point(334, 26)
        Me.CmbOne.Name = "CmbOne"
        Me.CmbOne.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmbOne.Size = New System.Drawing.Size(227, 27)
        Me.CmbOne.TabIndex = 18
        '
        'BtnCancelAuto
        '
        Me.BtnCancelAuto.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnCancelAuto.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnCancelAuto.Location = New System.Drawing.Point(334, 67)
        Me.BtnCancelAuto.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnCancelAuto.Name = "BtnCancelAuto"
        Me.BtnCancelAuto.Size = New System.Drawing.Size(75, 30)
        Me.BtnCancelAuto.TabIndex = 17
        Me.BtnCancelAuto.Text = "لغو"
        Me.BtnCancelAuto.UseVisualStyleBackColor = True
        '
        'BtnSaveAuto
        '
        Me.BtnSaveAuto.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSaveAuto.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSaveAuto.Location = New System.Drawing.Point(411, 67)
        Me.BtnSaveAuto.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnSaveAuto.Name = "BtnSaveAuto"
        Me.BtnSaveAuto.Size = New System.Drawing.Size(75, 30)
        Me.BtnSaveAuto.TabIndex = 16
        Me.BtnSaveAuto.Text = "ذخیره"
        Me.BtnSaveAuto.UseVisualStyleBackColor = True
        '
        'BtnEditAuto
        '
        Me.BtnEditAuto.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnEditAuto.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnEditAuto.Location = New System.Drawing.Point(486, 67)
        Me.BtnEditAuto.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnEditAuto.Name = "BtnEditAuto"
        Me.BtnEditAuto.Size = New System.Drawing.Size(75, 30)
        Me.BtnEditAuto.TabIndex = 15
        Me.BtnEditAuto.Text = "ویرایش"
        Me.BtnEditAuto.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.ChkAll)
        Me.GroupBox4.Controls.Add(Me.DGVAutoAndFloating)
        Me.GroupBox4.Location = New System.Drawing.Point(16, 182)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(668, 441)
        Me.GroupBox4.TabIndex = 1
        Me.GroupBox4.TabStop = False
        '
        'ChkAll
        '
        Me.ChkAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ChkAll.AutoSize = True
        Me.ChkAll.Location = New System.Drawing.Point(6, 415)
        Me.ChkAll.Name = "ChkAll"
        Me.ChkAll.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkAll.Size = New System.Drawing.Size(47, 23)
        Me.ChkAll.TabIndex = 36
        Me.ChkAll.Text = "همه"
        Me.ChkAll.UseVisualStyleBackColor = True
        '
        'DGVAutoAndFloating
        '
        Me.DGVAutoAndFloating.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVAutoAndFloating.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_FloatingCode, Me.Cln_Name, Me.Cln_TypeName, Me.Cln_GroupName, Me.Cln_Select, Me.Cln_GroupCode, Me.Cln_Type, Me.Cln_IdAuto, Me.Cln_TblId})
        Me.DGVAutoAndFloating.Location = New System.Drawing.Point(6, 17)
        Me.DGVAutoAndFloating.Name = "DGVAutoAndFloating"
        Me.DGVAutoAndFloating.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DGVAutoAndFloating.Size = New System.Drawing.Size(646, 392)
        Me.DGVAutoAndFloating.TabIndex = 1
        '
        'Cln_FloatingCode
        '
        Me.Cln_FloatingCode.DataPropertyName = "FloatingCoding"
        Me.Cln_FloatingCode.HeaderText = "کد"
        Me.Cln_FloatingCode.Name = "Cln_FloatingCode"
        Me.Cln_FloatingCode.ReadOnly = True
        Me.Cln_FloatingCode.Width = 70
        '
        'Cln_Name
        '
        Me.Cln_Name.DataPropertyName = "nam"
        Me.Cln_Name.HeaderText = "نام"
        Me.Cln_Name.Name = "Cln_Name"
        Me.Cln_Name.ReadOnly = True
        Me.Cln_Name.Width = 190
        '
        'Cln_TypeName
        '
        Me.Cln_TypeName.DataPropertyName = "stname"
        Me.Cln_TypeName.HeaderText = "بخش اتوماتیک"
        Me.Cln_TypeName.Name = "Cln_TypeName"
        Me.Cln_TypeName.ReadOnly = True
        Me.Cln_TypeName.Width = 150
        '
        'Cln_GroupName
        '
        Me.Cln_GroupName.DataPropertyName = "gname"
        Me.Cln_GroupName.HeaderText = "گروه شناور"
        Me.Cln_GroupName.Name = "Cln_GroupName"
        Me.Cln_GroupName.ReadOnly = True
        Me.Cln_GroupName.Width = 150
        '
        'Cln_Select
        '
        Me.Cln_Select.HeaderText = "انتخاب"
        Me.Cln_Select.Name = "Cln_Select"
        Me.Cln_Select.Width = 40
        '
        'Cln_GroupCode
        '
        Me.Cln_GroupCode.HeaderText = "GroupCode"
        Me.Cln_GroupCode.Name = "Cln_GroupCode"
        Me.Cln_GroupCode.Visible = False
        '
        'Cln_Type
        '
        Me.Cln_Type.DataPropertyName = "st"
        Me.Cln_Type.HeaderText = "Type"
        Me.Cln_Type.Name = "Cln_Type"
        Me.Cln_Type.Visible = False
        '
        'Cln_IdAuto
        '
        Me.Cln_IdAuto.DataPropertyName = "id"
        Me.Cln_IdAuto.HeaderText = "Id"
        Me.Cln_IdAuto.Name = "Cln_IdAuto"
        Me.Cln_IdAuto.Visible = False
        '
        'Cln_TblId
        '
        Me.Cln_TblId.DataPropertyName = "TblId"
        Me.Cln_TblId.HeaderText = "TblId"
        Me.Cln_TblId.Name = "Cln_TblId"
        Me.Cln_TblId.Visible = False
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.GroupBox11)
        Me.TabPage4.Controls.Add(Me.GroupBox3)
        Me.TabPage4.Controls.Add(Me.GroupBox10)
        Me.TabPage4.Location = New System.Drawing.Point(4, 28)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(690, 629)
        Me.TabPage4.TabIndex = 4
        Me.TabPage4.Text = "تفصیل"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.LblFloatCodesearch)
        Me.GroupBox11.Controls.Add(Me.TxtTafsilSearch)
        Me.GroupBox11.Controls.Add(Me.LblTafsilSearch)
        Me.GroupBox11.Controls.Add(Me.TxtCodeRefrence)
        Me.GroupBox11.Location = New System.Drawing.Point(13, 151)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(671, 62)
        Me.GroupBox11.TabIndex = 6
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "جستجو"
        '
        'LblFloatCodesearch
        '
        Me.LblFloatCodesearch.AutoSize = True
        Me.LblFloatCodesearch.Location = New System.Drawing.Point(296, 24)
        Me.LblFloatCodesearch.Name = "LblFloatCodesearch"
        Me.LblFloatCodesearch.Size = New System.Drawing.Size(52, 19)
        Me.LblFloatCodesearch.TabIndex = 25
        Me.LblFloatCodesearch.Text = "کد حساب"
        '
        'TxtTafsilSearch
        '
        Me.TxtTafsilSearch.Location = New System.Drawing.Point(364, 21)
        Me.TxtTafsilSearch.Name = "TxtTafsilSearch"
        Me.TxtTafsilSearch.Size = New System.Drawing.Size(220, 27)
        Me.TxtTafsilSearch.TabIndex = 23
        '
        'LblTafsilSearch
        '
        Me.LblTafsilSearch.AutoSize = True
        Me.LblTafsilSearch.Location = New System.Drawing.Point(618, 29)
        Me.LblTafsilSearch.Name = "LblTafsilSearch"
        Me.LblTafsilSearch.Size = New System.Drawing.Size(37, 19)
        Me.LblTafsilSearch.TabIndex = 22
        Me.LblTafsilSearch.Text = "تفصیل"
        '
        'TxtCodeRefrence
        '
        Me.TxtCodeRefrence.Enabled = False
        Me.TxtCodeRefrence.Location = New System.Drawing.Point(130, 21)
        Me.TxtCodeRefrence.Name = "TxtCodeRefrence"
        Me.TxtCodeRefrence.Size = New System.Drawing.Size(103, 27)
        Me.TxtCodeRefrence.TabIndex = 24
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.DGVTafsil)
        Me.GroupBox3.Location = New System.Drawing.Point(13, 219)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(671, 404)
        Me.GroupBox3.TabIndex = 5
        Me.GroupBox3.TabStop = False
        '
        'DGVTafsil
        '
        Me.DGVTafsil.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVTafsil.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_ManualCodeTafsil, Me.Cln_ManualNameTafsil, Me.Cln_ManualGroupName, Me.Cln_ManualGroupCode, Me.TafsilCode, Me.Cln_Id, Me.Cln_AutoIdManual, Me.Cln_StAuto})
        Me.DGVTafsil.Location = New System.Drawing.Point(6, 17)
        Me.DGVTafsil.Name = "DGVTafsil"
        Me.DGVTafsil.Size = New System.Drawing.Size(659, 381)
        Me.DGVTafsil.TabIndex = 0
        '
        'Cln_ManualCodeTafsil
        '
        Me.Cln_ManualCodeTafsil.DataPropertyName = "floatingcoding"
        Me.Cln_ManualCodeTafsil.HeaderText = "کد حساب"
        Me.Cln_ManualCodeTafsil.Name = "Cln_ManualCodeTafsil"
        Me.Cln_ManualCodeTafsil.ReadOnly = True
        Me.Cln_ManualCodeTafsil.Width = 145
        '
        'Cln_ManualNameTafsil
        '
        Me.Cln_ManualNameTafsil.DataPropertyName = "TafsilName"
        Me.Cln_ManualNameTafsil.HeaderText = "تفصیل"
        Me.Cln_ManualNameTafsil.Name = "Cln_ManualNameTafsil"
        Me.Cln_ManualNameTafsil.ReadOnly = True
        Me.Cln_ManualNameTafsil.Width = 270
        '
        'Cln_ManualGroupName
        '
        Me.Cln_ManualGroupName.DataPropertyName = "Name"
        Me.Cln_ManualGroupName.HeaderText = "گروه شناور"
        Me.Cln_ManualGroupName.Name = "Cln_ManualGroupName"
        Me.Cln_ManualGroupName.ReadOnly = True
        Me.Cln_ManualGroupName.Width = 200
        '
        'Cln_ManualGroupCode
        '
        Me.Cln_ManualGroupCode.DataPropertyName = "FloatGroupCode"
        Me.Cln_ManualGroupCode.HeaderText = "ManualGroupCode"
        Me.Cln_ManualGroupCode.Name = "Cln_ManualGroupCode"
        Me.Cln_ManualGroupCode.Visible = False
        '
        'TafsilCode
        '
        Me.TafsilCode.DataPropertyName = "TafsilCode"
        Me.TafsilCode.HeaderText = "TafsilCode"
        Me.TafsilCode.Name = "TafsilCode"
        Me.TafsilCode.Visible = False
        '
        'Cln_Id
        '
        Me.Cln_Id.DataPropertyName = "Id"
        Me.Cln_Id.HeaderText = "Id"
        Me.Cln_Id.Name = "Cln_Id"
        Me.Cln_Id.Visible = False
        '
        'Cln_AutoIdManual
        '
        Me.Cln_AutoIdManual.DataPropertyName = "AutoId"
        Me.Cln_AutoIdManual.HeaderText = "AutoIdManual"
        Me.Cln_AutoIdManual.Name = "Cln_AutoIdManual"
        Me.Cln_AutoIdManual.Visible = False
        '
        'Cln_StAuto
        '
        Me.Cln_StAuto.DataPropertyName = "StAuto"
        Me.Cln_StAuto.HeaderText = "StAuto"
        Me.Cln_StAuto.Name = "Cln_StAuto"
        Me.Cln_StAuto.Visible = False
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.ChkRAuto)
        Me.GroupBox10.Controls.Add(Me.CmbRAuto)
        Me.GroupBox10.Controls.Add(Me.LblFloatCode)
        Me.GroupBox10.Controls.Add(Me.TxtCodefloat)
        Me.GroupBox10.Controls.Add(Me.TxtTafsil)
        Me.GroupBox10.Controls.Add(Me.LblManualTafsil)
        Me.GroupBox10.Controls.Add(Me.LblCenterName)
        Me.GroupBox10.Controls.Add(Me.CmbGroup)
        Me.GroupBox10.Controls.Add(Me.BtnCancelManual)
        Me.GroupBox10.Controls.Add(Me.BtnSaveManual)
        Me.GroupBox10.Controls.Add(Me.BtnEditManual)
        Me.GroupBox10.Controls.Add(Me.BtnDeleteManual)
        Me.GroupBox10.Controls.Add(Me.BtnNewManual)
        Me.GroupBox10.Location = New System.Drawing.Point(13, 6)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(671, 139)
        Me.GroupBox10.TabIndex = 4
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "عملیات"
        '
        'ChkRAuto
        '
        Me.ChkRAuto.AutoSize = True
        Me.ChkRAuto.Location = New System.Drawing.Point(235, 26)
        Me.ChkRAuto.Name = "ChkRAuto"
        Me.ChkRAuto.Size = New System.Drawing.Size(123, 23)
        Me.ChkRAuto.TabIndex = 30
        Me.ChkRAuto.Text = " بخش اتوماتیک مرتبط"
        Me.ChkRAuto.UseVisualStyleBackColor = True
        '
        'CmbRAuto
        '
        Me.CmbRAuto.FormattingEnabled = True
        Me.CmbRAuto.Items.AddRange(New Object() {"طرف حساب", "صندوق", "بانک", "گروه اصلی سرمایه", "سرمایه فرعی", "گروه اصلی اموال", "اموال فرعی", "گروه اصلی هزینه", "هزینه", "گروه اصلی درآمد", "درآمد"})
        Me.CmbRAuto.Location = New System.Drawing.Point(6, 24)
        Me.CmbRAuto.Name = "CmbRAuto"
        Me.CmbRAuto.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmbRAuto.Size = New System.Drawing.Size(227, 27)
        Me.CmbRAuto.TabIndex = 28
        '
        'LblFloatCode
        '
        Me.LblFloatCode.AutoSize = True
        Me.LblFloatCode.Location = New System.Drawing.Point(296, 70)
        Me.LblFloatCode.Name = "LblFloatCode"
        Me.LblFloatCode.Size = New System.Drawing.Size(52, 19)
        Me.LblFloatCode.TabIndex = 27
        Me.LblFloatCode.Text = "کد حساب"
        '
        'TxtCodefloat
        '
        Me.TxtCodefloat.Location = New System.Drawing.Point(130, 62)
        Me.TxtCodefloat.Name = "TxtCodefloat"
        Me.TxtCodefloat.Size = New System.Drawing.Size(103, 27)
        Me.TxtCodefloat.TabIndex = 26
        Me.TxtCodefloat.Visible = False
        '
        'TxtTafsil
        '
        Me.TxtTafsil.Location = New System.Drawing.Point(364, 24)
        Me.TxtTafsil.Name = "TxtTafsil"
        Me.TxtTafsil.Size = New System.Drawing.Size(227, 27)
        Me.TxtTafsil.TabIndex = 25
        '
        'LblManualTafsil
        '
        Me.LblManualTafsil.AutoSize = True
        Me.LblManualTafsil.Location = New System.Drawing.Point(628, 27)
        Me.LblManualTafsil.Name = "LblManualTafsil"
        Me.LblManualTafsil.Size = New System.Drawing.Size(37, 19)
        Me.LblManualTafsil.TabIndex = 24
        Me.LblManualTafsil.Text = "تفصیل"
        '
        'LblCenterName
        '
        Me.LblCenterName.AutoSize = True
        Me.LblCenterName.Location = New System.Drawing.Point(607, 65)
        Me.LblCenterName.Name = "LblCenterName"
        Me.LblCenterName.Size = New System.Drawing.Size(58, 19)
        Me.LblCenterName.TabIndex = 21
        Me.LblCenterName.Text = "مرکز شناور"
        '
        'CmbGroup
        '
        Me.CmbGroup.FormattingEnabled = True
        Me.CmbGroup.Location = New System.Drawing.Point(364, 62)
        Me.CmbGroup.Name = "CmbGroup"
        Me.CmbGroup.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmbGroup.Size = New System.Drawing.Size(227, 27)
        Me.CmbGroup.TabIndex = 20
        '
        'BtnCancelManual
        '
        Me.BtnCancelManual.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnCancelManual.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnCancelManual.Location = New System.Drawing.Point(305, 104)
        Me.BtnCancelManual.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnCancelManual.Name = "BtnCancelManual"
        Me.BtnCancelManual.Size = New System.Drawing.Size(71, 30)
        Me.BtnCancelManual.TabIndex = 17
        Me.BtnCancelManual.Text = "لغو"
        Me.BtnCancelManual.UseVisualStyleBackColor = True
        '
        'BtnSaveManual
        '
        Me.BtnSaveManual.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSaveManual.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSaveManual.Location = New System.Drawing.Point(447, 104)
        Me.BtnSaveManual.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnSaveManual.Name = "BtnSaveManual"
        Me.BtnSaveManual.Size = New System.Drawing.Size(71, 30)
        Me.BtnSaveManual.TabIndex = 16
        Me.BtnSaveManual.Text = "ذخیره"
        Me.BtnSaveManual.UseVisualStyleBackColor = True
        '
        'BtnEditManual
        '
        Me.BtnEditManual.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnEditManual.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnEditManual.Location = New System.Drawing.Point(519, 104)
        Me.BtnEditManual.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnEditManual.Name = "BtnEditManual"
        Me.BtnEditManual.Size = New System.Drawing.Size(71, 30)
        Me.BtnEditManual.TabIndex = 15
        Me.BtnEditManual.Text = "ویرایش"
        Me.BtnEditManual.UseVisualStyleBackColor = True
        '
        'BtnDeleteManual
        '
        Me.BtnDeleteManual.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnDeleteManual.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnDeleteManual.Location = New System.Drawing.Point(376, 104)
        Me.BtnDeleteManual.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnDeleteManual.Name = "BtnDeleteManual"
        Me.BtnDeleteManual.Size = New System.Drawing.Size(71, 30)
        Me.BtnDeleteManual.TabIndex = 14
        Me.BtnDeleteManual.Text = "حذف"
        Me.BtnDeleteManual.UseVisualStyleBackColor = True
        '
        'BtnNewManual
        '
        Me.BtnNewManual.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnNewManual.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnNewManual.Location = New System.Drawing.Point(592, 104)
        Me.BtnNewManual.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnNewManual.Name = "BtnNewManual"
        Me.BtnNewManual.Size = New System.Drawing.Size(71, 30)
        Me.BtnNewManual.TabIndex = 13
        Me.BtnNewManual.Text = "جديد"
        Me.BtnNewManual.UseVisualStyleBackColor = True
        '
        'FrmFloatingCoding
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(705, 668)
        Me.Controls.Add(Me.TabControl1)
        Me.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "FrmFloatingCoding"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "حساب شناور"
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        CType(Me.DGVDetailRelation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVRelation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.TimeValue, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.DGVAutoAndFloating, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.DGVTafsil, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
