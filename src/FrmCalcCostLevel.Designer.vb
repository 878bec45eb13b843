<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCalcCostLevel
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmCalcCostLevel))
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtSmallPercent = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CmbCost = New System.Windows.Forms.ComboBox()
        Me.RdoColumnEffective = New System.Windows.Forms.RadioButton()
        Me.RdoColumnCost = New System.Windows.Forms.RadioButton()
        Me.RdoBuyCost = New System.Windows.Forms.RadioButton()
        Me.RdoEndCost = New System.Windows.Forms.RadioButton()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.RdoIncreaseUp = New System.Windows.Forms.RadioButton()
        Me.RdoDecreaseUp = New System.Windows.Forms.RadioButton()
        Me.RdoIncreaseDown = New System.Windows.Forms.RadioButton()
        Me.RdoDecreaseDown = New System.Windows.Forms.RadioButton()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.txtSmallPercent)
        Me.GroupBox3.Controls.Add(Me.TextBox1)
        Me.GroupBox3.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(6, 3)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.GroupBox3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox3.Size = New System.Drawing.Size(323, 84)
        Me.GroupBox3.TabIndex = 36
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "تعیین درصد"
        '
        'txtSmallPercent
        '
        Me.txtSmallPercent.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSmallPercent.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSmallPercent.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtSmallPercent.Location = New System.Drawing.Point(98, 35)
        Me.txtSmallPercent.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtSmallPercent.MaxLength = 5
        Me.txtSmallPercent.Name = "txtSmallPercent"
        Me.txtSmallPercent.Size = New System.Drawing.Size(158, 29)
        Me.txtSmallPercent.TabIndex = 1
        Me.txtSmallPercent.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox1
        '
        Me.TextBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1.Font = New System.Drawing.Font("B Traffic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBox1.ForeColor = System.Drawing.Color.Red
        Me.TextBox1.Location = New System.Drawing.Point(65, 35)
        Me.TextBox1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.TextBox1.MaxLength = 3
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(34, 29)
        Me.TextBox1.TabIndex = 30
        Me.TextBox1.Text = "%"
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.CmbCost)
        Me.GroupBox1.Controls.Add(Me.RdoColumnEffective)
        Me.GroupBox1.Controls.Add(Me.RdoColumnCost)
        Me.GroupBox1.Controls.Add(Me.RdoBuyCost)
        Me.GroupBox1.Controls.Add(Me.RdoEndCost)
        Me.GroupBox1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(6, 102)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox1.Size = New System.Drawing.Size(323, 125)
        Me.GroupBox1.TabIndex = 37
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "اعمال محاسبات"
        '
        'CmbCost
        '
        Me.CmbCost.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCost.FormattingEnabled = True
        Me.CmbCost.Items.AddRange(New Object() {"خرده ", "عمده", "مصرف کننده ", "سطح 4", "سطح 5"})
        Me.CmbCost.Location = New System.Drawing.Point(7, 120)
        Me.CmbCost.Name = "CmbCost"
        Me.CmbCost.Size = New System.Drawing.Size(185, 29)
        Me.CmbCost.TabIndex = 10
        Me.CmbCost.Visible = False
        '
        'RdoColumnEffective
        '
        Me.RdoColumnEffective.AutoSize = True
        Me.RdoColumnEffective.Location = New System.Drawing.Point(199, 122)
        Me.RdoColumnEffective.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.RdoColumnEffective.Name = "RdoColumnEffective"
        Me.RdoColumnEffective.Size = New System.Drawing.Size(111, 25)
        Me.RdoColumnEffective.TabIndex = 9
        Me.RdoColumnEffective.Text = "بر پایه ستون موثر"
        Me.RdoColumnEffective.UseVisualStyleBackColor = True
        Me.RdoColumnEffective.Visible = False
        '
        'RdoColumnCost
        '
        Me.RdoColumnCost.AutoSize = True
        Me.RdoColumnCost.Checked = True
        Me.RdoColumnCost.Location = New System.Drawing.Point(137, 90)
        Me.RdoColumnCost.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.RdoColumnCost.Name = "RdoColumnCost"
        Me.RdoColumnCost.Size = New System.Drawing.Size(174, 25)
        Me.RdoColumnCost.TabIndex = 8
        Me.RdoColumnCost.TabStop = True
        Me.RdoColumnCost.Text = "بر پایه ستون های قیمت گذاری"
        Me.RdoColumnCost.UseVisualStyleBackColor = True
        '
        'RdoBuyCost
        '
        Me.RdoBuyCost.AutoSize = True
        Me.RdoBuyCost.Location = New System.Drawing.Point(175, 28)
        Me.RdoBuyCost.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.RdoBuyCost.Name = "RdoBuyCost"
        Me.RdoBuyCost.Size = New System.Drawing.Size(136, 25)
        Me.RdoBuyCost.TabIndex = 6
        Me.RdoBuyCost.Text = "بر پایه قیمت خرید کالا"
        Me.RdoBuyCost.UseVisualStyleBackColor = True
        '
        'RdoEndCost
        '
        Me.RdoEndCost.AutoSize = True
        Me.RdoEndCost.Location = New System.Drawing.Point(154, 60)
        Me.RdoEndCost.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.RdoEndCost.Name = "RdoEndCost"
        Me.RdoEndCost.Size = New System.Drawing.Size(157, 25)
        Me.RdoEndCost.TabIndex = 7
        Me.RdoEndCost.Text = "بر پایه قیمت تمام شده کالا"
        Me.RdoEndCost.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.Location = New System.Drawing.Point(12, 300)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4, 2, 4, 2)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(129, 30)
        Me.Button1.TabIndex = 11
        Me.Button1.Text = "محاسبه قیمت"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'RdoIncreaseUp
        '
        Me.RdoIncreaseUp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.RdoIncreaseUp.AutoSize = True
        Me.RdoIncreaseUp.Checked = True
        Me.RdoIncreaseUp.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.RdoIncreaseUp.Location = New System.Drawing.Point(182, 239)
        Me.RdoIncreaseUp.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.RdoIncreaseUp.Name = "RdoIncreaseUp"
        Me.RdoIncreaseUp.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RdoIncreaseUp.Size = New System.Drawing.Size(137, 23)
        Me.RdoIncreaseUp.TabIndex = 9
        Me.RdoIncreaseUp.TabStop = True
        Me.RdoIncreaseUp.Text = "افزایش - رند کردن به بالا"
        Me.RdoIncreaseUp.UseVisualStyleBackColor = True
        '
        'RdoDecreaseUp
        '
        Me.RdoDecreaseUp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.RdoDecreaseUp.AutoSize = True
        Me.RdoDecreaseUp.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.RdoDecreaseUp.Location = New System.Drawing.Point(185, 268)
        Me.RdoDecreaseUp.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.RdoDecreaseUp.Name = "RdoDecreaseUp"
        Me.RdoDecreaseUp.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RdoDecreaseUp.Size = New System.Drawing.Size(134, 23)
        Me.RdoDecreaseUp.TabIndex = 10
        Me.RdoDecreaseUp.Text = "کاهش - رند کردن به بالا"
        Me.RdoDecreaseUp.UseVisualStyleBackColor = True
        '
        'RdoIncreaseDown
        '
        Me.RdoIncreaseDown.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.RdoIncreaseDown.AutoSize = True
        Me.RdoIncreaseDown.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.RdoIncreaseDown.Location = New System.Drawing.Point(13, 239)
        Me.RdoIncreaseDown.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.RdoIncreaseDown.Name = "RdoIncreaseDown"
        Me.RdoIncreaseDown.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RdoIncreaseDown.Size = New System.Drawing.Size(146, 23)
        Me.RdoIncreaseDown.TabIndex = 38
        Me.RdoIncreaseDown.Text = "افزایش - رند کردن به پایین"
        Me.RdoIncreaseDown.UseVisualStyleBackColor = True
        '
        'RdoDecreaseDown
        '
        Me.RdoDecreaseDown.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.RdoDecreaseDown.AutoSize = True
        Me.RdoDecreaseDown.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.RdoDecreaseDown.Location = New System.Drawing.Point(17, 268)
        Me.RdoDecreaseDown.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.RdoDecreaseDown.Name = "RdoDecreaseDown"
        Me.RdoDecreaseDown.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RdoDecreaseDown.Size = New System.Drawing.Size(143, 23)
        Me.RdoDecreaseDown.TabIndex = 39
        Me.RdoDecreaseDown.Text = "کاهش - رند کردن به پایین"
        Me.RdoDecreaseDown.UseVisualStyleBackColor = True
        '
        'FrmCalcCostLevel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(335, 338)
        Me.Controls.Add(Me.RdoDecreaseDown)
        Me.Controls.Add(Me.RdoIncreaseDown)
        Me.Controls.Add(Me.RdoIncreaseUp)
        Me.Controls.Add(Me.RdoDecreaseUp)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.Name = "FrmCalcCostLevel"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "متد محاسبه قیمت"
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtSmallPercent As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RdoBuyCost As System.Windows.Forms.RadioButton
    Friend WithEvents RdoEndCost As System.Windows.Forms.RadioButton
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents RdoIncreaseUp As System.Windows.Forms.RadioButton
    Friend WithEvents RdoDecreaseUp As System.Windows.Forms.RadioButton
    Friend WithEvents RdoColumnCost As System.Windows.Forms.RadioButton
    Friend WithEvents RdoColumnEffective As System.Windows.Forms.RadioButton
    Friend WithEvents CmbCost As System.Windows.Forms.ComboBox
    Friend WithEvents RdoIncreaseDown As System.Windows.Forms.RadioButton
    Friend WithEvents RdoDecreaseDown As System.Windows.Forms.RadioButton
End Class
