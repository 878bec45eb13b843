<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmEditAllkala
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmEditAllkala))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.ChkCashingRef = New System.Windows.Forms.CheckBox()
        Me.ChkCashing = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.RdoDeactive = New System.Windows.Forms.RadioButton()
        Me.ChkActive = New System.Windows.Forms.CheckBox()
        Me.RdoActive = New System.Windows.Forms.RadioButton()
        Me.TxtNameKala = New System.Windows.Forms.TextBox()
        Me.TxtIdkala = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.TxtNameKala)
        Me.GroupBox1.Controls.Add(Me.TxtIdkala)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Location = New System.Drawing.Point(7, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox1.Size = New System.Drawing.Size(523, 146)
        Me.GroupBox1.TabIndex = 152
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "تنظیمات درج فایل"
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.ChkCashingRef)
        Me.GroupBox3.Controls.Add(Me.ChkCashing)
        Me.GroupBox3.Location = New System.Drawing.Point(10, 69)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(208, 63)
        Me.GroupBox3.TabIndex = 151
        Me.GroupBox3.TabStop = False
        '
        'ChkCashingRef
        '
        Me.ChkCashingRef.AutoSize = True
        Me.ChkCashingRef.Location = New System.Drawing.Point(76, -4)
        Me.ChkCashingRef.Name = "ChkCashingRef"
        Me.ChkCashingRef.Size = New System.Drawing.Size(116, 25)
        Me.ChkCashingRef.TabIndex = 10
        Me.ChkCashingRef.Text = "اعمال فروش نقدی"
        Me.ChkCashingRef.UseVisualStyleBackColor = True
        '
        'ChkCashing
        '
        Me.ChkCashing.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkCashing.AutoSize = True
        Me.ChkCashing.Enabled = False
        Me.ChkCashing.Location = New System.Drawing.Point(84, 28)
        Me.ChkCashing.Name = "ChkCashing"
        Me.ChkCashing.Size = New System.Drawing.Size(89, 25)
        Me.ChkCashing.TabIndex = 148
        Me.ChkCashing.Text = "فروش نقدی"
        Me.ChkCashing.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.RdoDeactive)
        Me.GroupBox2.Controls.Add(Me.ChkActive)
        Me.GroupBox2.Controls.Add(Me.RdoActive)
        Me.GroupBox2.Location = New System.Drawing.Point(231, 70)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(202, 63)
        Me.GroupBox2.TabIndex = 150
        Me.GroupBox2.TabStop = False
        '
        'RdoDeactive
        '
        Me.RdoDeactive.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RdoDeactive.AutoSize = True
        Me.RdoDeactive.Enabled = False
        Me.RdoDeactive.Location = New System.Drawing.Point(20, 30)
        Me.RdoDeactive.Name = "RdoDeactive"
        Me.RdoDeactive.Size = New System.Drawing.Size(68, 25)
        Me.RdoDeactive.TabIndex = 30
        Me.RdoDeactive.Text = "غیر فعال"
        Me.RdoDeactive.UseVisualStyleBackColor = True
        '
        'ChkActive
        '
        Me.ChkActive.AutoSize = True
        Me.ChkActive.Location = New System.Drawing.Point(65, -2)
        Me.ChkActive.Name = "ChkActive"
        Me.ChkActive.Size = New System.Drawing.Size(131, 25)
        Me.ChkActive.TabIndex = 10
        Me.ChkActive.Text = "اعمال فعال و غیر فعال "
        Me.ChkActive.UseVisualStyleBackColor = True
        '
        'RdoActive
        '
        Me.RdoActive.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RdoActive.AutoSize = True
        Me.RdoActive.Checked = True
        Me.RdoActive.Enabled = False
        Me.RdoActive.Location = New System.Drawing.Point(132, 29)
        Me.RdoActive.Name = "RdoActive"
        Me.RdoActive.Size = New System.Drawing.Size(49, 25)
        Me.RdoActive.TabIndex = 22
        Me.RdoActive.TabStop = True
        Me.RdoActive.Text = "فعال"
        Me.RdoActive.UseVisualStyleBackColor = True
        '
        'TxtNameKala
        '
        Me.TxtNameKala.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtNameKala.BackColor = System.Drawing.SystemColors.Window
        Me.TxtNameKala.ForeColor = System.Drawing.Color.Black
        Me.TxtNameKala.Location = New System.Drawing.Point(8, 30)
        Me.TxtNameKala.MaxLength = 100
        Me.TxtNameKala.Name = "TxtNameKala"
        Me.TxtNameKala.ShortcutsEnabled = False
        Me.TxtNameKala.Size = New System.Drawing.Size(425, 29)
        Me.TxtNameKala.TabIndex = 146
        '
        'TxtIdkala
        '
        Me.TxtIdkala.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtIdkala.BackColor = System.Drawing.SystemColors.Window
        Me.TxtIdkala.ForeColor = System.Drawing.Color.Black
        Me.TxtIdkala.Location = New System.Drawing.Point(278, 30)
        Me.TxtIdkala.MaxLength = 100
        Me.TxtIdkala.Name = "TxtIdkala"
        Me.TxtIdkala.ShortcutsEnabled = False
        Me.TxtIdkala.Size = New System.Drawing.Size(66, 29)
        Me.TxtIdkala.TabIndex = 147
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(445, 35)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(62, 21)
        Me.Label2.TabIndex = 145
        Me.Label2.Text = "انتخاب کالا"
        '
        'BtnSave
        '
        Me.BtnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSave.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BtnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSave.Location = New System.Drawing.Point(92, 160)
        Me.BtnSave.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(88, 30)
        Me.BtnSave.TabIndex = 153
        Me.BtnSave.Text = "ذخیره"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'BtnCancel
        '
        Me.BtnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnCancel.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BtnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnCancel.Location = New System.Drawing.Point(7, 160)
        Me.BtnCancel.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(78, 30)
        Me.BtnCancel.TabIndex = 154
        Me.BtnCancel.Text = "انصراف"
        Me.BtnCancel.UseVisualStyleBackColor = True
        '
        'FrmEditAllkala
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(542, 199)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.BtnCancel)
        Me.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.Name = "FrmEditAllkala"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ویرایش دسته جمعی کالا"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents ChkCashingRef As System.Windows.Forms.CheckBox
    Friend WithEvents ChkCashing As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents RdoDeactive As System.Windows.Forms.RadioButton
    Friend WithEvents ChkActive As System.Windows.Forms.CheckBox
    Friend WithEvents RdoActive As System.Windows.Forms.RadioButton
    Friend WithEvents TxtNameKala As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdkala As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
End Class
