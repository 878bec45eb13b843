<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmManageFactorSetting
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmManageFactorSetting))
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ChkTime = New System.Windows.Forms.CheckBox()
        Me.ChkBank_Havaleh = New System.Windows.Forms.CheckBox()
        Me.ChkMonHavaleh = New System.Windows.Forms.CheckBox()
        Me.ChkDeliveryDate = New System.Windows.Forms.CheckBox()
        Me.ChkIdFactorSell = New System.Windows.Forms.CheckBox()
        Me.ChkDisc = New System.Windows.Forms.CheckBox()
        Me.ChkOficialFactor = New System.Windows.Forms.CheckBox()
        Me.ChkChk = New System.Windows.Forms.CheckBox()
        Me.ChkLend = New System.Windows.Forms.CheckBox()
        Me.ChkMonAddValue = New System.Windows.Forms.CheckBox()
        Me.ChkMonDec = New System.Windows.Forms.CheckBox()
        Me.ChkAllmon = New System.Windows.Forms.CheckBox()
        Me.ChkCash = New System.Windows.Forms.CheckBox()
        Me.ChkDiscountC = New System.Windows.Forms.CheckBox()
        Me.ChkCashDiscountMon = New System.Windows.Forms.CheckBox()
        Me.ChkMonAdd = New System.Windows.Forms.CheckBox()
        Me.ChkAllFac = New System.Windows.Forms.CheckBox()
        Me.ChkDiscount = New System.Windows.Forms.CheckBox()
        Me.ChkSpecialMonDiscount = New System.Windows.Forms.CheckBox()
        Me.ChkExit = New System.Windows.Forms.CheckBox()
        Me.ChkIdRecive = New System.Windows.Forms.CheckBox()
        Me.ChkIdDriver = New System.Windows.Forms.CheckBox()
        Me.ChkIdVisitor = New System.Windows.Forms.CheckBox()
        Me.ChkSanad = New System.Windows.Forms.CheckBox()
        Me.ChkIdf = New System.Windows.Forms.CheckBox()
        Me.CkhDate = New System.Windows.Forms.CheckBox()
        Me.ChkMCode = New System.Windows.Forms.CheckBox()
        Me.ChkPeopleName = New System.Windows.Forms.CheckBox()
        Me.ChkTypeFac = New System.Windows.Forms.CheckBox()
        Me.ChkIdUser = New System.Windows.Forms.CheckBox()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.RdoFactorManualCode = New System.Windows.Forms.RadioButton()
        Me.RdoPeopleManualCode = New System.Windows.Forms.RadioButton()
        Me.CmbFactorType = New System.Windows.Forms.ComboBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CmbSort = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ChkIdFacSell = New System.Windows.Forms.CheckBox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'BtnCancel
        '
        Me.BtnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnCancel.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BtnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnCancel.Location = New System.Drawing.Point(9, 452)
        Me.BtnCancel.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(75, 30)
        Me.BtnCancel.TabIndex = 126
        Me.BtnCancel.Text = "انصراف"
        Me.BtnCancel.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.ChkIdFacSell)
        Me.GroupBox1.Controls.Add(Me.ChkTime)
        Me.GroupBox1.Controls.Add(Me.ChkBank_Havaleh)
        Me.GroupBox1.Controls.Add(Me.ChkMonHavaleh)
        Me.GroupBox1.Controls.Add(Me.ChkDeliveryDate)
        Me.GroupBox1.Controls.Add(Me.ChkIdFactorSell)
        Me.GroupBox1.Controls.Add(Me.ChkDisc)
        Me.GroupBox1.Controls.Add(Me.ChkOficialFactor)
        Me.GroupBox1.Controls.Add(Me.ChkChk)
        Me.GroupBox1.Controls.Add(Me.ChkLend)
        Me.GroupBox1.Controls.Add(Me.ChkMonAddValue)
        Me.GroupBox1.Controls.Add(Me.ChkMonDec)
        Me.GroupBox1.Controls.Add(Me.ChkAllmon)
        Me.GroupBox1.Controls.Add(Me.ChkCash)
        Me.GroupBox1.Controls.Add(Me.ChkDiscountC)
        Me.GroupBox1.Controls.Add(Me.ChkCashDiscountMon)
        Me.GroupBox1.Controls.Add(Me.ChkMonAdd)
        Me.GroupBox1.Controls.Add(Me.ChkAllFac)
        Me.GroupBox1.Controls.Add(Me.ChkDiscount)
        Me.GroupBox1.Controls.Add(Me.ChkSpecialMonDiscount)
        Me.GroupBox1.Controls.Add(Me.ChkExit)
        Me.GroupBox1.Controls.Add(Me.ChkIdRecive)
        Me.GroupBox1.Controls.Add(Me.ChkIdDriver)
        Me.GroupBox1.Controls.Add(Me.ChkIdVisitor)
        Me.GroupBox1.Controls.Add(Me.ChkSanad)
        Me.GroupBox1.Controls.Add(Me.ChkIdf)
        Me.GroupBox1.Controls.Add(Me.CkhDate)
        Me.GroupBox1.Controls.Add(Me.ChkMCode)
        Me.GroupBox1.Controls.Add(Me.ChkPeopleName)
        Me.GroupBox1.Controls.Add(Me.ChkTypeFac)
        Me.GroupBox1.Controls.Add(Me.ChkIdUser)
        Me.GroupBox1.Location = New System.Drawing.Point(7, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox1.Size = New System.Drawing.Size(405, 323)
        Me.GroupBox1.TabIndex = 127
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "نمایش ستون های بر روی گرید"
        '
        'ChkTime
        '
        Me.ChkTime.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkTime.AutoSize = True
        Me.ChkTime.Location = New System.Drawing.Point(327, 56)
        Me.ChkTime.Name = "ChkTime"
        Me.ChkTime.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkTime.Size = New System.Drawing.Size(59, 25)
        Me.ChkTime.TabIndex = 142
        Me.ChkTime.Text = "ساعت"
        Me.ChkTime.UseVisualStyleBackColor = True
        '
        'ChkBank_Havaleh
        '
        Me.ChkBank_Havaleh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkBank_Havaleh.AutoSize = True
        Me.ChkBank_Havaleh.Location = New System.Drawing.Point(34, 262)
        Me.ChkBank_Havaleh.Name = "ChkBank_Havaleh"
        Me.ChkBank_Havaleh.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkBank_Havaleh.Size = New System.Drawing.Size(78, 25)
        Me.ChkBank_Havaleh.TabIndex = 141
        Me.ChkBank_Havaleh.Text = "بانک حواله"
        Me.ChkBank_Havaleh.UseVisualStyleBackColor = True
        '
        'ChkMonHavaleh
        '
        Me.ChkMonHavaleh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkMonHavaleh.AutoSize = True
        Me.ChkMonHavaleh.Location = New System.Drawing.Point(334, 209)
        Me.ChkMonHavaleh.Name = "ChkMonHavaleh"
        Me.ChkMonHavaleh.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkMonHavaleh.Size = New System.Drawing.Size(52, 25)
        Me.ChkMonHavaleh.TabIndex = 140
        Me.ChkMonHavaleh.Text = "حواله"
        Me.ChkMonHavaleh.UseVisualStyleBackColor = True
        '
        'ChkDeliveryDate
        '
        Me.ChkDeliveryDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkDeliveryDate.AutoSize = True
        Me.ChkDeliveryDate.Location = New System.Drawing.Point(161, 262)
        Me.ChkDeliveryDate.Name = "ChkDeliveryDate"
        Me.ChkDeliveryDate.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkDeliveryDate.Size = New System.Drawing.Size(86, 25)
        Me.ChkDeliveryDate.TabIndex = 139
        Me.ChkDeliveryDate.Text = "تاریخ تحویل"
        Me.ChkDeliveryDate.UseVisualStyleBackColor = True
        '
        'ChkIdFactorSell
        '
        Me.ChkIdFactorSell.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkIdFactorSell.AutoSize = True
        Me.ChkIdFactorSell.Location = New System.Drawing.Point(139, 236)
        Me.ChkIdFactorSell.Name = "ChkIdFactorSell"
        Me.ChkIdFactorSell.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkIdFactorSell.Size = New System.Drawing.Size(108, 25)
        Me.ChkIdFactorSell.TabIndex = 136
        Me.ChkIdFactorSell.Text = "فروش پ.فاکتور"
        Me.ChkIdFactorSell.UseVisualStyleBackColor = True
        '
        'ChkDisc
        '
        Me.ChkDisc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkDisc.AutoSize = True
        Me.ChkDisc.Location = New System.Drawing.Point(37, 236)
        Me.ChkDisc.Name = "ChkDisc"
        Me.ChkDisc.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkDisc.Size = New System.Drawing.Size(75, 25)
        Me.ChkDisc.TabIndex = 137
        Me.ChkDisc.Text = "توضيحات"
        Me.ChkDisc.UseVisualStyleBackColor = True
        '
        'ChkOficialFactor
        '
        Me.ChkOficialFactor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkOficialFactor.AutoSize = True
        Me.ChkOficialFactor.Location = New System.Drawing.Point(295, 262)
        Me.ChkOficialFactor.Name = "ChkOficialFactor"
        Me.ChkOficialFactor.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkOficialFactor.Size = New System.Drawing.Size(91, 25)
        Me.ChkOficialFactor.TabIndex = 138
        Me.ChkOficialFactor.Text = "فاکتور رسمی"
        Me.ChkOficialFactor.UseVisualStyleBackColor = True
        '
        'ChkChk
        '
        Me.ChkChk.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkChk.AutoSize = True
        Me.ChkChk.Location = New System.Drawing.Point(199, 209)
        Me.ChkChk.Name = "ChkChk"
        Me.ChkChk.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkChk.Size = New System.Drawing.Size(48, 25)
        Me.ChkChk.TabIndex = 133
        Me.ChkChk.Text = "چک"
        Me.ChkChk.UseVisualStyleBackColor = True
        '
        'ChkLend
        '
        Me.ChkLend.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkLend.AutoSize = True
        Me.ChkLend.Location = New System.Drawing.Point(59, 209)
        Me.ChkLend.Name = "ChkLend"
        Me.ChkLend.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkLend.Size = New System.Drawing.Size(53, 25)
        Me.ChkLend.TabIndex = 134
        Me.ChkLend.Text = "نسيه"
        Me.ChkLend.UseVisualStyleBackColor = True
        '
        'ChkMonAddValue
        '
        Me.ChkMonAddValue.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkMonAddValue.AutoSize = True
        Me.ChkMonAddValue.Location = New System.Drawing.Point(294, 236)
        Me.ChkMonAddValue.Name = "ChkMonAddValue"
        Me.ChkMonAddValue.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkMonAddValue.Size = New System.Drawing.Size(92, 25)
        Me.ChkMonAddValue.TabIndex = 135
        Me.ChkMonAddValue.Text = "ارزش افزوده"
        Me.ChkMonAddValue.UseVisualStyleBackColor = True
        '
        'ChkMonDec
        '
        Me.ChkMonDec.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkMonDec.AutoSize = True
        Me.ChkMonDec.Location = New System.Drawing.Point(316, 183)
        Me.ChkMonDec.Name = "ChkMonDec"
        Me.ChkMonDec.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkMonDec.Size = New System.Drawing.Size(70, 25)
        Me.ChkMonDec.TabIndex = 130
        Me.ChkMonDec.Text = "کسورات"
        Me.ChkMonDec.UseVisualStyleBackColor = True
        '
        'ChkAllmon
        '
        Me.ChkAllmon.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkAllmon.AutoSize = True
        Me.ChkAllmon.Location = New System.Drawing.Point(150, 183)
        Me.ChkAllmon.Name = "ChkAllmon"
        Me.ChkAllmon.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkAllmon.Size = New System.Drawing.Size(97, 25)
        Me.ChkAllmon.TabIndex = 131
        Me.ChkAllmon.Text = "خالص پرداختی"
        Me.ChkAllmon.UseVisualStyleBackColor = True
        '
        'ChkCash
        '
        Me.ChkCash.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkCash.AutoSize = True
        Me.ChkCash.Location = New System.Drawing.Point(66, 183)
        Me.ChkCash.Name = "ChkCash"
        Me.ChkCash.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkCash.Size = New System.Drawing.Size(46, 25)
        Me.ChkCash.TabIndex = 132
        Me.ChkCash.Text = "نقد"
        Me.ChkCash.UseVisualStyleBackColor = True
        '
        'ChkDiscountC
        '
        Me.ChkDiscountC.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkDiscountC.AutoSize = True
        Me.ChkDiscountC.Location = New System.Drawing.Point(313, 158)
        Me.ChkDiscountC.Name = "ChkDiscountC"
        Me.ChkDiscountC.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkDiscountC.Size = New System.Drawing.Size(73, 25)
        Me.ChkDiscountC.TabIndex = 127
        Me.ChkDiscountC.Text = "ت. نقدی"
        Me.ChkDiscountC.UseVisualStyleBackColor = True
        '
        'ChkCashDiscountMon
        '
        Me.ChkCashDiscountMon.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkCashDiscountMon.AutoSize = True
        Me.ChkCashDiscountMon.Location = New System.Drawing.Point(133, 158)
        Me.ChkCashDiscountMon.Name = "ChkCashDiscountMon"
        Me.ChkCashDiscountMon.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkCashDiscountMon.Size = New System.Drawing.Size(114, 25)
        Me.ChkCashDiscountMon.TabIndex = 128
        Me.ChkCashDiscountMon.Text = "ت. پرداخت نقدی"
        Me.ChkCashDiscountMon.UseVisualStyleBackColor = True
        '
        'ChkMonAdd
        '
        Me.ChkMonAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkMonAdd.AutoSize = True
        Me.ChkMonAdd.Location = New System.Drawing.Point(47, 158)
        Me.ChkMonAdd.Name = "ChkMonAdd"
        Me.ChkMonAdd.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkMonAdd.Size = New System.Drawing.Size(65, 25)
        Me.ChkMonAdd.TabIndex = 129
        Me.ChkMonAdd.Text = "اضافات"
        Me.ChkMonAdd.UseVisualStyleBackColor = True
        '
        'ChkAllFac
        '
        Me.ChkAllFac.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkAllFac.AutoSize = True
        Me.ChkAllFac.Location = New System.Drawing.Point(305, 133)
        Me.ChkAllFac.Name = "ChkAllFac"
        Me.ChkAllFac.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkAllFac.Size = New System.Drawing.Size(81, 25)
        Me.ChkAllFac.TabIndex = 124
        Me.ChkAllFac.Text = "جمع فاکتور"
        Me.ChkAllFac.UseVisualStyleBackColor = True
        '
        'ChkDiscount
        '
        Me.ChkDiscount.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkDiscount.AutoSize = True
        Me.ChkDiscount.Location = New System.Drawing.Point(171, 133)
        Me.ChkDiscount.Name = "ChkDiscount"
        Me.ChkDiscount.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkDiscount.Size = New System.Drawing.Size(76, 25)
        Me.ChkDiscount.TabIndex = 125
        Me.ChkDiscount.Text = "ت. حجمی"
        Me.ChkDiscount.UseVisualStyleBackColor = True
        '
        'ChkSpecialMonDiscount
        '
        Me.ChkSpecialMonDiscount.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkSpecialMonDiscount.AutoSize = True
        Me.ChkSpecialMonDiscount.Location = New System.Drawing.Point(19, 133)
        Me.ChkSpecialMonDiscount.Name = "ChkSpecialMonDiscount"
        Me.ChkSpecialMonDiscount.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkSpecialMonDiscount.Size = New System.Drawing.Size(93, 25)
        Me.ChkSpecialMonDiscount.TabIndex = 126
        Me.ChkSpecialMonDiscount.Text = "تخفیف پله ای"
        Me.ChkSpecialMonDiscount.UseVisualStyleBackColor = True
        '
        'ChkExit
        '
        Me.ChkExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkExit.AutoSize = True
        Me.ChkExit.Location = New System.Drawing.Point(324, 107)
        Me.ChkExit.Name = "ChkExit"
        Me.ChkExit.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkExit.Size = New System.Drawing.Size(62, 25)
        Me.ChkExit.TabIndex = 121
        Me.ChkExit.Text = "خروجی"
        Me.ChkExit.UseVisualStyleBackColor = True
        '
        'ChkIdRecive
        '
        Me.ChkIdRecive.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkIdRecive.AutoSize = True
        Me.ChkIdRecive.Location = New System.Drawing.Point(194, 107)
        Me.ChkIdRecive.Name = "ChkIdRecive"
        Me.ChkIdRecive.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkIdRecive.Size = New System.Drawing.Size(53, 25)
        Me.ChkIdRecive.TabIndex = 122
        Me.ChkIdRecive.Text = "موزع"
        Me.ChkIdRecive.UseVisualStyleBackColor = True
        '
        'ChkIdDriver
        '
        Me.ChkIdDriver.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkIdDriver.AutoSize = True
        Me.ChkIdDriver.Location = New System.Drawing.Point(53, 107)
        Me.ChkIdDriver.Name = "ChkIdDriver"
        Me.ChkIdDriver.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkIdDriver.Size = New System.Drawing.Size(59, 25)
        Me.ChkIdDriver.TabIndex = 123
        Me.ChkIdDriver.Text = "راننده"
        Me.ChkIdDriver.UseVisualStyleBackColor = True
        '
        'ChkIdVisitor
        '
        Me.ChkIdVisitor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkIdVisitor.AutoSize = True
        Me.ChkIdVisitor.Location = New System.Drawing.Point(323, 83)
        Me.ChkIdVisitor.Name = "ChkIdVisitor"
        Me.ChkIdVisitor.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkIdVisitor.Size = New System.Drawing.Size(63, 25)
        Me.ChkIdVisitor.TabIndex = 118
        Me.ChkIdVisitor.Text = "ویزیتور"
        Me.ChkIdVisitor.UseVisualStyleBackColor = True
        '
        'ChkSanad
        '
        Me.ChkSanad.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkSanad.AutoSize = True
        Me.ChkSanad.Location = New System.Drawing.Point(166, 83)
        Me.ChkSanad.Name = "ChkSanad"
        Me.ChkSanad.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkSanad.Size = New System.Drawing.Size(81, 25)
        Me.ChkSanad.TabIndex = 119
        Me.ChkSanad.Text = "سند دستی"
        Me.ChkSanad.UseVisualStyleBackColor = True
        '
        'ChkIdf
        '
        Me.ChkIdf.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkIdf.AutoSize = True
        Me.ChkIdf.Location = New System.Drawing.Point(53, 83)
        Me.ChkIdf.Name = "ChkIdf"
        Me.ChkIdf.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkIdf.Size = New System.Drawing.Size(59, 25)
        Me.ChkIdf.TabIndex = 120
        Me.ChkIdf.Text = "فاكتور"
        Me.ChkIdf.UseVisualStyleBackColor = True
        '
        'CkhDate
        '
        Me.CkhDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CkhDate.AutoSize = True
        Me.CkhDate.Location = New System.Drawing.Point(58, 29)
        Me.CkhDate.Name = "CkhDate"
        Me.CkhDate.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CkhDate.Size = New System.Drawing.Size(54, 25)
        Me.CkhDate.TabIndex = 115
        Me.CkhDate.Text = "تاريخ"
        Me.CkhDate.UseVisualStyleBackColor = True
        '
        'ChkMCode
        '
        Me.ChkMCode.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkMCode.AutoSize = True
        Me.ChkMCode.Location = New System.Drawing.Point(173, 56)
        Me.ChkMCode.Name = "ChkMCode"
        Me.ChkMCode.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkMCode.Size = New System.Drawing.Size(74, 25)
        Me.ChkMCode.TabIndex = 116
        Me.ChkMCode.Text = "کد دستی"
        Me.ChkMCode.UseVisualStyleBackColor = True
        '
        'ChkPeopleName
        '
        Me.ChkPeopleName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkPeopleName.AutoSize = True
        Me.ChkPeopleName.Location = New System.Drawing.Point(22, 56)
        Me.ChkPeopleName.Name = "ChkPeopleName"
        Me.ChkPeopleName.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkPeopleName.Size = New System.Drawing.Size(90, 25)
        Me.ChkPeopleName.TabIndex = 117
        Me.ChkPeopleName.Text = "طرف حساب"
        Me.ChkPeopleName.UseVisualStyleBackColor = True
        '
        'ChkTypeFac
        '
        Me.ChkTypeFac.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkTypeFac.AutoSize = True
        Me.ChkTypeFac.Location = New System.Drawing.Point(308, 29)
        Me.ChkTypeFac.Name = "ChkTypeFac"
        Me.ChkTypeFac.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkTypeFac.Size = New System.Drawing.Size(78, 25)
        Me.ChkTypeFac.TabIndex = 112
        Me.ChkTypeFac.Text = "نوع فاکتور"
        Me.ChkTypeFac.UseVisualStyleBackColor = True
        '
        'ChkIdUser
        '
        Me.ChkIdUser.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkIdUser.AutoSize = True
        Me.ChkIdUser.Location = New System.Drawing.Point(193, 29)
        Me.ChkIdUser.Name = "ChkIdUser"
        Me.ChkIdUser.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkIdUser.Size = New System.Drawing.Size(54, 25)
        Me.ChkIdUser.TabIndex = 113
        Me.ChkIdUser.Text = "کاربر"
        Me.ChkIdUser.UseVisualStyleBackColor = True
        '
        'BtnSave
        '
        Me.BtnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSave.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BtnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSave.Location = New System.Drawing.Point(86, 452)
        Me.BtnSave.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(75, 30)
        Me.BtnSave.TabIndex = 125
        Me.BtnSave.Text = "ذخیره"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.RdoFactorManualCode)
        Me.GroupBox2.Controls.Add(Me.RdoPeopleManualCode)
        Me.GroupBox2.Location = New System.Drawing.Point(7, 327)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox2.Size = New System.Drawing.Size(405, 59)
        Me.GroupBox2.TabIndex = 141
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "کد دستی در چاپ لیست"
        '
        'RdoFactorManualCode
        '
        Me.RdoFactorManualCode.AutoSize = True
        Me.RdoFactorManualCode.Location = New System.Drawing.Point(266, 24)
        Me.RdoFactorManualCode.Name = "RdoFactorManualCode"
        Me.RdoFactorManualCode.Size = New System.Drawing.Size(106, 25)
        Me.RdoFactorManualCode.TabIndex = 143
        Me.RdoFactorManualCode.TabStop = True
        Me.RdoFactorManualCode.Text = "کد دستی فاکتور"
        Me.RdoFactorManualCode.UseVisualStyleBackColor = True
        '
        'RdoPeopleManualCode
        '
        Me.RdoPeopleManualCode.AutoSize = True
        Me.RdoPeopleManualCode.Location = New System.Drawing.Point(24, 24)
        Me.RdoPeopleManualCode.Name = "RdoPeopleManualCode"
        Me.RdoPeopleManualCode.Size = New System.Drawing.Size(137, 25)
        Me.RdoPeopleManualCode.TabIndex = 142
        Me.RdoPeopleManualCode.TabStop = True
        Me.RdoPeopleManualCode.Text = "کد دستی طرف حساب"
        Me.RdoPeopleManualCode.UseVisualStyleBackColor = True
        '
        'CmbFactorType
        '
        Me.CmbFactorType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmbFactorType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbFactorType.FormattingEnabled = True
        Me.CmbFactorType.Items.AddRange(New Object() {"بدون محدودیت", "خرید", "برگشت از خرید", "خرید امانی", "فروش", "برگشت از فروش", "فروش امانی", "ضایعات", "پیش فاکتور", "خدمات", "رسید تامین کالا", "پیش فاکتور خرید"})
        Me.CmbFactorType.Location = New System.Drawing.Point(229, 27)
        Me.CmbFactorType.Name = "CmbFactorType"
        Me.CmbFactorType.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmbFactorType.Size = New System.Drawing.Size(129, 29)
        Me.CmbFactorType.TabIndex = 142
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.CmbSort)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.CmbFactorType)
        Me.GroupBox3.Location = New System.Drawing.Point(7, 387)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox3.Size = New System.Drawing.Size(405, 61)
        Me.GroupBox3.TabIndex = 144
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "فیلتر - مرتب سازی پیش فرض"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(142, 30)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(74, 21)
        Me.Label2.TabIndex = 145
        Me.Label2.Text = "مرتب سازی :"
        '
        'CmbSort
        '
        Me.CmbSort.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmbSort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbSort.FormattingEnabled = True
        Me.CmbSort.Items.AddRange(New Object() {"پیش فرض", "نوع فاکتور", "کاربر", "تاریخ", "کد دستی", "طرف حساب", "ویزیتور", "سند دستی", "شماره فاکتور", "شماره خروجی"})
        Me.CmbSort.Location = New System.Drawing.Point(10, 26)
        Me.CmbSort.Name = "CmbSort"
        Me.CmbSort.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmbSort.Size = New System.Drawing.Size(129, 29)
        Me.CmbSort.TabIndex = 144
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(360, 31)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 21)
        Me.Label1.TabIndex = 143
        Me.Label1.Text = "فیلتر :"
        '
        'ChkIdFacSell
        '
        Me.ChkIdFacSell.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkIdFacSell.AutoSize = True
        Me.ChkIdFacSell.Location = New System.Drawing.Point(219, 291)
        Me.ChkIdFacSell.Name = "ChkIdFacSell"
        Me.ChkIdFacSell.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkIdFacSell.Size = New System.Drawing.Size(167, 25)
        Me.ChkIdFacSell.TabIndex = 143
        Me.ChkIdFacSell.Text = "شماره فاکتور فروش برگشتی"
        Me.ChkIdFacSell.UseVisualStyleBackColor = True
        '
        'FrmManageFactorSetting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(419, 486)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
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
        Me.Name = "FrmManageFactorSetting"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "تنظیمات فرم"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ChkTypeFac As System.Windows.Forms.CheckBox
    Friend WithEvents ChkIdUser As System.Windows.Forms.CheckBox
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents ChkChk As System.Windows.Forms.CheckBox
    Friend WithEvents ChkLend As System.Windows.Forms.CheckBox
    Friend WithEvents ChkMonAddValue As System.Windows.Forms.CheckBox
    Friend WithEvents ChkMonDec As System.Windows.Forms.CheckBox
    Friend WithEvents ChkAllmon As System.Windows.Forms.CheckBox
    Friend WithEvents ChkCash As System.Windows.Forms.CheckBox
    Friend WithEvents ChkDiscountC As System.Windows.Forms.CheckBox
    Friend WithEvents ChkCashDiscountMon As System.Windows.Forms.CheckBox
    Friend WithEvents ChkMonAdd As System.Windows.Forms.CheckBox
    Friend WithEvents ChkAllFac As System.Windows.Forms.CheckBox
    Friend WithEvents ChkDiscount As System.Windows.Forms.CheckBox
    Friend WithEvents ChkSpecialMonDiscount As System.Windows.Forms.CheckBox
    Friend WithEvents ChkExit As System.Windows.Forms.CheckBox
    Friend WithEvents ChkIdRecive As System.Windows.Forms.CheckBox
    Friend WithEvents ChkIdDriver As System.Windows.Forms.CheckBox
    Friend WithEvents ChkIdVisitor As System.Windows.Forms.CheckBox
    Friend WithEvents ChkSanad As System.Windows.Forms.CheckBox
    Friend WithEvents ChkIdf As System.Windows.Forms.CheckBox
    Friend WithEvents CkhDate As System.Windows.Forms.CheckBox
    Friend WithEvents ChkMCode As System.Windows.Forms.CheckBox
    Friend WithEvents ChkPeopleName As System.Windows.Forms.CheckBox
    Friend WithEvents ChkDeliveryDate As System.Windows.Forms.CheckBox
    Friend WithEvents ChkIdFactorSell As System.Windows.Forms.CheckBox
    Friend WithEvents ChkDisc As System.Windows.Forms.CheckBox
    Friend WithEvents ChkOficialFactor As System.Windows.Forms.CheckBox
    Friend WithEvents ChkMonHavaleh As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents RdoFactorManualCode As System.Windows.Forms.RadioButton
    Friend WithEvents RdoPeopleManualCode As System.Windows.Forms.RadioButton
    Friend WithEvents ChkBank_Havaleh As System.Windows.Forms.CheckBox
    Friend WithEvents CmbFactorType As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CmbSort As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ChkTime As System.Windows.Forms.CheckBox
    Friend WithEvents ChkIdFacSell As System.Windows.Forms.CheckBox
End Class
