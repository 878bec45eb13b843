<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReportCompareSell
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
        Me.components = New System.ComponentModel.Container()
        Me.ChkShowSumFeInRow = New System.Windows.Forms.CheckBox()
        Me.TxtRoundNumber = New System.Windows.Forms.TextBox()
        Me.TxtVisitor_Scientific = New System.Windows.Forms.TextBox()
        Me.ChkVisitor_Scientific = New System.Windows.Forms.CheckBox()
        Me.TxtIdVisitor_Scientific = New System.Windows.Forms.TextBox()
        Me.ChkAllp = New System.Windows.Forms.CheckBox()
        Me.DGV2 = New System.Windows.Forms.DataGridView()
        Me.Cln_NamP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_IdP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_SelectP = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ChkAll = New System.Windows.Forms.CheckBox()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.TxtUser = New System.Windows.Forms.TextBox()
        Me.ChkUser = New System.Windows.Forms.CheckBox()
        Me.TxtIdUser = New System.Windows.Forms.TextBox()
        Me.TxtVisitor = New System.Windows.Forms.TextBox()
        Me.ChkVisitor = New System.Windows.Forms.CheckBox()
        Me.TxtIdVisitor = New System.Windows.Forms.TextBox()
        Me.ChkTime = New System.Windows.Forms.CheckBox()
        Me.ChkTaDate = New System.Windows.Forms.CheckBox()
        Me.ChkAzDate = New System.Windows.Forms.CheckBox()
        Me.FarsiDate1 = New FarsiDate.FarsiDate()
        Me.FarsiDate2 = New FarsiDate.FarsiDate()
        Me.BtnPrint = New System.Windows.Forms.Button()
        Me.Combo2 = New System.Windows.Forms.ComboBox()
        Me.Combo1 = New System.Windows.Forms.ComboBox()
        Me.Cln_Nam = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Select = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.CmbBackType = New System.Windows.Forms.ComboBox()
        Me.CmbOrder = New System.Windows.Forms.ComboBox()
        Me.CmbDecInc = New System.Windows.Forms.ComboBox()
        Me.BtnSearch = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.PicBPlusOne = New System.Windows.Forms.PictureBox()
        Me.PicBMinusOne = New System.Windows.Forms.PictureBox()
        CType(Me.DGV2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ChkShowSumFeInRow
        '
        Me.ChkShowSumFeInRow.AutoSize = True
        Me.ChkShowSumFeInRow.Location = New System.Drawing.Point(594, 65)
        Me.ChkShowSumFeInRow.Name = "ChkShowSumFeInRow"
        Me.ChkShowSumFeInRow.Size = New System.Drawing.Size(126, 20)
        Me.ChkShowSumFeInRow.TabIndex = 0
        Me.ChkShowSumFeInRow.Text = "نمایش جمع فی در سطر"
        Me.ChkShowSumFeInRow.UseVisualStyleBackColor = True
        '
        'TxtRoundNumber
        '
        Me.TxtRoundNumber.Location = New System.Drawing.Point(753, 65)
        Me.TxtRoundNumber.Name = "TxtRoundNumber"
        Me.TxtRoundNumber.Size = New System.Drawing.Size(30, 21)
        Me.TxtRoundNumber.TabIndex = 1
        Me.TxtRoundNumber.Text = "0"
        '
        'TxtVisitor_Scientific
        '
        Me.TxtVisitor_Scientific.Location = New System.Drawing.Point(226, 38)
        Me.TxtVisitor_Scientific.Name = "TxtVisitor_Scientific"
        Me.TxtVisitor_Scientific.Size = New System.Drawing.Size(120, 21)
        Me.TxtVisitor_Scientific.TabIndex = 2
        '
        'ChkVisitor_Scientific
        '
        Me.ChkVisitor_Scientific.AutoSize = True
        Me.ChkVisitor_Scientific.Location = New System.Drawing.Point(132, 38)
        Me.ChkVisitor_Scientific.Name = "ChkVisitor_Scientific"
        Me.ChkVisitor_Scientific.Size = New System.Drawing.Size(88, 20)
        Me.ChkVisitor_Scientific.TabIndex = 3
        Me.ChkVisitor_Scientific.Text = "ویزیتور علمی"
        Me.ChkVisitor_Scientific.UseVisualStyleBackColor = True
        '
        'TxtIdVisitor_Scientific
        '
        Me.TxtIdVisitor_Scientific.Location = New System.Drawing.Point(352, 38)
        Me.TxtIdVisitor_Scientific.Name = "TxtIdVisitor_Scientific"
        Me.TxtIdVisitor_Scientific.Size = New System.Drawing.Size(120, 21)
        Me.TxtIdVisitor_Scientific.TabIndex = 4
        '
        'ChkAllp
        '
        Me.ChkAllp.AutoSize = True
        Me.ChkAllp.Location = New System.Drawing.Point(238, 92)
        Me.ChkAllp.Name = "ChkAllp"
        Me.ChkAllp.Size = New System.Drawing.Size(110, 20)
        Me.ChkAllp.TabIndex = 5
        Me.ChkAllp.Text = "انتخاب همه اشخاص"
        Me.ChkAllp.UseVisualStyleBackColor = True
        '
        'DGV2
        '
        Me.DGV2.AllowUserToAddRows = False
        Me.DGV2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_NamP, Me.Cln_IdP, Me.Cln_SelectP})
        Me.DGV2.Location = New System.Drawing.Point(6, 127)
        Me.DGV2.Name = "DGV2"
        Me.DGV2.Size = New System.Drawing.Size(988, 260)
        Me.DGV2.TabIndex = 6
        '
        'Cln_NamP
        '
        Me.Cln_NamP.DataPropertyName = "Nam"
        Me.Cln_NamP.HeaderText = "نام شخص"
        Me.Cln_NamP.Name = "Cln_NamP"
        '
        'Cln_IdP
        '
        Me.Cln_IdP.DataPropertyName = "Id"
        Me.Cln_IdP.HeaderText = "کد"
        Me.Cln_IdP.Name = "Cln_IdP"
        '
        'Cln_SelectP
        '
        Me.Cln_SelectP.HeaderText = "انتخاب"
        Me.Cln_SelectP.Name = "Cln_SelectP"
        '
        'ChkAll
        '
        Me.ChkAll.AutoSize = True
        Me.ChkAll.Location = New System.Drawing.Point(816, 65)
        Me.ChkAll.Name = "ChkAll"
        Me.ChkAll.Size = New System.Drawing.Size(115, 20)
        Me.ChkAll.TabIndex = 7
        Me.ChkAll.Text = "انتخاب همه کالاها"
        Me.ChkAll.UseVisualStyleBackColor = True
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_Nam, Me.Cln_Id, Me.Cln_Select})
        Me.DGV.Location = New System.Drawing.Point(6, 393)
        Me.DGV.Name = "DGV"
        Me.DGV.Size = New System.Drawing.Size(988, 260)
        Me.DGV.TabIndex = 8
        '
        'TxtUser
        '
        Me.TxtUser.Location = New System.Drawing.Point(531, 8)
        Me.TxtUser.Name = "TxtUser"
        Me.TxtUser.Size = New System.Drawing.Size(120, 21)
        Me.TxtUser.TabIndex = 9
        '
        'ChkUser
        '
        Me.ChkUser.AutoSize = True
        Me.ChkUser.Location = New System.Drawing.Point(476, 8)
        Me.ChkUser.Name = "ChkUser"
        Me.ChkUser.Size = New System.Drawing.Size(49, 20)
        Me.ChkUser.TabIndex = 10
        Me.ChkUser.Text = "کاربر"
        Me.ChkUser.UseVisualStyleBackColor = True
        '
        'TxtIdUser
        '
        Me.TxtIdUser.Location = New System.Drawing.Point(657, 8)
        Me.TxtIdUser.Name = "TxtIdUser"
        Me.TxtIdUser.Size = New System.Drawing.Size(120, 21)
        Me.TxtIdUser.TabIndex = 11
        '
        'TxtVisitor
        '
        Me.TxtVisitor.Location = New System.Drawing.Point(849, 8)
        Me.TxtVisitor.Name = "TxtVisitor"
        Me.TxtVisitor.Size = New System.Drawing.Size(120, 21)
        Me.TxtVisitor.TabIndex = 12
        '
        'ChkVisitor
        '
        Me.ChkVisitor.AutoSize = True
        Me.ChkVisitor.Location = New System.Drawing.Point(783, 8)
        Me.ChkVisitor.Name = "ChkVisitor"
        Me.ChkVisitor.Size = New System.Drawing.Size(60, 20)
        Me.ChkVisitor.TabIndex = 13
        Me.ChkVisitor.Text = "ویزیتور"
        Me.ChkVisitor.UseVisualStyleBackColor = True
        '
        'TxtIdVisitor
        '
        Me.TxtIdVisitor.Location = New System.Drawing.Point(6, 38)
        Me.TxtIdVisitor.Name = "TxtIdVisitor"
        Me.TxtIdVisitor.Size = New System.Drawing.Size(120, 21)
        Me.TxtIdVisitor.TabIndex = 14
        '
        'ChkTime
        '
        Me.ChkTime.AutoSize = True
        Me.ChkTime.Location = New System.Drawing.Point(6, 8)
        Me.ChkTime.Name = "ChkTime"
        Me.ChkTime.Size = New System.Drawing.Size(88, 20)
        Me.ChkTime.TabIndex = 15
        Me.ChkTime.Text = "محدوده تاریخ"
        Me.ChkTime.UseVisualStyleBackColor = True
        '
        'ChkTaDate
        '
        Me.ChkTaDate.AutoSize = True
        Me.ChkTaDate.Location = New System.Drawing.Point(288, 8)
        Me.ChkTaDate.Name = "ChkTaDate"
        Me.ChkTaDate.Size = New System.Drawing.Size(66, 20)
        Me.ChkTaDate.TabIndex = 16
        Me.ChkTaDate.Text = "تا تاریخ"
        Me.ChkTaDate.UseVisualStyleBackColor = True
        '
        'ChkAzDate
        '
        Me.ChkAzDate.AutoSize = True
        Me.ChkAzDate.Location = New System.Drawing.Point(100, 8)
        Me.ChkAzDate.Name = "ChkAzDate"
        Me.ChkAzDate.Size = New System.Drawing.Size(66, 20)
        Me.ChkAzDate.TabIndex = 17
        Me.ChkAzDate.Text = "از تاریخ"
        Me.ChkAzDate.UseVisualStyleBackColor = True
        '
        'FarsiDate1
        '
        Me.FarsiDate1.Location = New System.Drawing.Point(172, 8)
        Me.FarsiDate1.Name = "FarsiDate1"
        Me.FarsiDate1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FarsiDate1.Size = New System.Drawing.Size(110, 24)
        Me.FarsiDate1.TabIndex = 18
        Me.FarsiDate1.ThisText = Nothing
        '
        'FarsiDate2
        '
        Me.FarsiDate2.Location = New System.Drawing.Point(360, 8)
        Me.FarsiDate2.Name = "FarsiDate2"
        Me.FarsiDate2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FarsiDate2.Size = New System.Drawing.Size(110, 24)
        Me.FarsiDate2.TabIndex = 19
        Me.FarsiDate2.ThisText = Nothing
        '
        'BtnPrint
        '
        Me.BtnPrint.Location = New System.Drawing.Point(586, 92)
        Me.BtnPrint.Name = "BtnPrint"
        Me.BtnPrint.Size = New System.Drawing.Size(90, 27)
        Me.BtnPrint.TabIndex = 20
        Me.BtnPrint.Text = "چاپ"
        Me.BtnPrint.UseVisualStyleBackColor = True
        '
        'Combo2
        '
        Me.Combo2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo2.FormattingEnabled = True
        Me.Combo2.Items.AddRange(New Object() {"فی فروش", "فی خرید", "میانگین فی خرید", "بدون مبلغ"})
        Me.Combo2.Location = New System.Drawing.Point(624, 38)
        Me.Combo2.Name = "Combo2"
        Me.Combo2.Size = New System.Drawing.Size(140, 21)
        Me.Combo2.TabIndex = 21
        '
        'Combo1
        '
        Me.Combo1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo1.FormattingEnabled = True
        Me.Combo1.Items.AddRange(New Object() {"کالا", "گروه اصلی کالا", "گروه فرعی کالا", "سبد کالا", "مشتری", "ویزیتور"})
        Me.Combo1.Location = New System.Drawing.Point(478, 38)
        Me.Combo1.Name = "Combo1"
        Me.Combo1.Size = New System.Drawing.Size(140, 21)
        Me.Combo1.TabIndex = 22
        '
        'Cln_Nam
        '
        Me.Cln_Nam.DataPropertyName = "Nam"
        Me.Cln_Nam.HeaderText = "نام کالا"
        Me.Cln_Nam.Name = "Cln_Nam"
        '
        'Cln_Id
        '
        Me.Cln_Id.DataPropertyName = "Id"
        Me.Cln_Id.HeaderText = "کد"
        Me.Cln_Id.Name = "Cln_Id"
        '
        'Cln_Select
        '
        Me.Cln_Select.HeaderText = "انتخاب"
        Me.Cln_Select.Name = "Cln_Select"
        '
        'CmbBackType
        '
        Me.CmbBackType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbBackType.FormattingEnabled = True
        Me.CmbBackType.Items.AddRange(New Object() {"برگشت از فروش بر اساس تاریخ برگشت", "برگشت از فروش بر اساس تاریخ فاکتور فروش"})
        Me.CmbBackType.Location = New System.Drawing.Point(6, 65)
        Me.CmbBackType.Name = "CmbBackType"
        Me.CmbBackType.Size = New System.Drawing.Size(250, 21)
        Me.CmbBackType.TabIndex = 23
        '
        'CmbOrder
        '
        Me.CmbOrder.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbOrder.FormattingEnabled = True
        Me.CmbOrder.Items.AddRange(New Object() {"تعداد فروش", "تعداد فاکتور فروش", "درصد فروش", "درصد مبلغ فروش", "مبلغ فروش", "تعداد برگشت از فروش", "تعداد فاکتور برگشت از فروش", "درصد برگشت از فروش", "درصد مبلغ برگشت از فروش", "مبلغ برگشت از فروش", "نتیجه تعداد", "نتیجه مبلغ"})
        Me.CmbOrder.Location = New System.Drawing.Point(262, 65)
        Me.CmbOrder.Name = "CmbOrder"
        Me.CmbOrder.Size = New System.Drawing.Size(180, 21)
        Me.CmbOrder.TabIndex = 24
        '
        'CmbDecInc
        '
        Me.CmbDecInc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbDecInc.FormattingEnabled = True
        Me.CmbDecInc.Items.AddRange(New Object() {"صعودی", "نزولی"})
        Me.CmbDecInc.Location = New System.Drawing.Point(448, 65)
        Me.CmbDecInc.Name = "CmbDecInc"
        Me.CmbDecInc.Size = New System.Drawing.Size(140, 21)
        Me.CmbDecInc.TabIndex = 25
        '
        'BtnSearch
        '
        Me.BtnSearch.Location = New System.Drawing.Point(6, 92)
        Me.BtnSearch.Name = "BtnSearch"
        Me.BtnSearch.Size = New System.Drawing.Size(110, 27)
        Me.BtnSearch.TabIndex = 26
        Me.BtnSearch.Text = "جستجوی کالا"
        Me.BtnSearch.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(354, 92)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(110, 27)
        Me.Button1.TabIndex = 27
        Me.Button1.Text = "جستجوی شخص"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(122, 92)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(110, 27)
        Me.Button2.TabIndex = 28
        Me.Button2.Text = "انتخاب چند کالا"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(470, 92)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(110, 27)
        Me.Button3.TabIndex = 29
        Me.Button3.Text = "انتخاب چند شخص"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'PicBPlusOne
        '
        Me.PicBPlusOne.BackColor = System.Drawing.Color.LightGreen
        Me.PicBPlusOne.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicBPlusOne.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PicBPlusOne.Location = New System.Drawing.Point(789, 65)
        Me.PicBPlusOne.Name = "PicBPlusOne"
        Me.PicBPlusOne.Size = New System.Drawing.Size(21, 21)
        Me.PicBPlusOne.TabIndex = 30
        '
        'PicBMinusOne
        '
        Me.PicBMinusOne.BackColor = System.Drawing.Color.LightCoral
        Me.PicBMinusOne.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicBMinusOne.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PicBMinusOne.Location = New System.Drawing.Point(726, 65)
        Me.PicBMinusOne.Name = "PicBMinusOne"
        Me.PicBMinusOne.Size = New System.Drawing.Size(21, 21)
        Me.PicBMinusOne.TabIndex = 31
        '
        'ReportCompareSell
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1000, 659)
        Me.Controls.Add(Me.DGV2)
        Me.Controls.Add(Me.DGV)
        Me.Controls.Add(Me.ChkTime)
        Me.Controls.Add(Me.ChkAzDate)
        Me.Controls.Add(Me.FarsiDate1)
        Me.Controls.Add(Me.ChkTaDate)
        Me.Controls.Add(Me.FarsiDate2)
        Me.Controls.Add(Me.ChkUser)
        Me.Controls.Add(Me.TxtUser)
        Me.Controls.Add(Me.TxtIdUser)
        Me.Controls.Add(Me.ChkVisitor)
        Me.Controls.Add(Me.TxtVisitor)
        Me.Controls.Add(Me.TxtIdVisitor)
        Me.Controls.Add(Me.ChkVisitor_Scientific)
        Me.Controls.Add(Me.TxtVisitor_Scientific)
        Me.Controls.Add(Me.TxtIdVisitor_Scientific)
        Me.Controls.Add(Me.Combo1)
        Me.Controls.Add(Me.Combo2)
        Me.Controls.Add(Me.CmbBackType)
        Me.Controls.Add(Me.CmbOrder)
        Me.Controls.Add(Me.CmbDecInc)
        Me.Controls.Add(Me.ChkShowSumFeInRow)
        Me.Controls.Add(Me.PicBMinusOne)
        Me.Controls.Add(Me.TxtRoundNumber)
        Me.Controls.Add(Me.PicBPlusOne)
        Me.Controls.Add(Me.ChkAll)
        Me.Controls.Add(Me.BtnSearch)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.ChkAllp)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.BtnPrint)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.KeyPreview = True
        Me.Name = "ReportCompareSell"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "مقایسه فروش"
        CType(Me.DGV2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents BtnSearch As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents PicBPlusOne As System.Windows.Forms.PictureBox
    Friend WithEvents PicBMinusOne As System.Windows.Forms.PictureBox
End Class
