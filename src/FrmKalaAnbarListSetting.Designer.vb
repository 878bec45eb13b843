<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmKalaAnbarListSetting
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmKalaAnbarListSetting))
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ChkCashing = New System.Windows.Forms.CheckBox()
        Me.ChkSortList = New System.Windows.Forms.CheckBox()
        Me.CmbSort = New System.Windows.Forms.ComboBox()
        Me.ChkDkJoz = New System.Windows.Forms.CheckBox()
        Me.ChkShortDesc = New System.Windows.Forms.CheckBox()
        Me.CkhNam = New System.Windows.Forms.CheckBox()
        Me.ChkEndCost = New System.Windows.Forms.CheckBox()
        Me.ChkOneGroup = New System.Windows.Forms.CheckBox()
        Me.ChkLatestBuyFe = New System.Windows.Forms.CheckBox()
        Me.ChkIdKala = New System.Windows.Forms.CheckBox()
        Me.ChkExDate = New System.Windows.Forms.CheckBox()
        Me.ChkTwoGroup = New System.Windows.Forms.CheckBox()
        Me.ChkBarcode = New System.Windows.Forms.CheckBox()
        Me.ChkBigCost = New System.Windows.Forms.CheckBox()
        Me.ChkSmallCost = New System.Windows.Forms.CheckBox()
        Me.ChkNamAnbar = New System.Windows.Forms.CheckBox()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.ChkDescribKala = New System.Windows.Forms.CheckBox()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'BtnCancel
        '
        Me.BtnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnCancel.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BtnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnCancel.Location = New System.Drawing.Point(9, 227)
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
        Me.GroupBox1.Controls.Add(Me.ChkDescribKala)
        Me.GroupBox1.Controls.Add(Me.ChkCashing)
        Me.GroupBox1.Controls.Add(Me.ChkSortList)
        Me.GroupBox1.Controls.Add(Me.CmbSort)
        Me.GroupBox1.Controls.Add(Me.ChkDkJoz)
        Me.GroupBox1.Controls.Add(Me.ChkShortDesc)
        Me.GroupBox1.Controls.Add(Me.CkhNam)
        Me.GroupBox1.Controls.Add(Me.ChkEndCost)
        Me.GroupBox1.Controls.Add(Me.ChkOneGroup)
        Me.GroupBox1.Controls.Add(Me.ChkLatestBuyFe)
        Me.GroupBox1.Controls.Add(Me.ChkIdKala)
        Me.GroupBox1.Controls.Add(Me.ChkExDate)
        Me.GroupBox1.Controls.Add(Me.ChkTwoGroup)
        Me.GroupBox1.Controls.Add(Me.ChkBarcode)
        Me.GroupBox1.Controls.Add(Me.ChkBigCost)
        Me.GroupBox1.Controls.Add(Me.ChkSmallCost)
        Me.GroupBox1.Controls.Add(Me.ChkNamAnbar)
        Me.GroupBox1.Location = New System.Drawing.Point(7, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox1.Size = New System.Drawing.Size(428, 219)
        Me.GroupBox1.TabIndex = 127
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "نمایش ستون های بر روی گرید"
        '
        'ChkCashing
        '
        Me.ChkCashing.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkCashing.AutoSize = True
        Me.ChkCashing.Location = New System.Drawing.Point(171, 152)
        Me.ChkCashing.Name = "ChkCashing"
        Me.ChkCashing.Size = New System.Drawing.Size(89, 25)
        Me.ChkCashing.TabIndex = 151
        Me.ChkCashing.Text = "فروش نقدی"
        Me.ChkCashing.UseVisualStyleBackColor = True
        '
        'ChkSortList
        '
        Me.ChkSortList.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkSortList.AutoSize = True
        Me.ChkSortList.Location = New System.Drawing.Point(281, 188)
        Me.ChkSortList.Name = "ChkSortList"
        Me.ChkSortList.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkSortList.Size = New System.Drawing.Size(131, 25)
        Me.ChkSortList.TabIndex = 150
        Me.ChkSortList.Text = "مرتب سازی بر اساس"
        Me.ChkSortList.UseVisualStyleBackColor = True
        '
        'CmbSort
        '
        Me.CmbSort.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmbSort.BackColor = System.Drawing.Color.White
        Me.CmbSort.FormattingEnabled = True
        Me.CmbSort.Items.AddRange(New Object() {"کد کالا", "کد دستی", "نام کالا", "گروه اصلی", "گروه فرعی", "نام انبار"})
        Me.CmbSort.Location = New System.Drawing.Point(158, 186)
        Me.CmbSort.Name = "CmbSort"
        Me.CmbSort.Size = New System.Drawing.Size(118, 29)
        Me.CmbSort.TabIndex = 80
        '
        'ChkDkJoz
        '
        Me.ChkDkJoz.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkDkJoz.AutoSize = True
        Me.ChkDkJoz.Location = New System.Drawing.Point(29, 28)
        Me.ChkDkJoz.Name = "ChkDkJoz"
        Me.ChkDkJoz.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkDkJoz.Size = New System.Drawing.Size(102, 25)
        Me.ChkDkJoz.TabIndex = 149
        Me.ChkDkJoz.Text = "تعداد در کارتن"
        Me.ChkDkJoz.UseVisualStyleBackColor = True
        '
        'ChkShortDesc
        '
        Me.ChkShortDesc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkShortDesc.AutoSize = True
        Me.ChkShortDesc.Location = New System.Drawing.Point(310, 152)
        Me.ChkShortDesc.Name = "ChkShortDesc"
        Me.ChkShortDesc.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkShortDesc.Size = New System.Drawing.Size(102, 25)
        Me.ChkShortDesc.TabIndex = 142
        Me.ChkShortDesc.Text = "توضیحات کوتاه"
        Me.ChkShortDesc.UseVisualStyleBackColor = True
        '
        'CkhNam
        '
        Me.CkhNam.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CkhNam.AutoSize = True
        Me.CkhNam.Location = New System.Drawing.Point(350, 28)
        Me.CkhNam.Name = "CkhNam"
        Me.CkhNam.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CkhNam.Size = New System.Drawing.Size(62, 25)
        Me.CkhNam.TabIndex = 141
        Me.CkhNam.Text = "نام کالا"
        Me.CkhNam.UseVisualStyleBackColor = True
        '
        'ChkEndCost
        '
        Me.ChkEndCost.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkEndCost.AutoSize = True
        Me.ChkEndCost.Location = New System.Drawing.Point(167, 121)
        Me.ChkEndCost.Name = "ChkEndCost"
        Me.ChkEndCost.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkEndCost.Size = New System.Drawing.Size(94, 25)
        Me.ChkEndCost.TabIndex = 123
        Me.ChkEndCost.Text = "مصرف کننده"
        Me.ChkEndCost.UseVisualStyleBackColor = True
        '
        'ChkOneGroup
        '
        Me.ChkOneGroup.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkOneGroup.AutoSize = True
        Me.ChkOneGroup.Location = New System.Drawing.Point(52, 90)
        Me.ChkOneGroup.Name = "ChkOneGroup"
        Me.ChkOneGroup.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkOneGroup.Size = New System.Drawing.Size(79, 25)
        Me.ChkOneGroup.TabIndex = 122
        Me.ChkOneGroup.Text = "گروه اصلی"
        Me.ChkOneGroup.UseVisualStyleBackColor = True
        '
        'ChkLatestBuyFe
        '
        Me.ChkLatestBuyFe.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkLatestBuyFe.AutoSize = True
        Me.ChkLatestBuyFe.Location = New System.Drawing.Point(12, 121)
        Me.ChkLatestBuyFe.Name = "ChkLatestBuyFe"
        Me.ChkLatestBuyFe.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkLatestBuyFe.Size = New System.Drawing.Size(119, 25)
        Me.ChkLatestBuyFe.TabIndex = 121
        Me.ChkLatestBuyFe.Text = "آخرین قیمت خرید"
        Me.ChkLatestBuyFe.UseVisualStyleBackColor = True
        '
        'ChkIdKala
        '
        Me.ChkIdKala.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkIdKala.AutoSize = True
        Me.ChkIdKala.Location = New System.Drawing.Point(88, 59)
        Me.ChkIdKala.Name = "ChkIdKala"
        Me.ChkIdKala.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkIdKala.Size = New System.Drawing.Size(43, 25)
        Me.ChkIdKala.TabIndex = 119
        Me.ChkIdKala.Text = "کد"
        Me.ChkIdKala.UseVisualStyleBackColor = True
        '
        'ChkExDate
        '
        Me.ChkExDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkExDate.AutoSize = True
        Me.ChkExDate.Location = New System.Drawing.Point(338, 90)
        Me.ChkExDate.Name = "ChkExDate"
        Me.ChkExDate.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkExDate.Size = New System.Drawing.Size(74, 25)
        Me.ChkExDate.TabIndex = 117
        Me.ChkExDate.Text = "کد دستی"
        Me.ChkExDate.UseVisualStyleBackColor = True
        '
        'ChkTwoGroup
        '
        Me.ChkTwoGroup.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkTwoGroup.AutoSize = True
        Me.ChkTwoGroup.Location = New System.Drawing.Point(331, 121)
        Me.ChkTwoGroup.Name = "ChkTwoGroup"
        Me.ChkTwoGroup.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkTwoGroup.Size = New System.Drawing.Size(81, 25)
        Me.ChkTwoGroup.TabIndex = 118
        Me.ChkTwoGroup.Text = "گروه فرعی"
        Me.ChkTwoGroup.UseVisualStyleBackColor = True
        '
        'ChkBarcode
        '
        Me.ChkBarcode.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkBarcode.AutoSize = True
        Me.ChkBarcode.Location = New System.Drawing.Point(205, 28)
        Me.ChkBarcode.Name = "ChkBarcode"
        Me.ChkBarcode.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkBarcode.Size = New System.Drawing.Size(56, 25)
        Me.ChkBarcode.TabIndex = 112
        Me.ChkBarcode.Text = "بارکد"
        Me.ChkBarcode.UseVisualStyleBackColor = True
        '
        'ChkBigCost
        '
        Me.ChkBigCost.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkBigCost.AutoSize = True
        Me.ChkBigCost.Location = New System.Drawing.Point(357, 59)
        Me.ChkBigCost.Name = "ChkBigCost"
        Me.ChkBigCost.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkBigCost.Size = New System.Drawing.Size(55, 25)
        Me.ChkBigCost.TabIndex = 113
        Me.ChkBigCost.Text = "عمده"
        Me.ChkBigCost.UseVisualStyleBackColor = True
        '
        'ChkSmallCost
        '
        Me.ChkSmallCost.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkSmallCost.AutoSize = True
        Me.ChkSmallCost.Location = New System.Drawing.Point(206, 59)
        Me.ChkSmallCost.Name = "ChkSmallCost"
        Me.ChkSmallCost.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkSmallCost.Size = New System.Drawing.Size(55, 25)
        Me.ChkSmallCost.TabIndex = 114
        Me.ChkSmallCost.Text = "خرده"
        Me.ChkSmallCost.UseVisualStyleBackColor = True
        '
        'ChkNamAnbar
        '
        Me.ChkNamAnbar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkNamAnbar.AutoSize = True
        Me.ChkNamAnbar.Location = New System.Drawing.Point(196, 90)
        Me.ChkNamAnbar.Name = "ChkNamAnbar"
        Me.ChkNamAnbar.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkNamAnbar.Size = New System.Drawing.Size(65, 25)
        Me.ChkNamAnbar.TabIndex = 115
        Me.ChkNamAnbar.Text = "نام انبار"
        Me.ChkNamAnbar.UseVisualStyleBackColor = True
        '
        'BtnSave
        '
        Me.BtnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSave.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BtnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSave.Location = New System.Drawing.Point(86, 227)
        Me.BtnSave.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(75, 30)
        Me.BtnSave.TabIndex = 125
        Me.BtnSave.Text = "ذخیره"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'ChkDescribKala
        '
        Me.ChkDescribKala.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkDescribKala.AutoSize = True
        Me.ChkDescribKala.Location = New System.Drawing.Point(30, 152)
        Me.ChkDescribKala.Name = "ChkDescribKala"
        Me.ChkDescribKala.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkDescribKala.Size = New System.Drawing.Size(101, 25)
        Me.ChkDescribKala.TabIndex = 152
        Me.ChkDescribKala.Text = "توضیحات کامل"
        Me.ChkDescribKala.UseVisualStyleBackColor = True
        '
        'FrmKalaAnbarListSetting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(441, 263)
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
        Me.Name = "FrmKalaAnbarListSetting"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "تنظیمات فرم"
        Me.TopMost = True
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents BtnCancel As Button
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents ChkEndCost As CheckBox
    Friend WithEvents ChkOneGroup As CheckBox
    Friend WithEvents ChkLatestBuyFe As CheckBox
    Friend WithEvents ChkIdKala As CheckBox
    Friend WithEvents ChkExDate As CheckBox
    Friend WithEvents ChkTwoGroup As CheckBox
    Friend WithEvents ChkBarcode As CheckBox
    Friend WithEvents ChkBigCost As CheckBox
    Friend WithEvents ChkSmallCost As CheckBox
    Friend WithEvents ChkNamAnbar As CheckBox
    Friend WithEvents BtnSave As Button
    Friend WithEvents CkhNam As CheckBox
    Friend WithEvents ChkShortDesc As CheckBox
    Friend WithEvents ChkDkJoz As CheckBox
    Friend WithEvents CmbSort As ComboBox
    Friend WithEvents ChkSortList As CheckBox
    Friend WithEvents ChkCashing As CheckBox
    Friend WithEvents ChkDescribKala As CheckBox
End Class
