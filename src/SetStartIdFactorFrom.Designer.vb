<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SetStartIdFactorFrom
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SetStartIdFactorFrom))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TxtBackBuy = New System.Windows.Forms.TextBox()
        Me.TxtBuy = New System.Windows.Forms.TextBox()
        Me.TxtBackSell = New System.Windows.Forms.TextBox()
        Me.TxtSell = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TxtBackBuy)
        Me.GroupBox1.Controls.Add(Me.TxtBuy)
        Me.GroupBox1.Controls.Add(Me.TxtBackSell)
        Me.GroupBox1.Controls.Add(Me.TxtSell)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox1.Size = New System.Drawing.Size(450, 147)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "تعیین شروع شماره فاکتور"
        '
        'TxtBackBuy
        '
        Me.TxtBackBuy.Location = New System.Drawing.Point(21, 98)
        Me.TxtBackBuy.Name = "TxtBackBuy"
        Me.TxtBackBuy.Size = New System.Drawing.Size(100, 29)
        Me.TxtBackBuy.TabIndex = 7
        '
        'TxtBuy
        '
        Me.TxtBuy.Location = New System.Drawing.Point(275, 98)
        Me.TxtBuy.Name = "TxtBuy"
        Me.TxtBuy.Size = New System.Drawing.Size(100, 29)
        Me.TxtBuy.TabIndex = 6
        '
        'TxtBackSell
        '
        Me.TxtBackSell.Location = New System.Drawing.Point(21, 28)
        Me.TxtBackSell.Name = "TxtBackSell"
        Me.TxtBackSell.Size = New System.Drawing.Size(100, 29)
        Me.TxtBackSell.TabIndex = 5
        '
        'TxtSell
        '
        Me.TxtSell.Location = New System.Drawing.Point(275, 28)
        Me.TxtSell.Name = "TxtSell"
        Me.TxtSell.Size = New System.Drawing.Size(100, 29)
        Me.TxtSell.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(155, 106)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(98, 21)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "برگشت از خرید از"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(387, 106)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(46, 21)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "خرید از"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(155, 31)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(104, 21)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "برگشت از فروش از"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(381, 31)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(52, 21)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "فروش از"
        '
        'BtnSave
        '
        Me.BtnSave.Location = New System.Drawing.Point(374, 163)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(84, 29)
        Me.BtnSave.TabIndex = 3
        Me.BtnSave.Text = "تایید"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'SetStartIdFactorFrom
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(466, 201)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.BtnSave)
        Me.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "SetStartIdFactorFrom"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TxtBackBuy As System.Windows.Forms.TextBox
    Friend WithEvents TxtBuy As System.Windows.Forms.TextBox
    Friend WithEvents TxtBackSell As System.Windows.Forms.TextBox
    Friend WithEvents TxtSell As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents BtnSave As System.Windows.Forms.Button
End Class
