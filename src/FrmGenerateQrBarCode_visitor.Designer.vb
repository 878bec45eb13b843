<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmGenerateQrBarCode_visitor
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmGenerateQrBarCode_visitor))
        Me.ToolStripStatusLabel21 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel18 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel17 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusStrip3 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel24 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Txtname = New System.Windows.Forms.TextBox()
        Me.Label_User = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtIP = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.PicBoxQr = New System.Windows.Forms.PictureBox()
        Me.ChkActive = New System.Windows.Forms.CheckBox()
        Me.ChkOnceUse = New System.Windows.Forms.CheckBox()
        Me.BtnCreate = New System.Windows.Forms.Button()
        Me.Btn_copy = New System.Windows.Forms.Button()
        Me.TxtId = New System.Windows.Forms.TextBox()
        Me.TxtIMEI = New System.Windows.Forms.TextBox()
        Me.TxtPass = New System.Windows.Forms.TextBox()
        Me.StatusStrip3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PicBoxQr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStripStatusLabel21
        '
        Me.ToolStripStatusLabel21.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel21.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel21.ForeColor = System.Drawing.Color.DarkRed
        Me.ToolStripStatusLabel21.Name = "ToolStripStatusLabel21"
        Me.ToolStripStatusLabel21.Size = New System.Drawing.Size(102, 25)
        Me.ToolStripStatusLabel21.Text = "کلیک راست = کپی"
        '
        'ToolStripStatusLabel18
        '
        Me.ToolStripStatusLabel18.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel18.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel18.Name = "ToolStripStatusLabel18"
        Me.ToolStripStatusLabel18.Size = New System.Drawing.Size(54, 25)
        Me.ToolStripStatusLabel18.Text = "F2 ایجاد"
        '
        'ToolStripStatusLabel17
        '
        Me.ToolStripStatusLabel17.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel17.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel17.Name = "ToolStripStatusLabel17"
        Me.ToolStripStatusLabel17.Size = New System.Drawing.Size(68, 25)
        Me.ToolStripStatusLabel17.Text = "F1 راهنمایی"
        '
        'StatusStrip3
        '
        Me.StatusStrip3.BackColor = System.Drawing.Color.Transparent
        Me.StatusStrip3.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.StatusStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel17, Me.ToolStripStatusLabel18, Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel21, Me.ToolStripStatusLabel24})
        Me.StatusStrip3.Location = New System.Drawing.Point(0, 525)
        Me.StatusStrip3.Name = "StatusStrip3"
        Me.StatusStrip3.RenderMode = System.Windows.Forms.ToolStripRenderMode.ManagerRenderMode
        Me.StatusStrip3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StatusStrip3.Size = New System.Drawing.Size(444, 30)
        Me.StatusStrip3.SizingGrip = False
        Me.StatusStrip3.TabIndex = 40
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel1.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(49, 25)
        Me.ToolStripStatusLabel1.Text = "F3 کپی"
        '
        'ToolStripStatusLabel24
        '
        Me.ToolStripStatusLabel24.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel24.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel24.Name = "ToolStripStatusLabel24"
        Me.ToolStripStatusLabel24.Size = New System.Drawing.Size(67, 25)
        Me.ToolStripStatusLabel24.Text = "ESC خروج"
        '
        'Txtname
        '
        Me.Txtname.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Txtname.BackColor = System.Drawing.SystemColors.Window
        Me.Txtname.Enabled = False
        Me.Txtname.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Txtname.Location = New System.Drawing.Point(118, 418)
        Me.Txtname.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.Txtname.MaxLength = 50
        Me.Txtname.Name = "Txtname"
        Me.Txtname.ReadOnly = True
        Me.Txtname.Size = New System.Drawing.Size(215, 29)
        Me.Txtname.TabIndex = 13
        '
        'Label_User
        '
        Me.Label_User.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label_User.AutoSize = True
        Me.Label_User.Location = New System.Drawing.Point(371, 424)
        Me.Label_User.Name = "Label_User"
        Me.Label_User.Size = New System.Drawing.Size(24, 21)
        Me.Label_User.TabIndex = 15
        Me.Label_User.Text = "نام"
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(338, 454)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label4.Size = New System.Drawing.Size(77, 21)
        Me.Label4.TabIndex = 92
        Me.Label4.Text = "آدرس سرور :"
        '
        'txtIP
        '
        Me.txtIP.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtIP.Location = New System.Drawing.Point(118, 451)
        Me.txtIP.Name = "txtIP"
        Me.txtIP.Size = New System.Drawing.Size(215, 29)
        Me.txtIP.TabIndex = 91
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.PicBoxQr)
        Me.GroupBox2.Controls.Add(Me.ChkActive)
        Me.GroupBox2.Controls.Add(Me.ChkOnceUse)
        Me.GroupBox2.Controls.Add(Me.BtnCreate)
        Me.GroupBox2.Controls.Add(Me.Btn_copy)
        Me.GroupBox2.Controls.Add(Me.Label_User)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Txtname)
        Me.GroupBox2.Controls.Add(Me.txtIP)
        Me.GroupBox2.Controls.Add(Me.TxtId)
        Me.GroupBox2.Controls.Add(Me.TxtIMEI)
        Me.GroupBox2.Controls.Add(Me.TxtPass)
        Me.GroupBox2.Location = New System.Drawing.Point(3, 1)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox2.Size = New System.Drawing.Size(435, 518)
        Me.GroupBox2.TabIndex = 93
        Me.GroupBox2.TabStop = False
        '
        'PicBoxQr
        '
        Me.PicBoxQr.Location = New System.Drawing.Point(17, 16)
        Me.PicBoxQr.Name = "PicBoxQr"
        Me.PicBoxQr.Size = New System.Drawing.Size(400, 400)
        Me.PicBoxQr.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PicBoxQr.TabIndex = 99
        Me.PicBoxQr.TabStop = False
        '
        'ChkActive
        '
        Me.ChkActive.AutoSize = True
        Me.ChkActive.Checked = True
        Me.ChkActive.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkActive.Location = New System.Drawing.Point(42, 425)
        Me.ChkActive.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ChkActive.Name = "ChkActive"
        Me.ChkActive.Size = New System.Drawing.Size(50, 25)
        Me.ChkActive.TabIndex = 96
        Me.ChkActive.Text = "فعال"
        Me.ChkActive.UseVisualStyleBackColor = True
        Me.ChkActive.Visible = False
        '
        'ChkOnceUse
        '
        Me.ChkOnceUse.AutoSize = True
        Me.ChkOnceUse.Checked = True
        Me.ChkOnceUse.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkOnceUse.Location = New System.Drawing.Point(4, 452)
        Me.ChkOnceUse.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ChkOnceUse.Name = "ChkOnceUse"
        Me.ChkOnceUse.Size = New System.Drawing.Size(88, 25)
        Me.ChkOnceUse.TabIndex = 95
        Me.ChkOnceUse.Text = "یکبار مصرف"
        Me.ChkOnceUse.UseVisualStyleBackColor = True
        '
        'BtnCreate
        '
        Me.BtnCreate.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.BtnCreate.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnCreate.Location = New System.Drawing.Point(93, 481)
        Me.BtnCreate.Name = "BtnCreate"
        Me.BtnCreate.Size = New System.Drawing.Size(85, 33)
        Me.BtnCreate.TabIndex = 94
        Me.BtnCreate.Text = "ایجاد"
        Me.BtnCreate.UseVisualStyleBackColor = True
        '
        'Btn_copy
        '
        Me.Btn_copy.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Btn_copy.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_copy.Location = New System.Drawing.Point(4, 481)
        Me.Btn_copy.Name = "Btn_copy"
        Me.Btn_copy.Size = New System.Drawing.Size(85, 33)
        Me.Btn_copy.TabIndex = 93
        Me.Btn_copy.Text = "کپی"
        Me.Btn_copy.UseVisualStyleBackColor = True
        '
        'TxtId
        '
        Me.TxtId.Enabled = False
        Me.TxtId.Location = New System.Drawing.Point(194, 418)
        Me.TxtId.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtId.Name = "TxtId"
        Me.TxtId.Size = New System.Drawing.Size(52, 29)
        Me.TxtId.TabIndex = 94
        '
        'TxtIMEI
        '
        Me.TxtIMEI.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.TxtIMEI.BackColor = System.Drawing.SystemColors.Window
        Me.TxtIMEI.Enabled = False
        Me.TxtIMEI.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtIMEI.Location = New System.Drawing.Point(135, 418)
        Me.TxtIMEI.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.TxtIMEI.MaxLength = 50
        Me.TxtIMEI.Name = "TxtIMEI"
        Me.TxtIMEI.ReadOnly = True
        Me.TxtIMEI.Size = New System.Drawing.Size(154, 29)
        Me.TxtIMEI.TabIndex = 97
        '
        'TxtPass
        '
        Me.TxtPass.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.TxtPass.BackColor = System.Drawing.SystemColors.Window
        Me.TxtPass.Enabled = False
        Me.TxtPass.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtPass.Location = New System.Drawing.Point(158, 418)
        Me.TxtPass.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.TxtPass.MaxLength = 50
        Me.TxtPass.Name = "TxtPass"
        Me.TxtPass.ReadOnly = True
        Me.TxtPass.Size = New System.Drawing.Size(107, 29)
        Me.TxtPass.TabIndex = 98
        '
        'FrmGenerateQrBarCode_visitor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(444, 555)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.StatusStrip3)
        Me.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmGenerateQrBarCode_visitor"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "QR  بارکد"
        Me.StatusStrip3.ResumeLayout(False)
        Me.StatusStrip3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.PicBoxQr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStripStatusLabel21 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel18 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel17 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents StatusStrip3 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel24 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Txtname As System.Windows.Forms.TextBox
    Friend WithEvents Label_User As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtIP As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnCreate As System.Windows.Forms.Button
    Friend WithEvents Btn_copy As System.Windows.Forms.Button
    Friend WithEvents ChkOnceUse As System.Windows.Forms.CheckBox
    Friend WithEvents TxtId As System.Windows.Forms.TextBox
    Friend WithEvents ChkActive As System.Windows.Forms.CheckBox
    Friend WithEvents TxtIMEI As System.Windows.Forms.TextBox
    Friend WithEvents TxtPass As System.Windows.Forms.TextBox
    Friend WithEvents PicBoxQr As System.Windows.Forms.PictureBox
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
End Class
