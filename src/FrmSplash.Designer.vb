<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSplash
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmSplash))
        Me.PCImage = New System.Windows.Forms.PictureBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TxtCustom3 = New System.Windows.Forms.TextBox()
        Me.TxtCustom2 = New System.Windows.Forms.TextBox()
        Me.TxtCustom1 = New System.Windows.Forms.TextBox()
        Me.RdoBackGroundwhite = New System.Windows.Forms.RadioButton()
        Me.RdoBackGroundDefulte = New System.Windows.Forms.RadioButton()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        CType(Me.PCImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'PCImage
        '
        Me.PCImage.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PCImage.BackColor = System.Drawing.Color.White
        Me.PCImage.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PCImage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PCImage.Location = New System.Drawing.Point(89, 21)
        Me.PCImage.Name = "PCImage"
        Me.PCImage.Size = New System.Drawing.Size(123, 105)
        Me.PCImage.TabIndex = 121
        Me.PCImage.TabStop = False
        Me.PCImage.Tag = ""
        Me.ToolTip1.SetToolTip(Me.PCImage, "برای تغییر لوگو دوبار کلیک کنید")
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label38)
        Me.GroupBox1.Controls.Add(Me.TxtCustom3)
        Me.GroupBox1.Controls.Add(Me.TxtCustom2)
        Me.GroupBox1.Controls.Add(Me.TxtCustom1)
        Me.GroupBox1.Controls.Add(Me.PCImage)
        Me.GroupBox1.Location = New System.Drawing.Point(4, 94)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox1.Size = New System.Drawing.Size(315, 398)
        Me.GroupBox1.TabIndex = 124
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "انتخاب لوگو و متن"
        '
        'TxtCustom3
        '
        Me.TxtCustom3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtCustom3.BackColor = System.Drawing.SystemColors.Window
        Me.TxtCustom3.ForeColor = System.Drawing.Color.Gray
        Me.TxtCustom3.Location = New System.Drawing.Point(63, 364)
        Me.TxtCustom3.MaxLength = 100
        Me.TxtCustom3.Name = "TxtCustom3"
        Me.TxtCustom3.ShortcutsEnabled = False
        Me.TxtCustom3.Size = New System.Drawing.Size(182, 29)
        Me.TxtCustom3.TabIndex = 132
        Me.TxtCustom3.Text = "متن سفارشی سوم"
        Me.TxtCustom3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TxtCustom3, "متن سفارشی سوم")
        '
        'TxtCustom2
        '
        Me.TxtCustom2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtCustom2.BackColor = System.Drawing.SystemColors.Window
        Me.TxtCustom2.ForeColor = System.Drawing.Color.Gray
        Me.TxtCustom2.Location = New System.Drawing.Point(38, 167)
        Me.TxtCustom2.MaxLength = 100
        Me.TxtCustom2.Name = "TxtCustom2"
        Me.TxtCustom2.ShortcutsEnabled = False
        Me.TxtCustom2.Size = New System.Drawing.Size(236, 29)
        Me.TxtCustom2.TabIndex = 131
        Me.TxtCustom2.Text = "متن سفارشی دوم"
        Me.TxtCustom2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TxtCustom2, "متن سفارشی دوم")
        '
        'TxtCustom1
        '
        Me.TxtCustom1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtCustom1.BackColor = System.Drawing.SystemColors.Window
        Me.TxtCustom1.ForeColor = System.Drawing.Color.Gray
        Me.TxtCustom1.Location = New System.Drawing.Point(20, 132)
        Me.TxtCustom1.MaxLength = 100
        Me.TxtCustom1.Name = "TxtCustom1"
        Me.TxtCustom1.ShortcutsEnabled = False
        Me.TxtCustom1.Size = New System.Drawing.Size(272, 29)
        Me.TxtCustom1.TabIndex = 130
        Me.TxtCustom1.Text = "متن سفارشی اول"
        Me.TxtCustom1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TxtCustom1, "متن سفارشی اول")
        '
        'RdoBackGroundwhite
        '
        Me.RdoBackGroundwhite.AutoSize = True
        Me.RdoBackGroundwhite.Checked = True
        Me.RdoBackGroundwhite.Location = New System.Drawing.Point(179, 25)
        Me.RdoBackGroundwhite.Name = "RdoBackGroundwhite"
        Me.RdoBackGroundwhite.Size = New System.Drawing.Size(104, 25)
        Me.RdoBackGroundwhite.TabIndex = 39
        Me.RdoBackGroundwhite.TabStop = True
        Me.RdoBackGroundwhite.Text = "پس زمینه سفید"
        Me.RdoBackGroundwhite.UseVisualStyleBackColor = True
        '
        'RdoBackGroundDefulte
        '
        Me.RdoBackGroundDefulte.AutoSize = True
        Me.RdoBackGroundDefulte.Location = New System.Drawing.Point(212, 52)
        Me.RdoBackGroundDefulte.Name = "RdoBackGroundDefulte"
        Me.RdoBackGroundDefulte.Size = New System.Drawing.Size(71, 25)
        Me.RdoBackGroundDefulte.TabIndex = 38
        Me.RdoBackGroundDefulte.Text = "تم برنامه"
        Me.RdoBackGroundDefulte.UseVisualStyleBackColor = True
        '
        'BtnSave
        '
        Me.BtnSave.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.BtnSave.FlatAppearance.BorderSize = 2
        Me.BtnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSave.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnSave.Location = New System.Drawing.Point(18, 17)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(95, 29)
        Me.BtnSave.TabIndex = 128
        Me.BtnSave.Text = "ذخیره"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'BtnCancel
        '
        Me.BtnCancel.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.BtnCancel.FlatAppearance.BorderSize = 2
        Me.BtnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnCancel.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnCancel.Location = New System.Drawing.Point(18, 52)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(95, 29)
        Me.BtnCancel.TabIndex = 129
        Me.BtnCancel.Text = "انصراف"
        Me.BtnCancel.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.RdoBackGroundwhite)
        Me.GroupBox2.Controls.Add(Me.RdoBackGroundDefulte)
        Me.GroupBox2.Controls.Add(Me.BtnSave)
        Me.GroupBox2.Controls.Add(Me.BtnCancel)
        Me.GroupBox2.Location = New System.Drawing.Point(4, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox2.Size = New System.Drawing.Size(313, 90)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "رنگ پس زمینه"
        '
        'Label38
        '
        Me.Label38.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label38.AutoSize = True
        Me.Label38.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label38.Location = New System.Drawing.Point(214, 58)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(86, 21)
        Me.Label38.TabIndex = 133
        Me.Label38.Text = "اندازه :   400*400"
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(216, 79)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(85, 21)
        Me.Label1.TabIndex = 134
        Me.Label1.Text = "فرمت :     png"
        '
        'FrmSplash
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(322, 496)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.Name = "FrmSplash"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "سفارشی سازی"
        CType(Me.PCImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PCImage As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RdoBackGroundwhite As System.Windows.Forms.RadioButton
    Friend WithEvents RdoBackGroundDefulte As System.Windows.Forms.RadioButton
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
    Friend WithEvents TxtCustom1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtCustom3 As System.Windows.Forms.TextBox
    Friend WithEvents TxtCustom2 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
End Class
