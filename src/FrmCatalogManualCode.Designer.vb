<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCatalogManualCode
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmCatalogManualCode))
        Me.GrbImage = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbl2 = New System.Windows.Forms.Label()
        Me.TxtManualCode = New System.Windows.Forms.TextBox()
        Me.TxtKalaId = New System.Windows.Forms.TextBox()
        Me.TxtKalaName = New System.Windows.Forms.TextBox()
        Me.BtnUpdateManualCode = New System.Windows.Forms.Button()
        Me.BtnGetFromDefine_Kala = New System.Windows.Forms.Button()
        Me.GrbImage.SuspendLayout()
        Me.SuspendLayout()
        '
        'GrbImage
        '
        Me.GrbImage.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrbImage.Controls.Add(Me.Label2)
        Me.GrbImage.Controls.Add(Me.Label1)
        Me.GrbImage.Controls.Add(Me.lbl2)
        Me.GrbImage.Controls.Add(Me.TxtManualCode)
        Me.GrbImage.Controls.Add(Me.TxtKalaId)
        Me.GrbImage.Controls.Add(Me.TxtKalaName)
        Me.GrbImage.Location = New System.Drawing.Point(4, -1)
        Me.GrbImage.Name = "GrbImage"
        Me.GrbImage.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GrbImage.Size = New System.Drawing.Size(423, 119)
        Me.GrbImage.TabIndex = 51
        Me.GrbImage.TabStop = False
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(174, 76)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(61, 21)
        Me.Label2.TabIndex = 57
        Me.Label2.Text = "کد دستی :"
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(369, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 21)
        Me.Label1.TabIndex = 56
        Me.Label1.Text = "نام کالا :"
        '
        'lbl2
        '
        Me.lbl2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl2.AutoSize = True
        Me.lbl2.BackColor = System.Drawing.Color.White
        Me.lbl2.ForeColor = System.Drawing.Color.Black
        Me.lbl2.Location = New System.Drawing.Point(370, 76)
        Me.lbl2.Name = "lbl2"
        Me.lbl2.Size = New System.Drawing.Size(46, 21)
        Me.lbl2.TabIndex = 55
        Me.lbl2.Text = "کدکالا :"
        '
        'TxtManualCode
        '
        Me.TxtManualCode.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtManualCode.BackColor = System.Drawing.Color.White
        Me.TxtManualCode.Location = New System.Drawing.Point(12, 71)
        Me.TxtManualCode.MaxLength = 49
        Me.TxtManualCode.Name = "TxtManualCode"
        Me.TxtManualCode.Size = New System.Drawing.Size(158, 29)
        Me.TxtManualCode.TabIndex = 46
        Me.TxtManualCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtKalaId
        '
        Me.TxtKalaId.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtKalaId.Location = New System.Drawing.Point(242, 71)
        Me.TxtKalaId.Name = "TxtKalaId"
        Me.TxtKalaId.ReadOnly = True
        Me.TxtKalaId.Size = New System.Drawing.Size(124, 29)
        Me.TxtKalaId.TabIndex = 45
        Me.TxtKalaId.Text = "کد کالا"
        Me.TxtKalaId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtKalaName
        '
        Me.TxtKalaName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtKalaName.Location = New System.Drawing.Point(12, 25)
        Me.TxtKalaName.Name = "TxtKalaName"
        Me.TxtKalaName.ReadOnly = True
        Me.TxtKalaName.Size = New System.Drawing.Size(354, 29)
        Me.TxtKalaName.TabIndex = 44
        Me.TxtKalaName.Text = "نام کالا"
        Me.TxtKalaName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'BtnUpdateManualCode
        '
        Me.BtnUpdateManualCode.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnUpdateManualCode.BackColor = System.Drawing.SystemColors.Control
        Me.BtnUpdateManualCode.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.BtnUpdateManualCode.Font = New System.Drawing.Font("B Traffic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BtnUpdateManualCode.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.BtnUpdateManualCode.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnUpdateManualCode.Location = New System.Drawing.Point(5, 129)
        Me.BtnUpdateManualCode.Name = "BtnUpdateManualCode"
        Me.BtnUpdateManualCode.Size = New System.Drawing.Size(96, 30)
        Me.BtnUpdateManualCode.TabIndex = 54
        Me.BtnUpdateManualCode.Text = "ثبت"
        Me.BtnUpdateManualCode.UseVisualStyleBackColor = False
        '
        'BtnGetFromDefine_Kala
        '
        Me.BtnGetFromDefine_Kala.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnGetFromDefine_Kala.BackColor = System.Drawing.SystemColors.Control
        Me.BtnGetFromDefine_Kala.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.BtnGetFromDefine_Kala.Font = New System.Drawing.Font("B Traffic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BtnGetFromDefine_Kala.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.BtnGetFromDefine_Kala.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnGetFromDefine_Kala.Location = New System.Drawing.Point(103, 129)
        Me.BtnGetFromDefine_Kala.Name = "BtnGetFromDefine_Kala"
        Me.BtnGetFromDefine_Kala.Size = New System.Drawing.Size(96, 30)
        Me.BtnGetFromDefine_Kala.TabIndex = 52
        Me.BtnGetFromDefine_Kala.Text = "دریافت از سیستم"
        Me.BtnGetFromDefine_Kala.UseVisualStyleBackColor = False
        '
        'FrmCatalogManualCode
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(432, 172)
        Me.Controls.Add(Me.BtnUpdateManualCode)
        Me.Controls.Add(Me.BtnGetFromDefine_Kala)
        Me.Controls.Add(Me.GrbImage)
        Me.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmCatalogManualCode"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ویرایش کد دستی"
        Me.GrbImage.ResumeLayout(False)
        Me.GrbImage.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GrbImage As GroupBox
    Friend WithEvents TxtManualCode As TextBox
    Friend WithEvents TxtKalaId As TextBox
    Friend WithEvents TxtKalaName As TextBox
    Friend WithEvents BtnUpdateManualCode As Button
    Friend WithEvents BtnGetFromDefine_Kala As Button
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents lbl2 As Label
End Class
