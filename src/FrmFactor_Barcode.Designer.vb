<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmFactor_Barcode
    Inherits FrmFactor

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LblBarcode = New System.Windows.Forms.Label()
        Me.TxtBarcode = New System.Windows.Forms.TextBox()
        Me.BtnSetting = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.TxtDisc.Size = New System.Drawing.Size(480, 21)
        Me.PnlHead.Controls.Add(Me.LblBarcode)
        Me.PnlHead.Controls.Add(Me.TxtBarcode)
        Me.PnlHead.Controls.Add(Me.BtnSetting)
        '
        'LblBarcode
        '
        Me.LblBarcode.Location = New System.Drawing.Point(570, 72)
        Me.LblBarcode.Name = "LblBarcode"
        Me.LblBarcode.TabIndex = 0
        Me.LblBarcode.Text = "بارکد"
        Me.LblBarcode.AutoSize = True
        '
        'TxtBarcode
        '
        Me.TxtBarcode.Location = New System.Drawing.Point(610, 68)
        Me.TxtBarcode.Name = "TxtBarcode"
        Me.TxtBarcode.Size = New System.Drawing.Size(160, 21)
        Me.TxtBarcode.TabIndex = 1
        '
        'BtnSetting
        '
        Me.BtnSetting.Location = New System.Drawing.Point(780, 66)
        Me.BtnSetting.Name = "BtnSetting"
        Me.BtnSetting.Size = New System.Drawing.Size(80, 26)
        Me.BtnSetting.TabIndex = 2
        Me.BtnSetting.Text = "تنظیمات"
        Me.BtnSetting.UseVisualStyleBackColor = True
        '
        'FrmFactor_Barcode
        '
        Me.Name = "FrmFactor_Barcode"
        Me.Text = "فاکتور بارکدی"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblBarcode As System.Windows.Forms.Label
    Friend WithEvents TxtBarcode As System.Windows.Forms.TextBox
    Friend WithEvents BtnSetting As System.Windows.Forms.Button
End Class
