<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmManageChkSetting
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmManageChkSetting))
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ChkCurrent_Number_Type = New System.Windows.Forms.CheckBox()
        Me.ChkNameType = New System.Windows.Forms.CheckBox()
        Me.ChkNumber = New System.Windows.Forms.CheckBox()
        Me.Chkbox_name = New System.Windows.Forms.CheckBox()
        Me.ChkTell = New System.Windows.Forms.CheckBox()
        Me.Chkbrat = New System.Windows.Forms.CheckBox()
        Me.ChkVosolB = New System.Windows.Forms.CheckBox()
        Me.ChkDisc = New System.Windows.Forms.CheckBox()
        Me.Chkvisitor_name = New System.Windows.Forms.CheckBox()
        Me.ChkAddress = New System.Windows.Forms.CheckBox()
        Me.ChkPrimitivePeopleName = New System.Windows.Forms.CheckBox()
        Me.ChkPrimitivePeopleCode = New System.Windows.Forms.CheckBox()
        Me.ChkPeople = New System.Windows.Forms.CheckBox()
        Me.Chkidnam = New System.Windows.Forms.CheckBox()
        Me.ChkRecipientConfirmation = New System.Windows.Forms.CheckBox()
        Me.ChkIssuerConfirmation = New System.Windows.Forms.CheckBox()
        Me.ChkSayadiNumber = New System.Windows.Forms.CheckBox()
        Me.ChkMoneyChk = New System.Windows.Forms.CheckBox()
        Me.ChkShobeh = New System.Windows.Forms.CheckBox()
        Me.ChkNumChk = New System.Windows.Forms.CheckBox()
        Me.ChkRstate = New System.Windows.Forms.CheckBox()
        Me.ChkBank = New System.Windows.Forms.CheckBox()
        Me.ChkTime = New System.Windows.Forms.CheckBox()
        Me.ChkpayDate = New System.Windows.Forms.CheckBox()
        Me.ChkChkMandeh = New System.Windows.Forms.CheckBox()
        Me.ChkId = New System.Windows.Forms.CheckBox()
        Me.ChkIdBook = New System.Windows.Forms.CheckBox()
        Me.Chkday = New System.Windows.Forms.CheckBox()
        Me.ChkGetDate = New System.Windows.Forms.CheckBox()
        Me.ChkDateback = New System.Windows.Forms.CheckBox()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.ChkStartDayType = New System.Windows.Forms.CheckBox()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'BtnCancel
        '
        Me.BtnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnCancel.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BtnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnCancel.Location = New System.Drawing.Point(7, 355)
        Me.BtnCancel.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(75, 30)
        Me.BtnCancel.TabIndex = 123
        Me.BtnCancel.Text = "انصراف"
        Me.BtnCancel.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.ChkCurrent_Number_Type)
        Me.GroupBox1.Controls.Add(Me.ChkNameType)
        Me.GroupBox1.Controls.Add(Me.ChkNumber)
        Me.GroupBox1.Controls.Add(Me.Chkbox_name)
        Me.GroupBox1.Controls.Add(Me.ChkTell)
        Me.GroupBox1.Controls.Add(Me.Chkbrat)
        Me.GroupBox1.Controls.Add(Me.ChkVosolB)
        Me.GroupBox1.Controls.Add(Me.ChkDisc)
        Me.GroupBox1.Controls.Add(Me.Chkvisitor_name)
        Me.GroupBox1.Controls.Add(Me.ChkAddress)
        Me.GroupBox1.Controls.Add(Me.ChkPrimitivePeopleName)
        Me.GroupBox1.Controls.Add(Me.ChkPrimitivePeopleCode)
        Me.GroupBox1.Controls.Add(Me.ChkPeople)
        Me.GroupBox1.Controls.Add(Me.Chkidnam)
        Me.GroupBox1.Controls.Add(Me.ChkRecipientConfirmation)
        Me.GroupBox1.Controls.Add(Me.ChkIssuerConfirmation)
        Me.GroupBox1.Controls.Add(Me.ChkSayadiNumber)
        Me.GroupBox1.Controls.Add(Me.ChkMoneyChk)
        Me.GroupBox1.Controls.Add(Me.ChkShobeh)
        Me.GroupBox1.Controls.Add(Me.ChkNumChk)
        Me.GroupBox1.Controls.Add(Me.ChkRstate)
        Me.GroupBox1.Controls.Add(Me.ChkBank)
        Me.GroupBox1.Controls.Add(Me.ChkTime)
        Me.GroupBox1.Controls.Add(Me.ChkpayDate)
        Me.GroupBox1.Controls.Add(Me.ChkChkMandeh)
        Me.GroupBox1.Controls.Add(Me.ChkId)
        Me.GroupBox1.Controls.Add(Me.ChkIdBook)
        Me.GroupBox1.Controls.Add(Me.Chkday)
        Me.GroupBox1.Controls.Add(Me.ChkGetDate)
        Me.GroupBox1.Controls.Add(Me.ChkDateback)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox1.Size = New System.Drawing.Size(405, 346)
        Me.GroupBox1.TabIndex = 124
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "نمایش ستون های بر روی گرید"
        '
        'ChkCurrent_Number_Type
        '
        Me.ChkCurrent_Number_Type.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkCurrent_Number_Type.AutoSize = True
        Me.ChkCurrent_Number_Type.Location = New System.Drawing.Point(4, 307)
        Me.ChkCurrent_Number_Type.Name = "ChkCurrent_Number_Type"
        Me.ChkCurrent_Number_Type.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkCurrent_Number_Type.Size = New System.Drawing.Size(121, 25)
        Me.ChkCurrent_Number_Type.TabIndex = 142
        Me.ChkCurrent_Number_Type.Text = "شماره سند مربوطه"
        Me.ChkCurrent_Number_Type.UseVisualStyleBackColor = True
        '
        'ChkNameType
        '
        Me.ChkNameType.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkNameType.AutoSize = True
        Me.ChkNameType.Location = New System.Drawing.Point(178, 307)
        Me.ChkNameType.Name = "ChkNameType"
        Me.ChkNameType.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkNameType.Size = New System.Drawing.Size(69, 25)
        Me.ChkNameType.TabIndex = 141
        Me.ChkNameType.Text = "نوع سند"
        Me.ChkNameType.UseVisualStyleBackColor = True
        '
        'ChkNumber
        '
        Me.ChkNumber.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkNumber.AutoSize = True
        Me.ChkNumber.Location = New System.Drawing.Point(312, 307)
        Me.ChkNumber.Name = "ChkNumber"
        Me.ChkNumber.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkNumber.Size = New System.Drawing.Size(78, 25)
        Me.ChkNumber.TabIndex = 140
        Me.ChkNumber.Text = "ش.حساب"
        Me.ChkNumber.UseVisualStyleBackColor = True
        '
        'Chkbox_name
        '
        Me.Chkbox_name.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Chkbox_name.AutoSize = True
        Me.Chkbox_name.Location = New System.Drawing.Point(38, 276)
        Me.Chkbox_name.Name = "Chkbox_name"
        Me.Chkbox_name.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Chkbox_name.Size = New System.Drawing.Size(87, 25)
        Me.Chkbox_name.TabIndex = 139
        Me.Chkbox_name.Text = "صندوق چک"
        Me.Chkbox_name.UseVisualStyleBackColor = True
        '
        'ChkTell
        '
        Me.ChkTell.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkTell.AutoSize = True
        Me.ChkTell.Location = New System.Drawing.Point(197, 276)
        Me.ChkTell.Name = "ChkTell"
        Me.ChkTell.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkTell.Size = New System.Drawing.Size(51, 25)
        Me.ChkTell.TabIndex = 138
        Me.ChkTell.Text = "تلفن"
        Me.ChkTell.UseVisualStyleBackColor = True
        '
        'Chkbrat
        '
        Me.Chkbrat.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Chkbrat.AutoSize = True
        Me.Chkbrat.Location = New System.Drawing.Point(324, 276)
        Me.Chkbrat.Name = "Chkbrat"
        Me.Chkbrat.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Chkbrat.Size = New System.Drawing.Size(66, 25)
        Me.Chkbrat.TabIndex = 137
        Me.Chkbrat.Text = "برات به"
        Me.Chkbrat.UseVisualStyleBackColor = True
        '
        'ChkVosolB
        '
        Me.ChkVosolB.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkVosolB.AutoSize = True
        Me.ChkVosolB.Location = New System.Drawing.Point(53, 245)
        Me.ChkVosolB.Name = "ChkVosolB"
        Me.ChkVosolB.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkVosolB.Size = New System.Drawing.Size(72, 25)
        Me.ChkVosolB.TabIndex = 136
        Me.ChkVosolB.Text = "وصول به "
        Me.ChkVosolB.UseVisualStyleBackColor = True
        '
        'ChkDisc
        '
        Me.ChkDisc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkDisc.AutoSize = True
        Me.ChkDisc.Location = New System.Drawing.Point(173, 245)
        Me.ChkDisc.Name = "ChkDisc"
        Me.ChkDisc.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkDisc.Size = New System.Drawing.Size(75, 25)
        Me.ChkDisc.TabIndex = 135
        Me.ChkDisc.Text = "توضیحات"
        Me.ChkDisc.UseVisualStyleBackColor = True
        '
        'Chkvisitor_name
        '
        Me.Chkvisitor_name.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Chkvisitor_name.AutoSize = True
        Me.Chkvisitor_name.Location = New System.Drawing.Point(310, 245)
        Me.Chkvisitor_name.Name = "Chkvisitor_name"
        Me.Chkvisitor_name.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Chkvisitor_name.Size = New System.Drawing.Size(80, 25)
        Me.Chkvisitor_name.TabIndex = 134
        Me.Chkvisitor_name.Text = "نام ویزیتور"
        Me.Chkvisitor_name.UseVisualStyleBackColor = True
        '
        'ChkAddress
        '
        Me.ChkAddress.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkAddress.AutoSize = True
        Me.ChkAddress.Location = New System.Drawing.Point(64, 214)
        Me.ChkAddress.Name = "ChkAddress"
        Me.ChkAddress.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkAddress.Size = New System.Drawing.Size(61, 25)
        Me.ChkAddress.TabIndex = 133
        Me.ChkAddress.Text = "آدرس"
        Me.ChkAddress.UseVisualStyleBackColor = True
        '
        'ChkPrimitivePeopleName
        '
        Me.ChkPrimitivePeopleName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkPrimitivePeopleName.AutoSize = True
        Me.ChkPrimitivePeopleName.Location = New System.Drawing.Point(173, 214)
        Me.ChkPrimitivePeopleName.Name = "ChkPrimitivePeopleName"
        Me.ChkPrimitivePeopleName.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkPrimitivePeopleName.Size = New System.Drawing.Size(75, 25)
        Me.ChkPrimitivePeopleName.TabIndex = 132
        Me.ChkPrimitivePeopleName.Text = "مالک چک"
        Me.ChkPrimitivePeopleName.UseVisualStyleBackColor = True
        '
        'ChkPrimitivePeopleCode
        '
        Me.ChkPrimitivePeopleCode.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkPrimitivePeopleCode.AutoSize = True
        Me.ChkPrimitivePeopleCode.Location = New System.Drawing.Point(298, 214)
        Me.ChkPrimitivePeopleCode.Name = "ChkPrimitivePeopleCode"
        Me.ChkPrimitivePeopleCode.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkPrimitivePeopleCode.Size = New System.Drawing.Size(92, 25)
        Me.ChkPrimitivePeopleCode.TabIndex = 131
        Me.ChkPrimitivePeopleCode.Text = "کد مالک چک"
        Me.ChkPrimitivePeopleCode.UseVisualStyleBackColor = True
        '
        'ChkPeople
        '
        Me.ChkPeople.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkPeople.AutoSize = True
        Me.ChkPeople.Location = New System.Drawing.Point(35, 183)
        Me.ChkPeople.Name = "ChkPeople"
        Me.ChkPeople.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkPeople.Size = New System.Drawing.Size(90, 25)
        Me.ChkPeople.TabIndex = 130
        Me.ChkPeople.Text = "طرف حساب"
        Me.ChkPeople.UseVisualStyleBackColor = True
        '
        'Chkidnam
        '
        Me.Chkidnam.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Chkidnam.AutoSize = True
        Me.Chkidnam.Location = New System.Drawing.Point(141, 183)
        Me.Chkidnam.Name = "Chkidnam"
        Me.Chkidnam.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Chkidnam.Size = New System.Drawing.Size(107, 25)
        Me.Chkidnam.TabIndex = 129
        Me.Chkidnam.Text = "کد طرف حساب"
        Me.Chkidnam.UseVisualStyleBackColor = True
        '
        'ChkRecipientConfirmation
        '
        Me.ChkRecipientConfirmation.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkRecipientConfirmation.AutoSize = True
        Me.ChkRecipientConfirmation.Location = New System.Drawing.Point(261, 183)
        Me.ChkRecipientConfirmation.Name = "ChkRecipientConfirmation"
        Me.ChkRecipientConfirmation.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkRecipientConfirmation.Size = New System.Drawing.Size(129, 25)
        Me.ChkRecipientConfirmation.TabIndex = 128
        Me.ChkRecipientConfirmation.Text = "تایید دریافت صیادی"
        Me.ChkRecipientConfirmation.UseVisualStyleBackColor = True
        '
        'ChkIssuerConfirmation
        '
        Me.ChkIssuerConfirmation.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkIssuerConfirmation.AutoSize = True
        Me.ChkIssuerConfirmation.Location = New System.Drawing.Point(5, 152)
        Me.ChkIssuerConfirmation.Name = "ChkIssuerConfirmation"
        Me.ChkIssuerConfirmation.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkIssuerConfirmation.Size = New System.Drawing.Size(120, 25)
        Me.ChkIssuerConfirmation.TabIndex = 127
        Me.ChkIssuerConfirmation.Text = "تایید صدور صیادی"
        Me.ChkIssuerConfirmation.UseVisualStyleBackColor = True
        '
        'ChkSayadiNumber
        '
        Me.ChkSayadiNumber.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkSayadiNumber.AutoSize = True
        Me.ChkSayadiNumber.Location = New System.Drawing.Point(169, 152)
        Me.ChkSayadiNumber.Name = "ChkSayadiNumber"
        Me.ChkSayadiNumber.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkSayadiNumber.Size = New System.Drawing.Size(79, 25)
        Me.ChkSayadiNumber.TabIndex = 126
        Me.ChkSayadiNumber.Text = "ش.صیادی"
        Me.ChkSayadiNumber.UseVisualStyleBackColor = True
        '
        'ChkMoneyChk
        '
        Me.ChkMoneyChk.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkMoneyChk.AutoSize = True
        Me.ChkMoneyChk.Location = New System.Drawing.Point(177, 90)
        Me.ChkMoneyChk.Name = "ChkMoneyChk"
        Me.ChkMoneyChk.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkMoneyChk.Size = New System.Drawing.Size(71, 25)
        Me.ChkMoneyChk.TabIndex = 125
        Me.ChkMoneyChk.Text = "مبلغ چک"
        Me.ChkMoneyChk.UseVisualStyleBackColor = True
        '
        'ChkShobeh
        '
        Me.ChkShobeh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkShobeh.AutoSize = True
        Me.ChkShobeh.Location = New System.Drawing.Point(337, 152)
        Me.ChkShobeh.Name = "ChkShobeh"
        Me.ChkShobeh.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkShobeh.Size = New System.Drawing.Size(53, 25)
        Me.ChkShobeh.TabIndex = 124
        Me.ChkShobeh.Text = "شعبه"
        Me.ChkShobeh.UseVisualStyleBackColor = True
        '
        'ChkNumChk
        '
        Me.ChkNumChk.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkNumChk.AutoSize = True
        Me.ChkNumChk.Location = New System.Drawing.Point(190, 121)
        Me.ChkNumChk.Name = "ChkNumChk"
        Me.ChkNumChk.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkNumChk.Size = New System.Drawing.Size(58, 25)
        Me.ChkNumChk.TabIndex = 123
        Me.ChkNumChk.Text = "سریال"
        Me.ChkNumChk.UseVisualStyleBackColor = True
        '
        'ChkRstate
        '
        Me.ChkRstate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkRstate.AutoSize = True
        Me.ChkRstate.Location = New System.Drawing.Point(43, 90)
        Me.ChkRstate.Name = "ChkRstate"
        Me.ChkRstate.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkRstate.Size = New System.Drawing.Size(82, 25)
        Me.ChkRstate.TabIndex = 122
        Me.ChkRstate.Text = "مبلغ عودت"
        Me.ChkRstate.UseVisualStyleBackColor = True
        '
        'ChkBank
        '
        Me.ChkBank.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkBank.AutoSize = True
        Me.ChkBank.Location = New System.Drawing.Point(73, 121)
        Me.ChkBank.Name = "ChkBank"
        Me.ChkBank.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkBank.Size = New System.Drawing.Size(52, 25)
        Me.ChkBank.TabIndex = 121
        Me.ChkBank.Text = "بانک"
        Me.ChkBank.UseVisualStyleBackColor = True
        '
        'ChkTime
        '
        Me.ChkTime.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkTime.AutoSize = True
        Me.ChkTime.Location = New System.Drawing.Point(344, 59)
        Me.ChkTime.Name = "ChkTime"
        Me.ChkTime.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkTime.Size = New System.Drawing.Size(46, 25)
        Me.ChkTime.TabIndex = 119
        Me.ChkTime.Text = "روز"
        Me.ChkTime.UseVisualStyleBackColor = True
        '
        'ChkpayDate
        '
        Me.ChkpayDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkpayDate.AutoSize = True
        Me.ChkpayDate.Location = New System.Drawing.Point(174, 59)
        Me.ChkpayDate.Name = "ChkpayDate"
        Me.ChkpayDate.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkpayDate.Size = New System.Drawing.Size(74, 25)
        Me.ChkpayDate.TabIndex = 117
        Me.ChkpayDate.Text = "سر رسید"
        Me.ChkpayDate.UseVisualStyleBackColor = True
        '
        'ChkChkMandeh
        '
        Me.ChkChkMandeh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkChkMandeh.AutoSize = True
        Me.ChkChkMandeh.Location = New System.Drawing.Point(334, 121)
        Me.ChkChkMandeh.Name = "ChkChkMandeh"
        Me.ChkChkMandeh.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkChkMandeh.Size = New System.Drawing.Size(56, 25)
        Me.ChkChkMandeh.TabIndex = 118
        Me.ChkChkMandeh.Text = "مانده"
        Me.ChkChkMandeh.UseVisualStyleBackColor = True
        '
        'ChkId
        '
        Me.ChkId.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkId.AutoSize = True
        Me.ChkId.Location = New System.Drawing.Point(340, 29)
        Me.ChkId.Name = "ChkId"
        Me.ChkId.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkId.Size = New System.Drawing.Size(50, 25)
        Me.ChkId.TabIndex = 112
        Me.ChkId.Text = "سند"
        Me.ChkId.UseVisualStyleBackColor = True
        '
        'ChkIdBook
        '
        Me.ChkIdBook.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkIdBook.AutoSize = True
        Me.ChkIdBook.Location = New System.Drawing.Point(170, 29)
        Me.ChkIdBook.Name = "ChkIdBook"
        Me.ChkIdBook.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkIdBook.Size = New System.Drawing.Size(78, 25)
        Me.ChkIdBook.TabIndex = 113
        Me.ChkIdBook.Text = "س.دفتری"
        Me.ChkIdBook.UseVisualStyleBackColor = True
        '
        'Chkday
        '
        Me.Chkday.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Chkday.AutoSize = True
        Me.Chkday.Location = New System.Drawing.Point(345, 90)
        Me.Chkday.Name = "Chkday"
        Me.Chkday.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Chkday.Size = New System.Drawing.Size(45, 25)
        Me.Chkday.TabIndex = 116
        Me.Chkday.Text = "ایام"
        Me.Chkday.UseVisualStyleBackColor = True
        '
        'ChkGetDate
        '
        Me.ChkGetDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkGetDate.AutoSize = True
        Me.ChkGetDate.Location = New System.Drawing.Point(67, 28)
        Me.ChkGetDate.Name = "ChkGetDate"
        Me.ChkGetDate.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkGetDate.Size = New System.Drawing.Size(58, 25)
        Me.ChkGetDate.TabIndex = 114
        Me.ChkGetDate.Text = "صدور"
        Me.ChkGetDate.UseVisualStyleBackColor = True
        '
        'ChkDateback
        '
        Me.ChkDateback.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkDateback.AutoSize = True
        Me.ChkDateback.Location = New System.Drawing.Point(30, 59)
        Me.ChkDateback.Name = "ChkDateback"
        Me.ChkDateback.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkDateback.Size = New System.Drawing.Size(95, 25)
        Me.ChkDateback.TabIndex = 115
        Me.ChkDateback.Text = "تاریخ برگشت"
        Me.ChkDateback.UseVisualStyleBackColor = True
        '
        'BtnSave
        '
        Me.BtnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSave.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BtnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSave.Location = New System.Drawing.Point(84, 355)
        Me.BtnSave.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(75, 30)
        Me.BtnSave.TabIndex = 122
        Me.BtnSave.Text = "ذخیره"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'ChkStartDayType
        '
        Me.ChkStartDayType.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkStartDayType.AutoSize = True
        Me.ChkStartDayType.Location = New System.Drawing.Point(170, 357)
        Me.ChkStartDayType.Name = "ChkStartDayType"
        Me.ChkStartDayType.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkStartDayType.Size = New System.Drawing.Size(226, 25)
        Me.ChkStartDayType.TabIndex = 143
        Me.ChkStartDayType.Text = "محاسبه راس گیری از تاریخ خروجی فاکتور"
        Me.ChkStartDayType.UseVisualStyleBackColor = True
        '
        'FrmManageChkSetting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(418, 395)
        Me.Controls.Add(Me.ChkStartDayType)
        Me.Controls.Add(Me.BtnCancel)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.BtnSave)
        Me.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmManageChkSetting"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "تنظیمات فرم"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ChkMoneyChk As System.Windows.Forms.CheckBox
    Friend WithEvents ChkShobeh As System.Windows.Forms.CheckBox
    Friend WithEvents ChkNumChk As System.Windows.Forms.CheckBox
    Friend WithEvents ChkRstate As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBank As System.Windows.Forms.CheckBox
    Friend WithEvents ChkTime As System.Windows.Forms.CheckBox
    Friend WithEvents ChkpayDate As System.Windows.Forms.CheckBox
    Friend WithEvents ChkChkMandeh As System.Windows.Forms.CheckBox
    Friend WithEvents ChkId As System.Windows.Forms.CheckBox
    Friend WithEvents ChkIdBook As System.Windows.Forms.CheckBox
    Friend WithEvents Chkday As System.Windows.Forms.CheckBox
    Friend WithEvents ChkGetDate As System.Windows.Forms.CheckBox
    Friend WithEvents ChkDateback As System.Windows.Forms.CheckBox
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents ChkDisc As System.Windows.Forms.CheckBox
    Friend WithEvents Chkvisitor_name As System.Windows.Forms.CheckBox
    Friend WithEvents ChkAddress As System.Windows.Forms.CheckBox
    Friend WithEvents ChkPrimitivePeopleName As System.Windows.Forms.CheckBox
    Friend WithEvents ChkPrimitivePeopleCode As System.Windows.Forms.CheckBox
    Friend WithEvents ChkPeople As CheckBox
    Friend WithEvents Chkidnam As CheckBox
    Friend WithEvents ChkRecipientConfirmation As CheckBox
    Friend WithEvents ChkIssuerConfirmation As CheckBox
    Friend WithEvents ChkSayadiNumber As CheckBox
    Friend WithEvents ChkNumber As CheckBox
    Friend WithEvents Chkbox_name As CheckBox
    Friend WithEvents ChkTell As CheckBox
    Friend WithEvents Chkbrat As CheckBox
    Friend WithEvents ChkVosolB As CheckBox
    Friend WithEvents ChkCurrent_Number_Type As CheckBox
    Friend WithEvents ChkNameType As CheckBox
    Friend WithEvents ChkStartDayType As System.Windows.Forms.CheckBox
End Class
