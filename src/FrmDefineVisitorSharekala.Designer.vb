<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDefineVisitorSharekala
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
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmDefineVisitorSharekala))
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.Cln_Idvisitor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Nam = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_DateEXP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BtnAdd = New System.Windows.Forms.Button()
        Me.DGV2 = New System.Windows.Forms.DataGridView()
        Me.Cln_Idkala = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Namekala = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Darsad_share = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Kol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Joz = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Number_Share = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cln_TypecreditName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Typecredit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Idvisitor2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Dk = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_DK_KOL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_DK_JOZ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BtnDelkala = New System.Windows.Forms.Button()
        Me.BtndelVisitor = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Btnedit = New System.Windows.Forms.Button()
        Me.BtnSelect = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.LblUserRVisitor = New System.Windows.Forms.Label()
        Me.GroupBox8.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGV2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox8
        '
        Me.GroupBox8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox8.Controls.Add(Me.DGV)
        Me.GroupBox8.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GroupBox8.Location = New System.Drawing.Point(732, 79)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox8.Size = New System.Drawing.Size(337, 460)
        Me.GroupBox8.TabIndex = 52
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "ویزیتور"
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
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_Idvisitor, Me.Cln_Nam, Me.Cln_DateEXP})
        Me.DGV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV.Location = New System.Drawing.Point(3, 25)
        Me.DGV.MultiSelect = False
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        Me.DGV.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DGV.Size = New System.Drawing.Size(331, 432)
        Me.DGV.TabIndex = 27
        '
        'Cln_Idvisitor
        '
        Me.Cln_Idvisitor.DataPropertyName = "Idvisitor"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Cln_Idvisitor.DefaultCellStyle = DataGridViewCellStyle2
        Me.Cln_Idvisitor.HeaderText = "کد "
        Me.Cln_Idvisitor.Name = "Cln_Idvisitor"
        Me.Cln_Idvisitor.ReadOnly = True
        Me.Cln_Idvisitor.Width = 40
        '
        'Cln_Nam
        '
        Me.Cln_Nam.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Cln_Nam.DataPropertyName = "Nam"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Cln_Nam.DefaultCellStyle = DataGridViewCellStyle3
        Me.Cln_Nam.HeaderText = "ویزیتور"
        Me.Cln_Nam.Name = "Cln_Nam"
        Me.Cln_Nam.ReadOnly = True
        '
        'Cln_DateEXP
        '
        Me.Cln_DateEXP.DataPropertyName = "DateEXP"
        Me.Cln_DateEXP.HeaderText = "تاریخ انقضا"
        Me.Cln_DateEXP.Name = "Cln_DateEXP"
        Me.Cln_DateEXP.ReadOnly = True
        Me.Cln_DateEXP.Width = 80
        '
        'BtnAdd
        '
        Me.BtnAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnAdd.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnAdd.Location = New System.Drawing.Point(941, 27)
        Me.BtnAdd.Name = "BtnAdd"
        Me.BtnAdd.Size = New System.Drawing.Size(111, 30)
        Me.BtnAdd.TabIndex = 49
        Me.BtnAdd.Text = "جدید"
        Me.BtnAdd.UseVisualStyleBackColor = True
        '
        'DGV2
        '
        Me.DGV2.AllowUserToAddRows = False
        Me.DGV2.AllowUserToDeleteRows = False
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DGV2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_Idkala, Me.Cln_Namekala, Me.Cln_Darsad_share, Me.Cln_Kol, Me.Cln_Joz, Me.Cln_Number_Share, Me.cln_TypecreditName, Me.Cln_Typecredit, Me.Cln_Idvisitor2, Me.Cln_Dk, Me.Cln_DK_KOL, Me.Cln_DK_JOZ, Me.Cln_Id})
        Me.DGV2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV2.Location = New System.Drawing.Point(3, 25)
        Me.DGV2.MultiSelect = False
        Me.DGV2.Name = "DGV2"
        Me.DGV2.ReadOnly = True
        Me.DGV2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DGV2.Size = New System.Drawing.Size(716, 431)
        Me.DGV2.TabIndex = 27
        '
        'Cln_Idkala
        '
        Me.Cln_Idkala.DataPropertyName = "Idkala"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Cln_Idkala.DefaultCellStyle = DataGridViewCellStyle5
        Me.Cln_Idkala.HeaderText = "کدکالا"
        Me.Cln_Idkala.Name = "Cln_Idkala"
        Me.Cln_Idkala.ReadOnly = True
        Me.Cln_Idkala.Width = 65
        '
        'Cln_Namekala
        '
        Me.Cln_Namekala.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Cln_Namekala.DataPropertyName = "Namekala"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Cln_Namekala.DefaultCellStyle = DataGridViewCellStyle6
        Me.Cln_Namekala.HeaderText = "کالا"
        Me.Cln_Namekala.Name = "Cln_Namekala"
        Me.Cln_Namekala.ReadOnly = True
        '
        'Cln_Darsad_share
        '
        Me.Cln_Darsad_share.DataPropertyName = "Darsad_share"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Cln_Darsad_share.DefaultCellStyle = DataGridViewCellStyle7
        Me.Cln_Darsad_share.HeaderText = "درصد سهمیه"
        Me.Cln_Darsad_share.Name = "Cln_Darsad_share"
        Me.Cln_Darsad_share.ReadOnly = True
        Me.Cln_Darsad_share.Width = 65
        '
        'Cln_Kol
        '
        Me.Cln_Kol.DataPropertyName = "Kol"
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.MistyRose
        Me.Cln_Kol.DefaultCellStyle = DataGridViewCellStyle8
        Me.Cln_Kol.HeaderText = "کل"
        Me.Cln_Kol.Name = "Cln_Kol"
        Me.Cln_Kol.ReadOnly = True
        Me.Cln_Kol.Width = 60
        '
        'Cln_Joz
        '
        Me.Cln_Joz.DataPropertyName = "Joz"
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.MistyRose
        Me.Cln_Joz.DefaultCellStyle = DataGridViewCellStyle9
        Me.Cln_Joz.HeaderText = "جزء"
        Me.Cln_Joz.Name = "Cln_Joz"
        Me.Cln_Joz.ReadOnly = True
        Me.Cln_Joz.Width = 65
        '
        'Cln_Number_Share
        '
        Me.Cln_Number_Share.DataPropertyName = "Number_share"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.MistyRose
        Me.Cln_Number_Share.DefaultCellStyle = DataGridViewCellStyle10
        Me.Cln_Number_Share.HeaderText = "تعداد سهمیه"
        Me.Cln_Number_Share.Name = "Cln_Number_share"
        Me.Cln_Number_Share.ReadOnly = True
        Me.Cln_Number_Share.Width = 65
        '
        'cln_TypecreditName
        '
        Me.cln_TypecreditName.DataPropertyName = "TypecreditName"
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.Black
        Me.cln_TypecreditName.DefaultCellStyle = DataGridViewCellStyle11
        Me.cln_TypecreditName.HeaderText = "سطح اعتبار"
        Me.cln_TypecreditName.Name = "cln_TypecreditName"
        Me.cln_TypecreditName.ReadOnly = True
        Me.cln_TypecreditName.Width = 70
        '
        'Cln_Typecredit
        '
        Me.Cln_Typecredit.DataPropertyName = "Typecredit"
        Me.Cln_Typecredit.HeaderText = "Typecredit"
        Me.Cln_Typecredit.Name = "Cln_Typecredit"
        Me.Cln_Typecredit.ReadOnly = True
        Me.Cln_Typecredit.Visible = False
        '
        'Cln_Idvisitor2
        '
        Me.Cln_Idvisitor2.DataPropertyName = "Idvisitor"
        Me.Cln_Idvisitor2.HeaderText = "Idvisitor"
        Me.Cln_Idvisitor2.Name = "Cln_Idvisitor2"
        Me.Cln_Idvisitor2.ReadOnly = True
        Me.Cln_Idvisitor2.Visible = False
        '
        'Cln_Dk
        '
        Me.Cln_Dk.DataPropertyName = "Dk"
        Me.Cln_Dk.HeaderText = "Dk"
        Me.Cln_Dk.Name = "Cln_Dk"
        Me.Cln_Dk.ReadOnly = True
        Me.Cln_Dk.Visible = False
        '
        'Cln_DK_KOL
        '
        Me.Cln_DK_KOL.DataPropertyName = "DK_KOL"
        Me.Cln_DK_KOL.HeaderText = "DK_KOL"
        Me.Cln_DK_KOL.Name = "Cln_DK_KOL"
        Me.Cln_DK_KOL.ReadOnly = True
        Me.Cln_DK_KOL.Visible = False
        '
        'Cln_DK_JOZ
        '
        Me.Cln_DK_JOZ.DataPropertyName = "DK_JOZ"
        Me.Cln_DK_JOZ.HeaderText = "DK_JOZ"
        Me.Cln_DK_JOZ.Name = "Cln_DK_JOZ"
        Me.Cln_DK_JOZ.ReadOnly = True
        Me.Cln_DK_JOZ.Visible = False
        '
        'Cln_Id
        '
        Me.Cln_Id.DataPropertyName = "Id"
        Me.Cln_Id.HeaderText = "Id"
        Me.Cln_Id.Name = "Cln_Id"
        Me.Cln_Id.ReadOnly = True
        Me.Cln_Id.Visible = False
        '
        'BtnDelkala
        '
        Me.BtnDelkala.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnDelkala.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnDelkala.Location = New System.Drawing.Point(590, 27)
        Me.BtnDelkala.Name = "BtnDelkala"
        Me.BtnDelkala.Size = New System.Drawing.Size(111, 30)
        Me.BtnDelkala.TabIndex = 55
        Me.BtnDelkala.Text = "حذف کالا"
        Me.BtnDelkala.UseVisualStyleBackColor = True
        '
        'BtndelVisitor
        '
        Me.BtndelVisitor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtndelVisitor.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtndelVisitor.Location = New System.Drawing.Point(707, 27)
        Me.BtndelVisitor.Name = "BtndelVisitor"
        Me.BtndelVisitor.Size = New System.Drawing.Size(111, 30)
        Me.BtndelVisitor.TabIndex = 50
        Me.BtndelVisitor.Text = "حذف ویزیتور"
        Me.BtndelVisitor.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.DGV2)
        Me.GroupBox1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(4, 80)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox1.Size = New System.Drawing.Size(722, 459)
        Me.GroupBox1.TabIndex = 53
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "کالا"
        '
        'Btnedit
        '
        Me.Btnedit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Btnedit.Location = New System.Drawing.Point(824, 27)
        Me.Btnedit.Name = "Btnedit"
        Me.Btnedit.Size = New System.Drawing.Size(111, 30)
        Me.Btnedit.TabIndex = 51
        Me.Btnedit.Text = "ویرایش"
        Me.Btnedit.UseVisualStyleBackColor = True
        '
        'BtnSelect
        '
        Me.BtnSelect.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSelect.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSelect.Location = New System.Drawing.Point(941, 27)
        Me.BtnSelect.Name = "BtnSelect"
        Me.BtnSelect.Size = New System.Drawing.Size(111, 30)
        Me.BtnSelect.TabIndex = 57
        Me.BtnSelect.Text = "انتخاب"
        Me.BtnSelect.UseVisualStyleBackColor = True
        Me.BtnSelect.Visible = False
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(824, 27)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(111, 30)
        Me.btnCancel.TabIndex = 58
        Me.btnCancel.Text = "انصراف"
        Me.btnCancel.UseVisualStyleBackColor = True
        Me.btnCancel.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.LblUserRVisitor)
        Me.GroupBox2.Controls.Add(Me.BtnDelkala)
        Me.GroupBox2.Controls.Add(Me.btnCancel)
        Me.GroupBox2.Controls.Add(Me.BtnAdd)
        Me.GroupBox2.Controls.Add(Me.BtnSelect)
        Me.GroupBox2.Controls.Add(Me.Btnedit)
        Me.GroupBox2.Controls.Add(Me.BtndelVisitor)
        Me.GroupBox2.Location = New System.Drawing.Point(4, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox2.Size = New System.Drawing.Size(1065, 75)
        Me.GroupBox2.TabIndex = 59
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "عملیات"
        '
        'LblUserRVisitor
        '
        Me.LblUserRVisitor.AutoSize = True
        Me.LblUserRVisitor.ForeColor = System.Drawing.Color.DarkRed
        Me.LblUserRVisitor.Location = New System.Drawing.Point(8, 32)
        Me.LblUserRVisitor.Name = "LblUserRVisitor"
        Me.LblUserRVisitor.Size = New System.Drawing.Size(195, 21)
        Me.LblUserRVisitor.TabIndex = 60
        Me.LblUserRVisitor.Text = "اعمال رابطه کاربر و ویزیتور در این فرم "
        Me.LblUserRVisitor.Visible = False
        '
        'FrmDefineVisitorSharekala
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1076, 546)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "FrmDefineVisitorSharekala"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "سهمیه بندی ویزیتور _ کالا "
        Me.GroupBox8.ResumeLayout(False)
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGV2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents BtnAdd As System.Windows.Forms.Button
    Friend WithEvents DGV2 As System.Windows.Forms.DataGridView
    Friend WithEvents BtnDelkala As System.Windows.Forms.Button
    Friend WithEvents BtndelVisitor As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Btnedit As System.Windows.Forms.Button
    Friend WithEvents Cln_Idvisitor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Nam As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_DateEXP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Idkala As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Namekala As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Darsad_share As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Kol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Joz As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Number_Share As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cln_TypecreditName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Typecredit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Idvisitor2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Dk As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_DK_KOL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_DK_JOZ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BtnSelect As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents LblUserRVisitor As Label
End Class
