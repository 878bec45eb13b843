<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormSetstartId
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormSetstartId))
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
        Me.GroupBox1.Location = New System.Drawing.Point(5, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox1.Size = New System.Drawing.Size(455, 135)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "تعیین شروع شماره فاکتور "
        '
        'TxtBackBuy
        '
        Me.TxtBackBuy.Location = New System.Drawing.Point(19, 78)
        Me.TxtBackBuy.Name = "TxtBackBuy"
        Me.TxtBackBuy.Size = New System.Drawing.Size(100, 29)
        Me.TxtBackBuy.TabIndex = 7
        '
        'TxtBuy
        '
        Me.TxtBuy.Location = New System.Drawing.Point(269, 83)
        Me.TxtBuy.Name = "TxtBuy"
        Me.TxtBuy.Size = New System.Drawing.Size(100, 29)
        Me.TxtBuy.TabIndex = 6
        '
        'TxtBackSell
        '
        Me.TxtBackSell.Location = New System.Drawing.Point(19, 31)
        Me.TxtBackSell.Name = "TxtBackSell"
        Me.TxtBackSell.Size = New System.Drawing.Size(100, 29)
        Me.TxtBackSell.TabIndex = 5
        '
        'TxtSell
        '
        Me.TxtSell.Location = New System.Drawing.Point(269, 31)
        Me.TxtSell.Name = "TxtSell"
        Me.TxtSell.Size = New System.Drawing.Size(100, 29)
        Me.TxtSell.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(377, 86)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(46, 21)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "خرید از"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(126, 34)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(104, 21)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "برگشت از فروش از"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(126, 86)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(98, 21)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "برگشت از خرید از"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(375, 34)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(52, 21)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "فروش از"
        '
        'BtnSave
        '
        Me.BtnSave.Location = New System.Drawing.Point(368, 145)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(86, 33)
        Me.BtnSave.TabIndex = 1
        Me.BtnSave.Text = "تایید"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'FormSetstartId
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(466, 188)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.Name = "FormSetstartId"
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
