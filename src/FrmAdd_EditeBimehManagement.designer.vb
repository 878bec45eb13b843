Partial Class FrmAdd_EditeBimehManagement
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmAdd_EditeBimehManagement))
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.TxtMonBimeh = New System.Windows.Forms.TextBox()
        Me.btnCalc = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.Cln_PersonnelName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_CodeBimeh = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_FirstName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_LastName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_NameJob = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_StartDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_EndDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Total_Day = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_salaryDay = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_salaryMonth = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_BenefitMonth = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_BenefitNotIncluded = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Total_Mon = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_DarsadP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_personnelBimeh = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_DarsadO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_OwnerBimeh = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_DarsadIn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_InactionBimeh = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_MonBimeh = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_PersonnelTaminId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_PersonnelId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TxtInactionBimeh = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TxtpersonnelBimeh = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TxtTotal_Mon = New System.Windows.Forms.TextBox()
        Me.TxtOwnerBimeh = New System.Windows.Forms.TextBox()
        Me.TxtBenefitMonth = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TxtCountPersonel = New System.Windows.Forms.TextBox()
        Me.TxtsalaryMonth = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TxtsalaryDay = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TxtTotalDay = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TxtBenefitNotIncluded = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.BtnSelectList = New System.Windows.Forms.Button()
        Me.TxtDescription = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Txtyear = New System.Windows.Forms.TextBox()
        Me.CmbCompany = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CmboListMon = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtListNumber = New System.Windows.Forms.TextBox()
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.TxtDate = New FarsiDate.FarsiDate()
        Me.TxtRateBimeh = New System.Windows.Forms.TextBox()
        Me.TxtIdList = New System.Windows.Forms.TextBox()
        Me.ChkCalculationBenefits = New System.Windows.Forms.CheckBox()
        Me.GroupBox2.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.TxtMonBimeh)
        Me.GroupBox2.Controls.Add(Me.btnCalc)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.DGV)
        Me.GroupBox2.Controls.Add(Me.TxtInactionBimeh)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.TxtpersonnelBimeh)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.TxtTotal_Mon)
        Me.GroupBox2.Controls.Add(Me.TxtOwnerBimeh)
        Me.GroupBox2.Controls.Add(Me.TxtBenefitMonth)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.TxtCountPersonel)
        Me.GroupBox2.Controls.Add(Me.TxtsalaryMonth)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.TxtsalaryDay)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.TxtTotalDay)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.TxtBenefitNotIncluded)
        Me.GroupBox2.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(6, 83)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox2.Size = New System.Drawing.Size(1210, 480)
        Me.GroupBox2.TabIndex = 35
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "ریز کارکرد بیمه"
        '
        'TxtMonBimeh
        '
        Me.TxtMonBimeh.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtMonBimeh.BackColor = System.Drawing.Color.Thistle
        Me.TxtMonBimeh.Location = New System.Drawing.Point(18, 446)
        Me.TxtMonBimeh.MaxLength = 20
        Me.TxtMonBimeh.Name = "TxtMonBimeh"
        Me.TxtMonBimeh.ReadOnly = True
        Me.TxtMonBimeh.ShortcutsEnabled = False
        Me.TxtMonBimeh.Size = New System.Drawing.Size(183, 29)
        Me.TxtMonBimeh.TabIndex = 164
        Me.TxtMonBimeh.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnCalc
        '
        Me.btnCalc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCalc.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnCalc.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCalc.Location = New System.Drawing.Point(218, 741)
        Me.btnCalc.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnCalc.Name = "btnCalc"
        Me.btnCalc.Size = New System.Drawing.Size(161, 45)
        Me.btnCalc.TabIndex = 22
        Me.btnCalc.Text = "محاسبه مجدد قیمت"
        Me.btnCalc.UseVisualStyleBackColor = True
        Me.btnCalc.Visible = False
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(206, 450)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(69, 21)
        Me.Label6.TabIndex = 163
        Me.Label6.Text = "جمع کل بیمه"
        '
        'DGV
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_PersonnelName, Me.Cln_CodeBimeh, Me.Cln_FirstName, Me.Cln_LastName, Me.Cln_NameJob, Me.Cln_StartDate, Me.Cln_EndDate, Me.Cln_Total_Day, Me.Cln_salaryDay, Me.Cln_salaryMonth, Me.Cln_BenefitMonth, Me.Cln_BenefitNotIncluded, Me.Cln_Total_Mon, Me.Cln_DarsadP, Me.Cln_personnelBimeh, Me.Cln_DarsadO, Me.Cln_OwnerBimeh, Me.Cln_DarsadIn, Me.Cln_InactionBimeh, Me.Cln_MonBimeh, Me.Cln_PersonnelTaminId, Me.Cln_PersonnelId, Me.Cln_Id})
        Me.DGV.Dock = System.Windows.Forms.DockStyle.Top
        Me.DGV.Location = New System.Drawing.Point(4, 27)
        Me.DGV.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.DGV.MultiSelect = False
        Me.DGV.Name = "DGV"
        Me.DGV.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DGV.Size = New System.Drawing.Size(1202, 386)
        Me.DGV.TabIndex = 1
        '
        'Cln_PersonnelName
        '
        Me.Cln_PersonnelName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Cln_PersonnelName.DataPropertyName = "PersonnelName"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Cln_PersonnelName.DefaultCellStyle = DataGridViewCellStyle1
        Me.Cln_PersonnelName.Frozen = True
        Me.Cln_PersonnelName.HeaderText = "نام پرسنل"
        Me.Cln_PersonnelName.MaxInputLength = 100
        Me.Cln_PersonnelName.MinimumWidth = 150
        Me.Cln_PersonnelName.Name = "Cln_PersonnelName"
        Me.Cln_PersonnelName.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Cln_PersonnelName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Cln_PersonnelName.Width = 150
        '
        'Cln_CodeBimeh
        '
        Me.Cln_CodeBimeh.DataPropertyName = "CodeBimeh"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Cln_CodeBimeh.DefaultCellStyle = DataGridViewCellStyle2
        Me.Cln_CodeBimeh.HeaderText = "شماره بیمه"
        Me.Cln_CodeBimeh.Name = "Cln_CodeBimeh"
        Me.Cln_CodeBimeh.ReadOnly = True
        Me.Cln_CodeBimeh.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Cln_CodeBimeh.Width = 80
        '
        'Cln_FirstName
        '
        Me.Cln_FirstName.DataPropertyName = "FirstName"
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Cln_FirstName.DefaultCellStyle = DataGridViewCellStyle3
        Me.Cln_FirstName.HeaderText = "نام"
        Me.Cln_FirstName.Name = "Cln_FirstName"
        Me.Cln_FirstName.ReadOnly = True
        Me.Cln_FirstName.Width = 90
        '
        'Cln_LastName
        '
        Me.Cln_LastName.DataPropertyName = "LastName"
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Cln_LastName.DefaultCellStyle = DataGridViewCellStyle4
        Me.Cln_LastName.HeaderText = "نام خانوادگی"
        Me.Cln_LastName.Name = "Cln_LastName"
        Me.Cln_LastName.ReadOnly = True
        '
        'Cln_NameJob
        '
        Me.Cln_NameJob.DataPropertyName = "NameJob"
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Cln_NameJob.DefaultCellStyle = DataGridViewCellStyle5
        Me.Cln_NameJob.HeaderText = "شغل"
        Me.Cln_NameJob.Name = "Cln_NameJob"
        Me.Cln_NameJob.ReadOnly = True
        '
        'Cln_StartDate
        '
        Me.Cln_StartDate.DataPropertyName = "StartDate"
        DataGridViewCellStyle6.Format = "d"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.Cln_StartDate.DefaultCellStyle = DataGridViewCellStyle6
        Me.Cln_StartDate.HeaderText = "تاریخ شروع کار"
        Me.Cln_StartDate.Name = "Cln_StartDate"
        Me.Cln_StartDate.Width = 80
        '
        'Cln_EndDate
        '
        Me.Cln_EndDate.DataPropertyName = "EndDate"
        DataGridViewCellStyle8.Format = "d"
        DataGridViewCellStyle8.NullValue = Nothing
        Me.Cln_EndDate.DefaultCellStyle = DataGridViewCellStyle8
        Me.Cln_EndDate.HeaderText = "تاریخ پایان کار"
        Me.Cln_EndDate.Name = "Cln_EndDate"
        Me.Cln_EndDate.Width = 80
        '
        'Cln_Total_Day
        '
        Me.Cln_Total_Day.DataPropertyName = "Total_Day"
        DataGridViewCellStyle9.Format = "N0"
        DataGridViewCellStyle9.NullValue = "0"
        Me.Cln_Total_Day.DefaultCellStyle = DataGridViewCellStyle9
        Me.Cln_Total_Day.HeaderText = "تعداد روز کارکرد"
        Me.Cln_Total_Day.Name = "Cln_Total_Day"
        Me.Cln_Total_Day.Width = 45
        '
        'Cln_salaryDay
        '
        Me.Cln_salaryDay.DataPropertyName = "salaryDay"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.Format = "N0"
        DataGridViewCellStyle10.NullValue = "0"
        Me.Cln_salaryDay.DefaultCellStyle = DataGridViewCellStyle10
        Me.Cln_salaryDay.HeaderText = "دستمرد روزانه"
        Me.Cln_salaryDay.Name = "Cln_salaryDay"
        Me.Cln_salaryDay.Width = 90
        '
        'Cln_salaryMonth
        '
        Me.Cln_salaryMonth.DataPropertyName = "salaryMonth"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle11.Format = "N0"
        DataGridViewCellStyle11.NullValue = "0"
        Me.Cln_salaryMonth.DefaultCellStyle = DataGridViewCellStyle11
        Me.Cln_salaryMonth.HeaderText = "دستمزد ماهانه"
        Me.Cln_salaryMonth.Name = "Cln_salaryMonth"
        Me.Cln_salaryMonth.ReadOnly = True
        Me.Cln_salaryMonth.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'Cln_BenefitMonth
        '
        Me.Cln_BenefitMonth.DataPropertyName = "BenefitMonth"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.Format = "N0"
        DataGridViewCellStyle12.NullValue = "0"
        Me.Cln_BenefitMonth.DefaultCellStyle = DataGridViewCellStyle12
        Me.Cln_BenefitMonth.HeaderText = "مزایای ماهانه مشمول"
        Me.Cln_BenefitMonth.Name = "Cln_BenefitMonth"
        '
        'Cln_BenefitNotIncluded
        '
        Me.Cln_BenefitNotIncluded.DataPropertyName = "BenefitNotIncluded"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle13.Format = "N0"
        DataGridViewCellStyle13.NullValue = "0"
        Me.Cln_BenefitNotIncluded.DefaultCellStyle = DataGridViewCellStyle13
        Me.Cln_BenefitNotIncluded.HeaderText = "مزایای ماهانه غیر مشمول"
        Me.Cln_BenefitNotIncluded.Name = "Cln_BenefitNotIncluded"
        '
        'Cln_Total_Mon
        '
        Me.Cln_Total_Mon.DataPropertyName = "Total_Mon"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle14.Format = "N0"
        DataGridViewCellStyle14.NullValue = "0"
        Me.Cln_Total_Mon.DefaultCellStyle = DataGridViewCellStyle14
        Me.Cln_Total_Mon.HeaderText = "جمع حقوق و مزایای مشمول"
        Me.Cln_Total_Mon.Name = "Cln_Total_Mon"
        Me.Cln_Total_Mon.ReadOnly = True
        Me.Cln_Total_Mon.Width = 120
        '
        'Cln_DarsadP
        '
        Me.Cln_DarsadP.DataPropertyName = "DarsadPersonnel"
        DataGridViewCellStyle15.Format = "N0"
        DataGridViewCellStyle15.NullValue = "0"
        Me.Cln_DarsadP.DefaultCellStyle = DataGridViewCellStyle15
        Me.Cln_DarsadP.HeaderText = "%"
        Me.Cln_DarsadP.Name = "Cln_DarsadP"
        Me.Cln_DarsadP.Width = 20
        '
        'Cln_personnelBimeh
        '
        Me.Cln_personnelBimeh.DataPropertyName = "personnelBimeh"
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle16.Format = "N0"
        DataGridViewCellStyle16.NullValue = "0"
        Me.Cln_personnelBimeh.DefaultCellStyle = DataGridViewCellStyle16
        Me.Cln_personnelBimeh.HeaderText = "سهم بیمه پرسنل"
        Me.Cln_personnelBimeh.Name = "Cln_personnelBimeh"
        Me.Cln_personnelBimeh.ReadOnly = True
        Me.Cln_personnelBimeh.Width = 85
        '
        'Cln_DarsadO
        '
        Me.Cln_DarsadO.DataPropertyName = "DarsadOwner"
        DataGridViewCellStyle17.Format = "N0"
        DataGridViewCellStyle17.NullValue = "0"
        Me.Cln_DarsadO.DefaultCellStyle = DataGridViewCellStyle17
        Me.Cln_DarsadO.HeaderText = "%"
        Me.Cln_DarsadO.Name = "Cln_DarsadO"
        Me.Cln_DarsadO.Width = 25
        '
        'Cln_OwnerBimeh
        '
        Me.Cln_OwnerBimeh.DataPropertyName = "OwnerBimeh"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle18.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle18.Format = "N2"
        DataGridViewCellStyle18.NullValue = "0"
        Me.Cln_OwnerBimeh.DefaultCellStyle = DataGridViewCellStyle18
        Me.Cln_OwnerBimeh.HeaderText = "سهم بیمه کارفرما"
        Me.Cln_OwnerBimeh.Name = "Cln_OwnerBimeh"
        Me.Cln_OwnerBimeh.ReadOnly = True
        Me.Cln_OwnerBimeh.Width = 90
        '
        'Cln_DarsadIn
        '
        Me.Cln_DarsadIn.DataPropertyName = "DarsadInaction"
        DataGridViewCellStyle19.Format = "N0"
        DataGridViewCellStyle19.NullValue = "0"
        Me.Cln_DarsadIn.DefaultCellStyle = DataGridViewCellStyle19
        Me.Cln_DarsadIn.HeaderText = "%"
        Me.Cln_DarsadIn.Name = "Cln_DarsadIn"
        Me.Cln_DarsadIn.Width = 20
        '
        'Cln_InactionBimeh
        '
        Me.Cln_InactionBimeh.DataPropertyName = "InactionBimeh"
        DataGridViewCellStyle20.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle20.Format = "N0"
        DataGridViewCellStyle20.NullValue = "0"
        Me.Cln_InactionBimeh.DefaultCellStyle = DataGridViewCellStyle20
        Me.Cln_InactionBimeh.HeaderText = "سهم بیمه بیکاری"
        Me.Cln_InactionBimeh.Name = "Cln_InactionBimeh"
        Me.Cln_InactionBimeh.ReadOnly = True
        Me.Cln_InactionBimeh.Width = 85
        '
        'Cln_MonBimeh
        '
        Me.Cln_MonBimeh.DataPropertyName = "Total_Bimeh"
        DataGridViewCellStyle21.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Cln_MonBimeh.DefaultCellStyle = DataGridViewCellStyle21
        Me.Cln_MonBimeh.HeaderText = "کل بیمه"
        Me.Cln_MonBimeh.Name = "Cln_MonBimeh"
        Me.Cln_MonBimeh.ReadOnly = True
        '
        'Cln_PersonnelTaminId
        '
        Me.Cln_PersonnelTaminId.DataPropertyName = "PersonnelTaminId"
        Me.Cln_PersonnelTaminId.HeaderText = "PersonnelTaminId"
        Me.Cln_PersonnelTaminId.Name = "Cln_PersonnelTaminId"
        Me.Cln_PersonnelTaminId.Visible = False
        '
        'Cln_PersonnelId
        '
        Me.Cln_PersonnelId.DataPropertyName = "PersonnelId"
        Me.Cln_PersonnelId.HeaderText = "PersonnelId"
        Me.Cln_PersonnelId.Name = "Cln_PersonnelId"
        Me.Cln_PersonnelId.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Cln_PersonnelId.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Cln_PersonnelId.Visible = False
        '
        'Cln_Id
        '
        Me.Cln_Id.DataPropertyName = "Id"
        Me.Cln_Id.HeaderText = "Id"
        Me.Cln_Id.Name = "Cln_Id"
        Me.Cln_Id.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Cln_Id.Visible = False
        '
        'TxtInactionBimeh
        '
        Me.TxtInactionBimeh.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtInactionBimeh.BackColor = System.Drawing.Color.LemonChiffon
        Me.TxtInactionBimeh.Location = New System.Drawing.Point(280, 446)
        Me.TxtInactionBimeh.MaxLength = 20
        Me.TxtInactionBimeh.Name = "TxtInactionBimeh"
        Me.TxtInactionBimeh.ReadOnly = True
        Me.TxtInactionBimeh.ShortcutsEnabled = False
        Me.TxtInactionBimeh.Size = New System.Drawing.Size(107, 29)
        Me.TxtInactionBimeh.TabIndex = 162
        Me.TxtInactionBimeh.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label13
        '
        Me.Label13.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(691, 421)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(66, 21)
        Me.Label13.TabIndex = 150
        Me.Label13.Text = "مجموع مزایا"
        '
        'TxtpersonnelBimeh
        '
        Me.TxtpersonnelBimeh.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtpersonnelBimeh.BackColor = System.Drawing.Color.LemonChiffon
        Me.TxtpersonnelBimeh.Location = New System.Drawing.Point(280, 416)
        Me.TxtpersonnelBimeh.MaxLength = 20
        Me.TxtpersonnelBimeh.Name = "TxtpersonnelBimeh"
        Me.TxtpersonnelBimeh.ReadOnly = True
        Me.TxtpersonnelBimeh.ShortcutsEnabled = False
        Me.TxtpersonnelBimeh.Size = New System.Drawing.Size(107, 29)
        Me.TxtpersonnelBimeh.TabIndex = 161
        Me.TxtpersonnelBimeh.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label16
        '
        Me.Label16.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(1090, 451)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(99, 21)
        Me.Label16.TabIndex = 145
        Me.Label16.Text = "مجموع روز کارکرد"
        '
        'TxtTotal_Mon
        '
        Me.TxtTotal_Mon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtTotal_Mon.BackColor = System.Drawing.Color.SeaShell
        Me.TxtTotal_Mon.Location = New System.Drawing.Point(518, 447)
        Me.TxtTotal_Mon.MaxLength = 20
        Me.TxtTotal_Mon.Name = "TxtTotal_Mon"
        Me.TxtTotal_Mon.ReadOnly = True
        Me.TxtTotal_Mon.ShortcutsEnabled = False
        Me.TxtTotal_Mon.Size = New System.Drawing.Size(153, 29)
        Me.TxtTotal_Mon.TabIndex = 160
        Me.TxtTotal_Mon.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtOwnerBimeh
        '
        Me.TxtOwnerBimeh.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtOwnerBimeh.BackColor = System.Drawing.Color.LemonChiffon
        Me.TxtOwnerBimeh.Location = New System.Drawing.Point(19, 416)
        Me.TxtOwnerBimeh.MaxLength = 20
        Me.TxtOwnerBimeh.Name = "TxtOwnerBimeh"
        Me.TxtOwnerBimeh.ReadOnly = True
        Me.TxtOwnerBimeh.ShortcutsEnabled = False
        Me.TxtOwnerBimeh.Size = New System.Drawing.Size(125, 29)
        Me.TxtOwnerBimeh.TabIndex = 146
        Me.TxtOwnerBimeh.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtBenefitMonth
        '
        Me.TxtBenefitMonth.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtBenefitMonth.BackColor = System.Drawing.Color.SeaShell
        Me.TxtBenefitMonth.Location = New System.Drawing.Point(518, 416)
        Me.TxtBenefitMonth.MaxLength = 20
        Me.TxtBenefitMonth.Name = "TxtBenefitMonth"
        Me.TxtBenefitMonth.ReadOnly = True
        Me.TxtBenefitMonth.ShortcutsEnabled = False
        Me.TxtBenefitMonth.Size = New System.Drawing.Size(153, 29)
        Me.TxtBenefitMonth.TabIndex = 159
        Me.TxtBenefitMonth.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label15
        '
        Me.Label15.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(150, 420)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(128, 21)
        Me.Label15.TabIndex = 149
        Me.Label15.Text = "مجموع بیمه سهم کارفرما"
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(675, 451)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(88, 21)
        Me.Label8.TabIndex = 158
        Me.Label8.Text = "مجموع کل حقوق"
        '
        'TxtCountPersonel
        '
        Me.TxtCountPersonel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtCountPersonel.BackColor = System.Drawing.Color.SeaShell
        Me.TxtCountPersonel.Location = New System.Drawing.Point(1022, 417)
        Me.TxtCountPersonel.MaxLength = 20
        Me.TxtCountPersonel.Name = "TxtCountPersonel"
        Me.TxtCountPersonel.ReadOnly = True
        Me.TxtCountPersonel.ShortcutsEnabled = False
        Me.TxtCountPersonel.Size = New System.Drawing.Size(63, 29)
        Me.TxtCountPersonel.TabIndex = 148
        Me.TxtCountPersonel.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtsalaryMonth
        '
        Me.TxtsalaryMonth.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtsalaryMonth.BackColor = System.Drawing.Color.SeaShell
        Me.TxtsalaryMonth.Location = New System.Drawing.Point(769, 447)
        Me.TxtsalaryMonth.MaxLength = 20
        Me.TxtsalaryMonth.Name = "TxtsalaryMonth"
        Me.TxtsalaryMonth.ReadOnly = True
        Me.TxtsalaryMonth.ShortcutsEnabled = False
        Me.TxtsalaryMonth.Size = New System.Drawing.Size(127, 29)
        Me.TxtsalaryMonth.TabIndex = 157
        Me.TxtsalaryMonth.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label14
        '
        Me.Label14.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(1090, 422)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(99, 21)
        Me.Label14.TabIndex = 147
        Me.Label14.Text = "تعداد کارکنان فعال"
        '
        'TxtsalaryDay
        '
        Me.TxtsalaryDay.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtsalaryDay.BackColor = System.Drawing.Color.SeaShell
        Me.TxtsalaryDay.Location = New System.Drawing.Point(769, 416)
        Me.TxtsalaryDay.MaxLength = 20
        Me.TxtsalaryDay.Name = "TxtsalaryDay"
        Me.TxtsalaryDay.ReadOnly = True
        Me.TxtsalaryDay.ShortcutsEnabled = False
        Me.TxtsalaryDay.Size = New System.Drawing.Size(127, 29)
        Me.TxtsalaryDay.TabIndex = 156
        Me.TxtsalaryDay.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(901, 421)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(116, 21)
        Me.Label12.TabIndex = 151
        Me.Label12.Text = "مجموع دستمزد روزانه"
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(901, 450)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(116, 21)
        Me.Label9.TabIndex = 155
        Me.Label9.Text = "مجموع دستمزد ماهانه"
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(391, 420)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(123, 21)
        Me.Label11.TabIndex = 152
        Me.Label11.Text = "مجموع بیمه سهم پرسنل"
        '
        'TxtTotalDay
        '
        Me.TxtTotalDay.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtTotalDay.BackColor = System.Drawing.Color.SeaShell
        Me.TxtTotalDay.Location = New System.Drawing.Point(1022, 447)
        Me.TxtTotalDay.MaxLength = 20
        Me.TxtTotalDay.Name = "TxtTotalDay"
        Me.TxtTotalDay.ReadOnly = True
        Me.TxtTotalDay.ShortcutsEnabled = False
        Me.TxtTotalDay.Size = New System.Drawing.Size(63, 29)
        Me.TxtTotalDay.TabIndex = 154
        Me.TxtTotalDay.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(408, 451)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(99, 21)
        Me.Label10.TabIndex = 153
        Me.Label10.Text = "مجموع بیمه بیکاری"
        '
        'TxtBenefitNotIncluded
        '
        Me.TxtBenefitNotIncluded.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtBenefitNotIncluded.BackColor = System.Drawing.Color.SeaShell
        Me.TxtBenefitNotIncluded.Location = New System.Drawing.Point(522, 416)
        Me.TxtBenefitNotIncluded.MaxLength = 20
        Me.TxtBenefitNotIncluded.Name = "TxtBenefitNotIncluded"
        Me.TxtBenefitNotIncluded.ReadOnly = True
        Me.TxtBenefitNotIncluded.ShortcutsEnabled = False
        Me.TxtBenefitNotIncluded.Size = New System.Drawing.Size(142, 29)
        Me.TxtBenefitNotIncluded.TabIndex = 165
        Me.TxtBenefitNotIncluded.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.ChkCalculationBenefits)
        Me.GroupBox1.Controls.Add(Me.BtnSelectList)
        Me.GroupBox1.Controls.Add(Me.TxtDescription)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Txtyear)
        Me.GroupBox1.Controls.Add(Me.CmbCompany)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.BtnSave)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.CmboListMon)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.TxtListNumber)
        Me.GroupBox1.Controls.Add(Me.BtnCancel)
        Me.GroupBox1.Controls.Add(Me.TxtDate)
        Me.GroupBox1.Controls.Add(Me.TxtRateBimeh)
        Me.GroupBox1.Controls.Add(Me.TxtIdList)
        Me.GroupBox1.Location = New System.Drawing.Point(5, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1213, 85)
        Me.GroupBox1.TabIndex = 76
        Me.GroupBox1.TabStop = False
        '
        'BtnSelectList
        '
        Me.BtnSelectList.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSelectList.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BtnSelectList.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSelectList.Location = New System.Drawing.Point(2, 48)
        Me.BtnSelectList.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnSelectList.Name = "BtnSelectList"
        Me.BtnSelectList.Size = New System.Drawing.Size(152, 33)
        Me.BtnSelectList.TabIndex = 97
        Me.BtnSelectList.Text = "انتخاب از لیست"
        Me.BtnSelectList.UseVisualStyleBackColor = True
        '
        'TxtDescription
        '
        Me.TxtDescription.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtDescription.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtDescription.Location = New System.Drawing.Point(839, 49)
        Me.TxtDescription.MaxLength = 100
        Me.TxtDescription.Name = "TxtDescription"
        Me.TxtDescription.Size = New System.Drawing.Size(293, 29)
        Me.TxtDescription.TabIndex = 78
        Me.TxtDescription.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(489, 22)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(29, 21)
        Me.Label5.TabIndex = 94
        Me.Label5.Text = "سال"
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label7.Location = New System.Drawing.Point(1140, 54)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(68, 21)
        Me.Label7.TabIndex = 77
        Me.Label7.Text = "شرح لیست "
        '
        'Txtyear
        '
        Me.Txtyear.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Txtyear.BackColor = System.Drawing.SystemColors.Window
        Me.Txtyear.Location = New System.Drawing.Point(436, 18)
        Me.Txtyear.MaxLength = 2
        Me.Txtyear.Name = "Txtyear"
        Me.Txtyear.ShortcutsEnabled = False
        Me.Txtyear.Size = New System.Drawing.Size(48, 29)
        Me.Txtyear.TabIndex = 93
        Me.Txtyear.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CmbCompany
        '
        Me.CmbCompany.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmbCompany.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCompany.FormattingEnabled = True
        Me.CmbCompany.Location = New System.Drawing.Point(839, 16)
        Me.CmbCompany.Name = "CmbCompany"
        Me.CmbCompany.Size = New System.Drawing.Size(293, 29)
        Me.CmbCompany.TabIndex = 92
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(1159, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 21)
        Me.Label3.TabIndex = 76
        Me.Label3.Text = "کارگاه"
        '
        'BtnSave
        '
        Me.BtnSave.Location = New System.Drawing.Point(79, 15)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(75, 33)
        Me.BtnSave.TabIndex = 11
        Me.BtnSave.Text = "ذخیره"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(397, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(25, 21)
        Me.Label1.TabIndex = 74
        Me.Label1.Text = "ماه"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(632, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 21)
        Me.Label2.TabIndex = 19
        Me.Label2.Text = "تاریخ"
        '
        'CmboListMon
        '
        Me.CmboListMon.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmboListMon.FormattingEnabled = True
        Me.CmboListMon.Items.AddRange(New Object() {"فروردین", "اردیبهشت", "خرداد", "تیر", "مرداد", "شهریور", "مهر", "آبان", "آذر", "دی", "بهمن", "اسفند"})
        Me.CmboListMon.Location = New System.Drawing.Point(259, 17)
        Me.CmboListMon.Name = "CmboListMon"
        Me.CmboListMon.Size = New System.Drawing.Size(133, 29)
        Me.CmboListMon.TabIndex = 73
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(755, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 21)
        Me.Label4.TabIndex = 20
        Me.Label4.Text = "شماره لیست"
        '
        'TxtListNumber
        '
        Me.TxtListNumber.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtListNumber.BackColor = System.Drawing.SystemColors.Window
        Me.TxtListNumber.Location = New System.Drawing.Point(682, 18)
        Me.TxtListNumber.MaxLength = 20
        Me.TxtListNumber.Name = "TxtListNumber"
        Me.TxtListNumber.ShortcutsEnabled = False
        Me.TxtListNumber.Size = New System.Drawing.Size(68, 29)
        Me.TxtListNumber.TabIndex = 18
        Me.TxtListNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'BtnCancel
        '
        Me.BtnCancel.Location = New System.Drawing.Point(2, 14)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(75, 33)
        Me.BtnCancel.TabIndex = 10
        Me.BtnCancel.Text = "انصراف"
        Me.BtnCancel.UseVisualStyleBackColor = True
        '
        'TxtDate
        '
        Me.TxtDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtDate.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.TxtDate.Location = New System.Drawing.Point(525, 18)
        Me.TxtDate.Margin = New System.Windows.Forms.Padding(4, 6, 4, 6)
        Me.TxtDate.Name = "TxtDate"
        Me.TxtDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtDate.Size = New System.Drawing.Size(101, 29)
        Me.TxtDate.TabIndex = 17
        Me.TxtDate.ThisText = Nothing
        '
        'TxtRateBimeh
        '
        Me.TxtRateBimeh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtRateBimeh.BackColor = System.Drawing.SystemColors.Window
        Me.TxtRateBimeh.Location = New System.Drawing.Point(961, 16)
        Me.TxtRateBimeh.MaxLength = 20
        Me.TxtRateBimeh.Name = "TxtRateBimeh"
        Me.TxtRateBimeh.ShortcutsEnabled = False
        Me.TxtRateBimeh.Size = New System.Drawing.Size(47, 29)
        Me.TxtRateBimeh.TabIndex = 95
        Me.TxtRateBimeh.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtIdList
        '
        Me.TxtIdList.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtIdList.BackColor = System.Drawing.SystemColors.Window
        Me.TxtIdList.Location = New System.Drawing.Point(996, 16)
        Me.TxtIdList.MaxLength = 20
        Me.TxtIdList.Name = "TxtIdList"
        Me.TxtIdList.ShortcutsEnabled = False
        Me.TxtIdList.Size = New System.Drawing.Size(47, 29)
        Me.TxtIdList.TabIndex = 96
        Me.TxtIdList.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ChkCalculationBenefits
        '
        Me.ChkCalculationBenefits.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkCalculationBenefits.AutoSize = True
        Me.ChkCalculationBenefits.BackColor = System.Drawing.Color.White
        Me.ChkCalculationBenefits.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ChkCalculationBenefits.Location = New System.Drawing.Point(557, 53)
        Me.ChkCalculationBenefits.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.ChkCalculationBenefits.Name = "ChkCalculationBenefits"
        Me.ChkCalculationBenefits.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkCalculationBenefits.Size = New System.Drawing.Size(258, 25)
        Me.ChkCalculationBenefits.TabIndex = 166
        Me.ChkCalculationBenefits.Text = "محاسبه مزایای مشمول بر اساس  تعداد روز کاری"
        Me.ChkCalculationBenefits.UseVisualStyleBackColor = False
        '
        'FrmAdd_EditeBimehManagement
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1224, 568)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "FrmAdd_EditeBimehManagement"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "عملیات بیمه پرسنل"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
