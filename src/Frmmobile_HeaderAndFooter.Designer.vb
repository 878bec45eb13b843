<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frmmobile_HeaderAndFooter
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frmmobile_HeaderAndFooter))
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.PCImageHeader = New System.Windows.Forms.PictureBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.BtnDel = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.BtnImageFooter = New System.Windows.Forms.Button()
        Me.PCImageFooter = New System.Windows.Forms.PictureBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.BtnImageHeader = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.PCImageHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PCImageFooter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'BtnSave
        '
        Me.BtnSave.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.BtnSave.FlatAppearance.BorderSize = 2
        Me.BtnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSave.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnSave.Location = New System.Drawing.Point(148, 401)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(69, 29)
        Me.BtnSave.TabIndex = 128
        Me.BtnSave.Text = "ذخیره"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'BtnCancel
        '
        Me.BtnCancel.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.BtnCancel.FlatAppearance.BorderSize = 2
        Me.BtnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnCancel.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnCancel.Location = New System.Drawing.Point(4, 401)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(69, 29)
        Me.BtnCancel.TabIndex = 129
        Me.BtnCancel.Text = "انصراف"
        Me.BtnCancel.UseVisualStyleBackColor = True
        '
        'PCImageHeader
        '
        Me.PCImageHeader.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PCImageHeader.BackColor = System.Drawing.Color.White
        Me.PCImageHeader.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PCImageHeader.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PCImageHeader.Location = New System.Drawing.Point(8, 26)
        Me.PCImageHeader.Name = "PCImageHeader"
        Me.PCImageHeader.Size = New System.Drawing.Size(425, 108)
        Me.PCImageHeader.TabIndex = 121
        Me.PCImageHeader.TabStop = False
        Me.PCImageHeader.Tag = ""
        Me.ToolTip1.SetToolTip(Me.PCImageHeader, "برای تغییرهدر دوبار کلیک کنید یا اینکه از دکمه انتخاب هدر استفاده شود")
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.BtnDel)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.BtnSave)
        Me.GroupBox1.Controls.Add(Me.BtnCancel)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 1)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox1.Size = New System.Drawing.Size(463, 444)
        Me.GroupBox1.TabIndex = 126
        Me.GroupBox1.TabStop = False
        '
        'BtnDel
        '
        Me.BtnDel.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.BtnDel.FlatAppearance.BorderSize = 2
        Me.BtnDel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnDel.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnDel.Location = New System.Drawing.Point(76, 401)
        Me.BtnDel.Name = "BtnDel"
        Me.BtnDel.Size = New System.Drawing.Size(69, 29)
        Me.BtnDel.TabIndex = 138
        Me.BtnDel.Text = "حذف"
        Me.BtnDel.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.LightCoral
        Me.Label1.Location = New System.Drawing.Point(12, 193)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(436, 21)
        Me.Label1.TabIndex = 137
        Me.Label1.Text = ".............................................................................................." & _
    "..................................................."
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.BtnImageFooter)
        Me.GroupBox2.Controls.Add(Me.PCImageFooter)
        Me.GroupBox2.Location = New System.Drawing.Point(11, 214)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox2.Size = New System.Drawing.Size(441, 171)
        Me.GroupBox2.TabIndex = 131
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "انتخاب فوتر"
        '
        'BtnImageFooter
        '
        Me.BtnImageFooter.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.BtnImageFooter.FlatAppearance.BorderSize = 2
        Me.BtnImageFooter.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnImageFooter.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnImageFooter.Location = New System.Drawing.Point(6, 134)
        Me.BtnImageFooter.Name = "BtnImageFooter"
        Me.BtnImageFooter.Size = New System.Drawing.Size(425, 29)
        Me.BtnImageFooter.TabIndex = 138
        Me.BtnImageFooter.Text = "انتخاب  فوتر"
        Me.BtnImageFooter.UseVisualStyleBackColor = True
        '
        'PCImageFooter
        '
        Me.PCImageFooter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PCImageFooter.BackColor = System.Drawing.Color.White
        Me.PCImageFooter.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PCImageFooter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PCImageFooter.Location = New System.Drawing.Point(6, 20)
        Me.PCImageFooter.Name = "PCImageFooter"
        Me.PCImageFooter.Size = New System.Drawing.Size(425, 108)
        Me.PCImageFooter.TabIndex = 135
        Me.PCImageFooter.TabStop = False
        Me.PCImageFooter.Tag = ""
        Me.ToolTip1.SetToolTip(Me.PCImageFooter, "برای تغییر فوتر دوبار کلیک کنید یا اینکه از دکمه انتخاب هدر استفاده شود")
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.BtnImageHeader)
        Me.GroupBox3.Controls.Add(Me.PCImageHeader)
        Me.GroupBox3.Location = New System.Drawing.Point(11, 15)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox3.Size = New System.Drawing.Size(441, 175)
        Me.GroupBox3.TabIndex = 131
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "انتخاب هدر"
        '
        'BtnImageHeader
        '
        Me.BtnImageHeader.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.BtnImageHeader.FlatAppearance.BorderSize = 2
        Me.BtnImageHeader.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnImageHeader.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnImageHeader.Location = New System.Drawing.Point(8, 139)
        Me.BtnImageHeader.Name = "BtnImageHeader"
        Me.BtnImageHeader.Size = New System.Drawing.Size(425, 29)
        Me.BtnImageHeader.TabIndex = 137
        Me.BtnImageHeader.Text = "انتخاب هدر"
        Me.BtnImageHeader.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(219, 390)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(233, 46)
        Me.Label2.TabIndex = 136
        Me.Label2.Text = "کاربر گرامی لطفا از تصاویری با ابعاد 300*600 به عنوان هدر و فوتر در  چاپ فاکتور ا" & _
    "ستفاده شود "
        '
        'ToolTip1
        '
        '
        'Frmmobile_HeaderAndFooter
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(470, 452)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.Name = "Frmmobile_HeaderAndFooter"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "چاپ سفارشی موبایل"
        CType(Me.PCImageHeader, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.PCImageFooter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
    Friend WithEvents PCImageHeader As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PCImageFooter As System.Windows.Forms.PictureBox
    Friend WithEvents BtnImageFooter As System.Windows.Forms.Button
    Friend WithEvents BtnImageHeader As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents BtnDel As System.Windows.Forms.Button

End Class
