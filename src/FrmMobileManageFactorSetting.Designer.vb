<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMobileManageFactorSetting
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMobileManageFactorSetting))
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.ChkStateDelivered = New System.Windows.Forms.CheckBox()
        Me.ChkClnSumWeight = New System.Windows.Forms.CheckBox()
        Me.ChkTempConfirmName = New System.Windows.Forms.CheckBox()
        Me.ChkDisc = New System.Windows.Forms.CheckBox()
        Me.ChkDeliveryDate = New System.Windows.Forms.CheckBox()
        Me.ChkNamKind = New System.Windows.Forms.CheckBox()
        Me.ChkState = New System.Windows.Forms.CheckBox()
        Me.ChkGroupNam = New System.Windows.Forms.CheckBox()
        Me.ChkCity = New System.Windows.Forms.CheckBox()
        Me.ChkPath = New System.Windows.Forms.CheckBox()
        Me.ChkTime = New System.Windows.Forms.CheckBox()
        Me.ChkVisitDuration = New System.Windows.Forms.CheckBox()
        Me.ChkMCode = New System.Windows.Forms.CheckBox()
        Me.CkhUser = New System.Windows.Forms.CheckBox()
        Me.ChkDate = New System.Windows.Forms.CheckBox()
        Me.ChkSaveTime = New System.Windows.Forms.CheckBox()
        Me.ChkNamVisitor = New System.Windows.Forms.CheckBox()
        Me.ChkDistributerName = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ChkClnSumKol = New System.Windows.Forms.CheckBox()
        Me.ChkAnbar = New System.Windows.Forms.CheckBox()
        Me.ChkRate = New System.Windows.Forms.CheckBox()
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'BtnSave
        '
        Me.BtnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSave.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BtnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSave.Location = New System.Drawing.Point(86, 297)
        Me.BtnSave.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(75, 30)
        Me.BtnSave.TabIndex = 142
        Me.BtnSave.Text = "ذخیره"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'ChkStateDelivered
        '
        Me.ChkStateDelivered.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkStateDelivered.AutoSize = True
        Me.ChkStateDelivered.Location = New System.Drawing.Point(16, 206)
        Me.ChkStateDelivered.Name = "ChkStateDelivered"
        Me.ChkStateDelivered.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkStateDelivered.Size = New System.Drawing.Size(97, 25)
        Me.ChkStateDelivered.TabIndex = 130
        Me.ChkStateDelivered.Text = "وضعیت تحویل"
        Me.ChkStateDelivered.UseVisualStyleBackColor = True
        '
        'ChkClnSumWeight
        '
        Me.ChkClnSumWeight.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkClnSumWeight.AutoSize = True
        Me.ChkClnSumWeight.Location = New System.Drawing.Point(307, 242)
        Me.ChkClnSumWeight.Name = "ChkClnSumWeight"
        Me.ChkClnSumWeight.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkClnSumWeight.Size = New System.Drawing.Size(81, 25)
        Me.ChkClnSumWeight.TabIndex = 131
        Me.ChkClnSumWeight.Text = "وزن فاکتور"
        Me.ChkClnSumWeight.UseVisualStyleBackColor = True
        '
        'ChkTempConfirmName
        '
        Me.ChkTempConfirmName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkTempConfirmName.AutoSize = True
        Me.ChkTempConfirmName.Location = New System.Drawing.Point(16, 170)
        Me.ChkTempConfirmName.Name = "ChkTempConfirmName"
        Me.ChkTempConfirmName.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkTempConfirmName.Size = New System.Drawing.Size(97, 25)
        Me.ChkTempConfirmName.TabIndex = 127
        Me.ChkTempConfirmName.Text = "وضعیت موقت"
        Me.ChkTempConfirmName.UseVisualStyleBackColor = True
        '
        'ChkDisc
        '
        Me.ChkDisc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkDisc.AutoSize = True
        Me.ChkDisc.Location = New System.Drawing.Point(313, 206)
        Me.ChkDisc.Name = "ChkDisc"
        Me.ChkDisc.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkDisc.Size = New System.Drawing.Size(75, 25)
        Me.ChkDisc.TabIndex = 128
        Me.ChkDisc.Text = "توضيحات"
        Me.ChkDisc.UseVisualStyleBackColor = True
        '
        'ChkDeliveryDate
        '
        Me.ChkDeliveryDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkDeliveryDate.AutoSize = True
        Me.ChkDeliveryDate.Location = New System.Drawing.Point(163, 206)
        Me.ChkDeliveryDate.Name = "ChkDeliveryDate"
        Me.ChkDeliveryDate.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkDeliveryDate.Size = New System.Drawing.Size(86, 25)
        Me.ChkDeliveryDate.TabIndex = 129
        Me.ChkDeliveryDate.Text = "تاریخ تحویل"
        Me.ChkDeliveryDate.UseVisualStyleBackColor = True
        '
        'ChkNamKind
        '
        Me.ChkNamKind.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkNamKind.AutoSize = True
        Me.ChkNamKind.Location = New System.Drawing.Point(55, 134)
        Me.ChkNamKind.Name = "ChkNamKind"
        Me.ChkNamKind.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkNamKind.Size = New System.Drawing.Size(58, 25)
        Me.ChkNamKind.TabIndex = 124
        Me.ChkNamKind.Text = "تسویه"
        Me.ChkNamKind.UseVisualStyleBackColor = True
        '
        'ChkState
        '
        Me.ChkState.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkState.AutoSize = True
        Me.ChkState.Location = New System.Drawing.Point(184, 170)
        Me.ChkState.Name = "ChkState"
        Me.ChkState.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkState.Size = New System.Drawing.Size(65, 25)
        Me.ChkState.TabIndex = 126
        Me.ChkState.Text = "وضعیت"
        Me.ChkState.UseVisualStyleBackColor = True
        '
        'ChkGroupNam
        '
        Me.ChkGroupNam.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkGroupNam.AutoSize = True
        Me.ChkGroupNam.Location = New System.Drawing.Point(61, 101)
        Me.ChkGroupNam.Name = "ChkGroupNam"
        Me.ChkGroupNam.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkGroupNam.Size = New System.Drawing.Size(52, 25)
        Me.ChkGroupNam.TabIndex = 121
        Me.ChkGroupNam.Text = "گروه"
        Me.ChkGroupNam.UseVisualStyleBackColor = True
        '
        'ChkCity
        '
        Me.ChkCity.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkCity.AutoSize = True
        Me.ChkCity.Location = New System.Drawing.Point(315, 134)
        Me.ChkCity.Name = "ChkCity"
        Me.ChkCity.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkCity.Size = New System.Drawing.Size(73, 25)
        Me.ChkCity.TabIndex = 122
        Me.ChkCity.Text = "شهرستان"
        Me.ChkCity.UseVisualStyleBackColor = True
        '
        'ChkPath
        '
        Me.ChkPath.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkPath.AutoSize = True
        Me.ChkPath.Location = New System.Drawing.Point(194, 134)
        Me.ChkPath.Name = "ChkPath"
        Me.ChkPath.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkPath.Size = New System.Drawing.Size(55, 25)
        Me.ChkPath.TabIndex = 123
        Me.ChkPath.Text = "مسیر"
        Me.ChkPath.UseVisualStyleBackColor = True
        '
        'ChkTime
        '
        Me.ChkTime.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkTime.AutoSize = True
        Me.ChkTime.Location = New System.Drawing.Point(54, 65)
        Me.ChkTime.Name = "ChkTime"
        Me.ChkTime.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkTime.Size = New System.Drawing.Size(59, 25)
        Me.ChkTime.TabIndex = 118
        Me.ChkTime.Text = "ساعت"
        Me.ChkTime.UseVisualStyleBackColor = True
        '
        'ChkVisitDuration
        '
        Me.ChkVisitDuration.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkVisitDuration.AutoSize = True
        Me.ChkVisitDuration.Location = New System.Drawing.Point(299, 101)
        Me.ChkVisitDuration.Name = "ChkVisitDuration"
        Me.ChkVisitDuration.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkVisitDuration.Size = New System.Drawing.Size(89, 25)
        Me.ChkVisitDuration.TabIndex = 119
        Me.ChkVisitDuration.Text = "مدت ویزیت"
        Me.ChkVisitDuration.UseVisualStyleBackColor = True
        '
        'ChkMCode
        '
        Me.ChkMCode.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkMCode.AutoSize = True
        Me.ChkMCode.Location = New System.Drawing.Point(175, 101)
        Me.ChkMCode.Name = "ChkMCode"
        Me.ChkMCode.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkMCode.Size = New System.Drawing.Size(74, 25)
        Me.ChkMCode.TabIndex = 120
        Me.ChkMCode.Text = "کد دستی"
        Me.ChkMCode.UseVisualStyleBackColor = True
        '
        'CkhUser
        '
        Me.CkhUser.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CkhUser.AutoSize = True
        Me.CkhUser.Location = New System.Drawing.Point(59, 29)
        Me.CkhUser.Name = "CkhUser"
        Me.CkhUser.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CkhUser.Size = New System.Drawing.Size(54, 25)
        Me.CkhUser.TabIndex = 115
        Me.CkhUser.Text = "کاربر"
        Me.CkhUser.UseVisualStyleBackColor = True
        '
        'ChkDate
        '
        Me.ChkDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkDate.AutoSize = True
        Me.ChkDate.Location = New System.Drawing.Point(334, 65)
        Me.ChkDate.Name = "ChkDate"
        Me.ChkDate.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkDate.Size = New System.Drawing.Size(54, 25)
        Me.ChkDate.TabIndex = 116
        Me.ChkDate.Text = "تاريخ"
        Me.ChkDate.UseVisualStyleBackColor = True
        '
        'ChkSaveTime
        '
        Me.ChkSaveTime.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkSaveTime.AutoSize = True
        Me.ChkSaveTime.Location = New System.Drawing.Point(141, 65)
        Me.ChkSaveTime.Name = "ChkSaveTime"
        Me.ChkSaveTime.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkSaveTime.Size = New System.Drawing.Size(108, 25)
        Me.ChkSaveTime.TabIndex = 117
        Me.ChkSaveTime.Text = "زمان ثبت فاکتور"
        Me.ChkSaveTime.UseVisualStyleBackColor = True
        '
        'ChkNamVisitor
        '
        Me.ChkNamVisitor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkNamVisitor.AutoSize = True
        Me.ChkNamVisitor.Location = New System.Drawing.Point(325, 29)
        Me.ChkNamVisitor.Name = "ChkNamVisitor"
        Me.ChkNamVisitor.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkNamVisitor.Size = New System.Drawing.Size(63, 25)
        Me.ChkNamVisitor.TabIndex = 112
        Me.ChkNamVisitor.Text = "ویزیتور"
        Me.ChkNamVisitor.UseVisualStyleBackColor = True
        '
        'ChkDistributerName
        '
        Me.ChkDistributerName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkDistributerName.AutoSize = True
        Me.ChkDistributerName.Location = New System.Drawing.Point(196, 29)
        Me.ChkDistributerName.Name = "ChkDistributerName"
        Me.ChkDistributerName.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkDistributerName.Size = New System.Drawing.Size(53, 25)
        Me.ChkDistributerName.TabIndex = 113
        Me.ChkDistributerName.Text = "موزع"
        Me.ChkDistributerName.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.ChkClnSumKol)
        Me.GroupBox1.Controls.Add(Me.ChkAnbar)
        Me.GroupBox1.Controls.Add(Me.ChkStateDelivered)
        Me.GroupBox1.Controls.Add(Me.ChkClnSumWeight)
        Me.GroupBox1.Controls.Add(Me.ChkTempConfirmName)
        Me.GroupBox1.Controls.Add(Me.ChkDisc)
        Me.GroupBox1.Controls.Add(Me.ChkDeliveryDate)
        Me.GroupBox1.Controls.Add(Me.ChkNamKind)
        Me.GroupBox1.Controls.Add(Me.ChkRate)
        Me.GroupBox1.Controls.Add(Me.ChkState)
        Me.GroupBox1.Controls.Add(Me.ChkGroupNam)
        Me.GroupBox1.Controls.Add(Me.ChkCity)
        Me.GroupBox1.Controls.Add(Me.ChkPath)
        Me.GroupBox1.Controls.Add(Me.ChkTime)
        Me.GroupBox1.Controls.Add(Me.ChkVisitDuration)
        Me.GroupBox1.Controls.Add(Me.ChkMCode)
        Me.GroupBox1.Controls.Add(Me.CkhUser)
        Me.GroupBox1.Controls.Add(Me.ChkDate)
        Me.GroupBox1.Controls.Add(Me.ChkSaveTime)
        Me.GroupBox1.Controls.Add(Me.ChkNamVisitor)
        Me.GroupBox1.Controls.Add(Me.ChkDistributerName)
        Me.GroupBox1.Location = New System.Drawing.Point(7, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox1.Size = New System.Drawing.Size(405, 283)
        Me.GroupBox1.TabIndex = 144
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "نمایش ستون های بر روی گرید"
        '
        'ChkClnSumKol
        '
        Me.ChkClnSumKol.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkClnSumKol.AutoSize = True
        Me.ChkClnSumKol.Location = New System.Drawing.Point(22, 241)
        Me.ChkClnSumKol.Name = "ChkClnSumKol"
        Me.ChkClnSumKol.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkClnSumKol.Size = New System.Drawing.Size(91, 25)
        Me.ChkClnSumKol.TabIndex = 133
        Me.ChkClnSumKol.Text = "نعداد کل کالا"
        Me.ChkClnSumKol.UseVisualStyleBackColor = True
        '
        'ChkAnbar
        '
        Me.ChkAnbar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkAnbar.AutoSize = True
        Me.ChkAnbar.Location = New System.Drawing.Point(200, 242)
        Me.ChkAnbar.Name = "ChkAnbar"
        Me.ChkAnbar.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkAnbar.Size = New System.Drawing.Size(48, 25)
        Me.ChkAnbar.TabIndex = 132
        Me.ChkAnbar.Text = "انبار"
        Me.ChkAnbar.UseVisualStyleBackColor = True
        '
        'ChkRate
        '
        Me.ChkRate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkRate.AutoSize = True
        Me.ChkRate.Location = New System.Drawing.Point(334, 170)
        Me.ChkRate.Name = "ChkRate"
        Me.ChkRate.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkRate.Size = New System.Drawing.Size(54, 25)
        Me.ChkRate.TabIndex = 125
        Me.ChkRate.Text = "وعده"
        Me.ChkRate.UseVisualStyleBackColor = True
        '
        'BtnCancel
        '
        Me.BtnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnCancel.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BtnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnCancel.Location = New System.Drawing.Point(9, 297)
        Me.BtnCancel.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(75, 30)
        Me.BtnCancel.TabIndex = 143
        Me.BtnCancel.Text = "انصراف"
        Me.BtnCancel.UseVisualStyleBackColor = True
        '
        'FrmMobileManageFactorSetting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(419, 335)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.BtnCancel)
        Me.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "FrmMobileManageFactorSetting"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "تنظیمات فرم"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents ChkStateDelivered As System.Windows.Forms.CheckBox
    Friend WithEvents ChkClnSumWeight As System.Windows.Forms.CheckBox
    Friend WithEvents ChkTempConfirmName As System.Windows.Forms.CheckBox
    Friend WithEvents ChkDisc As System.Windows.Forms.CheckBox
    Friend WithEvents ChkDeliveryDate As System.Windows.Forms.CheckBox
    Friend WithEvents ChkNamKind As System.Windows.Forms.CheckBox
    Friend WithEvents ChkState As System.Windows.Forms.CheckBox
    Friend WithEvents ChkGroupNam As System.Windows.Forms.CheckBox
    Friend WithEvents ChkCity As System.Windows.Forms.CheckBox
    Friend WithEvents ChkPath As System.Windows.Forms.CheckBox
    Friend WithEvents ChkTime As System.Windows.Forms.CheckBox
    Friend WithEvents ChkVisitDuration As System.Windows.Forms.CheckBox
    Friend WithEvents ChkMCode As System.Windows.Forms.CheckBox
    Friend WithEvents CkhUser As System.Windows.Forms.CheckBox
    Friend WithEvents ChkDate As System.Windows.Forms.CheckBox
    Friend WithEvents ChkSaveTime As System.Windows.Forms.CheckBox
    Friend WithEvents ChkNamVisitor As System.Windows.Forms.CheckBox
    Friend WithEvents ChkDistributerName As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ChkRate As System.Windows.Forms.CheckBox
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
    Friend WithEvents ChkAnbar As System.Windows.Forms.CheckBox
    Friend WithEvents ChkClnSumKol As System.Windows.Forms.CheckBox
End Class
