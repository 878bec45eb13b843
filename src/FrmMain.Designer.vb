<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMain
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
        Me.MainMenu = New System.Windows.Forms.MenuStrip()
        Me.PanelInfo = New System.Windows.Forms.Panel()
        Me.LblInfo = New System.Windows.Forms.Label()
        Me.BtnDBOptimization = New System.Windows.Forms.Button()
        Me.BtnRefresh = New System.Windows.Forms.Button()
        Me.PanelInfo.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainMenu
        '
        Me.MainMenu.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.MainMenu.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu.Name = "MainMenu"
        Me.MainMenu.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.MainMenu.Size = New System.Drawing.Size(1000, 24)
        Me.MainMenu.TabIndex = 0
        '
        'PanelInfo
        '
        Me.PanelInfo.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PanelInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelInfo.Controls.Add(Me.LblInfo)
        Me.PanelInfo.Controls.Add(Me.BtnDBOptimization)
        Me.PanelInfo.Controls.Add(Me.BtnRefresh)
        Me.PanelInfo.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelInfo.Location = New System.Drawing.Point(0, 566)
        Me.PanelInfo.Name = "PanelInfo"
        Me.PanelInfo.Size = New System.Drawing.Size(1000, 34)
        Me.PanelInfo.TabIndex = 1
        '
        'LblInfo
        '
        Me.LblInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblInfo.Location = New System.Drawing.Point(190, 0)
        Me.LblInfo.Name = "LblInfo"
        Me.LblInfo.Padding = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.LblInfo.Size = New System.Drawing.Size(808, 32)
        Me.LblInfo.TabIndex = 2
        Me.LblInfo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BtnDBOptimization
        '
        Me.BtnDBOptimization.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnDBOptimization.Location = New System.Drawing.Point(40, 0)
        Me.BtnDBOptimization.Name = "BtnDBOptimization"
        Me.BtnDBOptimization.Size = New System.Drawing.Size(150, 32)
        Me.BtnDBOptimization.TabIndex = 1
        Me.BtnDBOptimization.Text = "نمایش لاگ دیتابیس"
        Me.BtnDBOptimization.UseVisualStyleBackColor = True
        '
        'BtnRefresh
        '
        Me.BtnRefresh.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnRefresh.ForeColor = System.Drawing.Color.Red
        Me.BtnRefresh.Location = New System.Drawing.Point(0, 0)
        Me.BtnRefresh.Name = "BtnRefresh"
        Me.BtnRefresh.Size = New System.Drawing.Size(40, 32)
        Me.BtnRefresh.TabIndex = 0
        Me.BtnRefresh.UseVisualStyleBackColor = True
        '
        'FrmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1000, 600)
        Me.Controls.Add(Me.PanelInfo)
        Me.Controls.Add(Me.MainMenu)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.MainMenuStrip = Me.MainMenu
        Me.Name = "FrmMain"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "سیستم حسابداری"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.PanelInfo.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MainMenu As System.Windows.Forms.MenuStrip
    Friend WithEvents PanelInfo As System.Windows.Forms.Panel
    Friend WithEvents LblInfo As System.Windows.Forms.Label
    Friend WithEvents BtnDBOptimization As System.Windows.Forms.Button
    Friend WithEvents BtnRefresh As System.Windows.Forms.Button
End Class
