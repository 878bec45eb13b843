<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmEditLevelCost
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CmbLevel = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CmbGroup = New System.Windows.Forms.ComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.RdoIncrease = New System.Windows.Forms.RadioButton()
        Me.RdoDecrease = New System.Windows.Forms.RadioButton()
        Me.RdoPercent = New System.Windows.Forms.RadioButton()
        Me.RdoAmount = New System.Windows.Forms.RadioButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtValue = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.CmbRound = New System.Windows.Forms.ComboBox()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(330, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.AutoSize = True
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "سطح قیمت :"
        '
        'CmbLevel
        '
        Me.CmbLevel.Location = New System.Drawing.Point(12, 12)
        Me.CmbLevel.Name = "CmbLevel"
        Me.CmbLevel.Size = New System.Drawing.Size(310, 21)
        Me.CmbLevel.TabIndex = 1
        Me.CmbLevel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(330, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.AutoSize = True
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "گروه اصلی کالا :"
        '
        'CmbGroup
        '
        Me.CmbGroup.Location = New System.Drawing.Point(12, 39)
        Me.CmbGroup.Name = "CmbGroup"
        Me.CmbGroup.Size = New System.Drawing.Size(310, 21)
        Me.CmbGroup.TabIndex = 3
        Me.CmbGroup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RdoIncrease)
        Me.GroupBox1.Controls.Add(Me.RdoDecrease)
        Me.GroupBox1.Location = New System.Drawing.Point(210, 68)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(198, 50)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.Text = "نوع تغییر"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.RdoPercent)
        Me.GroupBox2.Controls.Add(Me.RdoAmount)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 68)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(190, 50)
        Me.GroupBox2.TabIndex = 5
        Me.GroupBox2.Text = "مبنای تغییر"
        '
        'RdoIncrease
        '
        Me.RdoIncrease.Location = New System.Drawing.Point(110, 20)
        Me.RdoIncrease.Name = "RdoIncrease"
        Me.RdoIncrease.AutoSize = True
        Me.RdoIncrease.TabIndex = 6
        Me.RdoIncrease.Text = "افزایش"
        Me.RdoIncrease.UseVisualStyleBackColor = True
        Me.RdoIncrease.Checked = True
        '
        'RdoDecrease
        '
        Me.RdoDecrease.Location = New System.Drawing.Point(20, 20)
        Me.RdoDecrease.Name = "RdoDecrease"
        Me.RdoDecrease.AutoSize = True
        Me.RdoDecrease.TabIndex = 7
        Me.RdoDecrease.Text = "کاهش"
        Me.RdoDecrease.UseVisualStyleBackColor = True
        '
        'RdoPercent
        '
        Me.RdoPercent.Location = New System.Drawing.Point(100, 20)
        Me.RdoPercent.Name = "RdoPercent"
        Me.RdoPercent.AutoSize = True
        Me.RdoPercent.TabIndex = 8
        Me.RdoPercent.Text = "درصد"
        Me.RdoPercent.UseVisualStyleBackColor = True
        Me.RdoPercent.Checked = True
        '
        'RdoAmount
        '
        Me.RdoAmount.Location = New System.Drawing.Point(20, 20)
        Me.RdoAmount.Name = "RdoAmount"
        Me.RdoAmount.AutoSize = True
        Me.RdoAmount.TabIndex = 9
        Me.RdoAmount.Text = "مبلغ"
        Me.RdoAmount.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(330, 131)
        Me.Label3.Name = "Label3"
        Me.Label3.AutoSize = True
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "مقدار :"
        '
        'TxtValue
        '
        Me.TxtValue.Location = New System.Drawing.Point(172, 128)
        Me.TxtValue.Name = "TxtValue"
        Me.TxtValue.Size = New System.Drawing.Size(150, 21)
        Me.TxtValue.TabIndex = 11
        Me.TxtValue.Text = "0"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(330, 158)
        Me.Label4.Name = "Label4"
        Me.Label4.AutoSize = True
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "گرد کردن به :"
        '
        'CmbRound
        '
        Me.CmbRound.Location = New System.Drawing.Point(172, 155)
        Me.CmbRound.Name = "CmbRound"
        Me.CmbRound.Size = New System.Drawing.Size(150, 21)
        Me.CmbRound.TabIndex = 13
        Me.CmbRound.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbRound.Items.AddRange(New Object() {"1", "10", "100", "1000", "10000"})
        '
        'BtnSave
        '
        Me.BtnSave.Location = New System.Drawing.Point(318, 220)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(90, 28)
        Me.BtnSave.TabIndex = 14
        Me.BtnSave.Text = "اعمال"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'BtnCancel
        '
        Me.BtnCancel.Location = New System.Drawing.Point(222, 220)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(90, 28)
        Me.BtnCancel.TabIndex = 15
        Me.BtnCancel.Text = "انصراف"
        Me.BtnCancel.UseVisualStyleBackColor = True
        '
        'FrmEditLevelCost
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(420, 260)
        Me.Controls.Add(Me.BtnCancel)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.CmbRound)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TxtValue)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.CmbGroup)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.CmbLevel)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmEditLevelCost"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "تغییر قیمت سطوح"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CmbLevel As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CmbGroup As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents RdoIncrease As System.Windows.Forms.RadioButton
    Friend WithEvents RdoDecrease As System.Windows.Forms.RadioButton
    Friend WithEvents RdoPercent As System.Windows.Forms.RadioButton
    Friend WithEvents RdoAmount As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtValue As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents CmbRound As System.Windows.Forms.ComboBox
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
End Class
