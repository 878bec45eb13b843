<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmFactorBarcodeSetting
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmFactorBarcodeSetting))
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.RdoFactor1 = New System.Windows.Forms.RadioButton()
        Me.RdoFactor2 = New System.Windows.Forms.RadioButton()
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.ChkIdFactor = New System.Windows.Forms.CheckBox()
        Me.TxtName = New System.Windows.Forms.TextBox()
        Me.TxtIdPeople = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.ChKListKalaBarcode = New System.Windows.Forms.CheckBox()
        Me.ChkScale = New System.Windows.Forms.CheckBox()
        Me.ChKDarsad = New System.Windows.Forms.CheckBox()
        Me.ChKJozCount = New System.Windows.Forms.CheckBox()
        Me.ChKDarsadMon = New System.Windows.Forms.CheckBox()
        Me.ChKManualCode = New System.Windows.Forms.CheckBox()
        Me.ChkType = New System.Windows.Forms.CheckBox()
        Me.ChKMonAddedValue = New System.Windows.Forms.CheckBox()
        Me.ChKDisc = New System.Windows.Forms.CheckBox()
        Me.ChKBarcode = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ChKMoneyWithAddvalue = New System.Windows.Forms.CheckBox()
        Me.ChKDarsadAddedValue = New System.Windows.Forms.CheckBox()
        Me.ChKEndCost = New System.Windows.Forms.CheckBox()
        Me.ChKVahed = New System.Windows.Forms.CheckBox()
        Me.BtnScale = New System.Windows.Forms.Button()
        Me.ChkSum = New System.Windows.Forms.CheckBox()
        Me.ChkMonLineporsant = New System.Windows.Forms.CheckBox()
        Me.ChkDarsadLineporsant = New System.Windows.Forms.CheckBox()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.RdoFactor1)
        Me.GroupBox2.Controls.Add(Me.RdoFactor2)
        Me.GroupBox2.Location = New System.Drawing.Point(9, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox2.Size = New System.Drawing.Size(333, 63)
        Me.GroupBox2.TabIndex = 35
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "اندازه فرم"
        '
        'RdoFactor1
        '
        Me.RdoFactor1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RdoFactor1.AutoSize = True
        Me.RdoFactor1.Checked = True
        Me.RdoFactor1.Location = New System.Drawing.Point(209, 28)
        Me.RdoFactor1.Name = "RdoFactor1"
        Me.RdoFactor1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RdoFactor1.Size = New System.Drawing.Size(73, 25)
        Me.RdoFactor1.TabIndex = 31
        Me.RdoFactor1.TabStop = True
        Me.RdoFactor1.Text = "استاندارد"
        Me.RdoFactor1.UseVisualStyleBackColor = True
        '
        'RdoFactor2
        '
        Me.RdoFactor2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RdoFactor2.AutoSize = True
        Me.RdoFactor2.Location = New System.Drawing.Point(31, 29)
        Me.RdoFactor2.Name = "RdoFactor2"
        Me.RdoFactor2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RdoFactor2.Size = New System.Drawing.Size(80, 25)
        Me.RdoFactor2.TabIndex = 32
        Me.RdoFactor2.Text = "تمام صفحه"
        Me.RdoFactor2.UseVisualStyleBackColor = True
        '
        'BtnCancel
        '
        Me.BtnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnCancel.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BtnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnCancel.Location = New System.Drawing.Point(14, 428)
        Me.BtnCancel.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(75, 30)
        Me.BtnCancel.TabIndex = 108
        Me.BtnCancel.Text = "انصراف"
        Me.BtnCancel.UseVisualStyleBackColor = True
        '
        'BtnSave
        '
        Me.BtnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSave.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BtnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSave.Location = New System.Drawing.Point(91, 428)
        Me.BtnSave.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(75, 30)
        Me.BtnSave.TabIndex = 107
        Me.BtnSave.Text = "ذخیره"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'ChkIdFactor
        '
        Me.ChkIdFactor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkIdFactor.AutoSize = True
        Me.ChkIdFactor.Location = New System.Drawing.Point(11, 358)
        Me.ChkIdFactor.Name = "ChkIdFactor"
        Me.ChkIdFactor.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkIdFactor.Size = New System.Drawing.Size(164, 25)
        Me.ChkIdFactor.TabIndex = 109
        Me.ChkIdFactor.Text = "نمایش شماره فاکتور در فرم"
        Me.ChkIdFactor.UseVisualStyleBackColor = True
        '
        'TxtName
        '
        Me.TxtName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtName.BackColor = System.Drawing.SystemColors.Window
        Me.TxtName.Location = New System.Drawing.Point(9, 29)
        Me.TxtName.MaxLength = 20
        Me.TxtName.Name = "TxtName"
        Me.TxtName.ShortcutsEnabled = False
        Me.TxtName.Size = New System.Drawing.Size(316, 29)
        Me.TxtName.TabIndex = 109
        '
        'TxtIdPeople
        '
        Me.TxtIdPeople.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtIdPeople.BackColor = System.Drawing.SystemColors.Window
        Me.TxtIdPeople.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtIdPeople.Location = New System.Drawing.Point(71, 29)
        Me.TxtIdPeople.MaxLength = 20
        Me.TxtIdPeople.Name = "TxtIdPeople"
        Me.TxtIdPeople.ReadOnly = True
        Me.TxtIdPeople.ShortcutsEnabled = False
        Me.TxtIdPeople.Size = New System.Drawing.Size(10, 29)
        Me.TxtIdPeople.TabIndex = 111
        Me.TxtIdPeople.Visible = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.TxtName)
        Me.GroupBox3.Controls.Add(Me.TxtIdPeople)
        Me.GroupBox3.Location = New System.Drawing.Point(7, 72)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox3.Size = New System.Drawing.Size(340, 69)
        Me.GroupBox3.TabIndex = 107
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "طرف حساب پیش فرض"
        '
        'ChKListKalaBarcode
        '
        Me.ChKListKalaBarcode.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChKListKalaBarcode.AutoSize = True
        Me.ChKListKalaBarcode.Location = New System.Drawing.Point(22, 393)
        Me.ChKListKalaBarcode.Name = "ChKListKalaBarcode"
        Me.ChKListKalaBarcode.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChKListKalaBarcode.Size = New System.Drawing.Size(151, 25)
        Me.ChKListKalaBarcode.TabIndex = 110
        Me.ChKListKalaBarcode.Text = "نمایش بارکد در سرچ کالا"
        Me.ChKListKalaBarcode.UseVisualStyleBackColor = True
        '
        'ChkScale
        '
        Me.ChkScale.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkScale.AutoSize = True
        Me.ChkScale.Location = New System.Drawing.Point(255, 393)
        Me.ChkScale.Name = "ChkScale"
        Me.ChkScale.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkScale.Size = New System.Drawing.Size(94, 25)
        Me.ChkScale.TabIndex = 113
        Me.ChkScale.Text = "اتصال به ترازو"
        Me.ChkScale.UseVisualStyleBackColor = True
        '
        'ChKDarsad
        '
        Me.ChKDarsad.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChKDarsad.AutoSize = True
        Me.ChKDarsad.Location = New System.Drawing.Point(241, 102)
        Me.ChKDarsad.Name = "ChKDarsad"
        Me.ChKDarsad.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChKDarsad.Size = New System.Drawing.Size(96, 25)
        Me.ChKDarsad.TabIndex = 115
        Me.ChKDarsad.Text = "درصد تخفیف"
        Me.ChKDarsad.UseVisualStyleBackColor = True
        '
        'ChKJozCount
        '
        Me.ChKJozCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChKJozCount.AutoSize = True
        Me.ChKJozCount.Location = New System.Drawing.Point(256, 79)
        Me.ChKJozCount.Name = "ChKJozCount"
        Me.ChKJozCount.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChKJozCount.Size = New System.Drawing.Size(81, 25)
        Me.ChKJozCount.TabIndex = 114
        Me.ChKJozCount.Text = "نسبت جزء"
        Me.ChKJozCount.UseVisualStyleBackColor = True
        '
        'ChKDarsadMon
        '
        Me.ChKDarsadMon.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChKDarsadMon.AutoSize = True
        Me.ChKDarsadMon.Location = New System.Drawing.Point(95, 99)
        Me.ChKDarsadMon.Name = "ChKDarsadMon"
        Me.ChKDarsadMon.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChKDarsadMon.Size = New System.Drawing.Size(85, 25)
        Me.ChKDarsadMon.TabIndex = 116
        Me.ChKDarsadMon.Text = "مبلغ تخفیف"
        Me.ChKDarsadMon.UseVisualStyleBackColor = True
        '
        'ChKManualCode
        '
        Me.ChKManualCode.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChKManualCode.AutoSize = True
        Me.ChKManualCode.Location = New System.Drawing.Point(263, 56)
        Me.ChKManualCode.Name = "ChKManualCode"
        Me.ChKManualCode.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChKManualCode.Size = New System.Drawing.Size(74, 25)
        Me.ChKManualCode.TabIndex = 113
        Me.ChKManualCode.Text = "کد دستی"
        Me.ChKManualCode.UseVisualStyleBackColor = True
        '
        'ChkType
        '
        Me.ChkType.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkType.AutoSize = True
        Me.ChkType.Location = New System.Drawing.Point(267, 31)
        Me.ChkType.Name = "ChkType"
        Me.ChkType.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkType.Size = New System.Drawing.Size(71, 25)
        Me.ChkType.TabIndex = 112
        Me.ChkType.Text = "گروه کالا"
        Me.ChkType.UseVisualStyleBackColor = True
        '
        'ChKMonAddedValue
        '
        Me.ChKMonAddedValue.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChKMonAddedValue.AutoSize = True
        Me.ChKMonAddedValue.Location = New System.Drawing.Point(87, 124)
        Me.ChKMonAddedValue.Name = "ChKMonAddedValue"
        Me.ChKMonAddedValue.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChKMonAddedValue.Size = New System.Drawing.Size(92, 25)
        Me.ChKMonAddedValue.TabIndex = 118
        Me.ChKMonAddedValue.Text = "ارزش افزوده"
        Me.ChKMonAddedValue.UseVisualStyleBackColor = True
        '
        'ChKDisc
        '
        Me.ChKDisc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChKDisc.AutoSize = True
        Me.ChKDisc.Location = New System.Drawing.Point(105, 75)
        Me.ChKDisc.Name = "ChKDisc"
        Me.ChKDisc.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChKDisc.Size = New System.Drawing.Size(75, 25)
        Me.ChKDisc.TabIndex = 117
        Me.ChKDisc.Text = "توضیحات"
        Me.ChKDisc.UseVisualStyleBackColor = True
        '
        'ChKBarcode
        '
        Me.ChKBarcode.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChKBarcode.AutoSize = True
        Me.ChKBarcode.Location = New System.Drawing.Point(124, 53)
        Me.ChKBarcode.Name = "ChKBarcode"
        Me.ChKBarcode.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChKBarcode.Size = New System.Drawing.Size(56, 25)
        Me.ChKBarcode.TabIndex = 111
        Me.ChKBarcode.Text = "بارکد"
        Me.ChKBarcode.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.ChkMonLineporsant)
        Me.GroupBox1.Controls.Add(Me.ChKMoneyWithAddvalue)
        Me.GroupBox1.Controls.Add(Me.ChkDarsadLineporsant)
        Me.GroupBox1.Controls.Add(Me.ChKDarsadAddedValue)
        Me.GroupBox1.Controls.Add(Me.ChKEndCost)
        Me.GroupBox1.Controls.Add(Me.ChKVahed)
        Me.GroupBox1.Controls.Add(Me.ChKBarcode)
        Me.GroupBox1.Controls.Add(Me.ChKDisc)
        Me.GroupBox1.Controls.Add(Me.ChKMonAddedValue)
        Me.GroupBox1.Controls.Add(Me.ChkType)
        Me.GroupBox1.Controls.Add(Me.ChKManualCode)
        Me.GroupBox1.Controls.Add(Me.ChKDarsadMon)
        Me.GroupBox1.Controls.Add(Me.ChKJozCount)
        Me.GroupBox1.Controls.Add(Me.ChKDarsad)
        Me.GroupBox1.Location = New System.Drawing.Point(4, 147)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox1.Size = New System.Drawing.Size(346, 205)
        Me.GroupBox1.TabIndex = 112
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "نمایش ستون های بر روی گرید"
        '
        'ChKMoneyWithAddvalue
        '
        Me.ChKMoneyWithAddvalue.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChKMoneyWithAddvalue.AutoSize = True
        Me.ChKMoneyWithAddvalue.Location = New System.Drawing.Point(13, 147)
        Me.ChKMoneyWithAddvalue.Name = "ChKMoneyWithAddvalue"
        Me.ChKMoneyWithAddvalue.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChKMoneyWithAddvalue.Size = New System.Drawing.Size(166, 25)
        Me.ChKMoneyWithAddvalue.TabIndex = 124
        Me.ChKMoneyWithAddvalue.Text = "مبلغ با احتساب ارزش افزوده"
        Me.ChKMoneyWithAddvalue.UseVisualStyleBackColor = True
        '
        'ChKDarsadAddedValue
        '
        Me.ChKDarsadAddedValue.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChKDarsadAddedValue.AutoSize = True
        Me.ChKDarsadAddedValue.Location = New System.Drawing.Point(211, 147)
        Me.ChKDarsadAddedValue.Name = "ChKDarsadAddedValue"
        Me.ChKDarsadAddedValue.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChKDarsadAddedValue.Size = New System.Drawing.Size(126, 25)
        Me.ChKDarsadAddedValue.TabIndex = 123
        Me.ChKDarsadAddedValue.Text = "درصد ارزش افزوده"
        Me.ChKDarsadAddedValue.UseVisualStyleBackColor = True
        '
        'ChKEndCost
        '
        Me.ChKEndCost.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChKEndCost.AutoSize = True
        Me.ChKEndCost.Location = New System.Drawing.Point(226, 124)
        Me.ChKEndCost.Name = "ChKEndCost"
        Me.ChKEndCost.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChKEndCost.Size = New System.Drawing.Size(111, 25)
        Me.ChKEndCost.TabIndex = 120
        Me.ChKEndCost.Text = "فی مصرف کننده"
        Me.ChKEndCost.UseVisualStyleBackColor = True
        '
        'ChKVahed
        '
        Me.ChKVahed.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChKVahed.AutoSize = True
        Me.ChKVahed.Location = New System.Drawing.Point(129, 31)
        Me.ChKVahed.Name = "ChKVahed"
        Me.ChKVahed.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChKVahed.Size = New System.Drawing.Size(51, 25)
        Me.ChKVahed.TabIndex = 119
        Me.ChKVahed.Text = "واحد"
        Me.ChKVahed.UseVisualStyleBackColor = True
        '
        'BtnScale
        '
        Me.BtnScale.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnScale.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BtnScale.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnScale.Location = New System.Drawing.Point(178, 389)
        Me.BtnScale.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnScale.Name = "BtnScale"
        Me.BtnScale.Size = New System.Drawing.Size(75, 30)
        Me.BtnScale.TabIndex = 114
        Me.BtnScale.Text = "تنظیمات"
        Me.BtnScale.UseVisualStyleBackColor = True
        Me.BtnScale.Visible = False
        '
        'ChkSum
        '
        Me.ChkSum.AutoSize = True
        Me.ChkSum.Location = New System.Drawing.Point(198, 358)
        Me.ChkSum.Name = "ChkSum"
        Me.ChkSum.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkSum.Size = New System.Drawing.Size(151, 25)
        Me.ChkSum.TabIndex = 115
        Me.ChkSum.Text = "جمع کردن کالاهای تکراری"
        Me.ChkSum.UseVisualStyleBackColor = True
        '
        'ChkMonLineporsant
        '
        Me.ChkMonLineporsant.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkMonLineporsant.AutoSize = True
        Me.ChkMonLineporsant.Location = New System.Drawing.Point(58, 174)
        Me.ChkMonLineporsant.Name = "ChkMonLineporsant"
        Me.ChkMonLineporsant.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkMonLineporsant.Size = New System.Drawing.Size(121, 25)
        Me.ChkMonLineporsant.TabIndex = 126
        Me.ChkMonLineporsant.Text = "مبلغ پورسانت خطی"
        Me.ChkMonLineporsant.UseVisualStyleBackColor = True
        '
        'ChkDarsadLineporsant
        '
        Me.ChkDarsadLineporsant.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkDarsadLineporsant.AutoSize = True
        Me.ChkDarsadLineporsant.Location = New System.Drawing.Point(205, 174)
        Me.ChkDarsadLineporsant.Name = "ChkDarsadLineporsant"
        Me.ChkDarsadLineporsant.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkDarsadLineporsant.Size = New System.Drawing.Size(132, 25)
        Me.ChkDarsadLineporsant.TabIndex = 125
        Me.ChkDarsadLineporsant.Text = "درصد پورسانت خطی"
        Me.ChkDarsadLineporsant.UseVisualStyleBackColor = True
        '
        'FrmFactorBarcodeSetting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(357, 463)
        Me.Controls.Add(Me.ChkSum)
        Me.Controls.Add(Me.BtnScale)
        Me.Controls.Add(Me.ChkScale)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ChKListKalaBarcode)
        Me.Controls.Add(Me.ChkIdFactor)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.BtnCancel)
        Me.Controls.Add(Me.GroupBox2)
        Me.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmFactorBarcodeSetting"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "تنظیمات فرم"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents RdoFactor1 As System.Windows.Forms.RadioButton
    Friend WithEvents RdoFactor2 As System.Windows.Forms.RadioButton
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents ChkIdFactor As System.Windows.Forms.CheckBox
    Friend WithEvents TxtName As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdPeople As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents ChKListKalaBarcode As System.Windows.Forms.CheckBox
    Friend WithEvents ChkScale As System.Windows.Forms.CheckBox
    Friend WithEvents ChKDarsad As System.Windows.Forms.CheckBox
    Friend WithEvents ChKJozCount As System.Windows.Forms.CheckBox
    Friend WithEvents ChKDarsadMon As System.Windows.Forms.CheckBox
    Friend WithEvents ChKManualCode As System.Windows.Forms.CheckBox
    Friend WithEvents ChkType As System.Windows.Forms.CheckBox
    Friend WithEvents ChKMonAddedValue As System.Windows.Forms.CheckBox
    Friend WithEvents ChKDisc As System.Windows.Forms.CheckBox
    Friend WithEvents ChKBarcode As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ChKEndCost As System.Windows.Forms.CheckBox
    Friend WithEvents ChKVahed As System.Windows.Forms.CheckBox
    Friend WithEvents BtnScale As System.Windows.Forms.Button
    Friend WithEvents ChKDarsadAddedValue As System.Windows.Forms.CheckBox
    Friend WithEvents ChkSum As System.Windows.Forms.CheckBox
    Friend WithEvents ChKMoneyWithAddvalue As System.Windows.Forms.CheckBox
    Friend WithEvents ChkMonLineporsant As System.Windows.Forms.CheckBox
    Friend WithEvents ChkDarsadLineporsant As System.Windows.Forms.CheckBox
End Class
