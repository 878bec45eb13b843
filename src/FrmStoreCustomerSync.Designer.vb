<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmStoreCustomerSync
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
        Me.LId = New System.Windows.Forms.Label()
        Me.TxtId = New System.Windows.Forms.TextBox()
        Me.LName = New System.Windows.Forms.Label()
        Me.TxtName = New System.Windows.Forms.TextBox()
        Me.LLastName = New System.Windows.Forms.Label()
        Me.TxtLastName = New System.Windows.Forms.TextBox()
        Me.LCompany = New System.Windows.Forms.Label()
        Me.TxtCompany = New System.Windows.Forms.TextBox()
        Me.LUserName = New System.Windows.Forms.Label()
        Me.TxtUserName = New System.Windows.Forms.TextBox()
        Me.LEmail = New System.Windows.Forms.Label()
        Me.TxtEmail = New System.Windows.Forms.TextBox()
        Me.LTell = New System.Windows.Forms.Label()
        Me.TxtTell = New System.Windows.Forms.TextBox()
        Me.LCountry = New System.Windows.Forms.Label()
        Me.TxtCountry = New System.Windows.Forms.TextBox()
        Me.LState = New System.Windows.Forms.Label()
        Me.TxtState = New System.Windows.Forms.TextBox()
        Me.LCity = New System.Windows.Forms.Label()
        Me.TxtCity = New System.Windows.Forms.TextBox()
        Me.LAddress1 = New System.Windows.Forms.Label()
        Me.TxtAddress1 = New System.Windows.Forms.TextBox()
        Me.LAddress2 = New System.Windows.Forms.Label()
        Me.TxtAddress2 = New System.Windows.Forms.TextBox()
        Me.LPostalCose = New System.Windows.Forms.Label()
        Me.TxtPostalCose = New System.Windows.Forms.TextBox()
        Me.RdoNewPeople = New System.Windows.Forms.RadioButton()
        Me.RdoOldPeople = New System.Windows.Forms.RadioButton()
        Me.TxtPeople = New System.Windows.Forms.TextBox()
        Me.TxtIdPeople = New System.Windows.Forms.TextBox()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LId
        '
        Me.LId.Location = New System.Drawing.Point(420, 12)
        Me.LId.Name = "LId"
        Me.LId.AutoSize = True
        Me.LId.TabIndex = 0
        Me.LId.Text = "کد مشتری در سایت :"
        '
        'TxtId
        '
        Me.TxtId.Location = New System.Drawing.Point(290, 9)
        Me.TxtId.Name = "TxtId"
        Me.TxtId.Size = New System.Drawing.Size(120, 21)
        Me.TxtId.TabIndex = 1
        Me.TxtId.Text = "0"
        Me.TxtId.ReadOnly = True
        '
        'LName
        '
        Me.LName.Location = New System.Drawing.Point(420, 39)
        Me.LName.Name = "LName"
        Me.LName.AutoSize = True
        Me.LName.TabIndex = 2
        Me.LName.Text = "نام :"
        '
        'TxtName
        '
        Me.TxtName.Location = New System.Drawing.Point(130, 36)
        Me.TxtName.Name = "TxtName"
        Me.TxtName.Size = New System.Drawing.Size(280, 21)
        Me.TxtName.TabIndex = 3
        Me.TxtName.Text = ""
        '
        'LLastName
        '
        Me.LLastName.Location = New System.Drawing.Point(420, 65)
        Me.LLastName.Name = "LLastName"
        Me.LLastName.AutoSize = True
        Me.LLastName.TabIndex = 4
        Me.LLastName.Text = "نام خانوادگی :"
        '
        'TxtLastName
        '
        Me.TxtLastName.Location = New System.Drawing.Point(130, 62)
        Me.TxtLastName.Name = "TxtLastName"
        Me.TxtLastName.Size = New System.Drawing.Size(280, 21)
        Me.TxtLastName.TabIndex = 5
        Me.TxtLastName.Text = ""
        '
        'LCompany
        '
        Me.LCompany.Location = New System.Drawing.Point(420, 91)
        Me.LCompany.Name = "LCompany"
        Me.LCompany.AutoSize = True
        Me.LCompany.TabIndex = 6
        Me.LCompany.Text = "شرکت :"
        '
        'TxtCompany
        '
        Me.TxtCompany.Location = New System.Drawing.Point(130, 88)
        Me.TxtCompany.Name = "TxtCompany"
        Me.TxtCompany.Size = New System.Drawing.Size(280, 21)
        Me.TxtCompany.TabIndex = 7
        Me.TxtCompany.Text = ""
        '
        'LUserName
        '
        Me.LUserName.Location = New System.Drawing.Point(420, 117)
        Me.LUserName.Name = "LUserName"
        Me.LUserName.AutoSize = True
        Me.LUserName.TabIndex = 8
        Me.LUserName.Text = "نام کاربری :"
        '
        'TxtUserName
        '
        Me.TxtUserName.Location = New System.Drawing.Point(130, 114)
        Me.TxtUserName.Name = "TxtUserName"
        Me.TxtUserName.Size = New System.Drawing.Size(280, 21)
        Me.TxtUserName.TabIndex = 9
        Me.TxtUserName.Text = ""
        '
        'LEmail
        '
        Me.LEmail.Location = New System.Drawing.Point(420, 143)
        Me.LEmail.Name = "LEmail"
        Me.LEmail.AutoSize = True
        Me.LEmail.TabIndex = 10
        Me.LEmail.Text = "ایمیل :"
        '
        'TxtEmail
        '
        Me.TxtEmail.Location = New System.Drawing.Point(130, 140)
        Me.TxtEmail.Name = "TxtEmail"
        Me.TxtEmail.Size = New System.Drawing.Size(280, 21)
        Me.TxtEmail.TabIndex = 11
        Me.TxtEmail.Text = ""
        '
        'LTell
        '
        Me.LTell.Location = New System.Drawing.Point(420, 169)
        Me.LTell.Name = "LTell"
        Me.LTell.AutoSize = True
        Me.LTell.TabIndex = 12
        Me.LTell.Text = "تلفن :"
        '
        'TxtTell
        '
        Me.TxtTell.Location = New System.Drawing.Point(130, 166)
        Me.TxtTell.Name = "TxtTell"
        Me.TxtTell.Size = New System.Drawing.Size(280, 21)
        Me.TxtTell.TabIndex = 13
        Me.TxtTell.Text = ""
        '
        'LCountry
        '
        Me.LCountry.Location = New System.Drawing.Point(420, 195)
        Me.LCountry.Name = "LCountry"
        Me.LCountry.AutoSize = True
        Me.LCountry.TabIndex = 14
        Me.LCountry.Text = "کشور :"
        '
        'TxtCountry
        '
        Me.TxtCountry.Location = New System.Drawing.Point(130, 192)
        Me.TxtCountry.Name = "TxtCountry"
        Me.TxtCountry.Size = New System.Drawing.Size(280, 21)
        Me.TxtCountry.TabIndex = 15
        Me.TxtCountry.Text = ""
        '
        'LState
        '
        Me.LState.Location = New System.Drawing.Point(420, 221)
        Me.LState.Name = "LState"
        Me.LState.AutoSize = True
        Me.LState.TabIndex = 16
        Me.LState.Text = "استان :"
        '
        'TxtState
        '
        Me.TxtState.Location = New System.Drawing.Point(130, 218)
        Me.TxtState.Name = "TxtState"
        Me.TxtState.Size = New System.Drawing.Size(280, 21)
        Me.TxtState.TabIndex = 17
        Me.TxtState.Text = ""
        '
        'LCity
        '
        Me.LCity.Location = New System.Drawing.Point(420, 247)
        Me.LCity.Name = "LCity"
        Me.LCity.AutoSize = True
        Me.LCity.TabIndex = 18
        Me.LCity.Text = "شهر :"
        '
        'TxtCity
        '
        Me.TxtCity.Location = New System.Drawing.Point(130, 244)
        Me.TxtCity.Name = "TxtCity"
        Me.TxtCity.Size = New System.Drawing.Size(280, 21)
        Me.TxtCity.TabIndex = 19
        Me.TxtCity.Text = ""
        '
        'LAddress1
        '
        Me.LAddress1.Location = New System.Drawing.Point(420, 273)
        Me.LAddress1.Name = "LAddress1"
        Me.LAddress1.AutoSize = True
        Me.LAddress1.TabIndex = 20
        Me.LAddress1.Text = "آدرس 1 :"
        '
        'TxtAddress1
        '
        Me.TxtAddress1.Location = New System.Drawing.Point(130, 270)
        Me.TxtAddress1.Name = "TxtAddress1"
        Me.TxtAddress1.Size = New System.Drawing.Size(280, 21)
        Me.TxtAddress1.TabIndex = 21
        Me.TxtAddress1.Text = ""
        '
        'LAddress2
        '
        Me.LAddress2.Location = New System.Drawing.Point(420, 299)
        Me.LAddress2.Name = "LAddress2"
        Me.LAddress2.AutoSize = True
        Me.LAddress2.TabIndex = 22
        Me.LAddress2.Text = "آدرس 2 :"
        '
        'TxtAddress2
        '
        Me.TxtAddress2.Location = New System.Drawing.Point(130, 296)
        Me.TxtAddress2.Name = "TxtAddress2"
        Me.TxtAddress2.Size = New System.Drawing.Size(280, 21)
        Me.TxtAddress2.TabIndex = 23
        Me.TxtAddress2.Text = ""
        '
        'LPostalCose
        '
        Me.LPostalCose.Location = New System.Drawing.Point(420, 325)
        Me.LPostalCose.Name = "LPostalCose"
        Me.LPostalCose.AutoSize = True
        Me.LPostalCose.TabIndex = 24
        Me.LPostalCose.Text = "کد پستی :"
        '
        'TxtPostalCose
        '
        Me.TxtPostalCose.Location = New System.Drawing.Point(130, 322)
        Me.TxtPostalCose.Name = "TxtPostalCose"
        Me.TxtPostalCose.Size = New System.Drawing.Size(280, 21)
        Me.TxtPostalCose.TabIndex = 25
        Me.TxtPostalCose.Text = ""
        '
        'RdoNewPeople
        '
        Me.RdoNewPeople.Location = New System.Drawing.Point(360, 354)
        Me.RdoNewPeople.Name = "RdoNewPeople"
        Me.RdoNewPeople.AutoSize = True
        Me.RdoNewPeople.TabIndex = 26
        Me.RdoNewPeople.Text = "ثبت طرف حساب جدید"
        Me.RdoNewPeople.UseVisualStyleBackColor = True
        Me.RdoNewPeople.Checked = True
        '
        'RdoOldPeople
        '
        Me.RdoOldPeople.Location = New System.Drawing.Point(360, 380)
        Me.RdoOldPeople.Name = "RdoOldPeople"
        Me.RdoOldPeople.AutoSize = True
        Me.RdoOldPeople.TabIndex = 27
        Me.RdoOldPeople.Text = "ارتباط با طرف حساب موجود :"
        Me.RdoOldPeople.UseVisualStyleBackColor = True
        '
        'TxtPeople
        '
        Me.TxtPeople.Location = New System.Drawing.Point(130, 378)
        Me.TxtPeople.Name = "TxtPeople"
        Me.TxtPeople.Size = New System.Drawing.Size(220, 21)
        Me.TxtPeople.TabIndex = 28
        Me.TxtPeople.Text = ""
        Me.TxtPeople.Enabled = False
        '
        'TxtIdPeople
        '
        Me.TxtIdPeople.Location = New System.Drawing.Point(60, 378)
        Me.TxtIdPeople.Name = "TxtIdPeople"
        Me.TxtIdPeople.Size = New System.Drawing.Size(64, 21)
        Me.TxtIdPeople.TabIndex = 29
        Me.TxtIdPeople.Text = ""
        Me.TxtIdPeople.ReadOnly = True
        Me.TxtIdPeople.Enabled = False
        '
        'BtnSave
        '
        Me.BtnSave.Location = New System.Drawing.Point(418, 414)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(90, 28)
        Me.BtnSave.TabIndex = 30
        Me.BtnSave.Text = "تایید"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'BtnCancel
        '
        Me.BtnCancel.Location = New System.Drawing.Point(322, 414)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(90, 28)
        Me.BtnCancel.TabIndex = 31
        Me.BtnCancel.Text = "انصراف"
        Me.BtnCancel.UseVisualStyleBackColor = True
        '
        'FrmStoreCustomerSync
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(520, 452)
        Me.Controls.Add(Me.BtnCancel)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.TxtIdPeople)
        Me.Controls.Add(Me.TxtPeople)
        Me.Controls.Add(Me.RdoOldPeople)
        Me.Controls.Add(Me.RdoNewPeople)
        Me.Controls.Add(Me.TxtPostalCose)
        Me.Controls.Add(Me.LPostalCose)
        Me.Controls.Add(Me.TxtAddress2)
        Me.Controls.Add(Me.LAddress2)
        Me.Controls.Add(Me.TxtAddress1)
        Me.Controls.Add(Me.LAddress1)
        Me.Controls.Add(Me.TxtCity)
        Me.Controls.Add(Me.LCity)
        Me.Controls.Add(Me.TxtState)
        Me.Controls.Add(Me.LState)
        Me.Controls.Add(Me.TxtCountry)
        Me.Controls.Add(Me.LCountry)
        Me.Controls.Add(Me.TxtTell)
        Me.Controls.Add(Me.LTell)
        Me.Controls.Add(Me.TxtEmail)
        Me.Controls.Add(Me.LEmail)
        Me.Controls.Add(Me.TxtUserName)
        Me.Controls.Add(Me.LUserName)
        Me.Controls.Add(Me.TxtCompany)
        Me.Controls.Add(Me.LCompany)
        Me.Controls.Add(Me.TxtLastName)
        Me.Controls.Add(Me.LLastName)
        Me.Controls.Add(Me.TxtName)
        Me.Controls.Add(Me.LName)
        Me.Controls.Add(Me.TxtId)
        Me.Controls.Add(Me.LId)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmStoreCustomerSync"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "تایید طرف حساب سفارش دهنده"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LId As System.Windows.Forms.Label
    Friend WithEvents TxtId As System.Windows.Forms.TextBox
    Friend WithEvents LName As System.Windows.Forms.Label
    Friend WithEvents TxtName As System.Windows.Forms.TextBox
    Friend WithEvents LLastName As System.Windows.Forms.Label
    Friend WithEvents TxtLastName As System.Windows.Forms.TextBox
    Friend WithEvents LCompany As System.Windows.Forms.Label
    Friend WithEvents TxtCompany As System.Windows.Forms.TextBox
    Friend WithEvents LUserName As System.Windows.Forms.Label
    Friend WithEvents TxtUserName As System.Windows.Forms.TextBox
    Friend WithEvents LEmail As System.Windows.Forms.Label
    Friend WithEvents TxtEmail As System.Windows.Forms.TextBox
    Friend WithEvents LTell As System.Windows.Forms.Label
    Friend WithEvents TxtTell As System.Windows.Forms.TextBox
    Friend WithEvents LCountry As System.Windows.Forms.Label
    Friend WithEvents TxtCountry As System.Windows.Forms.TextBox
    Friend WithEvents LState As System.Windows.Forms.Label
    Friend WithEvents TxtState As System.Windows.Forms.TextBox
    Friend WithEvents LCity As System.Windows.Forms.Label
    Friend WithEvents TxtCity As System.Windows.Forms.TextBox
    Friend WithEvents LAddress1 As System.Windows.Forms.Label
    Friend WithEvents TxtAddress1 As System.Windows.Forms.TextBox
    Friend WithEvents LAddress2 As System.Windows.Forms.Label
    Friend WithEvents TxtAddress2 As System.Windows.Forms.TextBox
    Friend WithEvents LPostalCose As System.Windows.Forms.Label
    Friend WithEvents TxtPostalCose As System.Windows.Forms.TextBox
    Friend WithEvents RdoNewPeople As System.Windows.Forms.RadioButton
    Friend WithEvents RdoOldPeople As System.Windows.Forms.RadioButton
    Friend WithEvents TxtPeople As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdPeople As System.Windows.Forms.TextBox
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
End Class
