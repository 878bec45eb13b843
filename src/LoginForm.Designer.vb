<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LoginForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LoginForm))
        Me.PicBoxClose = New System.Windows.Forms.PictureBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.lbl_Trial = New System.Windows.Forms.Label()
        Me.LblVer = New System.Windows.Forms.Label()
        Me.BtnConnect = New System.Windows.Forms.Button()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.BtnOk = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.TxtAddress = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.PanelPerid = New System.Windows.Forms.Panel()
        Me.CmbAccount = New System.Windows.Forms.ComboBox()
        Me.CmbPeriod = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.PanelUser = New System.Windows.Forms.Panel()
        Me.TxtPass = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TxtUser = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LblDotNet = New System.Windows.Forms.Label()
        Me.LblCrystal = New System.Windows.Forms.Label()
        CType(Me.PicBoxClose, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelPerid.SuspendLayout()
        Me.PanelUser.SuspendLayout()
        Me.SuspendLayout()
        '
        'PicBoxClose
        '
        resources.ApplyResources(Me.PicBoxClose, "PicBoxClose")
        Me.PicBoxClose.Name = "PicBoxClose"
        Me.PicBoxClose.TabStop = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(220, Byte), Integer))
        resources.ApplyResources(Me.Button3, "Button3")
        Me.Button3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Button3.Name = "Button3"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(118, Byte), Integer))
        resources.ApplyResources(Me.Button2, "Button2")
        Me.Button2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(118, Byte), Integer))
        Me.Button2.Name = "Button2"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(118, Byte), Integer))
        resources.ApplyResources(Me.Button1, "Button1")
        Me.Button1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(118, Byte), Integer))
        Me.Button1.Name = "Button1"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'lbl_Trial
        '
        resources.ApplyResources(Me.lbl_Trial, "lbl_Trial")
        Me.lbl_Trial.ForeColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(73, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.lbl_Trial.Name = "lbl_Trial"
        '
        'LblVer
        '
        resources.ApplyResources(Me.LblVer, "LblVer")
        Me.LblVer.ForeColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(73, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.LblVer.Name = "LblVer"
        '
        'BtnConnect
        '
        Me.BtnConnect.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(128, Byte), Integer))
        resources.ApplyResources(Me.BtnConnect, "BtnConnect")
        Me.BtnConnect.ForeColor = System.Drawing.Color.White
        Me.BtnConnect.Name = "BtnConnect"
        Me.BtnConnect.UseVisualStyleBackColor = False
        '
        'PictureBox2
        '
        resources.ApplyResources(Me.PictureBox2, "PictureBox2")
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.TabStop = False
        '
        'BtnOk
        '
        Me.BtnOk.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(128, Byte), Integer))
        resources.ApplyResources(Me.BtnOk, "BtnOk")
        Me.BtnOk.ForeColor = System.Drawing.Color.White
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'TxtAddress
        '
        Me.TxtAddress.BackColor = System.Drawing.Color.White
        Me.TxtAddress.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.TxtAddress, "TxtAddress")
        Me.TxtAddress.ForeColor = System.Drawing.Color.Black
        Me.TxtAddress.Name = "TxtAddress"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(39, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(96, Byte), Integer))
        Me.Label9.Name = "Label9"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.Label6.Name = "Label6"
        '
        'PanelPerid
        '
        Me.PanelPerid.BackColor = System.Drawing.Color.White
        Me.PanelPerid.Controls.Add(Me.CmbAccount)
        Me.PanelPerid.Controls.Add(Me.CmbPeriod)
        Me.PanelPerid.Controls.Add(Me.Label5)
        Me.PanelPerid.Controls.Add(Me.Label4)
        resources.ApplyResources(Me.PanelPerid, "PanelPerid")
        Me.PanelPerid.Name = "PanelPerid"
        '
        'CmbAccount
        '
        Me.CmbAccount.BackColor = System.Drawing.Color.White
        Me.CmbAccount.FormattingEnabled = True
        resources.ApplyResources(Me.CmbAccount, "CmbAccount")
        Me.CmbAccount.Name = "CmbAccount"
        '
        'CmbPeriod
        '
        Me.CmbPeriod.BackColor = System.Drawing.Color.White
        Me.CmbPeriod.FormattingEnabled = True
        resources.ApplyResources(Me.CmbPeriod, "CmbPeriod")
        Me.CmbPeriod.Name = "CmbPeriod"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.Label5.Name = "Label5"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.Label4.Name = "Label4"
        '
        'PanelUser
        '
        Me.PanelUser.BackColor = System.Drawing.Color.White
        Me.PanelUser.Controls.Add(Me.TxtPass)
        Me.PanelUser.Controls.Add(Me.Label7)
        Me.PanelUser.Controls.Add(Me.Label8)
        Me.PanelUser.Controls.Add(Me.TxtUser)
        resources.ApplyResources(Me.PanelUser, "PanelUser")
        Me.PanelUser.Name = "PanelUser"
        '
        'TxtPass
        '
        resources.ApplyResources(Me.TxtPass, "TxtPass")
        Me.TxtPass.Name = "TxtPass"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.Label7.Name = "Label7"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.Label8.Name = "Label8"
        '
        'TxtUser
        '
        resources.ApplyResources(Me.TxtUser, "TxtUser")
        Me.TxtUser.Name = "TxtUser"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'LblDotNet
        '
        resources.ApplyResources(Me.LblDotNet, "LblDotNet")
        Me.LblDotNet.ForeColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(73, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.LblDotNet.Name = "LblDotNet"
        '
        'LblCrystal
        '
        resources.ApplyResources(Me.LblCrystal, "LblCrystal")
        Me.LblCrystal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(73, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.LblCrystal.Name = "LblCrystal"
        '
        'LoginForm
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Controls.Add(Me.LblCrystal)
        Me.Controls.Add(Me.LblDotNet)
        Me.Controls.Add(Me.PicBoxClose)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.PanelUser)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.PanelPerid)
        Me.Controls.Add(Me.lbl_Trial)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.LblVer)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.TxtAddress)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.BtnOk)
        Me.Controls.Add(Me.BtnConnect)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "LoginForm"
        Me.ShowIcon = False
        CType(Me.PicBoxClose, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelPerid.ResumeLayout(False)
        Me.PanelPerid.PerformLayout()
        Me.PanelUser.ResumeLayout(False)
        Me.PanelUser.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TxtPath As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Trial As System.Windows.Forms.Label
    Friend WithEvents LblVer As System.Windows.Forms.Label
    Friend WithEvents BtnConnect As System.Windows.Forms.Button
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents BtnOk As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents TxtAddress As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents PanelPerid As System.Windows.Forms.Panel
    Friend WithEvents CmbAccount As System.Windows.Forms.ComboBox
    Friend WithEvents CmbPeriod As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents PanelUser As System.Windows.Forms.Panel
    Friend WithEvents TxtPass As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtUser As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents PicBoxClose As System.Windows.Forms.PictureBox
    Friend WithEvents LblDotNet As System.Windows.Forms.Label
    Friend WithEvents LblCrystal As System.Windows.Forms.Label

End Class
