<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SetSMSText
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
        Me.BtnSavetext = New System.Windows.Forms.Button()
        Me.btnExe = New System.Windows.Forms.Button()
        Me.combo_part = New System.Windows.Forms.ComboBox()
        Me.cb_word = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.chstate = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lbl_Message = New System.Windows.Forms.TextBox()
        Me.btnadd = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.DefaultText = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.UserText = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'BtnSavetext
        '
        Me.BtnSavetext.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSavetext.Location = New System.Drawing.Point(97, 296)
        Me.BtnSavetext.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnSavetext.Name = "BtnSavetext"
        Me.BtnSavetext.Size = New System.Drawing.Size(75, 30)
        Me.BtnSavetext.TabIndex = 74
        Me.BtnSavetext.Text = "ذخيره"
        Me.BtnSavetext.UseVisualStyleBackColor = True
        '
        'btnExe
        '
        Me.btnExe.Location = New System.Drawing.Point(16, 296)
        Me.btnExe.Name = "btnExe"
        Me.btnExe.Size = New System.Drawing.Size(75, 30)
        Me.btnExe.TabIndex = 75
        Me.btnExe.Text = "انصراف"
        Me.btnExe.UseVisualStyleBackColor = True
        '
        'combo_part
        '
        Me.combo_part.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combo_part.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.combo_part.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.combo_part.FormattingEnabled = True
        Me.combo_part.Location = New System.Drawing.Point(264, 24)
        Me.combo_part.Name = "combo_part"
        Me.combo_part.Size = New System.Drawing.Size(180, 29)
        Me.combo_part.TabIndex = 84
        '
        'cb_word
        '
        Me.cb_word.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_word.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cb_word.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cb_word.FormattingEnabled = True
        Me.cb_word.Location = New System.Drawing.Point(307, 298)
        Me.cb_word.Name = "cb_word"
        Me.cb_word.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cb_word.Size = New System.Drawing.Size(138, 28)
        Me.cb_word.TabIndex = 86
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(454, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(52, 21)
        Me.Label1.TabIndex = 88
        Me.Label1.Text = "نام فرم :"
        '
        'chstate
        '
        Me.chstate.AutoSize = True
        Me.chstate.Checked = True
        Me.chstate.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chstate.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.chstate.Location = New System.Drawing.Point(70, 28)
        Me.chstate.Name = "chstate"
        Me.chstate.Size = New System.Drawing.Size(95, 25)
        Me.chstate.TabIndex = 89
        Me.chstate.Text = "متن اختصاصی"
        Me.chstate.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chstate)
        Me.GroupBox1.Controls.Add(Me.combo_part)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(7, -4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox1.Size = New System.Drawing.Size(524, 69)
        Me.GroupBox1.TabIndex = 90
        Me.GroupBox1.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label2.Location = New System.Drawing.Point(343, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(83, 21)
        Me.Label2.TabIndex = 90
        Me.Label2.Text = "متن پیش فرض"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label3.Location = New System.Drawing.Point(90, 19)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(76, 21)
        Me.Label3.TabIndex = 91
        Me.Label3.Text = "متن اختصاصی"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Location = New System.Drawing.Point(7, 64)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox2.Size = New System.Drawing.Size(525, 219)
        Me.GroupBox2.TabIndex = 91
        Me.GroupBox2.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label4.Location = New System.Drawing.Point(448, 303)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label4.Size = New System.Drawing.Size(81, 21)
        Me.Label4.TabIndex = 90
        Me.Label4.Text = "کلمات کلیدی :"
        '
        'lbl_Message
        '
        Me.lbl_Message.BackColor = System.Drawing.SystemColors.ControlLight
        Me.lbl_Message.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lbl_Message.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lbl_Message.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lbl_Message.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_Message.Location = New System.Drawing.Point(0, 341)
        Me.lbl_Message.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.lbl_Message.MaxLength = 16
        Me.lbl_Message.Name = "lbl_Message"
        Me.lbl_Message.ReadOnly = True
        Me.lbl_Message.ShortcutsEnabled = False
        Me.lbl_Message.Size = New System.Drawing.Size(539, 22)
        Me.lbl_Message.TabIndex = 93
        Me.lbl_Message.Text = "تعداد کاراکتر متن اختصاصی کوتاه می باشد!"
        Me.lbl_Message.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnadd
        '
        Me.btnadd.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnadd.Location = New System.Drawing.Point(245, 299)
        Me.btnadd.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnadd.Name = "btnadd"
        Me.btnadd.Size = New System.Drawing.Size(56, 28)
        Me.btnadd.TabIndex = 94
        Me.btnadd.Text = "+ افزودن"
        Me.btnadd.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.DefaultText)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.UserText)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Location = New System.Drawing.Point(7, 72)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox3.Size = New System.Drawing.Size(525, 219)
        Me.GroupBox3.TabIndex = 95
        Me.GroupBox3.TabStop = False
        '
        'DefaultText
        '
        Me.DefaultText.AllowDrop = True
        Me.DefaultText.BackColor = System.Drawing.SystemColors.Window
        Me.DefaultText.Enabled = False
        Me.DefaultText.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.DefaultText.Location = New System.Drawing.Point(264, 44)
        Me.DefaultText.Multiline = True
        Me.DefaultText.Name = "DefaultText"
        Me.DefaultText.ReadOnly = True
        Me.DefaultText.Size = New System.Drawing.Size(247, 154)
        Me.DefaultText.TabIndex = 85
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label5.Location = New System.Drawing.Point(90, 19)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(76, 21)
        Me.Label5.TabIndex = 91
        Me.Label5.Text = "متن اختصاصی"
        '
        'UserText
        '
        Me.UserText.AllowDrop = True
        Me.UserText.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.UserText.Location = New System.Drawing.Point(10, 44)
        Me.UserText.Multiline = True
        Me.UserText.Name = "UserText"
        Me.UserText.Size = New System.Drawing.Size(247, 154)
        Me.UserText.TabIndex = 82
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label6.Location = New System.Drawing.Point(343, 18)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(83, 21)
        Me.Label6.TabIndex = 90
        Me.Label6.Text = "متن پیش فرض"
        '
        'SetSMSText
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(539, 363)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.btnadd)
        Me.Controls.Add(Me.lbl_Message)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.cb_word)
        Me.Controls.Add(Me.BtnSavetext)
        Me.Controls.Add(Me.btnExe)
        Me.Font = New System.Drawing.Font("B Traffic", 9.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.Name = "SetSMSText"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SMS تنظیم متن"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BtnSavetext As System.Windows.Forms.Button
    Friend WithEvents btnExe As System.Windows.Forms.Button
    Friend WithEvents combo_part As System.Windows.Forms.ComboBox
    Friend WithEvents cb_word As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chstate As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lbl_Message As System.Windows.Forms.TextBox
    Friend WithEvents btnadd As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents DefaultText As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents UserText As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
End Class
