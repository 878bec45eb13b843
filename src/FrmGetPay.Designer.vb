<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmGetPay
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CmbSanad = New System.Windows.Forms.ComboBox()
        Me.LCal = New System.Windows.Forms.Label()
        Me.LIdSanad = New System.Windows.Forms.Label()
        Me.TxtDate = New FarsiDate.FarsiDate()
        Me.LName = New System.Windows.Forms.Label()
        Me.TxtName = New System.Windows.Forms.TextBox()
        Me.TxtIdName = New System.Windows.Forms.TextBox()
        Me.ChkFlag = New System.Windows.Forms.CheckBox()
        Me.LFactor = New System.Windows.Forms.Label()
        Me.TxtIdFactor = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtBox = New System.Windows.Forms.TextBox()
        Me.TxtIdBox = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtCash = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtMonHavaleh = New System.Windows.Forms.TextBox()
        Me.TxtBankHavaleh = New System.Windows.Forms.TextBox()
        Me.TxtIdBankHavaleh = New System.Windows.Forms.TextBox()
        Me.TxtFollowUpHavaleh = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxtChk = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxtDiscount = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TxtDisc = New System.Windows.Forms.TextBox()
        Me.LSum = New System.Windows.Forms.Label()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnNew = New System.Windows.Forms.Button()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ChkSanad = New System.Windows.Forms.CheckBox()
        Me.SanadAZ = New System.Windows.Forms.CheckBox()
        Me.TxtSanad = New System.Windows.Forms.TextBox()
        Me.SanadTA = New System.Windows.Forms.CheckBox()
        Me.TxtSanad2 = New System.Windows.Forms.TextBox()
        Me.BtnShow = New System.Windows.Forms.Button()
        Me.BtnFactorRel = New System.Windows.Forms.Button()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.Cln_Id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Date = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Nam = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Mon = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Disc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_FactorId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.AddRange(New System.Windows.Forms.Control() {Me.CmbSanad, Me.LCal, Me.LIdSanad, Me.TxtDate, Me.LName, Me.TxtName, Me.TxtIdName, Me.ChkFlag, Me.LFactor, Me.TxtIdFactor, Me.Label2, Me.TxtBox, Me.TxtIdBox, Me.Label3, Me.TxtCash, Me.Label4, Me.TxtMonHavaleh, Me.TxtBankHavaleh, Me.TxtIdBankHavaleh, Me.TxtFollowUpHavaleh, Me.Label5, Me.TxtChk, Me.Label6, Me.TxtDiscount, Me.Label7, Me.TxtDisc, Me.LSum, Me.BtnSave, Me.BtnNew, Me.BtnExit})
        Me.GroupBox1.Location = New System.Drawing.Point(8, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(760, 214)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "سند"
        '
        'CmbSanad
        '
        Me.CmbSanad.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbSanad.Items.AddRange(New Object() {"دریافت از طرف حساب", "پرداخت به طرف حساب", "طرف حساب به طرف حساب", "هزینه فاکتور خرید", "ثبت سند هزینه", "ثبت سند درآمد", "ثبت سند اموال", "ثبت سند سرمایه", "اضافات و کسورات صندوق", "صندوق به صندوق", "اضافات و کسورات بانک", "بانک به بانک", "انتقالات بانک و صندوق", "اصلاحیه طرف حساب", "دریافت بر حسب خروجی", "دریافت تجمیعی"})
        Me.CmbSanad.Location = New System.Drawing.Point(530, 20)
        Me.CmbSanad.Name = "CmbSanad"
        Me.CmbSanad.Size = New System.Drawing.Size(220, 21)
        Me.CmbSanad.TabIndex = 0
        '
        'LCal
        '
        Me.LCal.Location = New System.Drawing.Point(10, 20)
        Me.LCal.Name = "LCal"
        Me.LCal.Size = New System.Drawing.Size(30, 13)
        Me.LCal.Visible = False
        '
        'LIdSanad
        '
        Me.LIdSanad.Location = New System.Drawing.Point(330, 23)
        Me.LIdSanad.Name = "LIdSanad"
        Me.LIdSanad.Size = New System.Drawing.Size(190, 13)
        Me.LIdSanad.Text = "شماره سند : جدید"
        '
        'TxtDate
        '
        Me.TxtDate.Location = New System.Drawing.Point(200, 20)
        Me.TxtDate.Name = "TxtDate"
        Me.TxtDate.Size = New System.Drawing.Size(110, 21)
        Me.TxtDate.TabIndex = 1
        '
        'LName
        '
        Me.LName.Location = New System.Drawing.Point(650, 53)
        Me.LName.Name = "LName"
        Me.LName.Size = New System.Drawing.Size(100, 13)
        Me.LName.Text = "دریافت از"
        '
        'TxtName
        '
        Me.TxtName.Location = New System.Drawing.Point(330, 50)
        Me.TxtName.Name = "TxtName"
        Me.TxtName.ReadOnly = True
        Me.TxtName.Size = New System.Drawing.Size(310, 21)
        Me.TxtName.TabIndex = 2
        '
        'TxtIdName
        '
        Me.TxtIdName.Location = New System.Drawing.Point(260, 50)
        Me.TxtIdName.Name = "TxtIdName"
        Me.TxtIdName.ReadOnly = True
        Me.TxtIdName.Size = New System.Drawing.Size(60, 21)
        Me.TxtIdName.TabStop = False
        '
        'ChkFlag
        '
        Me.ChkFlag.Location = New System.Drawing.Point(10, 52)
        Me.ChkFlag.Name = "ChkFlag"
        Me.ChkFlag.Size = New System.Drawing.Size(240, 17)
        Me.ChkFlag.TabIndex = 3
        Me.ChkFlag.Visible = False
        '
        'LFactor
        '
        Me.LFactor.Location = New System.Drawing.Point(170, 53)
        Me.LFactor.Name = "LFactor"
        Me.LFactor.Size = New System.Drawing.Size(80, 13)
        Me.LFactor.Text = "فاکتور خرید"
        Me.LFactor.Visible = False
        '
        'TxtIdFactor
        '
        Me.TxtIdFactor.Location = New System.Drawing.Point(10, 50)
        Me.TxtIdFactor.Name = "TxtIdFactor"
        Me.TxtIdFactor.ReadOnly = True
        Me.TxtIdFactor.Size = New System.Drawing.Size(150, 21)
        Me.TxtIdFactor.TabIndex = 3
        Me.TxtIdFactor.Visible = False
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(650, 83)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 13)
        Me.Label2.Text = "صندوق"
        '
        'TxtBox
        '
        Me.TxtBox.Location = New System.Drawing.Point(440, 80)
        Me.TxtBox.Name = "TxtBox"
        Me.TxtBox.ReadOnly = True
        Me.TxtBox.Size = New System.Drawing.Size(200, 21)
        Me.TxtBox.TabIndex = 3
        '
        'TxtIdBox
        '
        Me.TxtIdBox.Location = New System.Drawing.Point(380, 80)
        Me.TxtIdBox.Name = "TxtIdBox"
        Me.TxtIdBox.ReadOnly = True
        Me.TxtIdBox.Size = New System.Drawing.Size(50, 21)
        Me.TxtIdBox.TabStop = False
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(290, 83)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 13)
        Me.Label3.Text = "مبلغ نقد"
        '
        'TxtCash
        '
        Me.TxtCash.Location = New System.Drawing.Point(150, 80)
        Me.TxtCash.Name = "TxtCash"
        Me.TxtCash.Size = New System.Drawing.Size(130, 21)
        Me.TxtCash.TabIndex = 4
        Me.TxtCash.Text = "0"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(650, 113)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 13)
        Me.Label4.Text = "حواله بانکی"
        '
        'TxtMonHavaleh
        '
        Me.TxtMonHavaleh.Location = New System.Drawing.Point(510, 110)
        Me.TxtMonHavaleh.Name = "TxtMonHavaleh"
        Me.TxtMonHavaleh.ReadOnly = True
        Me.TxtMonHavaleh.Size = New System.Drawing.Size(130, 21)
        Me.TxtMonHavaleh.TabIndex = 5
        Me.TxtMonHavaleh.Text = "0"
        '
        'TxtBankHavaleh
        '
        Me.TxtBankHavaleh.Location = New System.Drawing.Point(330, 110)
        Me.TxtBankHavaleh.Name = "TxtBankHavaleh"
        Me.TxtBankHavaleh.ReadOnly = True
        Me.TxtBankHavaleh.Size = New System.Drawing.Size(170, 21)
        Me.TxtBankHavaleh.TabStop = False
        '
        'TxtIdBankHavaleh
        '
        Me.TxtIdBankHavaleh.Location = New System.Drawing.Point(270, 110)
        Me.TxtIdBankHavaleh.Name = "TxtIdBankHavaleh"
        Me.TxtIdBankHavaleh.ReadOnly = True
        Me.TxtIdBankHavaleh.Size = New System.Drawing.Size(50, 21)
        Me.TxtIdBankHavaleh.TabStop = False
        '
        'TxtFollowUpHavaleh
        '
        Me.TxtFollowUpHavaleh.Location = New System.Drawing.Point(150, 110)
        Me.TxtFollowUpHavaleh.Name = "TxtFollowUpHavaleh"
        Me.TxtFollowUpHavaleh.ReadOnly = True
        Me.TxtFollowUpHavaleh.Size = New System.Drawing.Size(110, 21)
        Me.TxtFollowUpHavaleh.TabStop = False
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(650, 143)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 13)
        Me.Label5.Text = "چک"
        '
        'TxtChk
        '
        Me.TxtChk.Location = New System.Drawing.Point(510, 140)
        Me.TxtChk.Name = "TxtChk"
        Me.TxtChk.ReadOnly = True
        Me.TxtChk.Size = New System.Drawing.Size(130, 21)
        Me.TxtChk.TabIndex = 6
        Me.TxtChk.Text = "0"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(420, 143)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(80, 13)
        Me.Label6.Text = "تخفیف"
        '
        'TxtDiscount
        '
        Me.TxtDiscount.Location = New System.Drawing.Point(280, 140)
        Me.TxtDiscount.Name = "TxtDiscount"
        Me.TxtDiscount.Size = New System.Drawing.Size(130, 21)
        Me.TxtDiscount.TabIndex = 7
        Me.TxtDiscount.Text = "0"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(650, 173)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(100, 13)
        Me.Label7.Text = "شرح"
        '
        'TxtDisc
        '
        Me.TxtDisc.Location = New System.Drawing.Point(330, 170)
        Me.TxtDisc.Name = "TxtDisc"
        Me.TxtDisc.Size = New System.Drawing.Size(310, 21)
        Me.TxtDisc.TabIndex = 8
        '
        'LSum
        '
        Me.LSum.Location = New System.Drawing.Point(10, 143)
        Me.LSum.Name = "LSum"
        Me.LSum.Size = New System.Drawing.Size(260, 13)
        Me.LSum.Text = "جمع سند : 0"
        '
        'BtnSave
        '
        Me.BtnSave.Location = New System.Drawing.Point(200, 168)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(90, 25)
        Me.BtnSave.TabIndex = 9
        Me.BtnSave.Text = "ثبت F2"
        '
        'BtnNew
        '
        Me.BtnNew.Location = New System.Drawing.Point(104, 168)
        Me.BtnNew.Name = "BtnNew"
        Me.BtnNew.Size = New System.Drawing.Size(90, 25)
        Me.BtnNew.TabIndex = 10
        Me.BtnNew.Text = "جدید F3"
        '
        'BtnExit
        '
        Me.BtnExit.Location = New System.Drawing.Point(8, 168)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(90, 25)
        Me.BtnExit.TabIndex = 11
        Me.BtnExit.Text = "خروج"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.AddRange(New System.Windows.Forms.Control() {Me.ChkSanad, Me.SanadAZ, Me.TxtSanad, Me.SanadTA, Me.TxtSanad2, Me.BtnShow, Me.BtnFactorRel, Me.DGV})
        Me.GroupBox2.Location = New System.Drawing.Point(8, 222)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(760, 300)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "جستجوی اسناد"
        '
        'ChkSanad
        '
        Me.ChkSanad.Location = New System.Drawing.Point(640, 20)
        Me.ChkSanad.Name = "ChkSanad"
        Me.ChkSanad.Size = New System.Drawing.Size(110, 20)
        Me.ChkSanad.Text = "شماره سند"
        '
        'SanadAZ
        '
        Me.SanadAZ.Enabled = False
        Me.SanadAZ.Location = New System.Drawing.Point(580, 20)
        Me.SanadAZ.Name = "SanadAZ"
        Me.SanadAZ.Size = New System.Drawing.Size(50, 20)
        Me.SanadAZ.Text = "از"
        '
        'TxtSanad
        '
        Me.TxtSanad.Enabled = False
        Me.TxtSanad.Location = New System.Drawing.Point(490, 20)
        Me.TxtSanad.Name = "TxtSanad"
        Me.TxtSanad.Size = New System.Drawing.Size(80, 21)
        '
        'SanadTA
        '
        Me.SanadTA.Enabled = False
        Me.SanadTA.Location = New System.Drawing.Point(430, 20)
        Me.SanadTA.Name = "SanadTA"
        Me.SanadTA.Size = New System.Drawing.Size(50, 20)
        Me.SanadTA.Text = "تا"
        '
        'TxtSanad2
        '
        Me.TxtSanad2.Enabled = False
        Me.TxtSanad2.Location = New System.Drawing.Point(340, 20)
        Me.TxtSanad2.Name = "TxtSanad2"
        Me.TxtSanad2.Size = New System.Drawing.Size(80, 21)
        '
        'BtnShow
        '
        Me.BtnShow.Location = New System.Drawing.Point(240, 18)
        Me.BtnShow.Name = "BtnShow"
        Me.BtnShow.Size = New System.Drawing.Size(90, 25)
        Me.BtnShow.Text = "نمایش"
        '
        'BtnFactorRel
        '
        Me.BtnFactorRel.Location = New System.Drawing.Point(10, 18)
        Me.BtnFactorRel.Name = "BtnFactorRel"
        Me.BtnFactorRel.Size = New System.Drawing.Size(150, 25)
        Me.BtnFactorRel.Text = "رابطه فاکتور و دریافت"
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.AutoGenerateColumns = False
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_Id, Me.Cln_Date, Me.Cln_Nam, Me.Cln_Mon, Me.Cln_Disc, Me.Cln_FactorId})
        Me.DGV.Location = New System.Drawing.Point(10, 50)
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV.Size = New System.Drawing.Size(740, 240)
        '
        Me.Cln_Id.DataPropertyName = "Id"
        Me.Cln_Id.HeaderText = "شماره سند"
        Me.Cln_Id.Name = "Cln_Id"
        Me.Cln_Date.DataPropertyName = "D_date"
        Me.Cln_Date.HeaderText = "تاریخ"
        Me.Cln_Date.Name = "Cln_Date"
        Me.Cln_Nam.DataPropertyName = "Nam"
        Me.Cln_Nam.HeaderText = "طرف حساب"
        Me.Cln_Nam.Name = "Cln_Nam"
        Me.Cln_Nam.Width = 170
        Me.Cln_Mon.DataPropertyName = "Mon"
        Me.Cln_Mon.DefaultCellStyle.Format = "N0"
        Me.Cln_Mon.HeaderText = "مبلغ"
        Me.Cln_Mon.Name = "Cln_Mon"
        Me.Cln_Disc.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Cln_Disc.DataPropertyName = "Disc"
        Me.Cln_Disc.HeaderText = "شرح"
        Me.Cln_Disc.Name = "Cln_Disc"
        Me.Cln_FactorId.DataPropertyName = "FactorId"
        Me.Cln_FactorId.HeaderText = "فاکتور"
        Me.Cln_FactorId.Name = "Cln_FactorId"
        Me.Cln_FactorId.Width = 70
        '
        'FrmGetPay
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(776, 530)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "FrmGetPay"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "دریافت و پرداخت"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CmbSanad As System.Windows.Forms.ComboBox
    Friend WithEvents LCal As System.Windows.Forms.Label
    Friend WithEvents LIdSanad As System.Windows.Forms.Label
    Friend WithEvents TxtDate As FarsiDate.FarsiDate
    Friend WithEvents LName As System.Windows.Forms.Label
    Friend WithEvents TxtName As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdName As System.Windows.Forms.TextBox
    Friend WithEvents ChkFlag As System.Windows.Forms.CheckBox
    Friend WithEvents LFactor As System.Windows.Forms.Label
    Friend WithEvents TxtIdFactor As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtBox As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdBox As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtCash As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtMonHavaleh As System.Windows.Forms.TextBox
    Friend WithEvents TxtBankHavaleh As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdBankHavaleh As System.Windows.Forms.TextBox
    Friend WithEvents TxtFollowUpHavaleh As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtChk As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtDiscount As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtDisc As System.Windows.Forms.TextBox
    Friend WithEvents LSum As System.Windows.Forms.Label
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents BtnNew As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ChkSanad As System.Windows.Forms.CheckBox
    Friend WithEvents SanadAZ As System.Windows.Forms.CheckBox
    Friend WithEvents TxtSanad As System.Windows.Forms.TextBox
    Friend WithEvents SanadTA As System.Windows.Forms.CheckBox
    Friend WithEvents TxtSanad2 As System.Windows.Forms.TextBox
    Friend WithEvents BtnShow As System.Windows.Forms.Button
    Friend WithEvents BtnFactorRel As System.Windows.Forms.Button
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents Cln_Id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Date As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Nam As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Mon As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Disc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_FactorId As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
