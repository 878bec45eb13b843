<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ShowFactor
    Inherits FrmFactor

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LFactor = New System.Windows.Forms.Label()
        Me.LState = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        Me.PnlHead.Controls.Add(Me.LFactor)
        Me.PnlHead.Controls.Add(Me.LState)
        '
        'LFactor
        '
        Me.LFactor.Location = New System.Drawing.Point(880, 12)
        Me.LFactor.Name = "LFactor"
        Me.LFactor.TabIndex = 0
        Me.LFactor.Text = "0"
        Me.LFactor.AutoSize = True
        Me.LFactor.Visible = False
        '
        'LState
        '
        Me.LState.Location = New System.Drawing.Point(880, 42)
        Me.LState.Name = "LState"
        Me.LState.TabIndex = 1
        Me.LState.Text = "0"
        Me.LState.AutoSize = True
        Me.LState.Visible = False
        '
        'ShowFactor
        '
        Me.Name = "ShowFactor"
        Me.Text = "مشاهده فاکتور"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LFactor As System.Windows.Forms.Label
    Friend WithEvents LState As System.Windows.Forms.Label
End Class
