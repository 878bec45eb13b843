Partial Class FrmDefineSalaryParameter
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmDefineSalaryParameter))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.BtnPriority = New System.Windows.Forms.Button()
        Me.BtnInsertDefault = New System.Windows.Forms.Button()
        Me.BtnNew = New System.Windows.Forms.Button()
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.BtnEdit = New System.Windows.Forms.Button()
        Me.BtnDelete = New System.Windows.Forms.Button()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.BtnRoolBack = New System.Windows.Forms.Button()
        Me.DGVParameter = New System.Windows.Forms.DataGridView()
        Me.BtnTransfer = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ChkMainParametr = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GrBTime = New System.Windows.Forms.GroupBox()
        Me.ChkTime = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.FarsiDate1 = New FarsiDate.FarsiDate()
        Me.FarsiDate2 = New FarsiDate.FarsiDate()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CmbType = New System.Windows.Forms.ComboBox()
        Me.chkActiveParametr = New System.Windows.Forms.CheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.ChkCovered_maliat = New System.Windows.Forms.CheckBox()
        Me.ChkCovered_Bimeh = New System.Windows.Forms.CheckBox()
        Me.BtnFormula = New System.Windows.Forms.Button()
        Me.TxtFormula = New System.Windows.Forms.TextBox()
        Me.ChkFormula = New System.Windows.Forms.CheckBox()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.RdBtnEzafat = New System.Windows.Forms.RadioButton()
        Me.RdBtnKosorat = New System.Windows.Forms.RadioButton()
        Me.LblSubSystem = New System.Windows.Forms.Label()
        Me.TxtSubSystem = New System.Windows.Forms.TextBox()
        Me.TxtIdSubSystem = New System.Windows.Forms.TextBox()
        Me.TxtIdParamaterFormula = New System.Windows.Forms.TextBox()
        Me.TxtCodeFormula = New System.Windows.Forms.TextBox()
        Me.TxtPameter = New System.Windows.Forms.TextBox()
        Me.LblParameter = New System.Windows.Forms.Label()
        Me.TxtIdParameter = New System.Windows.Forms.TextBox()
        Me.LblRefrence = New System.Windows.Forms.Label()
        Me.TxtRefrence = New System.Windows.Forms.TextBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.BtnInsertDefaultgroup = New System.Windows.Forms.Button()
        Me.BtnCancelGroup = New System.Windows.Forms.Button()
        Me.BtnNewGroup = New System.Windows.Forms.Button()
        Me.BtnEditGroup = New System.Windows.Forms.Button()
        Me.BtnDeleteGroup = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.BtnSaveGroup = New System.Windows.Forms.Button()
        Me.DGVGroup = New System.Windows.Forms.DataGridView()
        Me.Cln_GroupId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_GroupName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TxtGroup = New System.Windows.Forms.TextBox()
        Me.TxtIdGroup = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.BtnInsertDefaultRelation = New System.Windows.Forms.Button()
        Me.BtnNewGroupRParameter = New System.Windows.Forms.Button()
        Me.BtnEditGroupRParameter = New System.Windows.Forms.Button()
        Me.DGVParameterRGroup = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_IdR = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_DefaultMon = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BtnDeleteGroupRParameter = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.DGVGroupRP = New System.Windows.Forms.DataGridView()
        Me.Cln_RGId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_RGName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.TxtSearch = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtIdSearch = New System.Windows.Forms.TextBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.DGVPersonnelItem = New System.Windows.Forms.DataGridView()
        Me.Cln_ParameterNameItem = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_DefaultMonItem = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_ExclusiveMoney = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_PID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_GroupIdItem = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_ParameterIdItem = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_MainParametr2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_SubSystemType2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGVPersonnelList = New System.Windows.Forms.DataGridView()
        Me.Cln_PersonnelId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_PersonnelName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_GroupIdPersonnel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_GroupNamePersonnel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.BtnDeleteGRP = New System.Windows.Forms.Button()
        Me.BtnEditGRP = New System.Windows.Forms.Button()
        Me.BtnNewGRP = New System.Windows.Forms.Button()
        Me.TxtGroupRP = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtPeopleRG = New System.Windows.Forms.TextBox()
        Me.LblPeople = New System.Windows.Forms.Label()
        Me.TxtIdPeople = New System.Windows.Forms.TextBox()
        Me.TxtIdGroupRP = New System.Windows.Forms.TextBox()
        Me.Cln_Id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_ParametertName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_SubSystemName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Type = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Covered_Bimeh = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Cln_Covered_maliat = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Cln_Priority = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_IdSubSystem = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_SubSystemType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_mainParametr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Formula = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_FormulaTxt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_TypeParametr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_ActiveParametr = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Cln_ActiveDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Date1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Date2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.DGVParameter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GrBTime.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.DGVGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        CType(Me.DGVParameterRGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVGroupRP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        CType(Me.DGVPersonnelItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVPersonnelList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Location = New System.Drawing.Point(3, 1)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TabControl1.RightToLeftLayout = True
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(727, 800)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox5)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 30)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TabPage1.Size = New System.Drawing.Size(719, 766)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "عنوان حقوق"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.BtnPriority)
        Me.GroupBox5.Controls.Add(Me.BtnInsertDefault)
        Me.GroupBox5.Controls.Add(Me.BtnNew)
        Me.GroupBox5.Controls.Add(Me.BtnCancel)
        Me.GroupBox5.Controls.Add(Me.BtnEdit)
        Me.GroupBox5.Controls.Add(Me.BtnDelete)
        Me.GroupBox5.Controls.Add(Me.BtnSave)
        Me.GroupBox5.Location = New System.Drawing.Point(6, 171)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox5.Size = New System.Drawing.Size(698, 56)
        Me.GroupBox5.TabIndex = 14
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "عملیات"
        '
        'BtnPriority
        '
        Me.BtnPriority.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnPriority.Location = New System.Drawing.Point(54, 16)
        Me.BtnPriority.Name = "BtnPriority"
        Me.BtnPriority.Size = New System.Drawing.Size(79, 34)
        Me.BtnPriority.TabIndex = 14
        Me.BtnPriority.Text = "تغییر ترتیب"
        Me.BtnPriority.UseVisualStyleBackColor = True
        '
        'BtnInsertDefault
        '
        Me.BtnInsertDefault.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnInsertDefault.Location = New System.Drawing.Point(529, 16)
        Me.BtnInsertDefault.Name = "BtnInsertDefault"
        Me.BtnInsertDefault.Size = New System.Drawing.Size(128, 34)
        Me.BtnInsertDefault.TabIndex = 13
        Me.BtnInsertDefault.Text = "درج مقادیر پیش فرض"
        Me.BtnInsertDefault.UseVisualStyleBackColor = True
        Me.BtnInsertDefault.Visible = False
        '
        'BtnNew
        '
        Me.BtnNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnNew.Location = New System.Drawing.Point(445, 16)
        Me.BtnNew.Name = "BtnNew"
        Me.BtnNew.Size = New System.Drawing.Size(79, 34)
        Me.BtnNew.TabIndex = 6
        Me.BtnNew.Text = "جدید"
        Me.BtnNew.UseVisualStyleBackColor = True
        '
        'BtnCancel
        '
        Me.BtnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnCancel.Location = New System.Drawing.Point(132, 16)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(79, 34)
        Me.BtnCancel.TabIndex = 8
        Me.BtnCancel.Text = "انصراف"
        Me.BtnCancel.UseVisualStyleBackColor = True
        '
        'BtnEdit
        '
        Me.BtnEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnEdit.Location = New System.Drawing.Point(366, 16)
        Me.BtnEdit.Name = "BtnEdit"
        Me.BtnEdit.Size = New System.Drawing.Size(79, 34)
        Me.BtnEdit.TabIndex = 7
        Me.BtnEdit.Text = "ویرایش"
        Me.BtnEdit.UseVisualStyleBackColor = True
        '
        'BtnDelete
        '
        Me.BtnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnDelete.Location = New System.Drawing.Point(288, 16)
        Me.BtnDelete.Name = "BtnDelete"
        Me.BtnDelete.Size = New System.Drawing.Size(79, 34)
        Me.BtnDelete.TabIndex = 10
        Me.BtnDelete.Text = "حذف"
        Me.BtnDelete.UseVisualStyleBackColor = True
        '
        'BtnSave
        '
        Me.BtnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSave.Location = New System.Drawing.Point(210, 16)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(79, 34)
        Me.BtnSave.TabIndex = 9
        Me.BtnSave.Text = "ذخیره"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.Button1)
        Me.GroupBox2.Controls.Add(Me.BtnRoolBack)
        Me.GroupBox2.Controls.Add(Me.DGVParameter)
        Me.GroupBox2.Controls.Add(Me.BtnTransfer)
        Me.GroupBox2.Location = New System.Drawing.Point(21, 230)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox2.Size = New System.Drawing.Size(684, 465)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "لیست پارامتر"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(-24, 64)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(24, 25)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'BtnRoolBack
        '
        Me.BtnRoolBack.BackgroundImage = CType(resources.GetObject("BtnRoolBack.BackgroundImage"), System.Drawing.Image)
        Me.BtnRoolBack.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.BtnRoolBack.FlatAppearance.BorderSize = 0
        Me.BtnRoolBack.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnRoolBack.Location = New System.Drawing.Point(2, 133)
        Me.BtnRoolBack.Name = "BtnRoolBack"
        Me.BtnRoolBack.Size = New System.Drawing.Size(32, 33)
        Me.BtnRoolBack.TabIndex = 5
        Me.BtnRoolBack.UseVisualStyleBackColor = True
        Me.BtnRoolBack.Visible = False
        '
        'DGVParameter
        '
        Me.DGVParameter.AllowUserToAddRows = False
        Me.DGVParameter.AllowUserToDeleteRows = False
        Me.DGVParameter.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVParameter.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVParameter.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_Id, Me.Cln_ParametertName, Me.Cln_SubSystemName, Me.Cln_Type, Me.Cln_Covered_Bimeh, Me.Cln_Covered_maliat, Me.Cln_Priority, Me.Cln_IdSubSystem, Me.Cln_SubSystemType, Me.Cln_mainParametr, Me.Cln_Formula, Me.Cln_FormulaTxt, Me.Cln_TypeParametr, Me.Cln_ActiveParametr, Me.Cln_ActiveDate, Me.Cln_Date1, Me.Cln_Date2})
        Me.DGVParameter.Location = New System.Drawing.Point(34, 27)
        Me.DGVParameter.Name = "DGVParameter"
        Me.DGVParameter.ReadOnly = True
        Me.DGVParameter.Size = New System.Drawing.Size(634, 432)
        Me.DGVParameter.TabIndex = 0
        '
        'BtnTransfer
        '
        Me.BtnTransfer.BackgroundImage = CType(resources.GetObject("BtnTransfer.BackgroundImage"), System.Drawing.Image)
        Me.BtnTransfer.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.BtnTransfer.FlatAppearance.BorderSize = 0
        Me.BtnTransfer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnTransfer.Location = New System.Drawing.Point(2, 93)
        Me.BtnTransfer.Name = "BtnTransfer"
        Me.BtnTransfer.Size = New System.Drawing.Size(32, 33)
        Me.BtnTransfer.TabIndex = 4
        Me.BtnTransfer.UseVisualStyleBackColor = True
        Me.BtnTransfer.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.ChkMainParametr)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.GrBTime)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.CmbType)
        Me.GroupBox1.Controls.Add(Me.chkActiveParametr)
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Controls.Add(Me.TxtPameter)
        Me.GroupBox1.Controls.Add(Me.LblParameter)
        Me.GroupBox1.Controls.Add(Me.TxtIdParameter)
        Me.GroupBox1.Controls.Add(Me.LblRefrence)
        Me.GroupBox1.Controls.Add(Me.TxtRefrence)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox1.Size = New System.Drawing.Size(698, 169)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "تعریف"
        '
        'ChkMainParametr
        '
        Me.ChkMainParametr.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkMainParametr.AutoSize = True
        Me.ChkMainParametr.Location = New System.Drawing.Point(566, 61)
        Me.ChkMainParametr.Margin = New System.Windows.Forms.Padding(4)
        Me.ChkMainParametr.Name = "ChkMainParametr"
        Me.ChkMainParametr.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkMainParametr.Size = New System.Drawing.Size(117, 25)
        Me.ChkMainParametr.TabIndex = 14
        Me.ChkMainParametr.Text = "اضافات و کسورات"
        Me.ChkMainParametr.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label6.Location = New System.Drawing.Point(311, 34)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label6.Size = New System.Drawing.Size(52, 21)
        Me.Label6.TabIndex = 118
        Me.Label6.Text = "وضعیت :"
        '
        'GrBTime
        '
        Me.GrBTime.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrBTime.Controls.Add(Me.ChkTime)
        Me.GrBTime.Controls.Add(Me.Label4)
        Me.GrBTime.Controls.Add(Me.Label5)
        Me.GrBTime.Controls.Add(Me.FarsiDate1)
        Me.GrBTime.Controls.Add(Me.FarsiDate2)
        Me.GrBTime.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GrBTime.Location = New System.Drawing.Point(6, 12)
        Me.GrBTime.Name = "GrBTime"
        Me.GrBTime.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GrBTime.Size = New System.Drawing.Size(246, 54)
        Me.GrBTime.TabIndex = 116
        Me.GrBTime.TabStop = False
        '
        'ChkTime
        '
        Me.ChkTime.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkTime.AutoSize = True
        Me.ChkTime.Location = New System.Drawing.Point(133, -3)
        Me.ChkTime.Name = "ChkTime"
        Me.ChkTime.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkTime.Size = New System.Drawing.Size(109, 25)
        Me.ChkTime.TabIndex = 118
        Me.ChkTime.Text = "بازه  زمانی اعتبار"
        Me.ChkTime.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label4.Location = New System.Drawing.Point(93, 25)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(23, 21)
        Me.Label4.TabIndex = 18
        Me.Label4.Text = "تا :"
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label5.Location = New System.Drawing.Point(217, 26)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(24, 21)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "از :"
        '
        'FarsiDate1
        '
        Me.FarsiDate1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FarsiDate1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FarsiDate1.Location = New System.Drawing.Point(123, 22)
        Me.FarsiDate1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FarsiDate1.Name = "FarsiDate1"
        Me.FarsiDate1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FarsiDate1.Size = New System.Drawing.Size(91, 29)
        Me.FarsiDate1.TabIndex = 11
        Me.FarsiDate1.ThisText = Nothing
        '
        'FarsiDate2
        '
        Me.FarsiDate2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FarsiDate2.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FarsiDate2.Location = New System.Drawing.Point(2, 21)
        Me.FarsiDate2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FarsiDate2.Name = "FarsiDate2"
        Me.FarsiDate2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FarsiDate2.Size = New System.Drawing.Size(84, 29)
        Me.FarsiDate2.TabIndex = 13
        Me.FarsiDate2.ThisText = Nothing
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(131, 80)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 21)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "نوع پارامتر"
        '
        'CmbType
        '
        Me.CmbType.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmbType.FormattingEnabled = True
        Me.CmbType.Items.AddRange(New Object() {"عمومی", "مساعده", "مالیات", "وام"})
        Me.CmbType.Location = New System.Drawing.Point(4, 76)
        Me.CmbType.Name = "CmbType"
        Me.CmbType.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmbType.Size = New System.Drawing.Size(125, 29)
        Me.CmbType.TabIndex = 16
        '
        'chkActiveParametr
        '
        Me.chkActiveParametr.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkActiveParametr.AutoSize = True
        Me.chkActiveParametr.Location = New System.Drawing.Point(257, 32)
        Me.chkActiveParametr.Margin = New System.Windows.Forms.Padding(4)
        Me.chkActiveParametr.Name = "chkActiveParametr"
        Me.chkActiveParametr.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkActiveParametr.Size = New System.Drawing.Size(50, 25)
        Me.chkActiveParametr.TabIndex = 15
        Me.chkActiveParametr.Text = "فعال"
        Me.chkActiveParametr.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.ChkCovered_maliat)
        Me.GroupBox3.Controls.Add(Me.ChkCovered_Bimeh)
        Me.GroupBox3.Controls.Add(Me.BtnFormula)
        Me.GroupBox3.Controls.Add(Me.TxtFormula)
        Me.GroupBox3.Controls.Add(Me.ChkFormula)
        Me.GroupBox3.Controls.Add(Me.GroupBox10)
        Me.GroupBox3.Controls.Add(Me.LblSubSystem)
        Me.GroupBox3.Controls.Add(Me.TxtSubSystem)
        Me.GroupBox3.Controls.Add(Me.TxtIdSubSystem)
        Me.GroupBox3.Controls.Add(Me.TxtIdParamaterFormula)
        Me.GroupBox3.Controls.Add(Me.TxtCodeFormula)
        Me.GroupBox3.Enabled = False
        Me.GroupBox3.Location = New System.Drawing.Point(195, 69)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(490, 98)
        Me.GroupBox3.TabIndex = 8
        Me.GroupBox3.TabStop = False
        '
        'ChkCovered_maliat
        '
        Me.ChkCovered_maliat.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkCovered_maliat.AutoSize = True
        Me.ChkCovered_maliat.Location = New System.Drawing.Point(2, 34)
        Me.ChkCovered_maliat.Margin = New System.Windows.Forms.Padding(4)
        Me.ChkCovered_maliat.Name = "ChkCovered_maliat"
        Me.ChkCovered_maliat.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkCovered_maliat.Size = New System.Drawing.Size(97, 25)
        Me.ChkCovered_maliat.TabIndex = 120
        Me.ChkCovered_maliat.Text = "مشمول مالیات"
        Me.ChkCovered_maliat.UseVisualStyleBackColor = True
        '
        'ChkCovered_Bimeh
        '
        Me.ChkCovered_Bimeh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkCovered_Bimeh.AutoSize = True
        Me.ChkCovered_Bimeh.Location = New System.Drawing.Point(13, 13)
        Me.ChkCovered_Bimeh.Margin = New System.Windows.Forms.Padding(4)
        Me.ChkCovered_Bimeh.Name = "ChkCovered_Bimeh"
        Me.ChkCovered_Bimeh.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkCovered_Bimeh.Size = New System.Drawing.Size(86, 25)
        Me.ChkCovered_Bimeh.TabIndex = 119
        Me.ChkCovered_Bimeh.Text = "مشمول بیمه"
        Me.ChkCovered_Bimeh.UseVisualStyleBackColor = True
        '
        'BtnFormula
        '
        Me.BtnFormula.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnFormula.Location = New System.Drawing.Point(8, 60)
        Me.BtnFormula.Name = "BtnFormula"
        Me.BtnFormula.Size = New System.Drawing.Size(91, 33)
        Me.BtnFormula.TabIndex = 14
        Me.BtnFormula.Text = "فرمول"
        Me.BtnFormula.UseVisualStyleBackColor = True
        '
        'TxtFormula
        '
        Me.TxtFormula.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtFormula.Enabled = False
        Me.TxtFormula.Font = New System.Drawing.Font("B Traffic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtFormula.Location = New System.Drawing.Point(106, 61)
        Me.TxtFormula.Name = "TxtFormula"
        Me.TxtFormula.ReadOnly = True
        Me.TxtFormula.Size = New System.Drawing.Size(215, 31)
        Me.TxtFormula.TabIndex = 18
        '
        'ChkFormula
        '
        Me.ChkFormula.AutoSize = True
        Me.ChkFormula.Location = New System.Drawing.Point(322, 64)
        Me.ChkFormula.Margin = New System.Windows.Forms.Padding(4)
        Me.ChkFormula.Name = "ChkFormula"
        Me.ChkFormula.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkFormula.Size = New System.Drawing.Size(63, 25)
        Me.ChkFormula.TabIndex = 17
        Me.ChkFormula.Text = "فرمولی"
        Me.ChkFormula.UseVisualStyleBackColor = True
        '
        'GroupBox10
        '
        Me.GroupBox10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox10.Controls.Add(Me.RdBtnEzafat)
        Me.GroupBox10.Controls.Add(Me.RdBtnKosorat)
        Me.GroupBox10.Location = New System.Drawing.Point(389, 22)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox10.Size = New System.Drawing.Size(94, 70)
        Me.GroupBox10.TabIndex = 15
        Me.GroupBox10.TabStop = False
        '
        'RdBtnEzafat
        '
        Me.RdBtnEzafat.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RdBtnEzafat.AutoSize = True
        Me.RdBtnEzafat.Checked = True
        Me.RdBtnEzafat.Location = New System.Drawing.Point(24, 15)
        Me.RdBtnEzafat.Name = "RdBtnEzafat"
        Me.RdBtnEzafat.Size = New System.Drawing.Size(64, 25)
        Me.RdBtnEzafat.TabIndex = 6
        Me.RdBtnEzafat.TabStop = True
        Me.RdBtnEzafat.Text = "اضافات"
        Me.RdBtnEzafat.UseVisualStyleBackColor = True
        '
        'RdBtnKosorat
        '
        Me.RdBtnKosorat.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RdBtnKosorat.AutoSize = True
        Me.RdBtnKosorat.Location = New System.Drawing.Point(19, 42)
        Me.RdBtnKosorat.Name = "RdBtnKosorat"
        Me.RdBtnKosorat.Size = New System.Drawing.Size(69, 25)
        Me.RdBtnKosorat.TabIndex = 7
        Me.RdBtnKosorat.Text = "کسورات"
        Me.RdBtnKosorat.UseVisualStyleBackColor = True
        '
        'LblSubSystem
        '
        Me.LblSubSystem.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblSubSystem.AutoSize = True
        Me.LblSubSystem.Location = New System.Drawing.Point(322, 32)
        Me.LblSubSystem.Name = "LblSubSystem"
        Me.LblSubSystem.Size = New System.Drawing.Size(63, 21)
        Me.LblSubSystem.TabIndex = 3
        Me.LblSubSystem.Text = "زیر سیستم"
        '
        'TxtSubSystem
        '
        Me.TxtSubSystem.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtSubSystem.Font = New System.Drawing.Font("B Traffic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtSubSystem.Location = New System.Drawing.Point(106, 27)
        Me.TxtSubSystem.Name = "TxtSubSystem"
        Me.TxtSubSystem.Size = New System.Drawing.Size(215, 31)
        Me.TxtSubSystem.TabIndex = 1
        '
        'TxtIdSubSystem
        '
        Me.TxtIdSubSystem.Location = New System.Drawing.Point(165, 28)
        Me.TxtIdSubSystem.Name = "TxtIdSubSystem"
        Me.TxtIdSubSystem.Size = New System.Drawing.Size(100, 29)
        Me.TxtIdSubSystem.TabIndex = 9
        Me.TxtIdSubSystem.Text = "0"
        Me.TxtIdSubSystem.Visible = False
        '
        'TxtIdParamaterFormula
        '
        Me.TxtIdParamaterFormula.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtIdParamaterFormula.Enabled = False
        Me.TxtIdParamaterFormula.Font = New System.Drawing.Font("B Traffic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtIdParamaterFormula.Location = New System.Drawing.Point(108, 61)
        Me.TxtIdParamaterFormula.Name = "TxtIdParamaterFormula"
        Me.TxtIdParamaterFormula.Size = New System.Drawing.Size(94, 31)
        Me.TxtIdParamaterFormula.TabIndex = 20
        '
        'TxtCodeFormula
        '
        Me.TxtCodeFormula.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtCodeFormula.Enabled = False
        Me.TxtCodeFormula.Font = New System.Drawing.Font("B Traffic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtCodeFormula.Location = New System.Drawing.Point(115, 61)
        Me.TxtCodeFormula.Name = "TxtCodeFormula"
        Me.TxtCodeFormula.Size = New System.Drawing.Size(73, 31)
        Me.TxtCodeFormula.TabIndex = 19
        Me.TxtCodeFormula.Text = "0"
        '
        'TxtPameter
        '
        Me.TxtPameter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtPameter.Font = New System.Drawing.Font("B Traffic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtPameter.Location = New System.Drawing.Point(368, 29)
        Me.TxtPameter.Name = "TxtPameter"
        Me.TxtPameter.Size = New System.Drawing.Size(258, 31)
        Me.TxtPameter.TabIndex = 5
        '
        'LblParameter
        '
        Me.LblParameter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblParameter.AutoSize = True
        Me.LblParameter.Location = New System.Drawing.Point(630, 34)
        Me.LblParameter.Name = "LblParameter"
        Me.LblParameter.Size = New System.Drawing.Size(64, 21)
        Me.LblParameter.TabIndex = 0
        Me.LblParameter.Text = "عنوان حقوق"
        '
        'TxtIdParameter
        '
        Me.TxtIdParameter.Location = New System.Drawing.Point(466, 31)
        Me.TxtIdParameter.Name = "TxtIdParameter"
        Me.TxtIdParameter.Size = New System.Drawing.Size(100, 29)
        Me.TxtIdParameter.TabIndex = 2
        Me.TxtIdParameter.Text = "0"
        Me.TxtIdParameter.Visible = False
        '
        'LblRefrence
        '
        Me.LblRefrence.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblRefrence.AutoSize = True
        Me.LblRefrence.Location = New System.Drawing.Point(481, 38)
        Me.LblRefrence.Name = "LblRefrence"
        Me.LblRefrence.Size = New System.Drawing.Size(44, 21)
        Me.LblRefrence.TabIndex = 11
        Me.LblRefrence.Text = "کدینگ"
        '
        'TxtRefrence
        '
        Me.TxtRefrence.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtRefrence.Font = New System.Drawing.Font("B Traffic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtRefrence.Location = New System.Drawing.Point(374, 29)
        Me.TxtRefrence.Name = "TxtRefrence"
        Me.TxtRefrence.Size = New System.Drawing.Size(155, 31)
        Me.TxtRefrence.TabIndex = 2
        Me.TxtRefrence.Visible = False
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox4)
        Me.TabPage2.Location = New System.Drawing.Point(4, 30)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(719, 766)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "گروه شغلی"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.BtnInsertDefaultgroup)
        Me.GroupBox4.Controls.Add(Me.BtnCancelGroup)
        Me.GroupBox4.Controls.Add(Me.BtnNewGroup)
        Me.GroupBox4.Controls.Add(Me.BtnEditGroup)
        Me.GroupBox4.Controls.Add(Me.BtnDeleteGroup)
        Me.GroupBox4.Controls.Add(Me.Button2)
        Me.GroupBox4.Controls.Add(Me.BtnSaveGroup)
        Me.GroupBox4.Controls.Add(Me.DGVGroup)
        Me.GroupBox4.Controls.Add(Me.TxtGroup)
        Me.GroupBox4.Controls.Add(Me.TxtIdGroup)
        Me.GroupBox4.Controls.Add(Me.Label7)
        Me.GroupBox4.Location = New System.Drawing.Point(21, 7)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox4.Size = New System.Drawing.Size(676, 744)
        Me.GroupBox4.TabIndex = 5
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "گروه شغلی و عنوان حقوقی"
        '
        'BtnInsertDefaultgroup
        '
        Me.BtnInsertDefaultgroup.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnInsertDefaultgroup.Location = New System.Drawing.Point(539, 83)
        Me.BtnInsertDefaultgroup.Name = "BtnInsertDefaultgroup"
        Me.BtnInsertDefaultgroup.Size = New System.Drawing.Size(128, 34)
        Me.BtnInsertDefaultgroup.TabIndex = 14
        Me.BtnInsertDefaultgroup.Text = "درج مقادیر پیش فرض"
        Me.BtnInsertDefaultgroup.UseVisualStyleBackColor = True
        Me.BtnInsertDefaultgroup.Visible = False
        '
        'BtnCancelGroup
        '
        Me.BtnCancelGroup.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnCancelGroup.Location = New System.Drawing.Point(148, 83)
        Me.BtnCancelGroup.Name = "BtnCancelGroup"
        Me.BtnCancelGroup.Size = New System.Drawing.Size(79, 34)
        Me.BtnCancelGroup.TabIndex = 8
        Me.BtnCancelGroup.Text = "انصراف"
        Me.BtnCancelGroup.UseVisualStyleBackColor = True
        '
        'BtnNewGroup
        '
        Me.BtnNewGroup.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnNewGroup.Location = New System.Drawing.Point(460, 83)
        Me.BtnNewGroup.Name = "BtnNewGroup"
        Me.BtnNewGroup.Size = New System.Drawing.Size(79, 34)
        Me.BtnNewGroup.TabIndex = 6
        Me.BtnNewGroup.Text = "جدید"
        Me.BtnNewGroup.UseVisualStyleBackColor = True
        '
        'BtnEditGroup
        '
        Me.BtnEditGroup.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnEditGroup.Location = New System.Drawing.Point(382, 83)
        Me.BtnEditGroup.Name = "BtnEditGroup"
        Me.BtnEditGroup.Size = New System.Drawing.Size(79, 34)
        Me.BtnEditGroup.TabIndex = 7
        Me.BtnEditGroup.Text = "ویرایش"
        Me.BtnEditGroup.UseVisualStyleBackColor = True
        '
        'BtnDeleteGroup
        '
        Me.BtnDeleteGroup.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnDeleteGroup.Location = New System.Drawing.Point(304, 83)
        Me.BtnDeleteGroup.Name = "BtnDeleteGroup"
        Me.BtnDeleteGroup.Size = New System.Drawing.Size(79, 34)
        Me.BtnDeleteGroup.TabIndex = 10
        Me.BtnDeleteGroup.Text = "حذف"
        Me.BtnDeleteGroup.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(-24, 64)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(24, 25)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "Button2"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'BtnSaveGroup
        '
        Me.BtnSaveGroup.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSaveGroup.Location = New System.Drawing.Point(226, 83)
        Me.BtnSaveGroup.Name = "BtnSaveGroup"
        Me.BtnSaveGroup.Size = New System.Drawing.Size(79, 34)
        Me.BtnSaveGroup.TabIndex = 9
        Me.BtnSaveGroup.Text = "ذخیره"
        Me.BtnSaveGroup.UseVisualStyleBackColor = True
        '
        'DGVGroup
        '
        Me.DGVGroup.AllowUserToAddRows = False
        Me.DGVGroup.AllowUserToDeleteRows = False
        Me.DGVGroup.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVGroup.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVGroup.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_GroupId, Me.Cln_GroupName})
        Me.DGVGroup.Location = New System.Drawing.Point(27, 141)
        Me.DGVGroup.Name = "DGVGroup"
        Me.DGVGroup.ReadOnly = True
        Me.DGVGroup.Size = New System.Drawing.Size(627, 586)
        Me.DGVGroup.TabIndex = 0
        '
        'Cln_GroupId
        '
        Me.Cln_GroupId.DataPropertyName = "Id"
        Me.Cln_GroupId.HeaderText = "GroupId"
        Me.Cln_GroupId.Name = "Cln_GroupId"
        Me.Cln_GroupId.ReadOnly = True
        Me.Cln_GroupId.Visible = False
        '
        'Cln_GroupName
        '
        Me.Cln_GroupName.DataPropertyName = "GroupName"
        Me.Cln_GroupName.HeaderText = "گروه شغلی"
        Me.Cln_GroupName.Name = "Cln_GroupName"
        Me.Cln_GroupName.ReadOnly = True
        Me.Cln_GroupName.Width = 300
        '
        'TxtGroup
        '
        Me.TxtGroup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtGroup.Font = New System.Drawing.Font("B Traffic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtGroup.Location = New System.Drawing.Point(222, 28)
        Me.TxtGroup.Name = "TxtGroup"
        Me.TxtGroup.Size = New System.Drawing.Size(313, 31)
        Me.TxtGroup.TabIndex = 5
        '
        'TxtIdGroup
        '
        Me.TxtIdGroup.Location = New System.Drawing.Point(393, 28)
        Me.TxtIdGroup.Name = "TxtIdGroup"
        Me.TxtIdGroup.Size = New System.Drawing.Size(100, 29)
        Me.TxtIdGroup.TabIndex = 2
        Me.TxtIdGroup.Text = "0"
        Me.TxtIdGroup.Visible = False
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(552, 31)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(62, 21)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "گروه شغلی"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.GroupBox9)
        Me.TabPage3.Location = New System.Drawing.Point(4, 30)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(719, 766)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "گروه شغلی و عنوان حقوق"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'GroupBox9
        '
        Me.GroupBox9.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox9.Controls.Add(Me.BtnInsertDefaultRelation)
        Me.GroupBox9.Controls.Add(Me.BtnNewGroupRParameter)
        Me.GroupBox9.Controls.Add(Me.BtnEditGroupRParameter)
        Me.GroupBox9.Controls.Add(Me.DGVParameterRGroup)
        Me.GroupBox9.Controls.Add(Me.BtnDeleteGroupRParameter)
        Me.GroupBox9.Controls.Add(Me.Button9)
        Me.GroupBox9.Controls.Add(Me.DGVGroupRP)
        Me.GroupBox9.Location = New System.Drawing.Point(21, 11)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox9.Size = New System.Drawing.Size(676, 744)
        Me.GroupBox9.TabIndex = 6
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "گروه شغلی و عنوان حقوقی"
        '
        'BtnInsertDefaultRelation
        '
        Me.BtnInsertDefaultRelation.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnInsertDefaultRelation.Location = New System.Drawing.Point(301, 29)
        Me.BtnInsertDefaultRelation.Name = "BtnInsertDefaultRelation"
        Me.BtnInsertDefaultRelation.Size = New System.Drawing.Size(128, 34)
        Me.BtnInsertDefaultRelation.TabIndex = 14
        Me.BtnInsertDefaultRelation.Text = "درج مقادیر پیش فرض"
        Me.BtnInsertDefaultRelation.UseVisualStyleBackColor = True
        Me.BtnInsertDefaultRelation.Visible = False
        '
        'BtnNewGroupRParameter
        '
        Me.BtnNewGroupRParameter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnNewGroupRParameter.Location = New System.Drawing.Point(588, 29)
        Me.BtnNewGroupRParameter.Name = "BtnNewGroupRParameter"
        Me.BtnNewGroupRParameter.Size = New System.Drawing.Size(79, 34)
        Me.BtnNewGroupRParameter.TabIndex = 6
        Me.BtnNewGroupRParameter.Text = "جدید"
        Me.BtnNewGroupRParameter.UseVisualStyleBackColor = True
        '
        'BtnEditGroupRParameter
        '
        Me.BtnEditGroupRParameter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnEditGroupRParameter.Location = New System.Drawing.Point(510, 29)
        Me.BtnEditGroupRParameter.Name = "BtnEditGroupRParameter"
        Me.BtnEditGroupRParameter.Size = New System.Drawing.Size(79, 34)
        Me.BtnEditGroupRParameter.TabIndex = 7
        Me.BtnEditGroupRParameter.Text = "ویرایش"
        Me.BtnEditGroupRParameter.UseVisualStyleBackColor = True
        '
        'DGVParameterRGroup
        '
        Me.DGVParameterRGroup.AllowUserToAddRows = False
        Me.DGVParameterRGroup.AllowUserToDeleteRows = False
        Me.DGVParameterRGroup.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVParameterRGroup.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVParameterRGroup.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn8, Me.Cln_IdR, Me.DataGridViewTextBoxColumn9, Me.Cln_DefaultMon, Me.DataGridViewTextBoxColumn11})
        Me.DGVParameterRGroup.Location = New System.Drawing.Point(14, 82)
        Me.DGVParameterRGroup.Name = "DGVParameterRGroup"
        Me.DGVParameterRGroup.ReadOnly = True
        Me.DGVParameterRGroup.Size = New System.Drawing.Size(434, 650)
        Me.DGVParameterRGroup.TabIndex = 2
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "groupid"
        Me.DataGridViewTextBoxColumn8.HeaderText = "GroupRParameterId"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.Visible = False
        '
        'Cln_IdR
        '
        Me.Cln_IdR.DataPropertyName = "id"
        Me.Cln_IdR.HeaderText = "IdR"
        Me.Cln_IdR.Name = "Cln_IdR"
        Me.Cln_IdR.ReadOnly = True
        Me.Cln_IdR.Visible = False
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "ParameterName"
        DataGridViewCellStyle1.Format = "N0"
        DataGridViewCellStyle1.NullValue = "0"
        Me.DataGridViewTextBoxColumn9.DefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridViewTextBoxColumn9.HeaderText = "عنوان حقوق"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        Me.DataGridViewTextBoxColumn9.Width = 170
        '
        'Cln_DefaultMon
        '
        Me.Cln_DefaultMon.DataPropertyName = "DefaultMon"
        DataGridViewCellStyle7.Format = "N0"
        DataGridViewCellStyle7.NullValue = "0"
        Me.Cln_DefaultMon.DefaultCellStyle = DataGridViewCellStyle7
        Me.Cln_DefaultMon.HeaderText = "مبلغ"
        Me.Cln_DefaultMon.Name = "Cln_DefaultMon"
        Me.Cln_DefaultMon.ReadOnly = True
        Me.Cln_DefaultMon.Width = 90
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.HeaderText = "ترتیب در فیش"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        Me.DataGridViewTextBoxColumn11.Width = 130
        '
        'BtnDeleteGroupRParameter
        '
        Me.BtnDeleteGroupRParameter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnDeleteGroupRParameter.Location = New System.Drawing.Point(432, 29)
        Me.BtnDeleteGroupRParameter.Name = "BtnDeleteGroupRParameter"
        Me.BtnDeleteGroupRParameter.Size = New System.Drawing.Size(79, 34)
        Me.BtnDeleteGroupRParameter.TabIndex = 10
        Me.BtnDeleteGroupRParameter.Text = "حذف"
        Me.BtnDeleteGroupRParameter.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(-24, 64)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(24, 25)
        Me.Button9.TabIndex = 1
        Me.Button9.Text = "Button9"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'DGVGroupRP
        '
        Me.DGVGroupRP.AllowUserToAddRows = False
        Me.DGVGroupRP.AllowUserToDeleteRows = False
        Me.DGVGroupRP.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVGroupRP.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVGroupRP.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_RGId, Me.Cln_RGName})
        Me.DGVGroupRP.Location = New System.Drawing.Point(454, 82)
        Me.DGVGroupRP.Name = "DGVGroupRP"
        Me.DGVGroupRP.ReadOnly = True
        Me.DGVGroupRP.Size = New System.Drawing.Size(213, 650)
        Me.DGVGroupRP.TabIndex = 0
        '
        'Cln_RGId
        '
        Me.Cln_RGId.DataPropertyName = "GroupId"
        Me.Cln_RGId.HeaderText = "GroupId"
        Me.Cln_RGId.Name = "Cln_RGId"
        Me.Cln_RGId.ReadOnly = True
        Me.Cln_RGId.Visible = False
        '
        'Cln_RGName
        '
        Me.Cln_RGName.DataPropertyName = "GroupName"
        Me.Cln_RGName.HeaderText = "گروه شغلی"
        Me.Cln_RGName.Name = "Cln_RGName"
        Me.Cln_RGName.ReadOnly = True
        Me.Cln_RGName.Width = 170
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.GroupBox8)
        Me.TabPage4.Controls.Add(Me.GroupBox7)
        Me.TabPage4.Controls.Add(Me.GroupBox6)
        Me.TabPage4.Location = New System.Drawing.Point(4, 30)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(719, 766)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "گروه شغلی و پرسنل"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox8.Controls.Add(Me.TxtSearch)
        Me.GroupBox8.Controls.Add(Me.Label1)
        Me.GroupBox8.Controls.Add(Me.TxtIdSearch)
        Me.GroupBox8.Location = New System.Drawing.Point(7, 120)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(704, 83)
        Me.GroupBox8.TabIndex = 5
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "جستجو"
        '
        'TxtSearch
        '
        Me.TxtSearch.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtSearch.Location = New System.Drawing.Point(19, 35)
        Me.TxtSearch.Name = "TxtSearch"
        Me.TxtSearch.Size = New System.Drawing.Size(586, 29)
        Me.TxtSearch.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(660, 39)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 21)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "پرسنل"
        '
        'TxtIdSearch
        '
        Me.TxtIdSearch.Location = New System.Drawing.Point(419, 35)
        Me.TxtIdSearch.Name = "TxtIdSearch"
        Me.TxtIdSearch.Size = New System.Drawing.Size(100, 29)
        Me.TxtIdSearch.TabIndex = 3
        Me.TxtIdSearch.Text = "0"
        Me.TxtIdSearch.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TxtIdSearch.Visible = False
        '
        'GroupBox7
        '
        Me.GroupBox7.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox7.Controls.Add(Me.DGVPersonnelItem)
        Me.GroupBox7.Controls.Add(Me.DGVPersonnelList)
        Me.GroupBox7.Location = New System.Drawing.Point(11, 200)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(700, 556)
        Me.GroupBox7.TabIndex = 4
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "گروه شغلی و طرف حساب"
        '
        'DGVPersonnelItem
        '
        Me.DGVPersonnelItem.AllowUserToAddRows = False
        Me.DGVPersonnelItem.AllowUserToDeleteRows = False
        Me.DGVPersonnelItem.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVPersonnelItem.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVPersonnelItem.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_ParameterNameItem, Me.Cln_DefaultMonItem, Me.Cln_ExclusiveMoney, Me.Cln_PID, Me.Cln_GroupIdItem, Me.Cln_ParameterIdItem, Me.Cln_MainParametr2, Me.Cln_SubSystemType2})
        Me.DGVPersonnelItem.Location = New System.Drawing.Point(6, 24)
        Me.DGVPersonnelItem.Name = "DGVPersonnelItem"
        Me.DGVPersonnelItem.ReadOnly = True
        Me.DGVPersonnelItem.Size = New System.Drawing.Size(403, 522)
        Me.DGVPersonnelItem.TabIndex = 5
        '
        'Cln_ParameterNameItem
        '
        Me.Cln_ParameterNameItem.DataPropertyName = "ParameterName"
        Me.Cln_ParameterNameItem.HeaderText = "عنوان حقوق"
        Me.Cln_ParameterNameItem.Name = "Cln_ParameterNameItem"
        Me.Cln_ParameterNameItem.ReadOnly = True
        Me.Cln_ParameterNameItem.Width = 130
        '
        'Cln_DefaultMonItem
        '
        Me.Cln_DefaultMonItem.DataPropertyName = "DefaultMon"
        DataGridViewCellStyle8.Format = "N0"
        DataGridViewCellStyle8.NullValue = "0"
        Me.Cln_DefaultMonItem.DefaultCellStyle = DataGridViewCellStyle8
        Me.Cln_DefaultMonItem.HeaderText = "مبلغ گروه شغلی"
        Me.Cln_DefaultMonItem.Name = "Cln_DefaultMonItem"
        Me.Cln_DefaultMonItem.ReadOnly = True
        Me.Cln_DefaultMonItem.Width = 115
        '
        'Cln_ExclusiveMoney
        '
        Me.Cln_ExclusiveMoney.DataPropertyName = "ExclusiveMoney"
        DataGridViewCellStyle9.Format = "N0"
        DataGridViewCellStyle9.NullValue = "0"
        Me.Cln_ExclusiveMoney.DefaultCellStyle = DataGridViewCellStyle9
        Me.Cln_ExclusiveMoney.HeaderText = "مبلغ اختصاصی"
        Me.Cln_ExclusiveMoney.Name = "Cln_ExclusiveMoney"
        Me.Cln_ExclusiveMoney.ReadOnly = True
        Me.Cln_ExclusiveMoney.Width = 115
        '
        'Cln_PID
        '
        Me.Cln_PID.DataPropertyName = "PID"
        Me.Cln_PID.HeaderText = "PID"
        Me.Cln_PID.Name = "Cln_PID"
        Me.Cln_PID.ReadOnly = True
        Me.Cln_PID.Visible = False
        '
        'Cln_GroupIdItem
        '
        Me.Cln_GroupIdItem.DataPropertyName = "GroupId"
        Me.Cln_GroupIdItem.HeaderText = "GroupIdItem"
        Me.Cln_GroupIdItem.Name = "Cln_GroupIdItem"
        Me.Cln_GroupIdItem.ReadOnly = True
        Me.Cln_GroupIdItem.Visible = False
        '
        'Cln_ParameterIdItem
        '
        Me.Cln_ParameterIdItem.DataPropertyName = "ParameterId"
        Me.Cln_ParameterIdItem.HeaderText = "ParameterIdItem"
        Me.Cln_ParameterIdItem.Name = "Cln_ParameterIdItem"
        Me.Cln_ParameterIdItem.ReadOnly = True
        Me.Cln_ParameterIdItem.Visible = False
        '
        'Cln_MainParametr2
        '
        Me.Cln_MainParametr2.DataPropertyName = "MainParametr"
        Me.Cln_MainParametr2.HeaderText = "MainParametr"
        Me.Cln_MainParametr2.Name = "Cln_MainParametr2"
        Me.Cln_MainParametr2.ReadOnly = True
        Me.Cln_MainParametr2.Visible = False
        '
        'Cln_SubSystemType2
        '
        Me.Cln_SubSystemType2.DataPropertyName = "SubSystemType"
        Me.Cln_SubSystemType2.HeaderText = "SubSystemType"
        Me.Cln_SubSystemType2.Name = "Cln_SubSystemType2"
        Me.Cln_SubSystemType2.ReadOnly = True
        Me.Cln_SubSystemType2.Visible = False
        '
        'DGVPersonnelList
        '
        Me.DGVPersonnelList.AllowUserToAddRows = False
        Me.DGVPersonnelList.AllowUserToDeleteRows = False
        Me.DGVPersonnelList.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVPersonnelList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVPersonnelList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_PersonnelId, Me.Cln_PersonnelName, Me.Cln_GroupIdPersonnel, Me.Cln_GroupNamePersonnel})
        Me.DGVPersonnelList.Location = New System.Drawing.Point(415, 24)
        Me.DGVPersonnelList.Name = "DGVPersonnelList"
        Me.DGVPersonnelList.ReadOnly = True
        Me.DGVPersonnelList.Size = New System.Drawing.Size(280, 522)
        Me.DGVPersonnelList.TabIndex = 4
        '
        'Cln_PersonnelId
        '
        Me.Cln_PersonnelId.DataPropertyName = "PersonnelId"
        Me.Cln_PersonnelId.HeaderText = "PersonnelId"
        Me.Cln_PersonnelId.Name = "Cln_PersonnelId"
        Me.Cln_PersonnelId.ReadOnly = True
        Me.Cln_PersonnelId.Visible = False
        '
        'Cln_PersonnelName
        '
        Me.Cln_PersonnelName.DataPropertyName = "PersonnelName"
        Me.Cln_PersonnelName.HeaderText = "پرسنل"
        Me.Cln_PersonnelName.Name = "Cln_PersonnelName"
        Me.Cln_PersonnelName.ReadOnly = True
        Me.Cln_PersonnelName.Width = 120
        '
        'Cln_GroupIdPersonnel
        '
        Me.Cln_GroupIdPersonnel.DataPropertyName = "GroupId"
        Me.Cln_GroupIdPersonnel.HeaderText = "GroupIdPersonnel"
        Me.Cln_GroupIdPersonnel.Name = "Cln_GroupIdPersonnel"
        Me.Cln_GroupIdPersonnel.ReadOnly = True
        Me.Cln_GroupIdPersonnel.Visible = False
        '
        'Cln_GroupNamePersonnel
        '
        Me.Cln_GroupNamePersonnel.DataPropertyName = "GroupName"
        Me.Cln_GroupNamePersonnel.HeaderText = "گروه شغلی"
        Me.Cln_GroupNamePersonnel.Name = "Cln_GroupNamePersonnel"
        Me.Cln_GroupNamePersonnel.ReadOnly = True
        Me.Cln_GroupNamePersonnel.Width = 115
        '
        'GroupBox6
        '
        Me.GroupBox6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox6.Controls.Add(Me.BtnDeleteGRP)
        Me.GroupBox6.Controls.Add(Me.BtnEditGRP)
        Me.GroupBox6.Controls.Add(Me.BtnNewGRP)
        Me.GroupBox6.Controls.Add(Me.TxtGroupRP)
        Me.GroupBox6.Controls.Add(Me.Label3)
        Me.GroupBox6.Controls.Add(Me.TxtPeopleRG)
        Me.GroupBox6.Controls.Add(Me.LblPeople)
        Me.GroupBox6.Controls.Add(Me.TxtIdPeople)
        Me.GroupBox6.Controls.Add(Me.TxtIdGroupRP)
        Me.GroupBox6.Location = New System.Drawing.Point(7, 10)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(704, 104)
        Me.GroupBox6.TabIndex = 3
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "گروه شغلی و پرسنل"
        '
        'BtnDeleteGRP
        '
        Me.BtnDeleteGRP.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnDeleteGRP.Location = New System.Drawing.Point(234, 63)
        Me.BtnDeleteGRP.Name = "BtnDeleteGRP"
        Me.BtnDeleteGRP.Size = New System.Drawing.Size(77, 35)
        Me.BtnDeleteGRP.TabIndex = 15
        Me.BtnDeleteGRP.Text = "حذف"
        Me.BtnDeleteGRP.UseVisualStyleBackColor = True
        '
        'BtnEditGRP
        '
        Me.BtnEditGRP.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnEditGRP.Location = New System.Drawing.Point(312, 63)
        Me.BtnEditGRP.Name = "BtnEditGRP"
        Me.BtnEditGRP.Size = New System.Drawing.Size(77, 34)
        Me.BtnEditGRP.TabIndex = 12
        Me.BtnEditGRP.Text = "ویرایش"
        Me.BtnEditGRP.UseVisualStyleBackColor = True
        '
        'BtnNewGRP
        '
        Me.BtnNewGRP.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnNewGRP.Location = New System.Drawing.Point(390, 63)
        Me.BtnNewGRP.Name = "BtnNewGRP"
        Me.BtnNewGRP.Size = New System.Drawing.Size(77, 34)
        Me.BtnNewGRP.TabIndex = 11
        Me.BtnNewGRP.Text = "جدید"
        Me.BtnNewGRP.UseVisualStyleBackColor = True
        '
        'TxtGroupRP
        '
        Me.TxtGroupRP.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtGroupRP.Enabled = False
        Me.TxtGroupRP.Location = New System.Drawing.Point(19, 27)
        Me.TxtGroupRP.Name = "TxtGroupRP"
        Me.TxtGroupRP.Size = New System.Drawing.Size(235, 29)
        Me.TxtGroupRP.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(260, 30)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(62, 21)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "گروه شغلی"
        '
        'TxtPeopleRG
        '
        Me.TxtPeopleRG.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtPeopleRG.Enabled = False
        Me.TxtPeopleRG.Location = New System.Drawing.Point(360, 27)
        Me.TxtPeopleRG.Name = "TxtPeopleRG"
        Me.TxtPeopleRG.Size = New System.Drawing.Size(245, 29)
        Me.TxtPeopleRG.TabIndex = 1
        '
        'LblPeople
        '
        Me.LblPeople.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblPeople.AutoSize = True
        Me.LblPeople.Location = New System.Drawing.Point(647, 30)
        Me.LblPeople.Name = "LblPeople"
        Me.LblPeople.Size = New System.Drawing.Size(41, 21)
        Me.LblPeople.TabIndex = 0
        Me.LblPeople.Text = "پرسنل"
        '
        'TxtIdPeople
        '
        Me.TxtIdPeople.Location = New System.Drawing.Point(443, 27)
        Me.TxtIdPeople.Name = "TxtIdPeople"
        Me.TxtIdPeople.Size = New System.Drawing.Size(87, 29)
        Me.TxtIdPeople.TabIndex = 4
        Me.TxtIdPeople.Text = "0"
        Me.TxtIdPeople.Visible = False
        '
        'TxtIdGroupRP
        '
        Me.TxtIdGroupRP.Location = New System.Drawing.Point(84, 27)
        Me.TxtIdGroupRP.Name = "TxtIdGroupRP"
        Me.TxtIdGroupRP.Size = New System.Drawing.Size(100, 29)
        Me.TxtIdGroupRP.TabIndex = 5
        Me.TxtIdGroupRP.Text = "0"
        Me.TxtIdGroupRP.Visible = False
        '
        'Cln_Id
        '
        Me.Cln_Id.DataPropertyName = "ParameterId"
        Me.Cln_Id.HeaderText = "Id"
        Me.Cln_Id.Name = "Cln_Id"
        Me.Cln_Id.ReadOnly = True
        Me.Cln_Id.Visible = False
        '
        'Cln_ParametertName
        '
        Me.Cln_ParametertName.DataPropertyName = "ParameterName"
        Me.Cln_ParametertName.HeaderText = "پارامتر حقوق"
        Me.Cln_ParametertName.Name = "Cln_ParametertName"
        Me.Cln_ParametertName.ReadOnly = True
        Me.Cln_ParametertName.Width = 220
        '
        'Cln_SubSystemName
        '
        Me.Cln_SubSystemName.DataPropertyName = "SubSyetemName"
        Me.Cln_SubSystemName.HeaderText = "حساب مرتبط"
        Me.Cln_SubSystemName.Name = "Cln_SubSystemName"
        Me.Cln_SubSystemName.ReadOnly = True
        Me.Cln_SubSystemName.Width = 220
        '
        'Cln_Type
        '
        Me.Cln_Type.DataPropertyName = "SubSystemTypeName"
        Me.Cln_Type.HeaderText = "ماهیت"
        Me.Cln_Type.Name = "Cln_Type"
        Me.Cln_Type.ReadOnly = True
        Me.Cln_Type.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'Cln_Covered_Bimeh
        '
        Me.Cln_Covered_Bimeh.DataPropertyName = "Covered_Bimeh"
        Me.Cln_Covered_Bimeh.HeaderText = "مشمول بیمه"
        Me.Cln_Covered_Bimeh.Name = "Cln_Covered_Bimeh"
        Me.Cln_Covered_Bimeh.ReadOnly = True
        Me.Cln_Covered_Bimeh.Width = 50
        '
        'Cln_Covered_maliat
        '
        Me.Cln_Covered_maliat.DataPropertyName = "Covered_maliat"
        Me.Cln_Covered_maliat.HeaderText = "مشمول مالیات"
        Me.Cln_Covered_maliat.Name = "Cln_Covered_maliat"
        Me.Cln_Covered_maliat.ReadOnly = True
        Me.Cln_Covered_maliat.Width = 55
        '
        'Cln_Priority
        '
        Me.Cln_Priority.DataPropertyName = "Priority"
        Me.Cln_Priority.HeaderText = "ترتیب نمایش"
        Me.Cln_Priority.Name = "Cln_Priority"
        Me.Cln_Priority.ReadOnly = True
        Me.Cln_Priority.Width = 60
        '
        'Cln_IdSubSystem
        '
        Me.Cln_IdSubSystem.DataPropertyName = "SubSystemId"
        Me.Cln_IdSubSystem.HeaderText = "IdSubSystem"
        Me.Cln_IdSubSystem.Name = "Cln_IdSubSystem"
        Me.Cln_IdSubSystem.ReadOnly = True
        Me.Cln_IdSubSystem.Visible = False
        '
        'Cln_SubSystemType
        '
        Me.Cln_SubSystemType.DataPropertyName = "SubSystemType"
        Me.Cln_SubSystemType.HeaderText = "SubSystemType"
        Me.Cln_SubSystemType.Name = "Cln_SubSystemType"
        Me.Cln_SubSystemType.ReadOnly = True
        Me.Cln_SubSystemType.Visible = False
        '
        'Cln_mainParametr
        '
        Me.Cln_mainParametr.DataPropertyName = "mainParametr"
        Me.Cln_mainParametr.HeaderText = "mainParametr"
        Me.Cln_mainParametr.Name = "Cln_mainParametr"
        Me.Cln_mainParametr.ReadOnly = True
        Me.Cln_mainParametr.Visible = False
        '
        'Cln_Formula
        '
        Me.Cln_Formula.DataPropertyName = "Formula"
        Me.Cln_Formula.HeaderText = "Formula"
        Me.Cln_Formula.Name = "Cln_Formula"
        Me.Cln_Formula.ReadOnly = True
        Me.Cln_Formula.Visible = False
        '
        'Cln_FormulaTxt
        '
        Me.Cln_FormulaTxt.DataPropertyName = "FormulaTxt"
        Me.Cln_FormulaTxt.HeaderText = "FormulaTxt"
        Me.Cln_FormulaTxt.Name = "Cln_FormulaTxt"
        Me.Cln_FormulaTxt.ReadOnly = True
        Me.Cln_FormulaTxt.Visible = False
        '
        'Cln_TypeParametr
        '
        Me.Cln_TypeParametr.DataPropertyName = "Type"
        Me.Cln_TypeParametr.HeaderText = "Type"
        Me.Cln_TypeParametr.Name = "Cln_TypeParametr"
        Me.Cln_TypeParametr.ReadOnly = True
        Me.Cln_TypeParametr.Visible = False
        '
        'Cln_ActiveParametr
        '
        Me.Cln_ActiveParametr.DataPropertyName = "ActiveParametr"
        Me.Cln_ActiveParametr.HeaderText = "فعال"
        Me.Cln_ActiveParametr.Name = "Cln_ActiveParametr"
        Me.Cln_ActiveParametr.ReadOnly = True
        Me.Cln_ActiveParametr.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Cln_ActiveParametr.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Cln_ActiveParametr.ThreeState = True
        Me.Cln_ActiveParametr.Visible = False
        '
        'Cln_ActiveDate
        '
        Me.Cln_ActiveDate.DataPropertyName = "ActiveDate"
        Me.Cln_ActiveDate.HeaderText = "بازه زمانی اعتبار "
        Me.Cln_ActiveDate.Name = "Cln_ActiveDate"
        Me.Cln_ActiveDate.ReadOnly = True
        Me.Cln_ActiveDate.Visible = False
        '
        'Cln_Date1
        '
        Me.Cln_Date1.DataPropertyName = "Date1"
        Me.Cln_Date1.HeaderText = "Date1"
        Me.Cln_Date1.Name = "Cln_Date1"
        Me.Cln_Date1.ReadOnly = True
        Me.Cln_Date1.Visible = False
        '
        'Cln_Date2
        '
        Me.Cln_Date2.DataPropertyName = "Date2"
        Me.Cln_Date2.HeaderText = "Date2"
        Me.Cln_Date2.Name = "Cln_Date2"
        Me.Cln_Date2.ReadOnly = True
        Me.Cln_Date2.Visible = False
        '
        'FrmDefineSalaryParameter
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(734, 749)
        Me.Controls.Add(Me.TabControl1)
        Me.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "FrmDefineSalaryParameter"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "پارامتر و روابط"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.DGVParameter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GrBTime.ResumeLayout(False)
        Me.GrBTime.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.DGVGroup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        CType(Me.DGVParameterRGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVGroupRP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        CType(Me.DGVPersonnelItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVPersonnelList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents BtnNew As System.Windows.Forms.Button
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
    Friend WithEvents BtnEdit As System.Windows.Forms.Button
    Friend WithEvents BtnDelete As System.Windows.Forms.Button
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents BtnRoolBack As System.Windows.Forms.Button
    Friend WithEvents DGVParameter As System.Windows.Forms.DataGridView
    Friend WithEvents BtnTransfer As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents RdBtnEzafat As System.Windows.Forms.RadioButton
    Friend WithEvents RdBtnKosorat As System.Windows.Forms.RadioButton
    Friend WithEvents LblSubSystem As System.Windows.Forms.Label
    Friend WithEvents TxtSubSystem As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdSubSystem As System.Windows.Forms.TextBox
    Friend WithEvents TxtPameter As System.Windows.Forms.TextBox
    Friend WithEvents LblParameter As System.Windows.Forms.Label
    Friend WithEvents TxtIdParameter As System.Windows.Forms.TextBox
    Friend WithEvents LblRefrence As System.Windows.Forms.Label
    Friend WithEvents TxtRefrence As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnCancelGroup As System.Windows.Forms.Button
    Friend WithEvents BtnNewGroup As System.Windows.Forms.Button
    Friend WithEvents BtnEditGroup As System.Windows.Forms.Button
    Friend WithEvents BtnDeleteGroup As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents BtnSaveGroup As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnNewGroupRParameter As System.Windows.Forms.Button
    Friend WithEvents BtnEditGroupRParameter As System.Windows.Forms.Button
    Friend WithEvents DGVParameterRGroup As System.Windows.Forms.DataGridView
    Friend WithEvents BtnDeleteGroupRParameter As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnDeleteGRP As System.Windows.Forms.Button
    Friend WithEvents BtnEditGRP As System.Windows.Forms.Button
    Friend WithEvents BtnNewGRP As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LblPeople As System.Windows.Forms.Label
End Class
