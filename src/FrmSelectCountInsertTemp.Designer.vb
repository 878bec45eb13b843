<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSelectCountInsertTemp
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmSelectCountInsertTemp))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CmbSelectTemp = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.Lbl = New System.Windows.Forms.Label()
        Me.RdoExcel = New System.Windows.Forms.RadioButton()
        Me.RdoCSV = New System.Windows.Forms.RadioButton()
        Me.ChkDelTaxGovStuff = New System.Windows.Forms.CheckBox()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ChkDelTaxGovStuff)
        Me.GroupBox1.Controls.Add(Me.RdoCSV)
        Me.GroupBox1.Controls.Add(Me.RdoExcel)
        Me.GroupBox1.Controls.Add(Me.CmbSelectTemp)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(5, 2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox1.Size = New System.Drawing.Size(507, 99)
        Me.GroupBox1.TabIndex = 149
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "تنظیمات درج فایل اکسل سامانه مودیان"
        '
        'CmbSelectTemp
        '
        Me.CmbSelectTemp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmbSelectTemp.FormattingEnabled = True
        Me.CmbSelectTemp.Items.AddRange(New Object() {"درج به صورت پله های 20هزاری عددی ", "درج به صورت پله های 40هزاری عددی", "درج به صورت پله های 50 هزاری عددی  ", "درج به صورت پله های 100 هزاری عددی ", "درج به صورت پله های 200 هزاری عددی ", "درج به صورت پله های 270هزاری عددی"})
        Me.CmbSelectTemp.Location = New System.Drawing.Point(7, 24)
        Me.CmbSelectTemp.Name = "CmbSelectTemp"
        Me.CmbSelectTemp.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmbSelectTemp.Size = New System.Drawing.Size(197, 29)
        Me.CmbSelectTemp.TabIndex = 150
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(210, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(116, 21)
        Me.Label1.TabIndex = 142
        Me.Label1.Text = "انتخاب مقادیر هر پله :"
        '
        'BtnSave
        '
        Me.BtnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSave.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BtnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSave.Location = New System.Drawing.Point(12, 113)
        Me.BtnSave.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(102, 30)
        Me.BtnSave.TabIndex = 150
        Me.BtnSave.Text = "تایید"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'Lbl
        '
        Me.Lbl.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Lbl.ForeColor = System.Drawing.Color.Maroon
        Me.Lbl.Location = New System.Drawing.Point(153, 107)
        Me.Lbl.Name = "Lbl"
        Me.Lbl.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Lbl.Size = New System.Drawing.Size(351, 43)
        Me.Lbl.TabIndex = 151
        Me.Lbl.Text = "برای سیستمی با مشخصات پایین، بهتر است  از پله هایی  با تعداد کمتر استفاده  شود، ا" &
    "ز طرفی برای انجام این کار زمان بیشتری نیاز است."
        Me.Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'RdoExcel
        '
        Me.RdoExcel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RdoExcel.AutoSize = True
        Me.RdoExcel.Checked = True
        Me.RdoExcel.Location = New System.Drawing.Point(332, 30)
        Me.RdoExcel.Name = "RdoExcel"
        Me.RdoExcel.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RdoExcel.Size = New System.Drawing.Size(158, 25)
        Me.RdoExcel.TabIndex = 153
        Me.RdoExcel.TabStop = True
        Me.RdoExcel.Text = "درج بر اساس فایل Excel "
        Me.RdoExcel.UseVisualStyleBackColor = True
        '
        'RdoCSV
        '
        Me.RdoCSV.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RdoCSV.AutoSize = True
        Me.RdoCSV.Location = New System.Drawing.Point(344, 68)
        Me.RdoCSV.Name = "RdoCSV"
        Me.RdoCSV.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RdoCSV.Size = New System.Drawing.Size(146, 25)
        Me.RdoCSV.TabIndex = 152
        Me.RdoCSV.Text = "درج بر اساس فایل CSV"
        Me.RdoCSV.UseVisualStyleBackColor = True
        '
        'ChkDelTaxGovStuff
        '
        Me.ChkDelTaxGovStuff.AutoSize = True
        Me.ChkDelTaxGovStuff.Location = New System.Drawing.Point(73, 67)
        Me.ChkDelTaxGovStuff.Margin = New System.Windows.Forms.Padding(4)
        Me.ChkDelTaxGovStuff.Name = "ChkDelTaxGovStuff"
        Me.ChkDelTaxGovStuff.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkDelTaxGovStuff.Size = New System.Drawing.Size(210, 25)
        Me.ChkDelTaxGovStuff.TabIndex = 154
        Me.ChkDelTaxGovStuff.Text = "اطلاعات قبلی جدول مربوطه پاک شود "
        Me.ChkDelTaxGovStuff.UseVisualStyleBackColor = True
        '
        'FrmSelectCountInsertTemp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(516, 170)
        Me.Controls.Add(Me.Lbl)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.BtnSave)
        Me.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.Name = "FrmSelectCountInsertTemp"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "لییست انتخاب"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Label1 As Label
    Friend WithEvents BtnSave As Button
    Friend WithEvents CmbSelectTemp As ComboBox
    Friend WithEvents Lbl As Label
    Friend WithEvents RdoCSV As RadioButton
    Friend WithEvents RdoExcel As RadioButton
    Friend WithEvents ChkDelTaxGovStuff As CheckBox
End Class
