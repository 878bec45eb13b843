<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSettingTransferToTaxPeriod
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmSettingTransferToTaxPeriod))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CmbPeriod = New System.Windows.Forms.ComboBox()
        Me.CmbAccount = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.BtnConnect = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxtAddress = New System.Windows.Forms.TextBox()
        Me.BtnEdit = New System.Windows.Forms.Button()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.GrpBTransfer = New System.Windows.Forms.GroupBox()
        Me.RdBtnCopy = New System.Windows.Forms.RadioButton()
        Me.RdBtnInsert = New System.Windows.Forms.RadioButton()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GrpBTransfer.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CmbPeriod)
        Me.GroupBox1.Controls.Add(Me.CmbAccount)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Enabled = False
        Me.GroupBox1.Location = New System.Drawing.Point(7, 77)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox1.Size = New System.Drawing.Size(365, 100)
        Me.GroupBox1.TabIndex = 11
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "مشخصات دوره"
        '
        'CmbPeriod
        '
        Me.CmbPeriod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbPeriod.FormattingEnabled = True
        Me.CmbPeriod.Location = New System.Drawing.Point(16, 61)
        Me.CmbPeriod.Name = "CmbPeriod"
        Me.CmbPeriod.Size = New System.Drawing.Size(263, 27)
        Me.CmbPeriod.TabIndex = 3
        '
        'CmbAccount
        '
        Me.CmbAccount.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbAccount.FormattingEnabled = True
        Me.CmbAccount.Location = New System.Drawing.Point(16, 28)
        Me.CmbAccount.Name = "CmbAccount"
        Me.CmbAccount.Size = New System.Drawing.Size(263, 27)
        Me.CmbAccount.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(283, 31)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(66, 19)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "نام حسابداری"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(302, 64)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(51, 19)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "دوره مالی"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.BtnConnect)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.TxtAddress)
        Me.GroupBox2.Location = New System.Drawing.Point(7, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox2.Size = New System.Drawing.Size(365, 72)
        Me.GroupBox2.TabIndex = 10
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "آدرس سرور"
        '
        'BtnConnect
        '
        Me.BtnConnect.Location = New System.Drawing.Point(16, 26)
        Me.BtnConnect.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.BtnConnect.Name = "BtnConnect"
        Me.BtnConnect.Size = New System.Drawing.Size(44, 28)
        Me.BtnConnect.TabIndex = 1
        Me.BtnConnect.Text = "اتصال"
        Me.BtnConnect.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(293, 30)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(61, 19)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "آدرس (IP)"
        '
        'TxtAddress
        '
        Me.TxtAddress.Location = New System.Drawing.Point(66, 27)
        Me.TxtAddress.MaxLength = 100
        Me.TxtAddress.Name = "TxtAddress"
        Me.TxtAddress.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtAddress.Size = New System.Drawing.Size(213, 27)
        Me.TxtAddress.TabIndex = 0
        '
        'BtnEdit
        '
        Me.BtnEdit.Location = New System.Drawing.Point(307, 201)
        Me.BtnEdit.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.BtnEdit.Name = "BtnEdit"
        Me.BtnEdit.Size = New System.Drawing.Size(63, 28)
        Me.BtnEdit.TabIndex = 12
        Me.BtnEdit.Text = "ویرایش"
        Me.BtnEdit.UseVisualStyleBackColor = True
        '
        'BtnSave
        '
        Me.BtnSave.Enabled = False
        Me.BtnSave.Location = New System.Drawing.Point(180, 201)
        Me.BtnSave.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(63, 28)
        Me.BtnSave.TabIndex = 13
        Me.BtnSave.Text = "ذخیره"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'BtnCancel
        '
        Me.BtnCancel.Enabled = False
        Me.BtnCancel.Location = New System.Drawing.Point(243, 201)
        Me.BtnCancel.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(63, 28)
        Me.BtnCancel.TabIndex = 14
        Me.BtnCancel.Text = "انصراف"
        Me.BtnCancel.UseVisualStyleBackColor = True
        '
        'GrpBTransfer
        '
        Me.GrpBTransfer.Controls.Add(Me.RdBtnCopy)
        Me.GrpBTransfer.Controls.Add(Me.RdBtnInsert)
        Me.GrpBTransfer.Location = New System.Drawing.Point(7, 183)
        Me.GrpBTransfer.Name = "GrpBTransfer"
        Me.GrpBTransfer.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GrpBTransfer.Size = New System.Drawing.Size(126, 46)
        Me.GrpBTransfer.TabIndex = 124
        Me.GrpBTransfer.TabStop = False
        Me.GrpBTransfer.Text = "شیوه انتقال"
        '
        'RdBtnCopy
        '
        Me.RdBtnCopy.AutoSize = True
        Me.RdBtnCopy.Location = New System.Drawing.Point(57, 17)
        Me.RdBtnCopy.Name = "RdBtnCopy"
        Me.RdBtnCopy.Size = New System.Drawing.Size(43, 23)
        Me.RdBtnCopy.TabIndex = 1
        Me.RdBtnCopy.Text = "کپی"
        Me.RdBtnCopy.UseVisualStyleBackColor = True
        '
        'RdBtnInsert
        '
        Me.RdBtnInsert.AutoSize = True
        Me.RdBtnInsert.Checked = True
        Me.RdBtnInsert.Location = New System.Drawing.Point(5, 17)
        Me.RdBtnInsert.Name = "RdBtnInsert"
        Me.RdBtnInsert.Size = New System.Drawing.Size(46, 23)
        Me.RdBtnInsert.TabIndex = 0
        Me.RdBtnInsert.TabStop = True
        Me.RdBtnInsert.Text = "درج"
        Me.RdBtnInsert.UseVisualStyleBackColor = True
        '
        'FrmSettingTransferToTaxPeriod
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(379, 233)
        Me.Controls.Add(Me.GrpBTransfer)
        Me.Controls.Add(Me.BtnCancel)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.BtnEdit)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "FrmSettingTransferToTaxPeriod"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "تنظیمات انتقال اسناد به دوره مالیاتی"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GrpBTransfer.ResumeLayout(False)
        Me.GrpBTransfer.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CmbPeriod As System.Windows.Forms.ComboBox
    Friend WithEvents CmbAccount As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnConnect As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtAddress As System.Windows.Forms.TextBox
    Friend WithEvents BtnEdit As System.Windows.Forms.Button
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
    Friend WithEvents GrpBTransfer As System.Windows.Forms.GroupBox
    Friend WithEvents RdBtnCopy As System.Windows.Forms.RadioButton
    Friend WithEvents RdBtnInsert As System.Windows.Forms.RadioButton
End Class
