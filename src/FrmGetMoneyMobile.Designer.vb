<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmGetMoneyMobile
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtIdsanad = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtDate = New FarsiDate.FarsiDate()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtName = New System.Windows.Forms.TextBox()
        Me.TxtIdName = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtCash = New System.Windows.Forms.TextBox()
        Me.TxtDisc_Cash = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Txtbank = New System.Windows.Forms.TextBox()
        Me.TxtDiscbank = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxtbankName = New System.Windows.Forms.TextBox()
        Me.TxtFollowupIdHavaleh = New System.Windows.Forms.TextBox()
        Me.TxtIdBank = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TxtChk = New System.Windows.Forms.TextBox()
        Me.TxtDisc_Chk = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TxtDiscountC = New System.Windows.Forms.TextBox()
        Me.TxtDisc_DisC = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TxtDisc = New System.Windows.Forms.TextBox()
        Me.ChkReceiver = New System.Windows.Forms.CheckBox()
        Me.RdoDistributor = New System.Windows.Forms.RadioButton()
        Me.TxtReciver = New System.Windows.Forms.TextBox()
        Me.TxtIdReciver = New System.Windows.Forms.TextBox()
        Me.ChkFactor = New System.Windows.Forms.CheckBox()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.lblVisitorId = New System.Windows.Forms.Label()
        Me.LIdFac = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        Me.Label1.Location = New System.Drawing.Point(380, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 13)
        Me.Label1.Text = "شماره سند موبایل"
        Me.TxtIdsanad.Location = New System.Drawing.Point(270, 12)
        Me.TxtIdsanad.Name = "TxtIdsanad"
        Me.TxtIdsanad.Size = New System.Drawing.Size(100, 21)
        Me.TxtIdsanad.ReadOnly = True
        Me.Label2.Location = New System.Drawing.Point(380, 43)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 13)
        Me.Label2.Text = "تاریخ"
        Me.TxtDate.Location = New System.Drawing.Point(270, 40)
        Me.TxtDate.Name = "TxtDate"
        Me.TxtDate.Size = New System.Drawing.Size(100, 21)
        Me.Label3.Location = New System.Drawing.Point(380, 71)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 13)
        Me.Label3.Text = "طرف حساب"
        Me.TxtName.Location = New System.Drawing.Point(120, 68)
        Me.TxtName.Name = "TxtName"
        Me.TxtName.Size = New System.Drawing.Size(250, 21)
        Me.TxtName.ReadOnly = True
        Me.TxtIdName.Location = New System.Drawing.Point(54, 68)
        Me.TxtIdName.Name = "TxtIdName"
        Me.TxtIdName.Size = New System.Drawing.Size(60, 21)
        Me.TxtIdName.ReadOnly = True
        Me.Label4.Location = New System.Drawing.Point(380, 99)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 13)
        Me.Label4.Text = "نقد"
        Me.TxtCash.Location = New System.Drawing.Point(260, 96)
        Me.TxtCash.Name = "TxtCash"
        Me.TxtCash.Size = New System.Drawing.Size(110, 21)
        Me.TxtCash.ReadOnly = True
        Me.TxtDisc_Cash.Location = New System.Drawing.Point(4, 96)
        Me.TxtDisc_Cash.Name = "TxtDisc_Cash"
        Me.TxtDisc_Cash.Size = New System.Drawing.Size(250, 21)
        Me.Label5.Location = New System.Drawing.Point(380, 127)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 13)
        Me.Label5.Text = "حواله بانکی"
        Me.Txtbank.Location = New System.Drawing.Point(260, 124)
        Me.Txtbank.Name = "Txtbank"
        Me.Txtbank.Size = New System.Drawing.Size(110, 21)
        Me.Txtbank.ReadOnly = True
        Me.TxtDiscbank.Location = New System.Drawing.Point(4, 124)
        Me.TxtDiscbank.Name = "TxtDiscbank"
        Me.TxtDiscbank.Size = New System.Drawing.Size(250, 21)
        Me.Label6.Location = New System.Drawing.Point(380, 155)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(100, 13)
        Me.Label6.Text = "بانک / پیگیری"
        Me.TxtbankName.Location = New System.Drawing.Point(170, 152)
        Me.TxtbankName.Name = "TxtbankName"
        Me.TxtbankName.Size = New System.Drawing.Size(200, 21)
        Me.TxtbankName.ReadOnly = True
        Me.TxtFollowupIdHavaleh.Location = New System.Drawing.Point(4, 152)
        Me.TxtFollowupIdHavaleh.Name = "TxtFollowupIdHavaleh"
        Me.TxtFollowupIdHavaleh.Size = New System.Drawing.Size(160, 21)
        Me.TxtFollowupIdHavaleh.ReadOnly = True
        Me.TxtIdBank.Location = New System.Drawing.Point(-42, 152)
        Me.TxtIdBank.Name = "TxtIdBank"
        Me.TxtIdBank.Size = New System.Drawing.Size(40, 21)
        Me.TxtIdBank.ReadOnly = True
        Me.TxtIdBank.Visible = False
        Me.Label7.Location = New System.Drawing.Point(380, 183)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(100, 13)
        Me.Label7.Text = "چک"
        Me.TxtChk.Location = New System.Drawing.Point(260, 180)
        Me.TxtChk.Name = "TxtChk"
        Me.TxtChk.Size = New System.Drawing.Size(110, 21)
        Me.TxtChk.ReadOnly = True
        Me.TxtDisc_Chk.Location = New System.Drawing.Point(4, 180)
        Me.TxtDisc_Chk.Name = "TxtDisc_Chk"
        Me.TxtDisc_Chk.Size = New System.Drawing.Size(250, 21)
        Me.Label8.Location = New System.Drawing.Point(380, 211)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(100, 13)
        Me.Label8.Text = "تخفیف"
        Me.TxtDiscountC.Location = New System.Drawing.Point(260, 208)
        Me.TxtDiscountC.Name = "TxtDiscountC"
        Me.TxtDiscountC.Size = New System.Drawing.Size(110, 21)
        Me.TxtDiscountC.ReadOnly = True
        Me.TxtDisc_DisC.Location = New System.Drawing.Point(4, 208)
        Me.TxtDisc_DisC.Name = "TxtDisc_DisC"
        Me.TxtDisc_DisC.Size = New System.Drawing.Size(250, 21)
        Me.Label9.Location = New System.Drawing.Point(380, 239)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(100, 13)
        Me.Label9.Text = "شرح کلی"
        Me.TxtDisc.Location = New System.Drawing.Point(4, 236)
        Me.TxtDisc.Name = "TxtDisc"
        Me.TxtDisc.Size = New System.Drawing.Size(366, 21)
        Me.ChkReceiver.Location = New System.Drawing.Point(380, 264)
        Me.ChkReceiver.Name = "ChkReceiver"
        Me.ChkReceiver.Size = New System.Drawing.Size(100, 20)
        Me.ChkReceiver.Text = "تحویل گیرنده"
        Me.RdoDistributor.Location = New System.Drawing.Point(300, 264)
        Me.RdoDistributor.Name = "RdoDistributor"
        Me.RdoDistributor.Size = New System.Drawing.Size(70, 20)
        Me.RdoDistributor.Text = "موزع"
        Me.RdoDistributor.Enabled = False
        Me.TxtReciver.Location = New System.Drawing.Point(94, 264)
        Me.TxtReciver.Name = "TxtReciver"
        Me.TxtReciver.Size = New System.Drawing.Size(200, 21)
        Me.TxtReciver.ReadOnly = True
        Me.TxtIdReciver.Location = New System.Drawing.Point(34, 264)
        Me.TxtIdReciver.Name = "TxtIdReciver"
        Me.TxtIdReciver.Size = New System.Drawing.Size(54, 21)
        Me.TxtIdReciver.ReadOnly = True
        Me.ChkFactor.Location = New System.Drawing.Point(380, 298)
        Me.ChkFactor.Name = "ChkFactor"
        Me.ChkFactor.Size = New System.Drawing.Size(100, 20)
        Me.ChkFactor.Text = "چاپ رسید"
        Me.BtnSave.Location = New System.Drawing.Point(130, 296)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(110, 26)
        Me.BtnSave.Text = "ثبت F2"
        Me.BtnCancel.Location = New System.Drawing.Point(10, 296)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(110, 26)
        Me.BtnCancel.Text = "انصراف"
        Me.lblVisitorId.Location = New System.Drawing.Point(250, 302)
        Me.lblVisitorId.Name = "lblVisitorId"
        Me.lblVisitorId.Size = New System.Drawing.Size(40, 13)
        Me.lblVisitorId.Text = "0"
        Me.lblVisitorId.Visible = False
        Me.LIdFac.Location = New System.Drawing.Point(300, 302)
        Me.LIdFac.Name = "LIdFac"
        Me.LIdFac.Size = New System.Drawing.Size(40, 13)
        Me.LIdFac.Text = "0"
        Me.LIdFac.Visible = False
        '
        'FrmGetMoneyMobile
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(490, 334)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.TxtIdsanad, Me.Label2, Me.TxtDate, Me.Label3, Me.TxtName, Me.TxtIdName, Me.Label4, Me.TxtCash, Me.TxtDisc_Cash, Me.Label5, Me.Txtbank, Me.TxtDiscbank, Me.Label6, Me.TxtbankName, Me.TxtFollowupIdHavaleh, Me.TxtIdBank, Me.Label7, Me.TxtChk, Me.TxtDisc_Chk, Me.Label8, Me.TxtDiscountC, Me.TxtDisc_DisC, Me.Label9, Me.TxtDisc, Me.ChkReceiver, Me.RdoDistributor, Me.TxtReciver, Me.TxtIdReciver, Me.ChkFactor, Me.BtnSave, Me.BtnCancel, Me.lblVisitorId, Me.LIdFac})
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmGetMoneyMobile"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "تایید دریافت موبایل"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtIdsanad As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtDate As FarsiDate.FarsiDate
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtName As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdName As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtCash As System.Windows.Forms.TextBox
    Friend WithEvents TxtDisc_Cash As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Txtbank As System.Windows.Forms.TextBox
    Friend WithEvents TxtDiscbank As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtbankName As System.Windows.Forms.TextBox
    Friend WithEvents TxtFollowupIdHavaleh As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdBank As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtChk As System.Windows.Forms.TextBox
    Friend WithEvents TxtDisc_Chk As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtDiscountC As System.Windows.Forms.TextBox
    Friend WithEvents TxtDisc_DisC As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TxtDisc As System.Windows.Forms.TextBox
    Friend WithEvents ChkReceiver As System.Windows.Forms.CheckBox
    Friend WithEvents RdoDistributor As System.Windows.Forms.RadioButton
    Friend WithEvents TxtReciver As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdReciver As System.Windows.Forms.TextBox
    Friend WithEvents ChkFactor As System.Windows.Forms.CheckBox
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
    Friend WithEvents lblVisitorId As System.Windows.Forms.Label
    Friend WithEvents LIdFac As System.Windows.Forms.Label
End Class
