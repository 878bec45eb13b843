<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmBackupBimeh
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmBackupBimeh))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TxtAddress = New System.Windows.Forms.TextBox()
        Me.TxtMonth = New System.Windows.Forms.TextBox()
        Me.TxtRadifPeyman = New System.Windows.Forms.TextBox()
        Me.TxtNameOwner = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Txtyear = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtListNumber = New System.Windows.Forms.TextBox()
        Me.TxtCodeTamin = New System.Windows.Forms.TextBox()
        Me.TxtNameCompany = New System.Windows.Forms.TextBox()
        Me.TxtIdlist = New System.Windows.Forms.TextBox()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.BtnBrows1 = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.RdoText = New System.Windows.Forms.RadioButton()
        Me.RdoDbf = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtDir1 = New System.Windows.Forms.TextBox()
        Me.ProgBar = New System.Windows.Forms.ProgressBar()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.BackColor = System.Drawing.Color.White
        Me.GroupBox1.Controls.Add(Me.TxtAddress)
        Me.GroupBox1.Controls.Add(Me.TxtMonth)
        Me.GroupBox1.Controls.Add(Me.TxtRadifPeyman)
        Me.GroupBox1.Controls.Add(Me.TxtNameOwner)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Txtyear)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.TxtListNumber)
        Me.GroupBox1.Controls.Add(Me.TxtCodeTamin)
        Me.GroupBox1.Controls.Add(Me.TxtNameCompany)
        Me.GroupBox1.Controls.Add(Me.TxtIdlist)
        Me.GroupBox1.Location = New System.Drawing.Point(9, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox1.Size = New System.Drawing.Size(552, 186)
        Me.GroupBox1.TabIndex = 77
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "اطلاعات"
        '
        'TxtAddress
        '
        Me.TxtAddress.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtAddress.BackColor = System.Drawing.SystemColors.Window
        Me.TxtAddress.Location = New System.Drawing.Point(4, 60)
        Me.TxtAddress.MaxLength = 20
        Me.TxtAddress.Name = "TxtAddress"
        Me.TxtAddress.ReadOnly = True
        Me.TxtAddress.ShortcutsEnabled = False
        Me.TxtAddress.Size = New System.Drawing.Size(210, 29)
        Me.TxtAddress.TabIndex = 103
        Me.TxtAddress.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtMonth
        '
        Me.TxtMonth.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtMonth.BackColor = System.Drawing.SystemColors.Window
        Me.TxtMonth.Location = New System.Drawing.Point(112, 131)
        Me.TxtMonth.MaxLength = 2
        Me.TxtMonth.Name = "TxtMonth"
        Me.TxtMonth.ReadOnly = True
        Me.TxtMonth.ShortcutsEnabled = False
        Me.TxtMonth.Size = New System.Drawing.Size(102, 29)
        Me.TxtMonth.TabIndex = 102
        Me.TxtMonth.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtRadifPeyman
        '
        Me.TxtRadifPeyman.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtRadifPeyman.BackColor = System.Drawing.SystemColors.Window
        Me.TxtRadifPeyman.Location = New System.Drawing.Point(378, 95)
        Me.TxtRadifPeyman.MaxLength = 20
        Me.TxtRadifPeyman.Name = "TxtRadifPeyman"
        Me.TxtRadifPeyman.ReadOnly = True
        Me.TxtRadifPeyman.ShortcutsEnabled = False
        Me.TxtRadifPeyman.Size = New System.Drawing.Size(95, 29)
        Me.TxtRadifPeyman.TabIndex = 101
        Me.TxtRadifPeyman.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtNameOwner
        '
        Me.TxtNameOwner.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtNameOwner.BackColor = System.Drawing.SystemColors.Window
        Me.TxtNameOwner.Location = New System.Drawing.Point(298, 60)
        Me.TxtNameOwner.MaxLength = 20
        Me.TxtNameOwner.Name = "TxtNameOwner"
        Me.TxtNameOwner.ReadOnly = True
        Me.TxtNameOwner.ShortcutsEnabled = False
        Me.TxtNameOwner.Size = New System.Drawing.Size(176, 29)
        Me.TxtNameOwner.TabIndex = 100
        Me.TxtNameOwner.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label9.Location = New System.Drawing.Point(243, 63)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(42, 21)
        Me.Label9.TabIndex = 99
        Me.Label9.Text = "آدرس"
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label8.Location = New System.Drawing.Point(484, 63)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(63, 21)
        Me.Label8.TabIndex = 98
        Me.Label8.Text = "نام کارفرما"
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label6.Location = New System.Drawing.Point(235, 28)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(57, 21)
        Me.Label6.TabIndex = 97
        Me.Label6.Text = "کد کارگاه"
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(498, 139)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(29, 21)
        Me.Label5.TabIndex = 94
        Me.Label5.Text = "سال"
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label7.Location = New System.Drawing.Point(485, 28)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(57, 21)
        Me.Label7.TabIndex = 77
        Me.Label7.Text = "نام کارگاه"
        '
        'Txtyear
        '
        Me.Txtyear.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Txtyear.BackColor = System.Drawing.SystemColors.Window
        Me.Txtyear.Location = New System.Drawing.Point(378, 131)
        Me.Txtyear.MaxLength = 2
        Me.Txtyear.Name = "Txtyear"
        Me.Txtyear.ReadOnly = True
        Me.Txtyear.ShortcutsEnabled = False
        Me.Txtyear.Size = New System.Drawing.Size(95, 29)
        Me.Txtyear.TabIndex = 93
        Me.Txtyear.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(479, 104)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(67, 21)
        Me.Label3.TabIndex = 76
        Me.Label3.Text = "ردیف پیمان"
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(243, 134)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(25, 21)
        Me.Label1.TabIndex = 74
        Me.Label1.Text = "ماه"
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(220, 98)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 21)
        Me.Label4.TabIndex = 20
        Me.Label4.Text = "شماره لیست"
        '
        'TxtListNumber
        '
        Me.TxtListNumber.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtListNumber.BackColor = System.Drawing.SystemColors.Window
        Me.TxtListNumber.Location = New System.Drawing.Point(112, 95)
        Me.TxtListNumber.MaxLength = 20
        Me.TxtListNumber.Name = "TxtListNumber"
        Me.TxtListNumber.ReadOnly = True
        Me.TxtListNumber.ShortcutsEnabled = False
        Me.TxtListNumber.Size = New System.Drawing.Size(102, 29)
        Me.TxtListNumber.TabIndex = 18
        Me.TxtListNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtCodeTamin
        '
        Me.TxtCodeTamin.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtCodeTamin.BackColor = System.Drawing.SystemColors.Window
        Me.TxtCodeTamin.Location = New System.Drawing.Point(4, 25)
        Me.TxtCodeTamin.MaxLength = 20
        Me.TxtCodeTamin.Name = "TxtCodeTamin"
        Me.TxtCodeTamin.ReadOnly = True
        Me.TxtCodeTamin.ShortcutsEnabled = False
        Me.TxtCodeTamin.Size = New System.Drawing.Size(210, 29)
        Me.TxtCodeTamin.TabIndex = 95
        Me.TxtCodeTamin.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtNameCompany
        '
        Me.TxtNameCompany.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtNameCompany.BackColor = System.Drawing.SystemColors.Window
        Me.TxtNameCompany.Location = New System.Drawing.Point(298, 25)
        Me.TxtNameCompany.MaxLength = 20
        Me.TxtNameCompany.Name = "TxtNameCompany"
        Me.TxtNameCompany.ReadOnly = True
        Me.TxtNameCompany.ShortcutsEnabled = False
        Me.TxtNameCompany.Size = New System.Drawing.Size(176, 29)
        Me.TxtNameCompany.TabIndex = 96
        Me.TxtNameCompany.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtIdlist
        '
        Me.TxtIdlist.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtIdlist.BackColor = System.Drawing.SystemColors.Window
        Me.TxtIdlist.Location = New System.Drawing.Point(363, 25)
        Me.TxtIdlist.MaxLength = 2
        Me.TxtIdlist.Name = "TxtIdlist"
        Me.TxtIdlist.ReadOnly = True
        Me.TxtIdlist.ShortcutsEnabled = False
        Me.TxtIdlist.Size = New System.Drawing.Size(63, 29)
        Me.TxtIdlist.TabIndex = 104
        Me.TxtIdlist.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'BtnSave
        '
        Me.BtnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSave.Location = New System.Drawing.Point(88, 287)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(75, 34)
        Me.BtnSave.TabIndex = 11
        Me.BtnSave.Text = "تهیه فایل "
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'BtnCancel
        '
        Me.BtnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnCancel.Location = New System.Drawing.Point(9, 287)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(75, 34)
        Me.BtnCancel.TabIndex = 10
        Me.BtnCancel.Text = "انصراف"
        Me.BtnCancel.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.White
        Me.GroupBox2.Controls.Add(Me.BtnBrows1)
        Me.GroupBox2.Controls.Add(Me.GroupBox3)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.TxtDir1)
        Me.GroupBox2.Location = New System.Drawing.Point(9, 195)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox2.Size = New System.Drawing.Size(552, 85)
        Me.GroupBox2.TabIndex = 103
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "مسیر ذخیره سازی"
        '
        'BtnBrows1
        '
        Me.BtnBrows1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BtnBrows1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnBrows1.Location = New System.Drawing.Point(155, 35)
        Me.BtnBrows1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnBrows1.Name = "BtnBrows1"
        Me.BtnBrows1.Size = New System.Drawing.Size(30, 28)
        Me.BtnBrows1.TabIndex = 147
        Me.BtnBrows1.Text = "..."
        Me.BtnBrows1.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.RdoText)
        Me.GroupBox3.Controls.Add(Me.RdoDbf)
        Me.GroupBox3.Enabled = False
        Me.GroupBox3.Location = New System.Drawing.Point(7, 12)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox3.Size = New System.Drawing.Size(142, 62)
        Me.GroupBox3.TabIndex = 104
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "فرمت فایل"
        '
        'RdoText
        '
        Me.RdoText.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RdoText.AutoSize = True
        Me.RdoText.Location = New System.Drawing.Point(9, 23)
        Me.RdoText.Name = "RdoText"
        Me.RdoText.Size = New System.Drawing.Size(55, 25)
        Me.RdoText.TabIndex = 32
        Me.RdoText.Text = "Text"
        Me.RdoText.UseVisualStyleBackColor = True
        '
        'RdoDbf
        '
        Me.RdoDbf.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RdoDbf.AutoSize = True
        Me.RdoDbf.Checked = True
        Me.RdoDbf.Location = New System.Drawing.Point(76, 24)
        Me.RdoDbf.Name = "RdoDbf"
        Me.RdoDbf.Size = New System.Drawing.Size(50, 25)
        Me.RdoDbf.TabIndex = 31
        Me.RdoDbf.TabStop = True
        Me.RdoDbf.Text = "Dbf"
        Me.RdoDbf.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(429, 39)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(118, 21)
        Me.Label2.TabIndex = 146
        Me.Label2.Text = "مسیره ذخیره فایل ها‌ :"
        '
        'TxtDir1
        '
        Me.TxtDir1.Enabled = False
        Me.TxtDir1.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtDir1.Location = New System.Drawing.Point(191, 36)
        Me.TxtDir1.Name = "TxtDir1"
        Me.TxtDir1.ReadOnly = True
        Me.TxtDir1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtDir1.Size = New System.Drawing.Size(235, 26)
        Me.TxtDir1.TabIndex = 145
        '
        'ProgBar
        '
        Me.ProgBar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgBar.ForeColor = System.Drawing.Color.Green
        Me.ProgBar.Location = New System.Drawing.Point(169, 292)
        Me.ProgBar.Name = "ProgBar"
        Me.ProgBar.Size = New System.Drawing.Size(332, 23)
        Me.ProgBar.Step = 1
        Me.ProgBar.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.ProgBar.TabIndex = 104
        Me.ProgBar.Visible = False
        '
        'FrmBackupBimeh
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(568, 327)
        Me.Controls.Add(Me.ProgBar)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.BtnCancel)
        Me.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.Name = "FrmBackupBimeh"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "تهیه دیسکت"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TxtNameOwner As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Txtyear As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtListNumber As System.Windows.Forms.TextBox
    Friend WithEvents TxtCodeTamin As System.Windows.Forms.TextBox
    Friend WithEvents TxtNameCompany As System.Windows.Forms.TextBox
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
    Friend WithEvents TxtMonth As System.Windows.Forms.TextBox
    Friend WithEvents TxtRadifPeyman As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents RdoText As System.Windows.Forms.RadioButton
    Friend WithEvents RdoDbf As System.Windows.Forms.RadioButton
    Friend WithEvents BtnBrows1 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtDir1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtAddress As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdlist As System.Windows.Forms.TextBox
    Friend WithEvents ProgBar As System.Windows.Forms.ProgressBar
End Class
