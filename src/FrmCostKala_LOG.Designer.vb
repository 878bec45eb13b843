<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCostKala_LOG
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
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmCostKala_LOG))
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtNameUser = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.ChkTime = New System.Windows.Forms.CheckBox()
        Me.ChkTaDate = New System.Windows.Forms.CheckBox()
        Me.ChkAzDate = New System.Windows.Forms.CheckBox()
        Me.FarsiDate1 = New FarsiDate.FarsiDate()
        Me.FarsiDate2 = New FarsiDate.FarsiDate()
        Me.BtnShow = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtNameCity = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtNameKala = New System.Windows.Forms.TextBox()
        Me.TxtIdCity = New System.Windows.Forms.TextBox()
        Me.TxtIdkala = New System.Windows.Forms.TextBox()
        Me.TxtIduser = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.RtbDetails = New System.Windows.Forms.RichTextBox()
        Me.Cln_ActionType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Iduser = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_PriceUpdateDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_NameCity = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Idkala = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_ManualCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Namkala = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_CostSmalKala = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_CostBigKala = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_EndCost = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_CostLevel_4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_CostLevel_5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Selection = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Cln_MainTableId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_IdCity = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_LogAction = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_LogId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox7.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.BackColor = System.Drawing.Color.SeaShell
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.TxtNameUser)
        Me.GroupBox2.Controls.Add(Me.GroupBox3)
        Me.GroupBox2.Controls.Add(Me.BtnShow)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.TxtNameCity)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.TxtNameKala)
        Me.GroupBox2.Controls.Add(Me.TxtIdCity)
        Me.GroupBox2.Controls.Add(Me.TxtIdkala)
        Me.GroupBox2.Controls.Add(Me.TxtIduser)
        Me.GroupBox2.Location = New System.Drawing.Point(11, 7)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox2.Size = New System.Drawing.Size(1023, 78)
        Me.GroupBox2.TabIndex = 37
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "فیلترهای جستجو"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(982, 35)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 21)
        Me.Label2.TabIndex = 102
        Me.Label2.Text = "کاربر"
        '
        'TxtNameUser
        '
        Me.TxtNameUser.Location = New System.Drawing.Point(836, 32)
        Me.TxtNameUser.Name = "TxtNameUser"
        Me.TxtNameUser.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtNameUser.Size = New System.Drawing.Size(139, 29)
        Me.TxtNameUser.TabIndex = 101
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.ChkTime)
        Me.GroupBox3.Controls.Add(Me.ChkTaDate)
        Me.GroupBox3.Controls.Add(Me.ChkAzDate)
        Me.GroupBox3.Controls.Add(Me.FarsiDate1)
        Me.GroupBox3.Controls.Add(Me.FarsiDate2)
        Me.GroupBox3.Location = New System.Drawing.Point(92, 13)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox3.Size = New System.Drawing.Size(282, 59)
        Me.GroupBox3.TabIndex = 100
        Me.GroupBox3.TabStop = False
        '
        'ChkTime
        '
        Me.ChkTime.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkTime.AutoSize = True
        Me.ChkTime.Location = New System.Drawing.Point(166, -3)
        Me.ChkTime.Name = "ChkTime"
        Me.ChkTime.Size = New System.Drawing.Size(109, 25)
        Me.ChkTime.TabIndex = 69
        Me.ChkTime.Text = "محدودیت زمانی"
        Me.ChkTime.UseVisualStyleBackColor = True
        '
        'ChkTaDate
        '
        Me.ChkTaDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkTaDate.AutoSize = True
        Me.ChkTaDate.Location = New System.Drawing.Point(99, 24)
        Me.ChkTaDate.Name = "ChkTaDate"
        Me.ChkTaDate.Size = New System.Drawing.Size(36, 25)
        Me.ChkTaDate.TabIndex = 68
        Me.ChkTaDate.Text = "تا"
        Me.ChkTaDate.UseVisualStyleBackColor = True
        '
        'ChkAzDate
        '
        Me.ChkAzDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkAzDate.AutoSize = True
        Me.ChkAzDate.Location = New System.Drawing.Point(238, 26)
        Me.ChkAzDate.Name = "ChkAzDate"
        Me.ChkAzDate.Size = New System.Drawing.Size(37, 25)
        Me.ChkAzDate.TabIndex = 67
        Me.ChkAzDate.Text = "از"
        Me.ChkAzDate.UseVisualStyleBackColor = True
        '
        'FarsiDate1
        '
        Me.FarsiDate1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FarsiDate1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FarsiDate1.Location = New System.Drawing.Point(142, 22)
        Me.FarsiDate1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FarsiDate1.Name = "FarsiDate1"
        Me.FarsiDate1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FarsiDate1.Size = New System.Drawing.Size(94, 29)
        Me.FarsiDate1.TabIndex = 66
        Me.FarsiDate1.ThisText = Nothing
        '
        'FarsiDate2
        '
        Me.FarsiDate2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FarsiDate2.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FarsiDate2.Location = New System.Drawing.Point(4, 22)
        Me.FarsiDate2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FarsiDate2.Name = "FarsiDate2"
        Me.FarsiDate2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FarsiDate2.Size = New System.Drawing.Size(94, 29)
        Me.FarsiDate2.TabIndex = 65
        Me.FarsiDate2.ThisText = Nothing
        '
        'BtnShow
        '
        Me.BtnShow.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnShow.BackColor = System.Drawing.Color.Linen
        Me.BtnShow.Location = New System.Drawing.Point(8, 21)
        Me.BtnShow.Name = "BtnShow"
        Me.BtnShow.Size = New System.Drawing.Size(78, 49)
        Me.BtnShow.TabIndex = 42
        Me.BtnShow.Text = "نمایش"
        Me.BtnShow.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(768, 37)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(54, 21)
        Me.Label1.TabIndex = 39
        Me.Label1.Text = "شهرستان"
        '
        'TxtNameCity
        '
        Me.TxtNameCity.Location = New System.Drawing.Point(607, 33)
        Me.TxtNameCity.Name = "TxtNameCity"
        Me.TxtNameCity.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtNameCity.Size = New System.Drawing.Size(159, 29)
        Me.TxtNameCity.TabIndex = 38
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(571, 37)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(26, 21)
        Me.Label3.TabIndex = 37
        Me.Label3.Text = "کالا"
        '
        'TxtNameKala
        '
        Me.TxtNameKala.Location = New System.Drawing.Point(377, 33)
        Me.TxtNameKala.Name = "TxtNameKala"
        Me.TxtNameKala.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtNameKala.Size = New System.Drawing.Size(188, 29)
        Me.TxtNameKala.TabIndex = 36
        '
        'TxtIdCity
        '
        Me.TxtIdCity.Location = New System.Drawing.Point(626, 33)
        Me.TxtIdCity.Name = "TxtIdCity"
        Me.TxtIdCity.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtIdCity.Size = New System.Drawing.Size(67, 29)
        Me.TxtIdCity.TabIndex = 40
        '
        'TxtIdkala
        '
        Me.TxtIdkala.Location = New System.Drawing.Point(379, 33)
        Me.TxtIdkala.Name = "TxtIdkala"
        Me.TxtIdkala.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtIdkala.Size = New System.Drawing.Size(67, 29)
        Me.TxtIdkala.TabIndex = 41
        '
        'TxtIduser
        '
        Me.TxtIduser.Location = New System.Drawing.Point(897, 32)
        Me.TxtIduser.Name = "TxtIduser"
        Me.TxtIduser.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtIduser.Size = New System.Drawing.Size(46, 29)
        Me.TxtIduser.TabIndex = 103
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.BackColor = System.Drawing.Color.Snow
        Me.GroupBox1.Controls.Add(Me.DGV)
        Me.GroupBox1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(11, 87)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox1.Size = New System.Drawing.Size(1023, 409)
        Me.GroupBox1.TabIndex = 36
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "لیست تاریخچه قیمت کالا"
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_ActionType, Me.Cln_Iduser, Me.Cln_PriceUpdateDate, Me.Cln_NameCity, Me.Cln_Idkala, Me.Cln_ManualCode, Me.Cln_Namkala, Me.Cln_CostSmalKala, Me.Cln_CostBigKala, Me.Cln_EndCost, Me.Cln_CostLevel_4, Me.Cln_CostLevel_5, Me.Cln_Selection, Me.Cln_MainTableId, Me.Cln_IdCity, Me.Cln_LogAction, Me.Cln_LogId})
        Me.DGV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV.GridColor = System.Drawing.Color.LightGray
        Me.DGV.Location = New System.Drawing.Point(3, 25)
        Me.DGV.MultiSelect = False
        Me.DGV.Name = "DGV"
        Me.DGV.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DGV.Size = New System.Drawing.Size(1017, 381)
        Me.DGV.TabIndex = 27
        '
        'GroupBox7
        '
        Me.GroupBox7.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox7.Controls.Add(Me.RtbDetails)
        Me.GroupBox7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox7.Location = New System.Drawing.Point(11, 495)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox7.Size = New System.Drawing.Size(1020, 163)
        Me.GroupBox7.TabIndex = 38
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "جزئیات تغییرات رکورد انتخاب شده "
        '
        'RtbDetails
        '
        Me.RtbDetails.BackColor = System.Drawing.Color.SeaShell
        Me.RtbDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RtbDetails.Location = New System.Drawing.Point(3, 25)
        Me.RtbDetails.Name = "RtbDetails"
        Me.RtbDetails.Size = New System.Drawing.Size(1014, 135)
        Me.RtbDetails.TabIndex = 30
        Me.RtbDetails.Text = ""
        '
        'Cln_ActionType
        '
        Me.Cln_ActionType.DataPropertyName = "ActionType"
        Me.Cln_ActionType.HeaderText = "نوع عملیات"
        Me.Cln_ActionType.Name = "Cln_ActionType"
        Me.Cln_ActionType.Width = 80
        '
        'Cln_Iduser
        '
        Me.Cln_Iduser.DataPropertyName = "Iduser"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Cln_Iduser.DefaultCellStyle = DataGridViewCellStyle2
        Me.Cln_Iduser.HeaderText = "کاربر"
        Me.Cln_Iduser.Name = "Cln_Iduser"
        Me.Cln_Iduser.Width = 45
        '
        'Cln_PriceUpdateDate
        '
        Me.Cln_PriceUpdateDate.DataPropertyName = "PriceUpdateDate"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Cln_PriceUpdateDate.DefaultCellStyle = DataGridViewCellStyle3
        Me.Cln_PriceUpdateDate.HeaderText = "تاریخ"
        Me.Cln_PriceUpdateDate.Name = "Cln_PriceUpdateDate"
        Me.Cln_PriceUpdateDate.Width = 75
        '
        'Cln_NameCity
        '
        Me.Cln_NameCity.DataPropertyName = "NameCity"
        Me.Cln_NameCity.HeaderText = "شهرستان"
        Me.Cln_NameCity.Name = "Cln_NameCity"
        '
        'Cln_Idkala
        '
        Me.Cln_Idkala.DataPropertyName = "IdKala"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Cln_Idkala.DefaultCellStyle = DataGridViewCellStyle4
        Me.Cln_Idkala.FillWeight = 0.9983209!
        Me.Cln_Idkala.HeaderText = "کد کالا"
        Me.Cln_Idkala.MinimumWidth = 2
        Me.Cln_Idkala.Name = "Cln_Idkala"
        Me.Cln_Idkala.ReadOnly = True
        Me.Cln_Idkala.Width = 70
        '
        'Cln_ManualCode
        '
        Me.Cln_ManualCode.DataPropertyName = "ManualCode"
        Me.Cln_ManualCode.HeaderText = "کد دستی "
        Me.Cln_ManualCode.Name = "Cln_ManualCode"
        Me.Cln_ManualCode.Visible = False
        '
        'Cln_Namkala
        '
        Me.Cln_Namkala.DataPropertyName = "NameKala"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Cln_Namkala.DefaultCellStyle = DataGridViewCellStyle5
        Me.Cln_Namkala.FillWeight = 42.0661!
        Me.Cln_Namkala.HeaderText = "نام کالا"
        Me.Cln_Namkala.Name = "Cln_Namkala"
        Me.Cln_Namkala.ReadOnly = True
        Me.Cln_Namkala.Width = 140
        '
        'Cln_CostSmalKala
        '
        Me.Cln_CostSmalKala.DataPropertyName = "CostSmalKala"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.Format = "N0"
        DataGridViewCellStyle6.NullValue = "0"
        Me.Cln_CostSmalKala.DefaultCellStyle = DataGridViewCellStyle6
        Me.Cln_CostSmalKala.FillWeight = 42.0661!
        Me.Cln_CostSmalKala.HeaderText = "خرده"
        Me.Cln_CostSmalKala.Name = "Cln_CostSmalKala"
        Me.Cln_CostSmalKala.ReadOnly = True
        Me.Cln_CostSmalKala.Width = 88
        '
        'Cln_CostBigKala
        '
        Me.Cln_CostBigKala.DataPropertyName = "CostBigKala"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.Format = "N0"
        DataGridViewCellStyle7.NullValue = "0"
        Me.Cln_CostBigKala.DefaultCellStyle = DataGridViewCellStyle7
        Me.Cln_CostBigKala.FillWeight = 42.0661!
        Me.Cln_CostBigKala.HeaderText = "عمده"
        Me.Cln_CostBigKala.Name = "Cln_CostBigKala"
        Me.Cln_CostBigKala.ReadOnly = True
        Me.Cln_CostBigKala.Width = 87
        '
        'Cln_EndCost
        '
        Me.Cln_EndCost.DataPropertyName = "EndCost"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.Format = "N0"
        DataGridViewCellStyle8.NullValue = "0"
        Me.Cln_EndCost.DefaultCellStyle = DataGridViewCellStyle8
        Me.Cln_EndCost.FillWeight = 42.0661!
        Me.Cln_EndCost.HeaderText = "مصرف کننده"
        Me.Cln_EndCost.Name = "Cln_EndCost"
        Me.Cln_EndCost.ReadOnly = True
        Me.Cln_EndCost.Width = 90
        '
        'Cln_CostLevel_4
        '
        Me.Cln_CostLevel_4.DataPropertyName = "CostLevel_4"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.Format = "N0"
        DataGridViewCellStyle9.NullValue = Nothing
        Me.Cln_CostLevel_4.DefaultCellStyle = DataGridViewCellStyle9
        Me.Cln_CostLevel_4.FillWeight = 42.0661!
        Me.Cln_CostLevel_4.HeaderText = "سطح 4 (قیمت پایه)"
        Me.Cln_CostLevel_4.Name = "Cln_CostLevel_4"
        Me.Cln_CostLevel_4.ReadOnly = True
        Me.Cln_CostLevel_4.Width = 92
        '
        'Cln_CostLevel_5
        '
        Me.Cln_CostLevel_5.DataPropertyName = "CostLevel_5"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.Format = "N0"
        DataGridViewCellStyle10.NullValue = Nothing
        Me.Cln_CostLevel_5.DefaultCellStyle = DataGridViewCellStyle10
        Me.Cln_CostLevel_5.FillWeight = 42.0661!
        Me.Cln_CostLevel_5.HeaderText = "سطح 5 (تولید کننده)"
        Me.Cln_CostLevel_5.Name = "Cln_CostLevel_5"
        Me.Cln_CostLevel_5.ReadOnly = True
        Me.Cln_CostLevel_5.Width = 96
        '
        'Cln_Selection
        '
        Me.Cln_Selection.HeaderText = "انتخاب"
        Me.Cln_Selection.Name = "Cln_Selection"
        Me.Cln_Selection.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Cln_Selection.Visible = False
        Me.Cln_Selection.Width = 50
        '
        'Cln_MainTableId
        '
        Me.Cln_MainTableId.DataPropertyName = "MainTableId"
        Me.Cln_MainTableId.HeaderText = "کد جدول اصلی"
        Me.Cln_MainTableId.Name = "Cln_MainTableId"
        Me.Cln_MainTableId.Visible = False
        '
        'Cln_IdCity
        '
        Me.Cln_IdCity.DataPropertyName = "IdCity"
        Me.Cln_IdCity.HeaderText = "IdCity"
        Me.Cln_IdCity.Name = "Cln_IdCity"
        Me.Cln_IdCity.Visible = False
        '
        'Cln_LogAction
        '
        Me.Cln_LogAction.DataPropertyName = "LogAction"
        Me.Cln_LogAction.HeaderText = "LogAction"
        Me.Cln_LogAction.Name = "Cln_LogAction"
        Me.Cln_LogAction.Visible = False
        '
        'Cln_LogId
        '
        Me.Cln_LogId.DataPropertyName = "LogId"
        Me.Cln_LogId.HeaderText = "LogId"
        Me.Cln_LogId.Name = "Cln_LogId"
        Me.Cln_LogId.Visible = False
        '
        'FrmCostKala_LOG
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Snow
        Me.ClientSize = New System.Drawing.Size(1045, 670)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.Name = "FrmCostKala_LOG"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "تاریخچه کالا و قیمت در شهرستان"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox7.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtNameKala As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents RtbDetails As System.Windows.Forms.RichTextBox
    Friend WithEvents TxtIdkala As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdCity As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtNameCity As System.Windows.Forms.TextBox
    Friend WithEvents BtnShow As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents ChkTime As System.Windows.Forms.CheckBox
    Friend WithEvents ChkTaDate As System.Windows.Forms.CheckBox
    Friend WithEvents ChkAzDate As System.Windows.Forms.CheckBox
    Friend WithEvents FarsiDate1 As FarsiDate.FarsiDate
    Friend WithEvents FarsiDate2 As FarsiDate.FarsiDate
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtNameUser As System.Windows.Forms.TextBox
    Friend WithEvents TxtIduser As System.Windows.Forms.TextBox
    Friend WithEvents Cln_ActionType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Iduser As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_PriceUpdateDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_NameCity As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Idkala As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_ManualCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Namkala As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_CostSmalKala As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_CostBigKala As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_EndCost As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_CostLevel_4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_CostLevel_5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Selection As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Cln_MainTableId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_IdCity As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_LogAction As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_LogId As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
