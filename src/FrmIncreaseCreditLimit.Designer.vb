<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmIncreaseCreditLimit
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmIncreaseCreditLimit))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.FarsiDateTa = New FarsiDate.FarsiDate()
        Me.FarsiDateAz = New FarsiDate.FarsiDate()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.BtnCreateCode = New System.Windows.Forms.Button()
        Me.TxtCode = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtVisitorName = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtIdVisitor = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.Cln_VisitorName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_UserName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Code = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_AzDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Ta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_IdVisitor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TxtId = New System.Windows.Forms.TextBox()
        Me.BtnEdit = New System.Windows.Forms.Button()
        Me.BtnNew = New System.Windows.Forms.Button()
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnDelete = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.FarsiDateTa)
        Me.GroupBox1.Controls.Add(Me.FarsiDateAz)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.BtnCreateCode)
        Me.GroupBox1.Controls.Add(Me.TxtCode)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.TxtVisitorName)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.TxtIdVisitor)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(549, 109)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'FarsiDateTa
        '
        Me.FarsiDateTa.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FarsiDateTa.Enabled = False
        Me.FarsiDateTa.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FarsiDateTa.Location = New System.Drawing.Point(89, 61)
        Me.FarsiDateTa.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FarsiDateTa.Name = "FarsiDateTa"
        Me.FarsiDateTa.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.FarsiDateTa.Size = New System.Drawing.Size(150, 29)
        Me.FarsiDateTa.TabIndex = 33
        Me.FarsiDateTa.ThisText = Nothing
        '
        'FarsiDateAz
        '
        Me.FarsiDateAz.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FarsiDateAz.Enabled = False
        Me.FarsiDateAz.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FarsiDateAz.Location = New System.Drawing.Point(347, 61)
        Me.FarsiDateAz.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FarsiDateAz.Name = "FarsiDateAz"
        Me.FarsiDateAz.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.FarsiDateAz.Size = New System.Drawing.Size(150, 29)
        Me.FarsiDateAz.TabIndex = 32
        Me.FarsiDateAz.ThisText = Nothing
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(313, 71)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(15, 19)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "تا"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(527, 65)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(16, 19)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "از"
        '
        'BtnCreateCode
        '
        Me.BtnCreateCode.Enabled = False
        Me.BtnCreateCode.Location = New System.Drawing.Point(6, 20)
        Me.BtnCreateCode.Name = "BtnCreateCode"
        Me.BtnCreateCode.Size = New System.Drawing.Size(77, 29)
        Me.BtnCreateCode.TabIndex = 4
        Me.BtnCreateCode.Text = "ساخت کد"
        Me.BtnCreateCode.UseVisualStyleBackColor = True
        '
        'TxtCode
        '
        Me.TxtCode.Enabled = False
        Me.TxtCode.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.TxtCode.Location = New System.Drawing.Point(89, 20)
        Me.TxtCode.Name = "TxtCode"
        Me.TxtCode.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtCode.Size = New System.Drawing.Size(150, 29)
        Me.TxtCode.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(245, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(83, 19)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "کد عبوری از اعتبار"
        '
        'TxtVisitorName
        '
        Me.TxtVisitorName.Enabled = False
        Me.TxtVisitorName.Location = New System.Drawing.Point(347, 20)
        Me.TxtVisitorName.Name = "TxtVisitorName"
        Me.TxtVisitorName.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtVisitorName.Size = New System.Drawing.Size(150, 27)
        Me.TxtVisitorName.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(503, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 19)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "ویزیتور"
        '
        'TxtIdVisitor
        '
        Me.TxtIdVisitor.Location = New System.Drawing.Point(393, 20)
        Me.TxtIdVisitor.Name = "TxtIdVisitor"
        Me.TxtIdVisitor.Size = New System.Drawing.Size(38, 27)
        Me.TxtIdVisitor.TabIndex = 2
        Me.TxtIdVisitor.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.DGV)
        Me.GroupBox2.Controls.Add(Me.TxtId)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 147)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(549, 517)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        '
        'DGV
        '
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_VisitorName, Me.Cln_UserName, Me.Cln_Code, Me.Cln_AzDate, Me.Cln_Ta, Me.Cln_Id, Me.Cln_IdVisitor})
        Me.DGV.Location = New System.Drawing.Point(6, 26)
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        Me.DGV.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DGV.Size = New System.Drawing.Size(537, 485)
        Me.DGV.TabIndex = 0
        '
        'Cln_VisitorName
        '
        Me.Cln_VisitorName.DataPropertyName = "VisitorName"
        Me.Cln_VisitorName.HeaderText = "ویزیتور"
        Me.Cln_VisitorName.Name = "Cln_VisitorName"
        Me.Cln_VisitorName.ReadOnly = True
        Me.Cln_VisitorName.Width = 110
        '
        'Cln_UserName
        '
        Me.Cln_UserName.DataPropertyName = "UserName"
        Me.Cln_UserName.HeaderText = "کاربر"
        Me.Cln_UserName.Name = "Cln_UserName"
        Me.Cln_UserName.ReadOnly = True
        Me.Cln_UserName.Width = 110
        '
        'Cln_Code
        '
        Me.Cln_Code.DataPropertyName = "DisableCode"
        Me.Cln_Code.HeaderText = "کد تخفیف"
        Me.Cln_Code.Name = "Cln_Code"
        Me.Cln_Code.ReadOnly = True
        Me.Cln_Code.Width = 103
        '
        'Cln_AzDate
        '
        Me.Cln_AzDate.DataPropertyName = "StartDate"
        Me.Cln_AzDate.HeaderText = "از"
        Me.Cln_AzDate.Name = "Cln_AzDate"
        Me.Cln_AzDate.ReadOnly = True
        Me.Cln_AzDate.Width = 85
        '
        'Cln_Ta
        '
        Me.Cln_Ta.DataPropertyName = "EndDate"
        Me.Cln_Ta.HeaderText = "تا"
        Me.Cln_Ta.Name = "Cln_Ta"
        Me.Cln_Ta.ReadOnly = True
        Me.Cln_Ta.Width = 85
        '
        'Cln_Id
        '
        Me.Cln_Id.DataPropertyName = "Id"
        Me.Cln_Id.HeaderText = "Id"
        Me.Cln_Id.Name = "Cln_Id"
        Me.Cln_Id.ReadOnly = True
        Me.Cln_Id.Visible = False
        '
        'Cln_IdVisitor
        '
        Me.Cln_IdVisitor.DataPropertyName = "IdVisitor"
        Me.Cln_IdVisitor.HeaderText = "IdVisitor"
        Me.Cln_IdVisitor.Name = "Cln_IdVisitor"
        Me.Cln_IdVisitor.ReadOnly = True
        Me.Cln_IdVisitor.Visible = False
        '
        'TxtId
        '
        Me.TxtId.Location = New System.Drawing.Point(281, 97)
        Me.TxtId.Name = "TxtId"
        Me.TxtId.Size = New System.Drawing.Size(37, 27)
        Me.TxtId.TabIndex = 1
        Me.TxtId.Visible = False
        '
        'BtnEdit
        '
        Me.BtnEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnEdit.Location = New System.Drawing.Point(349, 118)
        Me.BtnEdit.Name = "BtnEdit"
        Me.BtnEdit.Size = New System.Drawing.Size(93, 32)
        Me.BtnEdit.TabIndex = 9
        Me.BtnEdit.Text = "ویرایش"
        Me.BtnEdit.UseVisualStyleBackColor = True
        '
        'BtnNew
        '
        Me.BtnNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnNew.Location = New System.Drawing.Point(442, 118)
        Me.BtnNew.Name = "BtnNew"
        Me.BtnNew.Size = New System.Drawing.Size(87, 32)
        Me.BtnNew.TabIndex = 10
        Me.BtnNew.Text = "جدید"
        Me.BtnNew.UseVisualStyleBackColor = True
        '
        'BtnCancel
        '
        Me.BtnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnCancel.Enabled = False
        Me.BtnCancel.Location = New System.Drawing.Point(161, 118)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(93, 32)
        Me.BtnCancel.TabIndex = 11
        Me.BtnCancel.Text = "انصراف"
        Me.BtnCancel.UseVisualStyleBackColor = True
        '
        'BtnSave
        '
        Me.BtnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSave.Enabled = False
        Me.BtnSave.Location = New System.Drawing.Point(256, 118)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(93, 32)
        Me.BtnSave.TabIndex = 12
        Me.BtnSave.Text = "ثبت"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'BtnDelete
        '
        Me.BtnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnDelete.Location = New System.Drawing.Point(74, 118)
        Me.BtnDelete.Name = "BtnDelete"
        Me.BtnDelete.Size = New System.Drawing.Size(87, 32)
        Me.BtnDelete.TabIndex = 13
        Me.BtnDelete.Text = "حذف"
        Me.BtnDelete.UseVisualStyleBackColor = True
        '
        'FrmIncreaseCreditLimit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(569, 676)
        Me.Controls.Add(Me.BtnDelete)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.BtnCancel)
        Me.Controls.Add(Me.BtnEdit)
        Me.Controls.Add(Me.BtnNew)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "FrmIncreaseCreditLimit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "کد تخفیفی عبوری از اعتبار"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents BtnCreateCode As System.Windows.Forms.Button
    Friend WithEvents TxtCode As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtVisitorName As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents FarsiDateTa As FarsiDate.FarsiDate
    Friend WithEvents FarsiDateAz As FarsiDate.FarsiDate
    Friend WithEvents BtnEdit As System.Windows.Forms.Button
    Friend WithEvents BtnNew As System.Windows.Forms.Button
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents BtnDelete As System.Windows.Forms.Button
    Friend WithEvents TxtIdVisitor As System.Windows.Forms.TextBox
    Friend WithEvents TxtId As System.Windows.Forms.TextBox
    Friend WithEvents Cln_VisitorName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_UserName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Code As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_AzDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Ta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_IdVisitor As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
