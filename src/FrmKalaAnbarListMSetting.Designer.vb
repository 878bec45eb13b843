<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmKalaAnbarListMSetting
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmKalaAnbarListMSetting))
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ChkCashing = New System.Windows.Forms.CheckBox()
        Me.ChkSortList = New System.Windows.Forms.CheckBox()
        Me.CmbSort = New System.Windows.Forms.ComboBox()
        Me.ChkDkJoz = New System.Windows.Forms.CheckBox()
        Me.ChkShortDesc = New System.Windows.Forms.CheckBox()
        Me.ChkShamsiExp = New System.Windows.Forms.CheckBox()
        Me.ChkMiladiEXP = New System.Windows.Forms.CheckBox()
        Me.Chkbatch = New System.Windows.Forms.CheckBox()
        Me.ChkLatestBuyFe = New System.Windows.Forms.CheckBox()
        Me.ChkEndCost = New System.Windows.Forms.CheckBox()
        Me.CkhNam = New System.Windows.Forms.CheckBox()
        Me.ChkOneGroup = New System.Windows.Forms.CheckBox()
        Me.ChkIdManual = New System.Windows.Forms.CheckBox()
        Me.ChkTwoGroup = New System.Windows.Forms.CheckBox()
        Me.ChkIdKala = New System.Windows.Forms.CheckBox()
        Me.ChkBigCost = New System.Windows.Forms.CheckBox()
        Me.ChkAnbarNam = New System.Windows.Forms.CheckBox()
        Me.ChkBarcode = New System.Windows.Forms.CheckBox()
        Me.ChkJozCount = New System.Windows.Forms.CheckBox()
        Me.ChkKolCount = New System.Windows.Forms.CheckBox()
        Me.ChkSmallCost = New System.Windows.Forms.CheckBox()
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
        Me.BtnCancel.Location = New System.Drawing.Point(3, 302)
        Me.BtnCancel.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(75, 30)
        Me.BtnCancel.TabIndex = 129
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
        Me.GroupBox1.Controls.Add(Me.ChkShamsiExp)
        Me.GroupBox1.Controls.Add(Me.ChkMiladiEXP)
        Me.GroupBox1.Controls.Add(Me.Chkbatch)
        Me.GroupBox1.Controls.Add(Me.ChkLatestBuyFe)
        Me.GroupBox1.Controls.Add(Me.ChkEndCost)
        Me.GroupBox1.Controls.Add(Me.CkhNam)
        Me.GroupBox1.Controls.Add(Me.ChkOneGroup)
        Me.GroupBox1.Controls.Add(Me.ChkIdManual)
        Me.GroupBox1.Controls.Add(Me.ChkTwoGroup)
        Me.GroupBox1.Controls.Add(Me.ChkIdKala)
        Me.GroupBox1.Controls.Add(Me.ChkBigCost)
        Me.GroupBox1.Controls.Add(Me.ChkAnbarNam)
        Me.GroupBox1.Controls.Add(Me.ChkBarcode)
        Me.GroupBox1.Controls.Add(Me.ChkJozCount)
        Me.GroupBox1.Controls.Add(Me.ChkKolCount)
        Me.GroupBox1.Controls.Add(Me.ChkSmallCost)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox1.Size = New System.Drawing.Size(415, 295)
        Me.GroupBox1.TabIndex = 130
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "نمایش ستون های بر روی گرید"
        '
        'ChkCashing
        '
        Me.ChkCashing.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkCashing.AutoSize = True
        Me.ChkCashing.Location = New System.Drawing.Point(310, 222)
        Me.ChkCashing.Name = "ChkCashing"
        Me.ChkCashing.Size = New System.Drawing.Size(89, 25)
        Me.ChkCashing.TabIndex = 152
        Me.ChkCashing.Text = "فروش نقدی"
        Me.ChkCashing.UseVisualStyleBackColor = True
        '
        'ChkSortList
        '
        Me.ChkSortList.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkSortList.AutoSize = True
        Me.ChkSortList.Location = New System.Drawing.Point(268, 260)
        Me.ChkSortList.Name = "ChkSortList"
        Me.ChkSortList.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkSortList.Size = New System.Drawing.Size(131, 25)
        Me.ChkSortList.TabIndex = 151
        Me.ChkSortList.Text = "مرتب سازی بر اساس"
        Me.ChkSortList.UseVisualStyleBackColor = True
        '
        'CmbSort
        '
        Me.CmbSort.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmbSort.BackColor = System.Drawing.Color.White
        Me.CmbSort.FormattingEnabled = True
        Me.CmbSort.Items.AddRange(New Object() {"کد کالا", "کد دستی", "نام کالا", "گروه اصلی", "گروه فرعی", "نام انبار", "تعداد کل", "تعداد جز"})
        Me.CmbSort.Location = New System.Drawing.Point(151, 258)
        Me.CmbSort.Name = "CmbSort"
        Me.CmbSort.Size = New System.Drawing.Size(113, 29)
        Me.CmbSort.TabIndex = 149
        '
        'ChkDkJoz
        '
        Me.ChkDkJoz.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkDkJoz.AutoSize = True
        Me.ChkDkJoz.Location = New System.Drawing.Point(16, 57)
        Me.ChkDkJoz.Name = "ChkDkJoz"
        Me.ChkDkJoz.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkDkJoz.Size = New System.Drawing.Size(102, 25)
        Me.ChkDkJoz.TabIndex = 148
        Me.ChkDkJoz.Text = "تعداد در کارتن"
        Me.ChkDkJoz.UseVisualStyleBackColor = True
        '
        'ChkShortDesc
        '
        Me.ChkShortDesc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkShortDesc.AutoSize = True
        Me.ChkShortDesc.Location = New System.Drawing.Point(16, 155)
        Me.ChkShortDesc.Name = "ChkShortDesc"
        Me.ChkShortDesc.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkShortDesc.Size = New System.Drawing.Size(102, 25)
        Me.ChkShortDesc.TabIndex = 147
        Me.ChkShortDesc.Text = "توضیحات کوتاه"
        Me.ChkShortDesc.UseVisualStyleBackColor = True
        '
        'ChkShamsiExp
        '
        Me.ChkShamsiExp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkShamsiExp.AutoSize = True
        Me.ChkShamsiExp.Location = New System.Drawing.Point(18, 189)
        Me.ChkShamsiExp.Name = "ChkShamsiExp"
        Me.ChkShamsiExp.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkShamsiExp.Size = New System.Drawing.Size(100, 25)
        Me.ChkShamsiExp.TabIndex = 146
        Me.ChkShamsiExp.Text = "انقضاء(شمسی)"
        Me.ChkShamsiExp.UseVisualStyleBackColor = True
        '
        'ChkMiladiEXP
        '
        Me.ChkMiladiEXP.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkMiladiEXP.AutoSize = True
        Me.ChkMiladiEXP.Location = New System.Drawing.Point(193, 189)
        Me.ChkMiladiEXP.Name = "ChkMiladiEXP"
        Me.ChkMiladiEXP.Size = New System.Drawing.Size(59, 25)
        Me.ChkMiladiEXP.TabIndex = 145
        Me.ChkMiladiEXP.Text = "انقضاء"
        Me.ChkMiladiEXP.UseVisualStyleBackColor = True
        '
        'Chkbatch
        '
        Me.Chkbatch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Chkbatch.AutoSize = True
        Me.Chkbatch.Location = New System.Drawing.Point(358, 189)
        Me.Chkbatch.Name = "Chkbatch"
        Me.Chkbatch.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Chkbatch.Size = New System.Drawing.Size(41, 25)
        Me.Chkbatch.TabIndex = 144
        Me.Chkbatch.Text = "بچ"
        Me.Chkbatch.UseVisualStyleBackColor = True
        '
        'ChkLatestBuyFe
        '
        Me.ChkLatestBuyFe.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkLatestBuyFe.AutoSize = True
        Me.ChkLatestBuyFe.Location = New System.Drawing.Point(133, 153)
        Me.ChkLatestBuyFe.Name = "ChkLatestBuyFe"
        Me.ChkLatestBuyFe.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkLatestBuyFe.Size = New System.Drawing.Size(119, 25)
        Me.ChkLatestBuyFe.TabIndex = 143
        Me.ChkLatestBuyFe.Text = "آخرین قیمت خرید"
        Me.ChkLatestBuyFe.UseVisualStyleBackColor = True
        '
        'ChkEndCost
        '
        Me.ChkEndCost.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkEndCost.AutoSize = True
        Me.ChkEndCost.Location = New System.Drawing.Point(305, 155)
        Me.ChkEndCost.Name = "ChkEndCost"
        Me.ChkEndCost.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkEndCost.Size = New System.Drawing.Size(94, 25)
        Me.ChkEndCost.TabIndex = 142
        Me.ChkEndCost.Text = "مصرف کننده"
        Me.ChkEndCost.UseVisualStyleBackColor = True
        '
        'CkhNam
        '
        Me.CkhNam.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CkhNam.AutoSize = True
        Me.CkhNam.Location = New System.Drawing.Point(337, 26)
        Me.CkhNam.Name = "CkhNam"
        Me.CkhNam.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CkhNam.Size = New System.Drawing.Size(62, 25)
        Me.CkhNam.TabIndex = 141
        Me.CkhNam.Text = "نام کالا"
        Me.CkhNam.UseVisualStyleBackColor = True
        '
        'ChkOneGroup
        '
        Me.ChkOneGroup.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkOneGroup.AutoSize = True
        Me.ChkOneGroup.Location = New System.Drawing.Point(173, 122)
        Me.ChkOneGroup.Name = "ChkOneGroup"
        Me.ChkOneGroup.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkOneGroup.Size = New System.Drawing.Size(79, 25)
        Me.ChkOneGroup.TabIndex = 123
        Me.ChkOneGroup.Text = "گروه اصلی"
        Me.ChkOneGroup.UseVisualStyleBackColor = True
        '
        'ChkIdManual
        '
        Me.ChkIdManual.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkIdManual.AutoSize = True
        Me.ChkIdManual.Location = New System.Drawing.Point(44, 88)
        Me.ChkIdManual.Name = "ChkIdManual"
        Me.ChkIdManual.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkIdManual.Size = New System.Drawing.Size(74, 25)
        Me.ChkIdManual.TabIndex = 122
        Me.ChkIdManual.Text = "کد دستی"
        Me.ChkIdManual.UseVisualStyleBackColor = True
        '
        'ChkTwoGroup
        '
        Me.ChkTwoGroup.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkTwoGroup.AutoSize = True
        Me.ChkTwoGroup.Location = New System.Drawing.Point(37, 122)
        Me.ChkTwoGroup.Name = "ChkTwoGroup"
        Me.ChkTwoGroup.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkTwoGroup.Size = New System.Drawing.Size(81, 25)
        Me.ChkTwoGroup.TabIndex = 121
        Me.ChkTwoGroup.Text = "گروه فرعی"
        Me.ChkTwoGroup.UseVisualStyleBackColor = True
        '
        'ChkIdKala
        '
        Me.ChkIdKala.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkIdKala.AutoSize = True
        Me.ChkIdKala.Location = New System.Drawing.Point(75, 26)
        Me.ChkIdKala.Name = "ChkIdKala"
        Me.ChkIdKala.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkIdKala.Size = New System.Drawing.Size(43, 25)
        Me.ChkIdKala.TabIndex = 119
        Me.ChkIdKala.Text = "کد"
        Me.ChkIdKala.UseVisualStyleBackColor = True
        '
        'ChkBigCost
        '
        Me.ChkBigCost.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkBigCost.AutoSize = True
        Me.ChkBigCost.Location = New System.Drawing.Point(344, 88)
        Me.ChkBigCost.Name = "ChkBigCost"
        Me.ChkBigCost.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkBigCost.Size = New System.Drawing.Size(55, 25)
        Me.ChkBigCost.TabIndex = 117
        Me.ChkBigCost.Text = "عمده"
        Me.ChkBigCost.UseVisualStyleBackColor = True
        '
        'ChkAnbarNam
        '
        Me.ChkAnbarNam.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkAnbarNam.AutoSize = True
        Me.ChkAnbarNam.Location = New System.Drawing.Point(334, 122)
        Me.ChkAnbarNam.Name = "ChkAnbarNam"
        Me.ChkAnbarNam.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkAnbarNam.Size = New System.Drawing.Size(65, 25)
        Me.ChkAnbarNam.TabIndex = 118
        Me.ChkAnbarNam.Text = "نام انبار"
        Me.ChkAnbarNam.UseVisualStyleBackColor = True
        '
        'ChkBarcode
        '
        Me.ChkBarcode.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkBarcode.AutoSize = True
        Me.ChkBarcode.Location = New System.Drawing.Point(196, 26)
        Me.ChkBarcode.Name = "ChkBarcode"
        Me.ChkBarcode.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkBarcode.Size = New System.Drawing.Size(56, 25)
        Me.ChkBarcode.TabIndex = 112
        Me.ChkBarcode.Text = "بارکد"
        Me.ChkBarcode.UseVisualStyleBackColor = True
        '
        'ChkJozCount
        '
        Me.ChkJozCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkJozCount.AutoSize = True
        Me.ChkJozCount.Location = New System.Drawing.Point(201, 57)
        Me.ChkJozCount.Name = "ChkJozCount"
        Me.ChkJozCount.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkJozCount.Size = New System.Drawing.Size(51, 25)
        Me.ChkJozCount.TabIndex = 113
        Me.ChkJozCount.Text = " جزء"
        Me.ChkJozCount.UseVisualStyleBackColor = True
        '
        'ChkKolCount
        '
        Me.ChkKolCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkKolCount.AutoSize = True
        Me.ChkKolCount.Location = New System.Drawing.Point(353, 57)
        Me.ChkKolCount.Name = "ChkKolCount"
        Me.ChkKolCount.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkKolCount.Size = New System.Drawing.Size(46, 25)
        Me.ChkKolCount.TabIndex = 114
        Me.ChkKolCount.Text = " کل"
        Me.ChkKolCount.UseVisualStyleBackColor = True
        '
        'ChkSmallCost
        '
        Me.ChkSmallCost.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkSmallCost.AutoSize = True
        Me.ChkSmallCost.Location = New System.Drawing.Point(197, 84)
        Me.ChkSmallCost.Name = "ChkSmallCost"
        Me.ChkSmallCost.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkSmallCost.Size = New System.Drawing.Size(55, 25)
        Me.ChkSmallCost.TabIndex = 115
        Me.ChkSmallCost.Text = "خرده"
        Me.ChkSmallCost.UseVisualStyleBackColor = True
        '
        'BtnSave
        '
        Me.BtnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSave.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BtnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSave.Location = New System.Drawing.Point(80, 302)
        Me.BtnSave.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(75, 30)
        Me.BtnSave.TabIndex = 128
        Me.BtnSave.Text = "ذخیره"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'ChkDescribKala
        '
        Me.ChkDescribKala.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkDescribKala.AutoSize = True
        Me.ChkDescribKala.Location = New System.Drawing.Point(151, 222)
        Me.ChkDescribKala.Name = "ChkDescribKala"
        Me.ChkDescribKala.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkDescribKala.Size = New System.Drawing.Size(101, 25)
        Me.ChkDescribKala.TabIndex = 153
        Me.ChkDescribKala.Text = "توضیحات کامل"
        Me.ChkDescribKala.UseVisualStyleBackColor = True
        '
        'FrmKalaAnbarListMSetting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(429, 337)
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
        Me.Name = "FrmKalaAnbarListMSetting"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "تنظیمات فرم"
        Me.TopMost = True
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents BtnCancel As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CkhNam As System.Windows.Forms.CheckBox
    Friend WithEvents ChkOneGroup As System.Windows.Forms.CheckBox
    Friend WithEvents ChkIdManual As System.Windows.Forms.CheckBox
    Friend WithEvents ChkTwoGroup As System.Windows.Forms.CheckBox
    Friend WithEvents ChkIdKala As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBigCost As System.Windows.Forms.CheckBox
    Friend WithEvents ChkAnbarNam As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBarcode As System.Windows.Forms.CheckBox
    Friend WithEvents ChkJozCount As System.Windows.Forms.CheckBox
    Friend WithEvents ChkKolCount As System.Windows.Forms.CheckBox
    Friend WithEvents ChkSmallCost As System.Windows.Forms.CheckBox
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents ChkShamsiExp As System.Windows.Forms.CheckBox
    Friend WithEvents ChkMiladiEXP As System.Windows.Forms.CheckBox
    Friend WithEvents Chkbatch As System.Windows.Forms.CheckBox
    Friend WithEvents ChkLatestBuyFe As System.Windows.Forms.CheckBox
    Friend WithEvents ChkEndCost As System.Windows.Forms.CheckBox
    Friend WithEvents ChkShortDesc As System.Windows.Forms.CheckBox
    Friend WithEvents ChkDkJoz As System.Windows.Forms.CheckBox
    Friend WithEvents CmbSort As System.Windows.Forms.ComboBox
    Friend WithEvents ChkSortList As System.Windows.Forms.CheckBox
    Friend WithEvents ChkCashing As System.Windows.Forms.CheckBox
    Friend WithEvents ChkDescribKala As System.Windows.Forms.CheckBox
End Class
