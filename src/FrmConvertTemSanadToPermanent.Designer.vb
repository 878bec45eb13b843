<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmConvertTemSanadToPermanent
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TxtDate = New System.Windows.Forms.TextBox()
        Me.Txtsanad = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.FarsiDate1 = New FarsiDate.FarsiDate()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.BtnConvertTempToPerm = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TxtDate)
        Me.GroupBox1.Controls.Add(Me.Txtsanad)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(300, 80)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "آخرین سند دائم"
        Me.TxtDate.Enabled = False
        Me.TxtDate.Location = New System.Drawing.Point(60, 48)
        Me.TxtDate.Name = "TxtDate"
        Me.TxtDate.ReadOnly = True
        Me.TxtDate.Size = New System.Drawing.Size(120, 21)
        Me.TxtDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Txtsanad.Enabled = False
        Me.Txtsanad.Location = New System.Drawing.Point(60, 20)
        Me.Txtsanad.Name = "Txtsanad"
        Me.Txtsanad.ReadOnly = True
        Me.Txtsanad.Size = New System.Drawing.Size(120, 21)
        Me.Txtsanad.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Label2.Location = New System.Drawing.Point(200, 51)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 13)
        Me.Label2.Text = "تاریخ:"
        Me.Label1.Location = New System.Drawing.Point(200, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 13)
        Me.Label1.Text = "شماره:"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.FarsiDate1)
        Me.GroupBox2.Controls.Add(Me.RadioButton1)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 92)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(300, 56)
        Me.GroupBox2.TabIndex = 5
        Me.GroupBox2.TabStop = False
        Me.FarsiDate1.Location = New System.Drawing.Point(60, 20)
        Me.FarsiDate1.Name = "FarsiDate1"
        Me.FarsiDate1.Size = New System.Drawing.Size(120, 21)
        Me.FarsiDate1.TabIndex = 1
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Location = New System.Drawing.Point(200, 20)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(80, 20)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "تا تاریخ"
        '
        'BtnConvertTempToPerm
        '
        Me.BtnConvertTempToPerm.Location = New System.Drawing.Point(202, 156)
        Me.BtnConvertTempToPerm.Name = "BtnConvertTempToPerm"
        Me.BtnConvertTempToPerm.Size = New System.Drawing.Size(110, 28)
        Me.BtnConvertTempToPerm.TabIndex = 6
        Me.BtnConvertTempToPerm.Text = "تبدیل اسناد"
        '
        'FrmConvertTemSanadToPermanent
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(324, 192)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.BtnConvertTempToPerm)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "FrmConvertTemSanadToPermanent"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "تبدیل اسناد موقت به دائم"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TxtDate As System.Windows.Forms.TextBox
    Friend WithEvents Txtsanad As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents FarsiDate1 As FarsiDate.FarsiDate
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents BtnConvertTempToPerm As System.Windows.Forms.Button
End Class
