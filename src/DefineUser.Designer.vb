<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DefineUser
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
        Me.LblNam = New System.Windows.Forms.Label()
        Me.TxtNam = New System.Windows.Forms.TextBox()
        Me.LblPass = New System.Windows.Forms.Label()
        Me.TxtPass = New System.Windows.Forms.TextBox()
        Me.LblPass2 = New System.Windows.Forms.Label()
        Me.TxtPass2 = New System.Windows.Forms.TextBox()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LblNam
        '
        Me.LblNam.AutoSize = True
        Me.LblNam.Location = New System.Drawing.Point(12, 18)
        Me.LblNam.Name = "LblNam"
        Me.LblNam.Text = "نام کاربری :"
        '
        'TxtNam
        '
        Me.TxtNam.Location = New System.Drawing.Point(110, 15)
        Me.TxtNam.Name = "TxtNam"
        Me.TxtNam.Size = New System.Drawing.Size(200, 21)
        Me.TxtNam.TabIndex = 0
        '
        'LblPass
        '
        Me.LblPass.AutoSize = True
        Me.LblPass.Location = New System.Drawing.Point(12, 50)
        Me.LblPass.Name = "LblPass"
        Me.LblPass.Text = "رمز عبور جدید :"
        '
        'TxtPass
        '
        Me.TxtPass.Location = New System.Drawing.Point(110, 47)
        Me.TxtPass.Name = "TxtPass"
        Me.TxtPass.Size = New System.Drawing.Size(200, 21)
        Me.TxtPass.TabIndex = 1
        Me.TxtPass.UseSystemPasswordChar = True
        '
        'LblPass2
        '
        Me.LblPass2.AutoSize = True
        Me.LblPass2.Location = New System.Drawing.Point(12, 82)
        Me.LblPass2.Name = "LblPass2"
        Me.LblPass2.Text = "تکرار رمز عبور :"
        '
        'TxtPass2
        '
        Me.TxtPass2.Location = New System.Drawing.Point(110, 79)
        Me.TxtPass2.Name = "TxtPass2"
        Me.TxtPass2.Size = New System.Drawing.Size(200, 21)
        Me.TxtPass2.TabIndex = 2
        Me.TxtPass2.UseSystemPasswordChar = True
        '
        'BtnSave
        '
        Me.BtnSave.Location = New System.Drawing.Point(110, 115)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(100, 30)
        Me.BtnSave.TabIndex = 3
        Me.BtnSave.Text = "ذخیره (F5)"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'BtnCancel
        '
        Me.BtnCancel.Location = New System.Drawing.Point(220, 115)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(100, 30)
        Me.BtnCancel.TabIndex = 4
        Me.BtnCancel.Text = "انصراف (Esc)"
        Me.BtnCancel.UseVisualStyleBackColor = True
        '
        'DefineUser
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(330, 160)
        Me.Controls.Add(Me.LblNam)
        Me.Controls.Add(Me.TxtNam)
        Me.Controls.Add(Me.LblPass)
        Me.Controls.Add(Me.TxtPass)
        Me.Controls.Add(Me.LblPass2)
        Me.Controls.Add(Me.TxtPass2)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.BtnCancel)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DefineUser"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "حساب کاربری"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblNam As System.Windows.Forms.Label
    Friend WithEvents TxtNam As System.Windows.Forms.TextBox
    Friend WithEvents LblPass As System.Windows.Forms.Label
    Friend WithEvents TxtPass As System.Windows.Forms.TextBox
    Friend WithEvents LblPass2 As System.Windows.Forms.Label
    Friend WithEvents TxtPass2 As System.Windows.Forms.TextBox
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
End Class
