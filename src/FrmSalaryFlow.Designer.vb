<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class FrmSalaryFlow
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmSalaryFlow))
        Me.BtnDefineParametr = New System.Windows.Forms.Button()
        Me.BtnGroup = New System.Windows.Forms.Button()
        Me.BtnGroupRParameter = New System.Windows.Forms.Button()
        Me.BtnGroupRPersonnel = New System.Windows.Forms.Button()
        Me.BtnSaveSalary = New System.Windows.Forms.Button()
        Me.BtnPrintFish = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.ChkChangeState = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'BtnDefineParametr
        '
        Me.BtnDefineParametr.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnDefineParametr.BackgroundImage = CType(resources.GetObject("BtnDefineParametr.BackgroundImage"), System.Drawing.Image)
        Me.BtnDefineParametr.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.BtnDefineParametr.FlatAppearance.BorderSize = 0
        Me.BtnDefineParametr.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.BtnDefineParametr.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnDefineParametr.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnDefineParametr.Location = New System.Drawing.Point(935, -3)
        Me.BtnDefineParametr.Name = "BtnDefineParametr"
        Me.BtnDefineParametr.Size = New System.Drawing.Size(103, 97)
        Me.BtnDefineParametr.TabIndex = 0
        Me.BtnDefineParametr.Text = "عناوین حقوق"
        Me.BtnDefineParametr.UseVisualStyleBackColor = True
        '
        'BtnGroup
        '
        Me.BtnGroup.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnGroup.BackgroundImage = CType(resources.GetObject("BtnGroup.BackgroundImage"), System.Drawing.Image)
        Me.BtnGroup.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.BtnGroup.FlatAppearance.BorderSize = 0
        Me.BtnGroup.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.BtnGroup.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnGroup.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnGroup.Location = New System.Drawing.Point(745, -3)
        Me.BtnGroup.Name = "BtnGroup"
        Me.BtnGroup.Size = New System.Drawing.Size(104, 97)
        Me.BtnGroup.TabIndex = 1
        Me.BtnGroup.Text = "گروه شغلی"
        Me.BtnGroup.UseVisualStyleBackColor = True
        '
        'BtnGroupRParameter
        '
        Me.BtnGroupRParameter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnGroupRParameter.BackgroundImage = CType(resources.GetObject("BtnGroupRParameter.BackgroundImage"), System.Drawing.Image)
        Me.BtnGroupRParameter.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.BtnGroupRParameter.FlatAppearance.BorderSize = 0
        Me.BtnGroupRParameter.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.BtnGroupRParameter.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnGroupRParameter.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BtnGroupRParameter.Location = New System.Drawing.Point(557, -3)
        Me.BtnGroupRParameter.Name = "BtnGroupRParameter"
        Me.BtnGroupRParameter.Size = New System.Drawing.Size(103, 97)
        Me.BtnGroupRParameter.TabIndex = 2
        Me.BtnGroupRParameter.Text = "گروه و عناوین"
        Me.BtnGroupRParameter.UseVisualStyleBackColor = True
        '
        'BtnGroupRPersonnel
        '
        Me.BtnGroupRPersonnel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnGroupRPersonnel.BackgroundImage = CType(resources.GetObject("BtnGroupRPersonnel.BackgroundImage"), System.Drawing.Image)
        Me.BtnGroupRPersonnel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.BtnGroupRPersonnel.FlatAppearance.BorderSize = 0
        Me.BtnGroupRPersonnel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.BtnGroupRPersonnel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnGroupRPersonnel.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnGroupRPersonnel.Location = New System.Drawing.Point(369, -3)
        Me.BtnGroupRPersonnel.Name = "BtnGroupRPersonnel"
        Me.BtnGroupRPersonnel.Size = New System.Drawing.Size(102, 97)
        Me.BtnGroupRPersonnel.TabIndex = 3
        Me.BtnGroupRPersonnel.Text = "گروه و پرسنل"
        Me.BtnGroupRPersonnel.UseVisualStyleBackColor = True
        '
        'BtnSaveSalary
        '
        Me.BtnSaveSalary.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSaveSalary.BackgroundImage = CType(resources.GetObject("BtnSaveSalary.BackgroundImage"), System.Drawing.Image)
        Me.BtnSaveSalary.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.BtnSaveSalary.FlatAppearance.BorderSize = 0
        Me.BtnSaveSalary.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.BtnSaveSalary.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSaveSalary.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnSaveSalary.Location = New System.Drawing.Point(183, -3)
        Me.BtnSaveSalary.Name = "BtnSaveSalary"
        Me.BtnSaveSalary.Size = New System.Drawing.Size(101, 97)
        Me.BtnSaveSalary.TabIndex = 4
        Me.BtnSaveSalary.Text = "ثبت حقوق"
        Me.BtnSaveSalary.UseVisualStyleBackColor = True
        '
        'BtnPrintFish
        '
        Me.BtnPrintFish.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnPrintFish.BackgroundImage = CType(resources.GetObject("BtnPrintFish.BackgroundImage"), System.Drawing.Image)
        Me.BtnPrintFish.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.BtnPrintFish.FlatAppearance.BorderSize = 0
        Me.BtnPrintFish.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.BtnPrintFish.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnPrintFish.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnPrintFish.Location = New System.Drawing.Point(9, -3)
        Me.BtnPrintFish.Name = "BtnPrintFish"
        Me.BtnPrintFish.Size = New System.Drawing.Size(95, 97)
        Me.BtnPrintFish.TabIndex = 5
        Me.BtnPrintFish.Text = "چاپ فیش"
        Me.BtnPrintFish.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.BackgroundImage = CType(resources.GetObject("Button1.BackgroundImage"), System.Drawing.Image)
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Location = New System.Drawing.Point(855, 5)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(74, 89)
        Me.Button1.TabIndex = 6
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Location = New System.Drawing.Point(12, 103)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1020, 531)
        Me.Panel1.TabIndex = 30
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.BackgroundImage = CType(resources.GetObject("Button2.BackgroundImage"), System.Drawing.Image)
        Me.Button2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button2.FlatAppearance.BorderSize = 0
        Me.Button2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Location = New System.Drawing.Point(666, 2)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(73, 89)
        Me.Button2.TabIndex = 31
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button3.BackgroundImage = CType(resources.GetObject("Button3.BackgroundImage"), System.Drawing.Image)
        Me.Button3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button3.FlatAppearance.BorderSize = 0
        Me.Button3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Location = New System.Drawing.Point(482, 2)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(74, 89)
        Me.Button3.TabIndex = 32
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button4.BackgroundImage = CType(resources.GetObject("Button4.BackgroundImage"), System.Drawing.Image)
        Me.Button4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button4.FlatAppearance.BorderSize = 0
        Me.Button4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Location = New System.Drawing.Point(295, 2)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(74, 89)
        Me.Button4.TabIndex = 33
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button5.BackgroundImage = CType(resources.GetObject("Button5.BackgroundImage"), System.Drawing.Image)
        Me.Button5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button5.FlatAppearance.BorderSize = 0
        Me.Button5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Location = New System.Drawing.Point(112, 2)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(66, 89)
        Me.Button5.TabIndex = 34
        Me.Button5.UseVisualStyleBackColor = True
        '
        'ChkChangeState
        '
        Me.ChkChangeState.Enabled = True
        Me.ChkChangeState.Interval = 400
        '
        'FrmSalaryFlow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(1044, 646)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.BtnPrintFish)
        Me.Controls.Add(Me.BtnSaveSalary)
        Me.Controls.Add(Me.BtnGroupRPersonnel)
        Me.Controls.Add(Me.BtnGroupRParameter)
        Me.Controls.Add(Me.BtnGroup)
        Me.Controls.Add(Me.BtnDefineParametr)
        Me.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.Name = "FrmSalaryFlow"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtnDefineParametr As System.Windows.Forms.Button
    Friend WithEvents BtnGroup As System.Windows.Forms.Button
    Friend WithEvents BtnGroupRParameter As System.Windows.Forms.Button
    Friend WithEvents BtnGroupRPersonnel As System.Windows.Forms.Button
    Friend WithEvents BtnSaveSalary As System.Windows.Forms.Button
    Friend WithEvents BtnPrintFish As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents PicBoxClose As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents ChkChangeState As System.Windows.Forms.Timer
End Class
