<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAddEdit_Role_Branch
    Inherits FrmAddEditHeadLinks

    'The base class builds the shared layout; this adds the hidden boxes FrmDefine_Role_Branch fills.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LBranch = New System.Windows.Forms.Label()
        Me.TxtIdBranch = New System.Windows.Forms.TextBox()
        Me.TxtBranch = New System.Windows.Forms.TextBox()
        '
        'LBranch
        '
        Me.LBranch.Location = New System.Drawing.Point(420, 14)
        Me.LBranch.Name = "LBranch"
        Me.LBranch.Size = New System.Drawing.Size(20, 21)
        Me.LBranch.Visible = False
        '
        'TxtIdBranch
        '
        Me.TxtIdBranch.Location = New System.Drawing.Point(420, 14)
        Me.TxtIdBranch.Name = "TxtIdBranch"
        Me.TxtIdBranch.Size = New System.Drawing.Size(20, 21)
        Me.TxtIdBranch.Visible = False
        '
        'TxtBranch
        '
        Me.TxtBranch.Location = New System.Drawing.Point(420, 14)
        Me.TxtBranch.Name = "TxtBranch"
        Me.TxtBranch.Size = New System.Drawing.Size(20, 21)
        Me.TxtBranch.Visible = False
        Me.Controls.Add(Me.LBranch)
        Me.Controls.Add(Me.TxtIdBranch)
        Me.Controls.Add(Me.TxtBranch)
    End Sub
    Friend WithEvents LBranch As System.Windows.Forms.Label
    Friend WithEvents TxtIdBranch As System.Windows.Forms.TextBox
    Friend WithEvents TxtBranch As System.Windows.Forms.TextBox
End Class
