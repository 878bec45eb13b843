<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSodPart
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmSodPart))
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ChkTime = New System.Windows.Forms.CheckBox()
        Me.ChkTaDate = New System.Windows.Forms.CheckBox()
        Me.ChkAzDate = New System.Windows.Forms.CheckBox()
        Me.FarsiDate1 = New FarsiDate.FarsiDate()
        Me.FarsiDate2 = New FarsiDate.FarsiDate()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel8 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.BtnReport = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ChkSelectBatch = New System.Windows.Forms.CheckBox()
        Me.TxtPart = New System.Windows.Forms.TextBox()
        Me.TxtIdPart = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.TxtName = New System.Windows.Forms.TextBox()
        Me.LblKalaNam = New System.Windows.Forms.Label()
        Me.TxtIdName = New System.Windows.Forms.TextBox()
        Me.TxtGroup = New System.Windows.Forms.TextBox()
        Me.ChkNo = New System.Windows.Forms.CheckBox()
        Me.ChkDecAdd = New System.Windows.Forms.CheckBox()
        Me.ChkCharge = New System.Windows.Forms.CheckBox()
        Me.ChkDiscount = New System.Windows.Forms.CheckBox()
        Me.RdoTwo = New System.Windows.Forms.RadioButton()
        Me.RdoOne = New System.Windows.Forms.RadioButton()
        Me.ChkActive = New System.Windows.Forms.CheckBox()
        Me.ChkGroup = New System.Windows.Forms.CheckBox()
        Me.ChkZ = New System.Windows.Forms.CheckBox()
        Me.ChkZyan = New System.Windows.Forms.CheckBox()
        Me.ChkSod = New System.Windows.Forms.CheckBox()
        Me.GroupBox2.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ChkTime)
        Me.GroupBox2.Controls.Add(Me.ChkTaDate)
        Me.GroupBox2.Controls.Add(Me.ChkAzDate)
        Me.GroupBox2.Controls.Add(Me.FarsiDate1)
        Me.GroupBox2.Controls.Add(Me.FarsiDate2)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 197)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox2.Size = New System.Drawing.Size(295, 76)
        Me.GroupBox2.TabIndex = 78
        Me.GroupBox2.TabStop = False
        '
        'ChkTime
        '
        Me.ChkTime.AutoSize = True
        Me.ChkTime.Location = New System.Drawing.Point(182, -2)
        Me.ChkTime.Name = "ChkTime"
        Me.ChkTime.Size = New System.Drawing.Size(100, 23)
        Me.ChkTime.TabIndex = 2
        Me.ChkTime.Text = "محدودیت زمانی"
        Me.ChkTime.UseVisualStyleBackColor = True
        '
        'ChkTaDate
        '
        Me.ChkTaDate.AutoSize = True
        Me.ChkTaDate.Enabled = False
        Me.ChkTaDate.Location = New System.Drawing.Point(94, 35)
        Me.ChkTaDate.Name = "ChkTaDate"
        Me.ChkTaDate.Size = New System.Drawing.Size(34, 23)
        Me.ChkTaDate.TabIndex = 5
        Me.ChkTaDate.Text = "تا"
        Me.ChkTaDate.UseVisualStyleBackColor = True
        '
        'ChkAzDate
        '
        Me.ChkAzDate.AutoSize = True
        Me.ChkAzDate.Enabled = False
        Me.ChkAzDate.Location = New System.Drawing.Point(247, 35)
        Me.ChkAzDate.Name = "ChkAzDate"
        Me.ChkAzDate.Size = New System.Drawing.Size(35, 23)
        Me.ChkAzDate.TabIndex = 3
        Me.ChkAzDate.Text = "از"
        Me.ChkAzDate.UseVisualStyleBackColor = True
        '
        'FarsiDate1
        '
        Me.FarsiDate1.Enabled = False
        Me.FarsiDate1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FarsiDate1.Location = New System.Drawing.Point(159, 33)
        Me.FarsiDate1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FarsiDate1.Name = "FarsiDate1"
        Me.FarsiDate1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FarsiDate1.Size = New System.Drawing.Size(81, 29)
        Me.FarsiDate1.TabIndex = 4
        Me.FarsiDate1.ThisText = Nothing
        '
        'FarsiDate2
        '
        Me.FarsiDate2.Enabled = False
        Me.FarsiDate2.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FarsiDate2.Location = New System.Drawing.Point(6, 33)
        Me.FarsiDate2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FarsiDate2.Name = "FarsiDate2"
        Me.FarsiDate2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FarsiDate2.Size = New System.Drawing.Size(81, 29)
        Me.FarsiDate2.TabIndex = 6
        Me.FarsiDate2.ThisText = Nothing
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.Transparent
        Me.StatusStrip1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2, Me.ToolStripStatusLabel8})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 524)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.ManagerRenderMode
        Me.StatusStrip1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StatusStrip1.Size = New System.Drawing.Size(318, 29)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 89
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel1.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(54, 24)
        Me.ToolStripStatusLabel1.Text = "F1 راهنما"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel2.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(80, 24)
        Me.ToolStripStatusLabel2.Text = "F2 تهیه گزارش"
        '
        'ToolStripStatusLabel8
        '
        Me.ToolStripStatusLabel8.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel8.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel8.Name = "ToolStripStatusLabel8"
        Me.ToolStripStatusLabel8.Size = New System.Drawing.Size(64, 24)
        Me.ToolStripStatusLabel8.Text = "ESC خروج"
        '
        'BtnReport
        '
        Me.BtnReport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnReport.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BtnReport.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnReport.Location = New System.Drawing.Point(201, 482)
        Me.BtnReport.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnReport.Name = "BtnReport"
        Me.BtnReport.Size = New System.Drawing.Size(109, 30)
        Me.BtnReport.TabIndex = 88
        Me.BtnReport.Text = "تهیه گزارش"
        Me.BtnReport.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ChkSelectBatch)
        Me.GroupBox1.Controls.Add(Me.TxtPart)
        Me.GroupBox1.Controls.Add(Me.TxtIdPart)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 119)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(295, 70)
        Me.GroupBox1.TabIndex = 90
        Me.GroupBox1.TabStop = False
        '
        'ChkSelectBatch
        '
        Me.ChkSelectBatch.AutoSize = True
        Me.ChkSelectBatch.Location = New System.Drawing.Point(212, 28)
        Me.ChkSelectBatch.Name = "ChkSelectBatch"
        Me.ChkSelectBatch.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkSelectBatch.Size = New System.Drawing.Size(39, 23)
        Me.ChkSelectBatch.TabIndex = 93
        Me.ChkSelectBatch.Text = "بچ"
        Me.ChkSelectBatch.UseVisualStyleBackColor = True
        '
        'TxtPart
        '
        Me.TxtPart.Location = New System.Drawing.Point(12, 24)
        Me.TxtPart.Name = "TxtPart"
        Me.TxtPart.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtPart.Size = New System.Drawing.Size(191, 27)
        Me.TxtPart.TabIndex = 79
        '
        'TxtIdPart
        '
        Me.TxtIdPart.Location = New System.Drawing.Point(69, 24)
        Me.TxtIdPart.Name = "TxtIdPart"
        Me.TxtIdPart.Size = New System.Drawing.Size(76, 27)
        Me.TxtIdPart.TabIndex = 92
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.TxtName)
        Me.GroupBox3.Controls.Add(Me.LblKalaNam)
        Me.GroupBox3.Controls.Add(Me.TxtIdName)
        Me.GroupBox3.Controls.Add(Me.TxtGroup)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 46)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(298, 75)
        Me.GroupBox3.TabIndex = 91
        Me.GroupBox3.TabStop = False
        '
        'TxtName
        '
        Me.TxtName.Location = New System.Drawing.Point(14, 28)
        Me.TxtName.Name = "TxtName"
        Me.TxtName.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtName.Size = New System.Drawing.Size(189, 27)
        Me.TxtName.TabIndex = 77
        '
        'LblKalaNam
        '
        Me.LblKalaNam.AutoSize = True
        Me.LblKalaNam.Location = New System.Drawing.Point(247, 31)
        Me.LblKalaNam.Name = "LblKalaNam"
        Me.LblKalaNam.Size = New System.Drawing.Size(23, 19)
        Me.LblKalaNam.TabIndex = 76
        Me.LblKalaNam.Text = "کالا"
        '
        'TxtIdName
        '
        Me.TxtIdName.Location = New System.Drawing.Point(60, 28)
        Me.TxtIdName.Name = "TxtIdName"
        Me.TxtIdName.Size = New System.Drawing.Size(100, 27)
        Me.TxtIdName.TabIndex = 92
        '
        'TxtGroup
        '
        Me.TxtGroup.Location = New System.Drawing.Point(60, 28)
        Me.TxtGroup.Name = "TxtGroup"
        Me.TxtGroup.Size = New System.Drawing.Size(100, 27)
        Me.TxtGroup.TabIndex = 92
        '
        'ChkNo
        '
        Me.ChkNo.AutoSize = True
        Me.ChkNo.Location = New System.Drawing.Point(136, 309)
        Me.ChkNo.Name = "ChkNo"
        Me.ChkNo.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkNo.Size = New System.Drawing.Size(174, 23)
        Me.ChkNo.TabIndex = 92
        Me.ChkNo.Text = "عدم نمایش کالاهای استفاده نشده"
        Me.ChkNo.UseVisualStyleBackColor = True
        '
        'ChkDecAdd
        '
        Me.ChkDecAdd.AutoSize = True
        Me.ChkDecAdd.Location = New System.Drawing.Point(116, 367)
        Me.ChkDecAdd.Name = "ChkDecAdd"
        Me.ChkDecAdd.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkDecAdd.Size = New System.Drawing.Size(194, 23)
        Me.ChkDecAdd.TabIndex = 93
        Me.ChkDecAdd.Text = "محاسبه اضافات و کسورات فاکتور خرید"
        Me.ChkDecAdd.UseVisualStyleBackColor = True
        '
        'ChkCharge
        '
        Me.ChkCharge.AutoSize = True
        Me.ChkCharge.Checked = True
        Me.ChkCharge.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkCharge.Location = New System.Drawing.Point(50, 396)
        Me.ChkCharge.Name = "ChkCharge"
        Me.ChkCharge.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkCharge.Size = New System.Drawing.Size(260, 23)
        Me.ChkCharge.TabIndex = 94
        Me.ChkCharge.Text = "محاسبه  بر حسب قیمت تمام شده(هزینه فاکتور خرید)"
        Me.ChkCharge.UseVisualStyleBackColor = True
        '
        'ChkDiscount
        '
        Me.ChkDiscount.AutoSize = True
        Me.ChkDiscount.Checked = True
        Me.ChkDiscount.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkDiscount.Location = New System.Drawing.Point(122, 338)
        Me.ChkDiscount.Name = "ChkDiscount"
        Me.ChkDiscount.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkDiscount.Size = New System.Drawing.Size(188, 23)
        Me.ChkDiscount.TabIndex = 95
        Me.ChkDiscount.Text = "تخفیفات حجمی فاکتور  تاثیر داده شود"
        Me.ChkDiscount.UseVisualStyleBackColor = True
        '
        'RdoTwo
        '
        Me.RdoTwo.AutoSize = True
        Me.RdoTwo.Enabled = False
        Me.RdoTwo.Location = New System.Drawing.Point(132, 446)
        Me.RdoTwo.Name = "RdoTwo"
        Me.RdoTwo.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RdoTwo.Size = New System.Drawing.Size(76, 23)
        Me.RdoTwo.TabIndex = 98
        Me.RdoTwo.TabStop = True
        Me.RdoTwo.Text = "گروه فرعی"
        Me.RdoTwo.UseVisualStyleBackColor = True
        Me.RdoTwo.Visible = False
        '
        'RdoOne
        '
        Me.RdoOne.AutoSize = True
        Me.RdoOne.Enabled = False
        Me.RdoOne.Location = New System.Drawing.Point(218, 446)
        Me.RdoOne.Name = "RdoOne"
        Me.RdoOne.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RdoOne.Size = New System.Drawing.Size(74, 23)
        Me.RdoOne.TabIndex = 97
        Me.RdoOne.TabStop = True
        Me.RdoOne.Text = "گروه اصلی"
        Me.RdoOne.UseVisualStyleBackColor = True
        Me.RdoOne.Visible = False
        '
        'ChkActive
        '
        Me.ChkActive.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkActive.AutoSize = True
        Me.ChkActive.Checked = True
        Me.ChkActive.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkActive.Location = New System.Drawing.Point(138, 280)
        Me.ChkActive.Name = "ChkActive"
        Me.ChkActive.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkActive.Size = New System.Drawing.Size(172, 23)
        Me.ChkActive.TabIndex = 99
        Me.ChkActive.Text = "کالاهای غیر فعال نمایش داده شود"
        Me.ChkActive.UseVisualStyleBackColor = True
        '
        'ChkGroup
        '
        Me.ChkGroup.AutoSize = True
        Me.ChkGroup.Location = New System.Drawing.Point(140, 425)
        Me.ChkGroup.Name = "ChkGroup"
        Me.ChkGroup.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkGroup.Size = New System.Drawing.Size(170, 23)
        Me.ChkGroup.TabIndex = 100
        Me.ChkGroup.Text = "تفکیک سود و زیان بر اساس گروه"
        Me.ChkGroup.UseVisualStyleBackColor = True
        Me.ChkGroup.Visible = False
        '
        'ChkZ
        '
        Me.ChkZ.AutoSize = True
        Me.ChkZ.Checked = True
        Me.ChkZ.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkZ.Location = New System.Drawing.Point(72, 17)
        Me.ChkZ.Name = "ChkZ"
        Me.ChkZ.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkZ.Size = New System.Drawing.Size(48, 23)
        Me.ChkZ.TabIndex = 103
        Me.ChkZ.Text = "صفر"
        Me.ChkZ.UseVisualStyleBackColor = True
        '
        'ChkZyan
        '
        Me.ChkZyan.AutoSize = True
        Me.ChkZyan.Checked = True
        Me.ChkZyan.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkZyan.Location = New System.Drawing.Point(154, 17)
        Me.ChkZyan.Name = "ChkZyan"
        Me.ChkZyan.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkZyan.Size = New System.Drawing.Size(46, 23)
        Me.ChkZyan.TabIndex = 102
        Me.ChkZyan.Text = "زیان"
        Me.ChkZyan.UseVisualStyleBackColor = True
        '
        'ChkSod
        '
        Me.ChkSod.AutoSize = True
        Me.ChkSod.Checked = True
        Me.ChkSod.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkSod.Location = New System.Drawing.Point(234, 17)
        Me.ChkSod.Name = "ChkSod"
        Me.ChkSod.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkSod.Size = New System.Drawing.Size(48, 23)
        Me.ChkSod.TabIndex = 101
        Me.ChkSod.Text = "سود"
        Me.ChkSod.UseVisualStyleBackColor = True
        '
        'FrmSodPart
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(318, 553)
        Me.Controls.Add(Me.ChkZ)
        Me.Controls.Add(Me.ChkZyan)
        Me.Controls.Add(Me.ChkSod)
        Me.Controls.Add(Me.ChkGroup)
        Me.Controls.Add(Me.ChkActive)
        Me.Controls.Add(Me.RdoTwo)
        Me.Controls.Add(Me.RdoOne)
        Me.Controls.Add(Me.ChkDiscount)
        Me.Controls.Add(Me.ChkCharge)
        Me.Controls.Add(Me.ChkDecAdd)
        Me.Controls.Add(Me.ChkNo)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.BtnReport)
        Me.Controls.Add(Me.GroupBox2)
        Me.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "FrmSodPart"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "سود پارت"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ChkTime As System.Windows.Forms.CheckBox
    Friend WithEvents ChkTaDate As System.Windows.Forms.CheckBox
    Friend WithEvents ChkAzDate As System.Windows.Forms.CheckBox
    Friend WithEvents FarsiDate1 As FarsiDate.FarsiDate
    Friend WithEvents FarsiDate2 As FarsiDate.FarsiDate
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel8 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents BtnReport As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TxtPart As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents TxtName As System.Windows.Forms.TextBox
    Friend WithEvents LblKalaNam As System.Windows.Forms.Label
    Friend WithEvents TxtIdName As System.Windows.Forms.TextBox
    Friend WithEvents TxtGroup As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdPart As System.Windows.Forms.TextBox
    Friend WithEvents ChkNo As System.Windows.Forms.CheckBox
    Friend WithEvents ChkDecAdd As System.Windows.Forms.CheckBox
    Friend WithEvents ChkCharge As System.Windows.Forms.CheckBox
    Friend WithEvents ChkDiscount As System.Windows.Forms.CheckBox
    Friend WithEvents RdoTwo As System.Windows.Forms.RadioButton
    Friend WithEvents RdoOne As System.Windows.Forms.RadioButton
    Friend WithEvents ChkActive As System.Windows.Forms.CheckBox
    Friend WithEvents ChkGroup As System.Windows.Forms.CheckBox
    Friend WithEvents ChkZ As System.Windows.Forms.CheckBox
    Friend WithEvents ChkZyan As System.Windows.Forms.CheckBox
    Friend WithEvents ChkSod As System.Windows.Forms.CheckBox
    Friend WithEvents ChkSelectBatch As System.Windows.Forms.CheckBox
End Class
