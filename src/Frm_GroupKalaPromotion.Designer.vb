<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_GroupKalaPromotion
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
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_GroupKalaPromotion))
        Me.Btn_new = New System.Windows.Forms.Button()
        Me.Btn_Edit = New System.Windows.Forms.Button()
        Me.Btn_Delete = New System.Windows.Forms.Button()
        Me.Btn_Print = New System.Windows.Forms.Button()
        Me.Edit = New System.Windows.Forms.Label()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.Btn_New2 = New System.Windows.Forms.Button()
        Me.Btn_del2 = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Cln_id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_name = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_GroupOne = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_GroupTwo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_IdKala = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Group = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_nameGroup = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_IdGroupTwo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Az = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Ta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Discount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnDate1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnDate2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnActiveDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Active = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Cln_idGroupOne = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Btn_new
        '
        Me.Btn_new.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Btn_new.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Btn_new.Location = New System.Drawing.Point(625, 26)
        Me.Btn_new.Margin = New System.Windows.Forms.Padding(4)
        Me.Btn_new.Name = "Btn_new"
        Me.Btn_new.Size = New System.Drawing.Size(99, 30)
        Me.Btn_new.TabIndex = 0
        Me.Btn_new.Text = "جدید"
        Me.Btn_new.UseVisualStyleBackColor = True
        '
        'Btn_Edit
        '
        Me.Btn_Edit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Btn_Edit.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Btn_Edit.Location = New System.Drawing.Point(525, 26)
        Me.Btn_Edit.Margin = New System.Windows.Forms.Padding(4)
        Me.Btn_Edit.Name = "Btn_Edit"
        Me.Btn_Edit.Size = New System.Drawing.Size(99, 30)
        Me.Btn_Edit.TabIndex = 1
        Me.Btn_Edit.Text = "ویرایش"
        Me.Btn_Edit.UseVisualStyleBackColor = True
        '
        'Btn_Delete
        '
        Me.Btn_Delete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Btn_Delete.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Btn_Delete.Location = New System.Drawing.Point(423, 26)
        Me.Btn_Delete.Margin = New System.Windows.Forms.Padding(4)
        Me.Btn_Delete.Name = "Btn_Delete"
        Me.Btn_Delete.Size = New System.Drawing.Size(99, 30)
        Me.Btn_Delete.TabIndex = 2
        Me.Btn_Delete.Text = "حذف"
        Me.Btn_Delete.UseVisualStyleBackColor = True
        '
        'Btn_Print
        '
        Me.Btn_Print.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Btn_Print.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Btn_Print.Location = New System.Drawing.Point(322, 26)
        Me.Btn_Print.Margin = New System.Windows.Forms.Padding(4)
        Me.Btn_Print.Name = "Btn_Print"
        Me.Btn_Print.Size = New System.Drawing.Size(99, 30)
        Me.Btn_Print.TabIndex = 3
        Me.Btn_Print.Text = "چاپ"
        Me.Btn_Print.UseVisualStyleBackColor = True
        Me.Btn_Print.Visible = False
        '
        'Edit
        '
        Me.Edit.AutoSize = True
        Me.Edit.Location = New System.Drawing.Point(523, 41)
        Me.Edit.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Edit.Name = "Edit"
        Me.Edit.Size = New System.Drawing.Size(0, 19)
        Me.Edit.TabIndex = 4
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
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_Group, Me.Cln_nameGroup, Me.Cln_IdGroupTwo, Me.Cln_Az, Me.Cln_Ta, Me.Cln_Discount, Me.ClnDate1, Me.ClnDate2, Me.ClnActiveDate, Me.Cln_Active, Me.Cln_idGroupOne})
        Me.DGV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV.Location = New System.Drawing.Point(4, 26)
        Me.DGV.Margin = New System.Windows.Forms.Padding(4)
        Me.DGV.MultiSelect = False
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        Me.DGV.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV.RowHeadersDefaultCellStyle = DataGridViewCellStyle8
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DGV.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.DGV.Size = New System.Drawing.Size(729, 469)
        Me.DGV.TabIndex = 27
        '
        'GroupBox8
        '
        Me.GroupBox8.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox8.Controls.Add(Me.DGV)
        Me.GroupBox8.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GroupBox8.Location = New System.Drawing.Point(503, 77)
        Me.GroupBox8.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox8.Size = New System.Drawing.Size(737, 499)
        Me.GroupBox8.TabIndex = 30
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "کالا و گروه"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.DGV1)
        Me.GroupBox1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBox1.Location = New System.Drawing.Point(5, 77)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox1.Size = New System.Drawing.Size(493, 499)
        Me.GroupBox1.TabIndex = 31
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "کالاهایی که شامل تخفیف گروهی نمیشوند"
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToDeleteRows = False
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_id, Me.Cln_name, Me.Cln_GroupOne, Me.Cln_GroupTwo, Me.Cln_IdKala})
        Me.DGV1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV1.Location = New System.Drawing.Point(4, 26)
        Me.DGV1.Margin = New System.Windows.Forms.Padding(4)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DGV1.Size = New System.Drawing.Size(485, 469)
        Me.DGV1.TabIndex = 0
        '
        'Btn_New2
        '
        Me.Btn_New2.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Btn_New2.Location = New System.Drawing.Point(384, 26)
        Me.Btn_New2.Margin = New System.Windows.Forms.Padding(4)
        Me.Btn_New2.Name = "Btn_New2"
        Me.Btn_New2.Size = New System.Drawing.Size(99, 30)
        Me.Btn_New2.TabIndex = 32
        Me.Btn_New2.Text = "افزودن"
        Me.Btn_New2.UseVisualStyleBackColor = True
        '
        'Btn_del2
        '
        Me.Btn_del2.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Btn_del2.Location = New System.Drawing.Point(283, 26)
        Me.Btn_del2.Margin = New System.Windows.Forms.Padding(4)
        Me.Btn_del2.Name = "Btn_del2"
        Me.Btn_del2.Size = New System.Drawing.Size(99, 30)
        Me.Btn_del2.TabIndex = 33
        Me.Btn_del2.Text = "حذف"
        Me.Btn_del2.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.Btn_Print)
        Me.GroupBox2.Controls.Add(Me.Btn_Delete)
        Me.GroupBox2.Controls.Add(Me.Btn_Edit)
        Me.GroupBox2.Controls.Add(Me.Btn_new)
        Me.GroupBox2.Location = New System.Drawing.Point(503, 5)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox2.Size = New System.Drawing.Size(737, 70)
        Me.GroupBox2.TabIndex = 38
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "عملیات"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Btn_del2)
        Me.GroupBox3.Controls.Add(Me.Btn_New2)
        Me.GroupBox3.Location = New System.Drawing.Point(5, 5)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox3.Size = New System.Drawing.Size(493, 70)
        Me.GroupBox3.TabIndex = 39
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "عملیات"
        '
        'Cln_id
        '
        Me.Cln_id.DataPropertyName = "IdKala"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Cln_id.DefaultCellStyle = DataGridViewCellStyle3
        Me.Cln_id.HeaderText = "ردیف"
        Me.Cln_id.Name = "Cln_id"
        Me.Cln_id.Visible = False
        Me.Cln_id.Width = 50
        '
        'Cln_name
        '
        Me.Cln_name.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Cln_name.DataPropertyName = "Name_kala"
        Me.Cln_name.HeaderText = "نام کالا"
        Me.Cln_name.Name = "Cln_name"
        '
        'Cln_GroupOne
        '
        Me.Cln_GroupOne.DataPropertyName = "Name_groupOne"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Cln_GroupOne.DefaultCellStyle = DataGridViewCellStyle5
        Me.Cln_GroupOne.HeaderText = "گروه اصلی"
        Me.Cln_GroupOne.Name = "Cln_GroupOne"
        Me.Cln_GroupOne.Width = 145
        '
        'Cln_GroupTwo
        '
        Me.Cln_GroupTwo.DataPropertyName = "Name_grouptwo"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Cln_GroupTwo.DefaultCellStyle = DataGridViewCellStyle4
        Me.Cln_GroupTwo.HeaderText = "گروه فرعی"
        Me.Cln_GroupTwo.Name = "Cln_GroupTwo"
        Me.Cln_GroupTwo.Width = 145
        '
        'Cln_IdKala
        '
        Me.Cln_IdKala.DataPropertyName = "Id_Kala"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Cln_IdKala.DefaultCellStyle = DataGridViewCellStyle14
        Me.Cln_IdKala.HeaderText = "کد کالا"
        Me.Cln_IdKala.Name = "Cln_idKala"
        Me.Cln_IdKala.Visible = False
        '
        'Cln_Group
        '
        Me.Cln_Group.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Cln_Group.DataPropertyName = "name_GroupOne"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Cln_Group.DefaultCellStyle = DataGridViewCellStyle10
        Me.Cln_Group.HeaderText = "گروه اصلی"
        Me.Cln_Group.Name = "Cln_Group"
        Me.Cln_Group.ReadOnly = True
        '
        'Cln_nameGroup
        '
        Me.Cln_nameGroup.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Cln_nameGroup.DataPropertyName = "Name_groupTwo"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Cln_nameGroup.DefaultCellStyle = DataGridViewCellStyle6
        Me.Cln_nameGroup.HeaderText = "گروه فرعی"
        Me.Cln_nameGroup.Name = "Cln_nameGroup"
        Me.Cln_nameGroup.ReadOnly = True
        '
        'Cln_IdGroupTwo
        '
        Me.Cln_IdGroupTwo.DataPropertyName = "Id_GroupTwo"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.Format = "N0"
        DataGridViewCellStyle7.NullValue = Nothing
        Me.Cln_IdGroupTwo.DefaultCellStyle = DataGridViewCellStyle7
        Me.Cln_IdGroupTwo.HeaderText = "کد گروه فرعی"
        Me.Cln_IdGroupTwo.Name = "Cln_IdGroupTwo"
        Me.Cln_IdGroupTwo.ReadOnly = True
        Me.Cln_IdGroupTwo.Visible = False
        '
        'Cln_Az
        '
        Me.Cln_Az.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Cln_Az.DataPropertyName = "S_range"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.Format = "N0"
        Me.Cln_Az.DefaultCellStyle = DataGridViewCellStyle11
        Me.Cln_Az.HeaderText = "از مبلغ"
        Me.Cln_Az.Name = "Cln_az"
        Me.Cln_Az.ReadOnly = True
        '
        'Cln_Ta
        '
        Me.Cln_Ta.DataPropertyName = "E_range"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle16.Format = "N0"
        Me.Cln_Ta.DefaultCellStyle = DataGridViewCellStyle16
        Me.Cln_Ta.HeaderText = "تا مبلغ"
        Me.Cln_Ta.Name = "Cln_ta"
        Me.Cln_Ta.ReadOnly = True
        '
        'Cln_Discount
        '
        Me.Cln_Discount.DataPropertyName = "Discount"
        Me.Cln_Discount.HeaderText = "تخفیف %"
        Me.Cln_Discount.Name = "Cln_Discount"
        Me.Cln_Discount.ReadOnly = True
        Me.Cln_Discount.Width = 75
        '
        'ClnDate1
        '
        Me.ClnDate1.DataPropertyName = "Date1"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ClnDate1.DefaultCellStyle = DataGridViewCellStyle12
        Me.ClnDate1.HeaderText = "از تاریخ"
        Me.ClnDate1.Name = "ClnDate1"
        Me.ClnDate1.ReadOnly = True
        Me.ClnDate1.Width = 80
        '
        'ClnDate2
        '
        Me.ClnDate2.DataPropertyName = "Date2"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ClnDate2.DefaultCellStyle = DataGridViewCellStyle13
        Me.ClnDate2.HeaderText = "تا تاریخ"
        Me.ClnDate2.Name = "ClnDate2"
        Me.ClnDate2.ReadOnly = True
        Me.ClnDate2.Width = 80
        '
        'ClnActiveDate
        '
        Me.ClnActiveDate.DataPropertyName = "ActiveDate"
        Me.ClnActiveDate.HeaderText = "ClnActiveDate"
        Me.ClnActiveDate.Name = "ClnActiveDate"
        Me.ClnActiveDate.ReadOnly = True
        Me.ClnActiveDate.Visible = False
        '
        'Cln_Active
        '
        Me.Cln_Active.DataPropertyName = "Active"
        Me.Cln_Active.HeaderText = "فعال"
        Me.Cln_Active.Name = "Cln_Active"
        Me.Cln_Active.ReadOnly = True
        Me.Cln_Active.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Cln_Active.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Cln_Active.Width = 40
        '
        'Cln_idGroupOne
        '
        Me.Cln_idGroupOne.DataPropertyName = "Id_GroupOne"
        Me.Cln_idGroupOne.HeaderText = "Cln_idGroupOne"
        Me.Cln_idGroupOne.Name = "Cln_idGroupOne"
        Me.Cln_idGroupOne.ReadOnly = True
        Me.Cln_idGroupOne.Visible = False
        '
        'Frm_GroupKalaPromotion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1246, 582)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.Edit)
        Me.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Bold)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Frm_GroupKalaPromotion"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "گروه کالایی و قیمت ویژه"
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Btn_new As System.Windows.Forms.Button
    Friend WithEvents Btn_Edit As System.Windows.Forms.Button
    Friend WithEvents Btn_Delete As System.Windows.Forms.Button
    Friend WithEvents Btn_Print As System.Windows.Forms.Button
    Friend WithEvents Edit As System.Windows.Forms.Label
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents Btn_New2 As System.Windows.Forms.Button
    Friend WithEvents Btn_del2 As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Cln_id As DataGridViewTextBoxColumn
    Friend WithEvents Cln_name As DataGridViewTextBoxColumn
    Friend WithEvents Cln_GroupOne As DataGridViewTextBoxColumn
    Friend WithEvents Cln_GroupTwo As DataGridViewTextBoxColumn
    Friend WithEvents Cln_IdKala As DataGridViewTextBoxColumn
    Friend WithEvents Cln_Group As DataGridViewTextBoxColumn
    Friend WithEvents Cln_nameGroup As DataGridViewTextBoxColumn
    Friend WithEvents Cln_IdGroupTwo As DataGridViewTextBoxColumn
    Friend WithEvents Cln_Az As DataGridViewTextBoxColumn
    Friend WithEvents Cln_Ta As DataGridViewTextBoxColumn
    Friend WithEvents Cln_Discount As DataGridViewTextBoxColumn
    Friend WithEvents ClnDate1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnDate2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnActiveDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Active As DataGridViewCheckBoxColumn
    Friend WithEvents Cln_idGroupOne As DataGridViewTextBoxColumn
End Class
