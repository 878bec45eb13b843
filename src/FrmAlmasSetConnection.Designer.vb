<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAlmasSetConnection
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmAlmasSetConnection))
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.TxtAddress = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.CbDatabaase = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BtnTestConnect = New System.Windows.Forms.Button()
        Me.BtnConnectIp = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtUser = New System.Windows.Forms.TextBox()
        Me.TxtPass = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'BtnSave
        '
        Me.BtnSave.Location = New System.Drawing.Point(8, 219)
        Me.BtnSave.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(92, 30)
        Me.BtnSave.TabIndex = 7
        Me.BtnSave.Text = "ذخیره"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'TxtAddress
        '
        Me.TxtAddress.Location = New System.Drawing.Point(103, 15)
        Me.TxtAddress.MaxLength = 100
        Me.TxtAddress.Name = "TxtAddress"
        Me.TxtAddress.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtAddress.Size = New System.Drawing.Size(186, 29)
        Me.TxtAddress.TabIndex = 2
        Me.TxtAddress.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(294, 20)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label9.Size = New System.Drawing.Size(108, 21)
        Me.Label9.TabIndex = 108
        Me.Label9.Text = "آدرس سرور الماس :"
        '
        'CbDatabaase
        '
        Me.CbDatabaase.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbDatabaase.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CbDatabaase.FormattingEnabled = True
        Me.CbDatabaase.Location = New System.Drawing.Point(103, 176)
        Me.CbDatabaase.Name = "CbDatabaase"
        Me.CbDatabaase.Size = New System.Drawing.Size(186, 29)
        Me.CbDatabaase.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(310, 179)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(63, 21)
        Me.Label1.TabIndex = 110
        Me.Label1.Text = "دوره مالی :"
        '
        'BtnTestConnect
        '
        Me.BtnTestConnect.Location = New System.Drawing.Point(105, 219)
        Me.BtnTestConnect.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.BtnTestConnect.Name = "BtnTestConnect"
        Me.BtnTestConnect.Size = New System.Drawing.Size(92, 30)
        Me.BtnTestConnect.TabIndex = 6
        Me.BtnTestConnect.Text = "تست اتصال"
        Me.BtnTestConnect.UseVisualStyleBackColor = True
        '
        'BtnConnectIp
        '
        Me.BtnConnectIp.Location = New System.Drawing.Point(8, 14)
        Me.BtnConnectIp.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.BtnConnectIp.Name = "BtnConnectIp"
        Me.BtnConnectIp.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.BtnConnectIp.Size = New System.Drawing.Size(92, 30)
        Me.BtnConnectIp.TabIndex = 1
        Me.BtnConnectIp.Text = "اتصال"
        Me.BtnConnectIp.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(310, 69)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label2.Size = New System.Drawing.Size(64, 21)
        Me.Label2.TabIndex = 114
        Me.Label2.Text = "کلمه ورود :"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(310, 124)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3.Size = New System.Drawing.Size(62, 21)
        Me.Label3.TabIndex = 115
        Me.Label3.Text = "کلمه عبور :"
        '
        'TxtUser
        '
        Me.TxtUser.Location = New System.Drawing.Point(103, 65)
        Me.TxtUser.MaxLength = 100
        Me.TxtUser.Name = "TxtUser"
        Me.TxtUser.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtUser.Size = New System.Drawing.Size(186, 29)
        Me.TxtUser.TabIndex = 3
        Me.TxtUser.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtPass
        '
        Me.TxtPass.Location = New System.Drawing.Point(103, 121)
        Me.TxtPass.MaxLength = 100
        Me.TxtPass.Name = "TxtPass"
        Me.TxtPass.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtPass.Size = New System.Drawing.Size(186, 29)
        Me.TxtPass.TabIndex = 4
        Me.TxtPass.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'FrmAlmasSetConnection
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(413, 255)
        Me.Controls.Add(Me.TxtPass)
        Me.Controls.Add(Me.TxtUser)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.BtnConnectIp)
        Me.Controls.Add(Me.BtnTestConnect)
        Me.Controls.Add(Me.CbDatabaase)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.TxtAddress)
        Me.Controls.Add(Me.Label9)
        Me.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.Name = "FrmAlmasSetConnection"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "تنظیمات ارتباط با سرور الماس"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents TxtAddress As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents CbDatabaase As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents BtnTestConnect As System.Windows.Forms.Button
    Friend WithEvents BtnConnectIp As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtUser As System.Windows.Forms.TextBox
    Friend WithEvents TxtPass As System.Windows.Forms.TextBox
End Class
