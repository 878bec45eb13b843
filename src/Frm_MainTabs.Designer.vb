<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_MainTabs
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_MainTabs))
        Me.TabControl_Main = New System.Windows.Forms.TabControl()
        Me.SuspendLayout()
        '
        'TabControl_Main
        '
        Me.TabControl_Main.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl_Main.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.TabControl_Main.ItemSize = New System.Drawing.Size(100, 40)
        Me.TabControl_Main.Location = New System.Drawing.Point(0, 0)
        Me.TabControl_Main.Margin = New System.Windows.Forms.Padding(2)
        Me.TabControl_Main.Multiline = True
        Me.TabControl_Main.Name = "TabControl_Main"
        Me.TabControl_Main.Padding = New System.Drawing.Point(20, 6)
        Me.TabControl_Main.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TabControl_Main.RightToLeftLayout = True
        Me.TabControl_Main.SelectedIndex = 0
        Me.TabControl_Main.Size = New System.Drawing.Size(967, 635)
        Me.TabControl_Main.TabIndex = 0
        '
        'Frm_MainTabs
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(967, 635)
        Me.Controls.Add(Me.TabControl_Main)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "Frm_MainTabs"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TabControl_Main As TabControl
End Class
