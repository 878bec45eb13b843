<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmShowPicture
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmShowPicture))
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.BtnOptima = New System.Windows.Forms.Button()
        Me.TxtNameImage = New System.Windows.Forms.TextBox()
        Me.PCImage = New System.Windows.Forms.PictureBox()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PCImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.BtnOptima)
        Me.GroupBox2.Controls.Add(Me.TxtNameImage)
        Me.GroupBox2.Controls.Add(Me.PCImage)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox2.Size = New System.Drawing.Size(634, 611)
        Me.GroupBox2.TabIndex = 112
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "نمایش تصویر "
        '
        'BtnOptima
        '
        Me.BtnOptima.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnOptima.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnOptima.Location = New System.Drawing.Point(3, 578)
        Me.BtnOptima.Name = "BtnOptima"
        Me.BtnOptima.Size = New System.Drawing.Size(106, 30)
        Me.BtnOptima.TabIndex = 113
        Me.BtnOptima.Text = "بهینه سازی تصویر "
        Me.BtnOptima.UseVisualStyleBackColor = True
        '
        'TxtNameImage
        '
        Me.TxtNameImage.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TxtNameImage.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtNameImage.Location = New System.Drawing.Point(3, 579)
        Me.TxtNameImage.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.TxtNameImage.MaxLength = 200
        Me.TxtNameImage.Name = "TxtNameImage"
        Me.TxtNameImage.ReadOnly = True
        Me.TxtNameImage.Size = New System.Drawing.Size(628, 29)
        Me.TxtNameImage.TabIndex = 118
        Me.TxtNameImage.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PCImage
        '
        Me.PCImage.BackColor = System.Drawing.Color.White
        Me.PCImage.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PCImage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PCImage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PCImage.Location = New System.Drawing.Point(3, 25)
        Me.PCImage.Name = "PCImage"
        Me.PCImage.Size = New System.Drawing.Size(628, 583)
        Me.PCImage.TabIndex = 113
        Me.PCImage.TabStop = False
        '
        'FrmShowPicture
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(634, 611)
        Me.Controls.Add(Me.GroupBox2)
        Me.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "FrmShowPicture"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "نمایش تصویر"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.PCImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Public WithEvents TxtNameImage As System.Windows.Forms.TextBox
    Friend WithEvents PCImage As System.Windows.Forms.PictureBox
    Friend WithEvents BtnOptima As System.Windows.Forms.Button
End Class
