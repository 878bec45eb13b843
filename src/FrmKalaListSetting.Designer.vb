<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmKalaListSetting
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmKalaListSetting))
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CkhNam = New System.Windows.Forms.CheckBox()
        Me.ChkOneGroup = New System.Windows.Forms.CheckBox()
        Me.ChkIdKala = New System.Windows.Forms.CheckBox()
        Me.ChkIdManual = New System.Windows.Forms.CheckBox()
        Me.ChkTwoGroup = New System.Windows.Forms.CheckBox()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.ChkCashing = New System.Windows.Forms.CheckBox()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'BtnCancel
        '
        Me.BtnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnCancel.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BtnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnCancel.Location = New System.Drawing.Point(8, 109)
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
        Me.GroupBox1.Controls.Add(Me.ChkCashing)
        Me.GroupBox1.Controls.Add(Me.CkhNam)
        Me.GroupBox1.Controls.Add(Me.ChkOneGroup)
        Me.GroupBox1.Controls.Add(Me.ChkIdKala)
        Me.GroupBox1.Controls.Add(Me.ChkIdManual)
        Me.GroupBox1.Controls.Add(Me.ChkTwoGroup)
        Me.GroupBox1.Location = New System.Drawing.Point(7, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox1.Size = New System.Drawing.Size(405, 96)
        Me.GroupBox1.TabIndex = 130
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "نمایش ستون های بر روی گرید"
        '
        'CkhNam
        '
        Me.CkhNam.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CkhNam.AutoSize = True
        Me.CkhNam.Location = New System.Drawing.Point(327, 28)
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
        Me.ChkOneGroup.Location = New System.Drawing.Point(310, 59)
        Me.ChkOneGroup.Name = "ChkOneGroup"
        Me.ChkOneGroup.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkOneGroup.Size = New System.Drawing.Size(79, 25)
        Me.ChkOneGroup.TabIndex = 122
        Me.ChkOneGroup.Text = "گروه اصلی"
        Me.ChkOneGroup.UseVisualStyleBackColor = True
        '
        'ChkIdKala
        '
        Me.ChkIdKala.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkIdKala.AutoSize = True
        Me.ChkIdKala.Location = New System.Drawing.Point(195, 28)
        Me.ChkIdKala.Name = "ChkIdKala"
        Me.ChkIdKala.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkIdKala.Size = New System.Drawing.Size(43, 25)
        Me.ChkIdKala.TabIndex = 119
        Me.ChkIdKala.Text = "کد"
        Me.ChkIdKala.UseVisualStyleBackColor = True
        '
        'ChkIdManual
        '
        Me.ChkIdManual.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkIdManual.AutoSize = True
        Me.ChkIdManual.Location = New System.Drawing.Point(34, 28)
        Me.ChkIdManual.Name = "ChkIdManual"
        Me.ChkIdManual.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkIdManual.Size = New System.Drawing.Size(74, 25)
        Me.ChkIdManual.TabIndex = 117
        Me.ChkIdManual.Text = "کد دستی"
        Me.ChkIdManual.UseVisualStyleBackColor = True
        '
        'ChkTwoGroup
        '
        Me.ChkTwoGroup.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkTwoGroup.AutoSize = True
        Me.ChkTwoGroup.Location = New System.Drawing.Point(157, 59)
        Me.ChkTwoGroup.Name = "ChkTwoGroup"
        Me.ChkTwoGroup.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkTwoGroup.Size = New System.Drawing.Size(81, 25)
        Me.ChkTwoGroup.TabIndex = 118
        Me.ChkTwoGroup.Text = "گروه فرعی"
        Me.ChkTwoGroup.UseVisualStyleBackColor = True
        '
        'BtnSave
        '
        Me.BtnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSave.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BtnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSave.Location = New System.Drawing.Point(85, 109)
        Me.BtnSave.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(75, 30)
        Me.BtnSave.TabIndex = 128
        Me.BtnSave.Text = "ذخیره"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'ChkCashing
        '
        Me.ChkCashing.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkCashing.AutoSize = True
        Me.ChkCashing.Location = New System.Drawing.Point(19, 59)
        Me.ChkCashing.Name = "ChkCashing"
        Me.ChkCashing.Size = New System.Drawing.Size(89, 25)
        Me.ChkCashing.TabIndex = 153
        Me.ChkCashing.Text = "فروش نقدی"
        Me.ChkCashing.UseVisualStyleBackColor = True
        '
        'FrmKalaListSetting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(418, 144)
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
        Me.Name = "FrmKalaListSetting"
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
    Friend WithEvents ChkIdKala As System.Windows.Forms.CheckBox
    Friend WithEvents ChkIdManual As System.Windows.Forms.CheckBox
    Friend WithEvents ChkTwoGroup As System.Windows.Forms.CheckBox
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents ChkCashing As CheckBox
End Class
