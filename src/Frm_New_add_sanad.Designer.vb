<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_New_add_sanad
    Inherits Frm_add_sanad

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'Frm_New_add_sanad
        '
        Me.Name = "Frm_New_add_sanad"
        Me.Text = "اسناد حسابداری (کدینگ شناور)"
        Me.ResumeLayout(False)

    End Sub
End Class
