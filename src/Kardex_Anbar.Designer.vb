<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Kardex_Anbar
    Inherits Kardex_Kala

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LAnbar = New System.Windows.Forms.Label()
        Me.TxtAnbarNam = New System.Windows.Forms.TextBox()
        Me.TxtIdAnbar = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        Me.LAnbar.Location = New System.Drawing.Point(420, 45)
        Me.LAnbar.Name = "LAnbar"
        Me.LAnbar.Size = New System.Drawing.Size(50, 13)
        Me.LAnbar.Text = "انبار"
        Me.TxtAnbarNam.Location = New System.Drawing.Point(240, 42)
        Me.TxtAnbarNam.Name = "TxtAnbarNam"
        Me.TxtAnbarNam.ReadOnly = True
        Me.TxtAnbarNam.Size = New System.Drawing.Size(170, 21)
        Me.TxtAnbarNam.TabIndex = 2
        Me.TxtIdAnbar.Location = New System.Drawing.Point(180, 42)
        Me.TxtIdAnbar.Name = "TxtIdAnbar"
        Me.TxtIdAnbar.ReadOnly = True
        Me.TxtIdAnbar.Size = New System.Drawing.Size(50, 21)
        Me.TxtIdAnbar.TabStop = False
        '
        'Kardex_Anbar
        '
        Me.Controls.Add(Me.LAnbar)
        Me.Controls.Add(Me.TxtAnbarNam)
        Me.Controls.Add(Me.TxtIdAnbar)
        Me.Name = "Kardex_Anbar"
        Me.Text = "کاردکس انبار"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LAnbar As System.Windows.Forms.Label
    Friend WithEvents TxtAnbarNam As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdAnbar As System.Windows.Forms.TextBox
End Class
