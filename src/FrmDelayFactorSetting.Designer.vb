<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDelayFactorSetting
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ChkReciveNam = New System.Windows.Forms.CheckBox()
        Me.ChkDriverNam = New System.Windows.Forms.CheckBox()
        Me.ChkCashCollector = New System.Windows.Forms.CheckBox()
        Me.ChkNumDay = New System.Windows.Forms.CheckBox()
        Me.ChkTimeRemain = New System.Windows.Forms.CheckBox()
        Me.ChkRate = New System.Windows.Forms.CheckBox()
        Me.ChkDisc = New System.Windows.Forms.CheckBox()
        Me.ChkKindFrosh = New System.Windows.Forms.CheckBox()
        Me.ChkPayDate = New System.Windows.Forms.CheckBox()
        Me.ChKEndDate = New System.Windows.Forms.CheckBox()
        Me.ChkVisitorNam = New System.Windows.Forms.CheckBox()
        Me.ChkPay = New System.Windows.Forms.CheckBox()
        Me.ChKDate = New System.Windows.Forms.CheckBox()
        Me.ChkGroup = New System.Windows.Forms.CheckBox()
        Me.ChkTell1 = New System.Windows.Forms.CheckBox()
        Me.ChkRemain = New System.Windows.Forms.CheckBox()
        Me.ChKExitFactorDate = New System.Windows.Forms.CheckBox()
        Me.ChkTell2 = New System.Windows.Forms.CheckBox()
        Me.ChkIdPaySanad = New System.Windows.Forms.CheckBox()
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.ChkReciveNam)
        Me.GroupBox1.Controls.Add(Me.ChkDriverNam)
        Me.GroupBox1.Controls.Add(Me.ChkCashCollector)
        Me.GroupBox1.Controls.Add(Me.ChkNumDay)
        Me.GroupBox1.Controls.Add(Me.ChkTimeRemain)
        Me.GroupBox1.Controls.Add(Me.ChkRate)
        Me.GroupBox1.Controls.Add(Me.ChkDisc)
        Me.GroupBox1.Controls.Add(Me.ChkKindFrosh)
        Me.GroupBox1.Controls.Add(Me.ChkPayDate)
        Me.GroupBox1.Controls.Add(Me.ChKEndDate)
        Me.GroupBox1.Controls.Add(Me.ChkVisitorNam)
        Me.GroupBox1.Controls.Add(Me.ChkPay)
        Me.GroupBox1.Controls.Add(Me.ChKDate)
        Me.GroupBox1.Controls.Add(Me.ChkGroup)
        Me.GroupBox1.Controls.Add(Me.ChkTell1)
        Me.GroupBox1.Controls.Add(Me.ChkRemain)
        Me.GroupBox1.Controls.Add(Me.ChKExitFactorDate)
        Me.GroupBox1.Controls.Add(Me.ChkTell2)
        Me.GroupBox1.Controls.Add(Me.ChkIdPaySanad)
        Me.GroupBox1.Location = New System.Drawing.Point(7, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox1.Size = New System.Drawing.Size(311, 282)
        Me.GroupBox1.TabIndex = 122
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "نمایش ستون های بر روی گرید"
        '
        'ChkReciveNam
        '
        Me.ChkReciveNam.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkReciveNam.AutoSize = True
        Me.ChkReciveNam.Checked = True
        Me.ChkReciveNam.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkReciveNam.Location = New System.Drawing.Point(49, 171)
        Me.ChkReciveNam.Name = "ChkReciveNam"
        Me.ChkReciveNam.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkReciveNam.Size = New System.Drawing.Size(83, 25)
        Me.ChkReciveNam.TabIndex = 131
        Me.ChkReciveNam.Text = "مامور توزیع"
        Me.ChkReciveNam.UseVisualStyleBackColor = True
        '
        'ChkDriverNam
        '
        Me.ChkDriverNam.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkDriverNam.AutoSize = True
        Me.ChkDriverNam.Checked = True
        Me.ChkDriverNam.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkDriverNam.Location = New System.Drawing.Point(73, 220)
        Me.ChkDriverNam.Name = "ChkDriverNam"
        Me.ChkDriverNam.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkDriverNam.Size = New System.Drawing.Size(59, 25)
        Me.ChkDriverNam.TabIndex = 130
        Me.ChkDriverNam.Text = "راننده"
        Me.ChkDriverNam.UseVisualStyleBackColor = True
        '
        'ChkCashCollector
        '
        Me.ChkCashCollector.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkCashCollector.AutoSize = True
        Me.ChkCashCollector.Checked = True
        Me.ChkCashCollector.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkCashCollector.Location = New System.Drawing.Point(51, 195)
        Me.ChkCashCollector.Name = "ChkCashCollector"
        Me.ChkCashCollector.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkCashCollector.Size = New System.Drawing.Size(81, 25)
        Me.ChkCashCollector.TabIndex = 129
        Me.ChkCashCollector.Text = "تحصیل دار"
        Me.ChkCashCollector.UseVisualStyleBackColor = True
        '
        'ChkNumDay
        '
        Me.ChkNumDay.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkNumDay.AutoSize = True
        Me.ChkNumDay.Checked = True
        Me.ChkNumDay.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkNumDay.Location = New System.Drawing.Point(250, 245)
        Me.ChkNumDay.Name = "ChkNumDay"
        Me.ChkNumDay.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkNumDay.Size = New System.Drawing.Size(46, 25)
        Me.ChkNumDay.TabIndex = 128
        Me.ChkNumDay.Text = "روز"
        Me.ChkNumDay.UseVisualStyleBackColor = True
        '
        'ChkTimeRemain
        '
        Me.ChkTimeRemain.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkTimeRemain.AutoSize = True
        Me.ChkTimeRemain.Checked = True
        Me.ChkTimeRemain.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkTimeRemain.Location = New System.Drawing.Point(240, 221)
        Me.ChkTimeRemain.Name = "ChkTimeRemain"
        Me.ChkTimeRemain.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkTimeRemain.Size = New System.Drawing.Size(56, 25)
        Me.ChkTimeRemain.TabIndex = 127
        Me.ChkTimeRemain.Text = "مهلت"
        Me.ChkTimeRemain.UseVisualStyleBackColor = True
        '
        'ChkRate
        '
        Me.ChkRate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkRate.AutoSize = True
        Me.ChkRate.Checked = True
        Me.ChkRate.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkRate.Location = New System.Drawing.Point(242, 196)
        Me.ChkRate.Name = "ChkRate"
        Me.ChkRate.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkRate.Size = New System.Drawing.Size(54, 25)
        Me.ChkRate.TabIndex = 126
        Me.ChkRate.Text = "وعده"
        Me.ChkRate.UseVisualStyleBackColor = True
        '
        'ChkDisc
        '
        Me.ChkDisc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkDisc.AutoSize = True
        Me.ChkDisc.Checked = True
        Me.ChkDisc.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkDisc.Location = New System.Drawing.Point(57, 98)
        Me.ChkDisc.Name = "ChkDisc"
        Me.ChkDisc.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkDisc.Size = New System.Drawing.Size(75, 25)
        Me.ChkDisc.TabIndex = 125
        Me.ChkDisc.Text = "توضیحات"
        Me.ChkDisc.UseVisualStyleBackColor = True
        '
        'ChkKindFrosh
        '
        Me.ChkKindFrosh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkKindFrosh.AutoSize = True
        Me.ChkKindFrosh.Checked = True
        Me.ChkKindFrosh.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkKindFrosh.Location = New System.Drawing.Point(236, 171)
        Me.ChkKindFrosh.Name = "ChkKindFrosh"
        Me.ChkKindFrosh.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkKindFrosh.Size = New System.Drawing.Size(60, 25)
        Me.ChkKindFrosh.TabIndex = 124
        Me.ChkKindFrosh.Text = "فروش"
        Me.ChkKindFrosh.UseVisualStyleBackColor = True
        '
        'ChkPayDate
        '
        Me.ChkPayDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkPayDate.AutoSize = True
        Me.ChkPayDate.Checked = True
        Me.ChkPayDate.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkPayDate.Location = New System.Drawing.Point(195, 147)
        Me.ChkPayDate.Name = "ChkPayDate"
        Me.ChkPayDate.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkPayDate.Size = New System.Drawing.Size(101, 25)
        Me.ChkPayDate.TabIndex = 123
        Me.ChkPayDate.Text = "آخرین پرداخت"
        Me.ChkPayDate.UseVisualStyleBackColor = True
        '
        'ChKEndDate
        '
        Me.ChKEndDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChKEndDate.AutoSize = True
        Me.ChKEndDate.Checked = True
        Me.ChKEndDate.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChKEndDate.Location = New System.Drawing.Point(210, 122)
        Me.ChKEndDate.Name = "ChKEndDate"
        Me.ChKEndDate.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChKEndDate.Size = New System.Drawing.Size(86, 25)
        Me.ChKEndDate.TabIndex = 122
        Me.ChKEndDate.Text = "تاریخ تسویه"
        Me.ChKEndDate.UseVisualStyleBackColor = True
        '
        'ChkVisitorNam
        '
        Me.ChkVisitorNam.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkVisitorNam.AutoSize = True
        Me.ChkVisitorNam.Checked = True
        Me.ChkVisitorNam.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkVisitorNam.Location = New System.Drawing.Point(69, 147)
        Me.ChkVisitorNam.Name = "ChkVisitorNam"
        Me.ChkVisitorNam.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkVisitorNam.Size = New System.Drawing.Size(63, 25)
        Me.ChkVisitorNam.TabIndex = 121
        Me.ChkVisitorNam.Text = "ویزیتور"
        Me.ChkVisitorNam.UseVisualStyleBackColor = True
        '
        'ChkPay
        '
        Me.ChkPay.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkPay.AutoSize = True
        Me.ChkPay.Checked = True
        Me.ChkPay.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkPay.Location = New System.Drawing.Point(65, 50)
        Me.ChkPay.Name = "ChkPay"
        Me.ChkPay.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkPay.Size = New System.Drawing.Size(67, 25)
        Me.ChkPay.TabIndex = 119
        Me.ChkPay.Text = "پرداختی"
        Me.ChkPay.UseVisualStyleBackColor = True
        '
        'ChKDate
        '
        Me.ChKDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChKDate.AutoSize = True
        Me.ChKDate.Checked = True
        Me.ChKDate.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChKDate.Location = New System.Drawing.Point(210, 74)
        Me.ChKDate.Name = "ChKDate"
        Me.ChKDate.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChKDate.Size = New System.Drawing.Size(86, 25)
        Me.ChKDate.TabIndex = 117
        Me.ChKDate.Text = "تاریخ صدور"
        Me.ChKDate.UseVisualStyleBackColor = True
        '
        'ChkGroup
        '
        Me.ChkGroup.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkGroup.AutoSize = True
        Me.ChkGroup.Checked = True
        Me.ChkGroup.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkGroup.Location = New System.Drawing.Point(56, 122)
        Me.ChkGroup.Name = "ChkGroup"
        Me.ChkGroup.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkGroup.Size = New System.Drawing.Size(76, 25)
        Me.ChkGroup.TabIndex = 118
        Me.ChkGroup.Text = "گروه ویژه"
        Me.ChkGroup.UseVisualStyleBackColor = True
        '
        'ChkTell1
        '
        Me.ChkTell1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkTell1.AutoSize = True
        Me.ChkTell1.Checked = True
        Me.ChkTell1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkTell1.Location = New System.Drawing.Point(219, 25)
        Me.ChkTell1.Name = "ChkTell1"
        Me.ChkTell1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkTell1.Size = New System.Drawing.Size(77, 25)
        Me.ChkTell1.TabIndex = 112
        Me.ChkTell1.Text = "تلفن ثابت"
        Me.ChkTell1.UseVisualStyleBackColor = True
        '
        'ChkRemain
        '
        Me.ChkRemain.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkRemain.AutoSize = True
        Me.ChkRemain.Checked = True
        Me.ChkRemain.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkRemain.Location = New System.Drawing.Point(43, 25)
        Me.ChkRemain.Name = "ChkRemain"
        Me.ChkRemain.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkRemain.Size = New System.Drawing.Size(89, 25)
        Me.ChkRemain.TabIndex = 113
        Me.ChkRemain.Text = "بدهی فاکتور"
        Me.ChkRemain.UseVisualStyleBackColor = True
        '
        'ChKExitFactorDate
        '
        Me.ChKExitFactorDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChKExitFactorDate.AutoSize = True
        Me.ChKExitFactorDate.Checked = True
        Me.ChKExitFactorDate.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChKExitFactorDate.Location = New System.Drawing.Point(206, 98)
        Me.ChKExitFactorDate.Name = "ChKExitFactorDate"
        Me.ChKExitFactorDate.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChKExitFactorDate.Size = New System.Drawing.Size(90, 25)
        Me.ChKExitFactorDate.TabIndex = 116
        Me.ChKExitFactorDate.Text = "تاریخ خروجی"
        Me.ChKExitFactorDate.UseVisualStyleBackColor = True
        '
        'ChkTell2
        '
        Me.ChkTell2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkTell2.AutoSize = True
        Me.ChkTell2.Checked = True
        Me.ChkTell2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkTell2.Location = New System.Drawing.Point(237, 50)
        Me.ChkTell2.Name = "ChkTell2"
        Me.ChkTell2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkTell2.Size = New System.Drawing.Size(59, 25)
        Me.ChkTell2.TabIndex = 114
        Me.ChkTell2.Text = "موبایل"
        Me.ChkTell2.UseVisualStyleBackColor = True
        '
        'ChkIdPaySanad
        '
        Me.ChkIdPaySanad.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkIdPaySanad.AutoSize = True
        Me.ChkIdPaySanad.Checked = True
        Me.ChkIdPaySanad.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkIdPaySanad.Location = New System.Drawing.Point(8, 74)
        Me.ChkIdPaySanad.Name = "ChkIdPaySanad"
        Me.ChkIdPaySanad.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkIdPaySanad.Size = New System.Drawing.Size(124, 25)
        Me.ChkIdPaySanad.TabIndex = 115
        Me.ChkIdPaySanad.Text = "شماره سند پرداختی"
        Me.ChkIdPaySanad.UseVisualStyleBackColor = True
        '
        'BtnCancel
        '
        Me.BtnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnCancel.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BtnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnCancel.Location = New System.Drawing.Point(11, 296)
        Me.BtnCancel.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(75, 30)
        Me.BtnCancel.TabIndex = 124
        Me.BtnCancel.Text = "انصراف"
        Me.BtnCancel.UseVisualStyleBackColor = True
        '
        'BtnSave
        '
        Me.BtnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSave.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BtnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSave.Location = New System.Drawing.Point(88, 296)
        Me.BtnSave.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(75, 30)
        Me.BtnSave.TabIndex = 123
        Me.BtnSave.Text = "ذخیره"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'FrmDelayFactorSetting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(325, 333)
        Me.Controls.Add(Me.BtnCancel)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmDelayFactorSetting"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "تنظیمات فرم پیگری وعده"
        Me.TopMost = True
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ChkReciveNam As System.Windows.Forms.CheckBox
    Friend WithEvents ChkDriverNam As System.Windows.Forms.CheckBox
    Friend WithEvents ChkCashCollector As System.Windows.Forms.CheckBox
    Friend WithEvents ChkNumDay As System.Windows.Forms.CheckBox
    Friend WithEvents ChkTimeRemain As System.Windows.Forms.CheckBox
    Friend WithEvents ChkRate As System.Windows.Forms.CheckBox
    Friend WithEvents ChkDisc As System.Windows.Forms.CheckBox
    Friend WithEvents ChkKindFrosh As System.Windows.Forms.CheckBox
    Friend WithEvents ChkPayDate As System.Windows.Forms.CheckBox
    Friend WithEvents ChKEndDate As System.Windows.Forms.CheckBox
    Friend WithEvents ChkVisitorNam As System.Windows.Forms.CheckBox
    Friend WithEvents ChkPay As System.Windows.Forms.CheckBox
    Friend WithEvents ChKDate As System.Windows.Forms.CheckBox
    Friend WithEvents ChkGroup As System.Windows.Forms.CheckBox
    Friend WithEvents ChkTell1 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkRemain As System.Windows.Forms.CheckBox
    Friend WithEvents ChKExitFactorDate As System.Windows.Forms.CheckBox
    Friend WithEvents ChkTell2 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkIdPaySanad As System.Windows.Forms.CheckBox
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
    Friend WithEvents BtnSave As System.Windows.Forms.Button
End Class
