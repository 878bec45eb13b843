<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCompanyProfile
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
        Me.TxtCompanyName = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtOwnerNamAndFamily = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtOstan = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtCity = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxtMobile = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxtTell = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ChkDairy = New System.Windows.Forms.CheckBox()
        Me.ChkFoodstuffs = New System.Windows.Forms.CheckBox()
        Me.ChkCosmetics = New System.Windows.Forms.CheckBox()
        Me.ChkMedicine = New System.Windows.Forms.CheckBox()
        Me.ChkSpareParts = New System.Windows.Forms.CheckBox()
        Me.ChkWasher = New System.Windows.Forms.CheckBox()
        Me.ChkBuilding = New System.Windows.Forms.CheckBox()
        Me.ChkSanitary = New System.Windows.Forms.CheckBox()
        Me.ChkHomeAppliances = New System.Windows.Forms.CheckBox()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(400, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.AutoSize = True
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "نام شرکت :"
        '
        'TxtCompanyName
        '
        Me.TxtCompanyName.Location = New System.Drawing.Point(130, 12)
        Me.TxtCompanyName.Name = "TxtCompanyName"
        Me.TxtCompanyName.Size = New System.Drawing.Size(260, 21)
        Me.TxtCompanyName.TabIndex = 1
        Me.TxtCompanyName.Text = ""
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(400, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.AutoSize = True
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "نام و نام خانوادگی مدیر :"
        '
        'TxtOwnerNamAndFamily
        '
        Me.TxtOwnerNamAndFamily.Location = New System.Drawing.Point(130, 39)
        Me.TxtOwnerNamAndFamily.Name = "TxtOwnerNamAndFamily"
        Me.TxtOwnerNamAndFamily.Size = New System.Drawing.Size(260, 21)
        Me.TxtOwnerNamAndFamily.TabIndex = 3
        Me.TxtOwnerNamAndFamily.Text = ""
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(400, 69)
        Me.Label3.Name = "Label3"
        Me.Label3.AutoSize = True
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "استان :"
        '
        'TxtOstan
        '
        Me.TxtOstan.Location = New System.Drawing.Point(130, 66)
        Me.TxtOstan.Name = "TxtOstan"
        Me.TxtOstan.Size = New System.Drawing.Size(260, 21)
        Me.TxtOstan.TabIndex = 5
        Me.TxtOstan.Text = ""
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(400, 96)
        Me.Label4.Name = "Label4"
        Me.Label4.AutoSize = True
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "شهر :"
        '
        'TxtCity
        '
        Me.TxtCity.Location = New System.Drawing.Point(130, 93)
        Me.TxtCity.Name = "TxtCity"
        Me.TxtCity.Size = New System.Drawing.Size(260, 21)
        Me.TxtCity.TabIndex = 7
        Me.TxtCity.Text = ""
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(400, 123)
        Me.Label5.Name = "Label5"
        Me.Label5.AutoSize = True
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "تلفن همراه :"
        '
        'TxtMobile
        '
        Me.TxtMobile.Location = New System.Drawing.Point(130, 120)
        Me.TxtMobile.Name = "TxtMobile"
        Me.TxtMobile.Size = New System.Drawing.Size(260, 21)
        Me.TxtMobile.TabIndex = 9
        Me.TxtMobile.Text = ""
        Me.TxtMobile.MaxLength = 11
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(400, 150)
        Me.Label6.Name = "Label6"
        Me.Label6.AutoSize = True
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "تلفن :"
        '
        'TxtTell
        '
        Me.TxtTell.Location = New System.Drawing.Point(130, 147)
        Me.TxtTell.Name = "TxtTell"
        Me.TxtTell.Size = New System.Drawing.Size(260, 21)
        Me.TxtTell.TabIndex = 11
        Me.TxtTell.Text = ""
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ChkDairy)
        Me.GroupBox1.Controls.Add(Me.ChkFoodstuffs)
        Me.GroupBox1.Controls.Add(Me.ChkCosmetics)
        Me.GroupBox1.Controls.Add(Me.ChkMedicine)
        Me.GroupBox1.Controls.Add(Me.ChkSpareParts)
        Me.GroupBox1.Controls.Add(Me.ChkWasher)
        Me.GroupBox1.Controls.Add(Me.ChkBuilding)
        Me.GroupBox1.Controls.Add(Me.ChkSanitary)
        Me.GroupBox1.Controls.Add(Me.ChkHomeAppliances)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 178)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(500, 110)
        Me.GroupBox1.TabIndex = 12
        Me.GroupBox1.Text = "زمینه فعالیت"
        '
        'ChkDairy
        '
        Me.ChkDairy.Location = New System.Drawing.Point(380, 24)
        Me.ChkDairy.Name = "ChkDairy"
        Me.ChkDairy.AutoSize = True
        Me.ChkDairy.TabIndex = 13
        Me.ChkDairy.Text = "لبنیاتی"
        Me.ChkDairy.UseVisualStyleBackColor = True
        '
        'ChkFoodstuffs
        '
        Me.ChkFoodstuffs.Location = New System.Drawing.Point(220, 24)
        Me.ChkFoodstuffs.Name = "ChkFoodstuffs"
        Me.ChkFoodstuffs.AutoSize = True
        Me.ChkFoodstuffs.TabIndex = 14
        Me.ChkFoodstuffs.Text = "غذایی"
        Me.ChkFoodstuffs.UseVisualStyleBackColor = True
        '
        'ChkCosmetics
        '
        Me.ChkCosmetics.Location = New System.Drawing.Point(60, 24)
        Me.ChkCosmetics.Name = "ChkCosmetics"
        Me.ChkCosmetics.AutoSize = True
        Me.ChkCosmetics.TabIndex = 15
        Me.ChkCosmetics.Text = "آرایشی"
        Me.ChkCosmetics.UseVisualStyleBackColor = True
        '
        'ChkMedicine
        '
        Me.ChkMedicine.Location = New System.Drawing.Point(380, 50)
        Me.ChkMedicine.Name = "ChkMedicine"
        Me.ChkMedicine.AutoSize = True
        Me.ChkMedicine.TabIndex = 16
        Me.ChkMedicine.Text = "دارویی"
        Me.ChkMedicine.UseVisualStyleBackColor = True
        '
        'ChkSpareParts
        '
        Me.ChkSpareParts.Location = New System.Drawing.Point(220, 50)
        Me.ChkSpareParts.Name = "ChkSpareParts"
        Me.ChkSpareParts.AutoSize = True
        Me.ChkSpareParts.TabIndex = 17
        Me.ChkSpareParts.Text = "لوازم یدکی"
        Me.ChkSpareParts.UseVisualStyleBackColor = True
        '
        'ChkWasher
        '
        Me.ChkWasher.Location = New System.Drawing.Point(60, 50)
        Me.ChkWasher.Name = "ChkWasher"
        Me.ChkWasher.AutoSize = True
        Me.ChkWasher.TabIndex = 18
        Me.ChkWasher.Text = "شوینده"
        Me.ChkWasher.UseVisualStyleBackColor = True
        '
        'ChkBuilding
        '
        Me.ChkBuilding.Location = New System.Drawing.Point(380, 76)
        Me.ChkBuilding.Name = "ChkBuilding"
        Me.ChkBuilding.AutoSize = True
        Me.ChkBuilding.TabIndex = 19
        Me.ChkBuilding.Text = "ساختمان"
        Me.ChkBuilding.UseVisualStyleBackColor = True
        '
        'ChkSanitary
        '
        Me.ChkSanitary.Location = New System.Drawing.Point(220, 76)
        Me.ChkSanitary.Name = "ChkSanitary"
        Me.ChkSanitary.AutoSize = True
        Me.ChkSanitary.TabIndex = 20
        Me.ChkSanitary.Text = "بهداشتی"
        Me.ChkSanitary.UseVisualStyleBackColor = True
        '
        'ChkHomeAppliances
        '
        Me.ChkHomeAppliances.Location = New System.Drawing.Point(60, 76)
        Me.ChkHomeAppliances.Name = "ChkHomeAppliances"
        Me.ChkHomeAppliances.AutoSize = True
        Me.ChkHomeAppliances.TabIndex = 21
        Me.ChkHomeAppliances.Text = "لوازم خانگی"
        Me.ChkHomeAppliances.UseVisualStyleBackColor = True
        '
        'BtnSave
        '
        Me.BtnSave.Location = New System.Drawing.Point(422, 300)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(90, 28)
        Me.BtnSave.TabIndex = 22
        Me.BtnSave.Text = "ذخیره"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'BtnCancel
        '
        Me.BtnCancel.Location = New System.Drawing.Point(326, 300)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(90, 28)
        Me.BtnCancel.TabIndex = 23
        Me.BtnCancel.Text = "انصراف"
        Me.BtnCancel.UseVisualStyleBackColor = True
        '
        'FrmCompanyProfile
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(524, 340)
        Me.Controls.Add(Me.BtnCancel)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.TxtTell)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TxtMobile)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TxtCity)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TxtOstan)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TxtOwnerNamAndFamily)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TxtCompanyName)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmCompanyProfile"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "مشخصات شرکت"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtCompanyName As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtOwnerNamAndFamily As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtOstan As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtCity As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtMobile As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtTell As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ChkDairy As System.Windows.Forms.CheckBox
    Friend WithEvents ChkFoodstuffs As System.Windows.Forms.CheckBox
    Friend WithEvents ChkCosmetics As System.Windows.Forms.CheckBox
    Friend WithEvents ChkMedicine As System.Windows.Forms.CheckBox
    Friend WithEvents ChkSpareParts As System.Windows.Forms.CheckBox
    Friend WithEvents ChkWasher As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBuilding As System.Windows.Forms.CheckBox
    Friend WithEvents ChkSanitary As System.Windows.Forms.CheckBox
    Friend WithEvents ChkHomeAppliances As System.Windows.Forms.CheckBox
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
End Class
