<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Mobile_FrmFactor
    Inherits FrmFactor

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LState = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        Me.CmbFac.Items.Clear()
        Me.CmbFac.Items.AddRange(New Object() {"فروش", "برگشت از فروش", "ضایعات"})
        Me.PnlHead.Controls.Add(Me.LState)
        '
        'LState
        '
        Me.LState.Location = New System.Drawing.Point(880, 42)
        Me.LState.Name = "LState"
        Me.LState.TabIndex = 0
        Me.LState.Text = "3"
        Me.LState.AutoSize = True
        Me.LState.Visible = False
        '
        'Mobile_FrmFactor
        '
        Me.Name = "Mobile_FrmFactor"
        Me.Text = "فاکتور سفارش"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LState As System.Windows.Forms.Label
End Class
