<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMeliPayamak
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMeliPayamak))
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.TxtSMSNumberFactor = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ChkActive = New System.Windows.Forms.CheckBox()
        Me.TxtSMSNumber = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TxtSMSNumberLogin = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.TxtSMSPass = New System.Windows.Forms.TextBox()
        Me.TxtSMSUser = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.BtnSMSPanel = New System.Windows.Forms.Button()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.TxtAddressSite = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox14.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.TxtAddressSite)
        Me.GroupBox14.Controls.Add(Me.Label3)
        Me.GroupBox14.Controls.Add(Me.TxtSMSNumberFactor)
        Me.GroupBox14.Controls.Add(Me.Label2)
        Me.GroupBox14.Controls.Add(Me.Label1)
        Me.GroupBox14.Controls.Add(Me.ChkActive)
        Me.GroupBox14.Controls.Add(Me.TxtSMSNumber)
        Me.GroupBox14.Controls.Add(Me.Label27)
        Me.GroupBox14.Controls.Add(Me.TxtSMSNumberLogin)
        Me.GroupBox14.Controls.Add(Me.Label26)
        Me.GroupBox14.Controls.Add(Me.TxtSMSPass)
        Me.GroupBox14.Controls.Add(Me.TxtSMSUser)
        Me.GroupBox14.Controls.Add(Me.Label28)
        Me.GroupBox14.Controls.Add(Me.Label29)
        Me.GroupBox14.Location = New System.Drawing.Point(5, 1)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox14.Size = New System.Drawing.Size(372, 310)
        Me.GroupBox14.TabIndex = 7
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "اطلاعات اتصال"
        '
        'TxtSMSNumberFactor
        '
        Me.TxtSMSNumberFactor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtSMSNumberFactor.Location = New System.Drawing.Point(10, 198)
        Me.TxtSMSNumberFactor.Name = "TxtSMSNumberFactor"
        Me.TxtSMSNumberFactor.Size = New System.Drawing.Size(229, 29)
        Me.TxtSMSNumberFactor.TabIndex = 32
        Me.TxtSMSNumberFactor.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(249, 202)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(113, 21)
        Me.Label2.TabIndex = 31
        Me.Label2.Text = "شناسه پیامکی فاکتور :"
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(272, 282)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(52, 21)
        Me.Label1.TabIndex = 30
        Me.Label1.Text = "وضعیت :"
        '
        'ChkActive
        '
        Me.ChkActive.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkActive.AutoSize = True
        Me.ChkActive.Location = New System.Drawing.Point(189, 279)
        Me.ChkActive.Name = "ChkActive"
        Me.ChkActive.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkActive.Size = New System.Drawing.Size(50, 25)
        Me.ChkActive.TabIndex = 29
        Me.ChkActive.Text = "فعال"
        Me.ChkActive.UseVisualStyleBackColor = True
        '
        'TxtSMSNumber
        '
        Me.TxtSMSNumber.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtSMSNumber.Location = New System.Drawing.Point(10, 107)
        Me.TxtSMSNumber.Name = "TxtSMSNumber"
        Me.TxtSMSNumber.Size = New System.Drawing.Size(229, 29)
        Me.TxtSMSNumber.TabIndex = 9
        Me.TxtSMSNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label27
        '
        Me.Label27.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(272, 110)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(79, 21)
        Me.Label27.TabIndex = 8
        Me.Label27.Text = "شماره پیامکی :"
        '
        'TxtSMSNumberLogin
        '
        Me.TxtSMSNumberLogin.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtSMSNumberLogin.Location = New System.Drawing.Point(10, 151)
        Me.TxtSMSNumberLogin.Name = "TxtSMSNumberLogin"
        Me.TxtSMSNumberLogin.Size = New System.Drawing.Size(229, 29)
        Me.TxtSMSNumberLogin.TabIndex = 7
        Me.TxtSMSNumberLogin.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label26
        '
        Me.Label26.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(250, 155)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(106, 21)
        Me.Label26.TabIndex = 6
        Me.Label26.Text = "شناسه پیامکی ورود :"
        '
        'TxtSMSPass
        '
        Me.TxtSMSPass.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtSMSPass.Location = New System.Drawing.Point(10, 66)
        Me.TxtSMSPass.Name = "TxtSMSPass"
        Me.TxtSMSPass.Size = New System.Drawing.Size(229, 29)
        Me.TxtSMSPass.TabIndex = 3
        Me.TxtSMSPass.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtSMSUser
        '
        Me.TxtSMSUser.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtSMSUser.Location = New System.Drawing.Point(10, 26)
        Me.TxtSMSUser.Name = "TxtSMSUser"
        Me.TxtSMSUser.Size = New System.Drawing.Size(229, 29)
        Me.TxtSMSUser.TabIndex = 2
        Me.TxtSMSUser.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label28
        '
        Me.Label28.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(274, 70)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(62, 21)
        Me.Label28.TabIndex = 1
        Me.Label28.Text = "کلمه عبور :"
        '
        'Label29
        '
        Me.Label29.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(272, 32)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(67, 21)
        Me.Label29.TabIndex = 0
        Me.Label29.Text = "نام کاربری :"
        '
        'BtnSMSPanel
        '
        Me.BtnSMSPanel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSMSPanel.BackColor = System.Drawing.Color.White
        Me.BtnSMSPanel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.BtnSMSPanel.Location = New System.Drawing.Point(102, 318)
        Me.BtnSMSPanel.Name = "BtnSMSPanel"
        Me.BtnSMSPanel.Size = New System.Drawing.Size(92, 31)
        Me.BtnSMSPanel.TabIndex = 10
        Me.BtnSMSPanel.Text = "ورود به پنل"
        Me.BtnSMSPanel.UseVisualStyleBackColor = False
        '
        'BtnSave
        '
        Me.BtnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnSave.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.BtnSave.Location = New System.Drawing.Point(6, 318)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(92, 31)
        Me.BtnSave.TabIndex = 27
        Me.BtnSave.Text = "ذخیره"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'TxtAddressSite
        '
        Me.TxtAddressSite.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtAddressSite.Location = New System.Drawing.Point(10, 239)
        Me.TxtAddressSite.Name = "TxtAddressSite"
        Me.TxtAddressSite.Size = New System.Drawing.Size(229, 29)
        Me.TxtAddressSite.TabIndex = 34
        Me.TxtAddressSite.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(275, 244)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(79, 21)
        Me.Label3.TabIndex = 33
        Me.Label3.Text = "آدرس سایت :"
        '
        'FrmMeliPayamak
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(382, 355)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.BtnSMSPanel)
        Me.Controls.Add(Me.GroupBox14)
        Me.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.Name = "FrmMeliPayamak"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "پنل پیامک"
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents TxtSMSNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents TxtSMSNumberLogin As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents TxtSMSPass As System.Windows.Forms.TextBox
    Friend WithEvents TxtSMSUser As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents BtnSMSPanel As System.Windows.Forms.Button
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ChkActive As System.Windows.Forms.CheckBox
    Friend WithEvents TxtSMSNumberFactor As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtAddressSite As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
