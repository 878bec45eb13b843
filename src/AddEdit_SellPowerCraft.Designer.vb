<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AddEdit_SellPowerCraft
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
        Me.LblKala = New System.Windows.Forms.Label()
        Me.TxtKala = New System.Windows.Forms.TextBox()
        Me.LblRateSmall = New System.Windows.Forms.Label()
        Me.TxtRateSmall = New System.Windows.Forms.TextBox()
        Me.LblRateBig = New System.Windows.Forms.Label()
        Me.TxtRateBig = New System.Windows.Forms.TextBox()
        Me.LblRateCons = New System.Windows.Forms.Label()
        Me.TxtRateCons = New System.Windows.Forms.TextBox()
        Me.LblRateLevel_4 = New System.Windows.Forms.Label()
        Me.TxtRateLevel_4 = New System.Windows.Forms.TextBox()
        Me.LblRateLevel_5 = New System.Windows.Forms.Label()
        Me.TxtRateLevel_5 = New System.Windows.Forms.TextBox()
        Me.LblRateExtra = New System.Windows.Forms.Label()
        Me.TxtRateExtra = New System.Windows.Forms.TextBox()
        Me.LblRate_lineporsant = New System.Windows.Forms.Label()
        Me.TxtRate_lineporsant = New System.Windows.Forms.TextBox()
        Me.LblDesc = New System.Windows.Forms.Label()
        Me.TxtDesc = New System.Windows.Forms.TextBox()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LblKala
        '
        Me.LblKala.AutoSize = True
        Me.LblKala.Location = New System.Drawing.Point(10, 15)
        Me.LblKala.Name = "LblKala"
        Me.LblKala.Text = "کالا :"
        '
        'TxtKala
        '
        Me.TxtKala.Location = New System.Drawing.Point(120, 12)
        Me.TxtKala.Name = "TxtKala"
        Me.TxtKala.Size = New System.Drawing.Size(180, 21)
        Me.TxtKala.TabIndex = 0
        '
        'LblRateSmall
        '
        Me.LblRateSmall.AutoSize = True
        Me.LblRateSmall.Location = New System.Drawing.Point(310, 15)
        Me.LblRateSmall.Name = "LblRateSmall"
        Me.LblRateSmall.Text = "پورسانت جز :"
        '
        'TxtRateSmall
        '
        Me.TxtRateSmall.Location = New System.Drawing.Point(420, 12)
        Me.TxtRateSmall.Name = "TxtRateSmall"
        Me.TxtRateSmall.Size = New System.Drawing.Size(180, 21)
        Me.TxtRateSmall.TabIndex = 1
        '
        'LblRateBig
        '
        Me.LblRateBig.AutoSize = True
        Me.LblRateBig.Location = New System.Drawing.Point(10, 45)
        Me.LblRateBig.Name = "LblRateBig"
        Me.LblRateBig.Text = "پورسانت کل :"
        '
        'TxtRateBig
        '
        Me.TxtRateBig.Location = New System.Drawing.Point(120, 42)
        Me.TxtRateBig.Name = "TxtRateBig"
        Me.TxtRateBig.Size = New System.Drawing.Size(180, 21)
        Me.TxtRateBig.TabIndex = 2
        '
        'LblRateCons
        '
        Me.LblRateCons.AutoSize = True
        Me.LblRateCons.Location = New System.Drawing.Point(310, 45)
        Me.LblRateCons.Name = "LblRateCons"
        Me.LblRateCons.Text = "پورسانت مصرف کننده :"
        '
        'TxtRateCons
        '
        Me.TxtRateCons.Location = New System.Drawing.Point(420, 42)
        Me.TxtRateCons.Name = "TxtRateCons"
        Me.TxtRateCons.Size = New System.Drawing.Size(180, 21)
        Me.TxtRateCons.TabIndex = 3
        '
        'LblRateLevel_4
        '
        Me.LblRateLevel_4.AutoSize = True
        Me.LblRateLevel_4.Location = New System.Drawing.Point(10, 75)
        Me.LblRateLevel_4.Name = "LblRateLevel_4"
        Me.LblRateLevel_4.Text = "پورسانت سطح ۴ :"
        '
        'TxtRateLevel_4
        '
        Me.TxtRateLevel_4.Location = New System.Drawing.Point(120, 72)
        Me.TxtRateLevel_4.Name = "TxtRateLevel_4"
        Me.TxtRateLevel_4.Size = New System.Drawing.Size(180, 21)
        Me.TxtRateLevel_4.TabIndex = 4
        '
        'LblRateLevel_5
        '
        Me.LblRateLevel_5.AutoSize = True
        Me.LblRateLevel_5.Location = New System.Drawing.Point(310, 75)
        Me.LblRateLevel_5.Name = "LblRateLevel_5"
        Me.LblRateLevel_5.Text = "پورسانت سطح ۵ :"
        '
        'TxtRateLevel_5
        '
        Me.TxtRateLevel_5.Location = New System.Drawing.Point(420, 72)
        Me.TxtRateLevel_5.Name = "TxtRateLevel_5"
        Me.TxtRateLevel_5.Size = New System.Drawing.Size(180, 21)
        Me.TxtRateLevel_5.TabIndex = 5
        '
        'LblRateExtra
        '
        Me.LblRateExtra.AutoSize = True
        Me.LblRateExtra.Location = New System.Drawing.Point(10, 105)
        Me.LblRateExtra.Name = "LblRateExtra"
        Me.LblRateExtra.Text = "پورسانت اضافه :"
        '
        'TxtRateExtra
        '
        Me.TxtRateExtra.Location = New System.Drawing.Point(120, 102)
        Me.TxtRateExtra.Name = "TxtRateExtra"
        Me.TxtRateExtra.Size = New System.Drawing.Size(180, 21)
        Me.TxtRateExtra.TabIndex = 6
        '
        'LblRate_lineporsant
        '
        Me.LblRate_lineporsant.AutoSize = True
        Me.LblRate_lineporsant.Location = New System.Drawing.Point(310, 105)
        Me.LblRate_lineporsant.Name = "LblRate_lineporsant"
        Me.LblRate_lineporsant.Text = "پورسانت ردیف :"
        '
        'TxtRate_lineporsant
        '
        Me.TxtRate_lineporsant.Location = New System.Drawing.Point(420, 102)
        Me.TxtRate_lineporsant.Name = "TxtRate_lineporsant"
        Me.TxtRate_lineporsant.Size = New System.Drawing.Size(180, 21)
        Me.TxtRate_lineporsant.TabIndex = 7
        '
        'LblDesc
        '
        Me.LblDesc.AutoSize = True
        Me.LblDesc.Location = New System.Drawing.Point(10, 135)
        Me.LblDesc.Name = "LblDesc"
        Me.LblDesc.Text = "توضیحات :"
        '
        'TxtDesc
        '
        Me.TxtDesc.Location = New System.Drawing.Point(120, 132)
        Me.TxtDesc.Name = "TxtDesc"
        Me.TxtDesc.Size = New System.Drawing.Size(180, 21)
        Me.TxtDesc.TabIndex = 8
        '
        'BtnSave
        '
        Me.BtnSave.Location = New System.Drawing.Point(10, 175)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(100, 30)
        Me.BtnSave.TabIndex = 40
        Me.BtnSave.Text = "ذخیره (F5)"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'BtnCancel
        '
        Me.BtnCancel.Location = New System.Drawing.Point(120, 175)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(100, 30)
        Me.BtnCancel.TabIndex = 41
        Me.BtnCancel.Text = "انصراف (Esc)"
        Me.BtnCancel.UseVisualStyleBackColor = True
        '
        'AddEdit_SellPowerCraft
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(610, 220)
        Me.Controls.Add(Me.LblKala)
        Me.Controls.Add(Me.TxtKala)
        Me.Controls.Add(Me.LblRateSmall)
        Me.Controls.Add(Me.TxtRateSmall)
        Me.Controls.Add(Me.LblRateBig)
        Me.Controls.Add(Me.TxtRateBig)
        Me.Controls.Add(Me.LblRateCons)
        Me.Controls.Add(Me.TxtRateCons)
        Me.Controls.Add(Me.LblRateLevel_4)
        Me.Controls.Add(Me.TxtRateLevel_4)
        Me.Controls.Add(Me.LblRateLevel_5)
        Me.Controls.Add(Me.TxtRateLevel_5)
        Me.Controls.Add(Me.LblRateExtra)
        Me.Controls.Add(Me.TxtRateExtra)
        Me.Controls.Add(Me.LblRate_lineporsant)
        Me.Controls.Add(Me.TxtRate_lineporsant)
        Me.Controls.Add(Me.LblDesc)
        Me.Controls.Add(Me.TxtDesc)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.BtnCancel)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AddEdit_SellPowerCraft"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "تعریف پورسانت کالا"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblKala As System.Windows.Forms.Label
    Friend WithEvents TxtKala As System.Windows.Forms.TextBox
    Friend WithEvents LblRateSmall As System.Windows.Forms.Label
    Friend WithEvents TxtRateSmall As System.Windows.Forms.TextBox
    Friend WithEvents LblRateBig As System.Windows.Forms.Label
    Friend WithEvents TxtRateBig As System.Windows.Forms.TextBox
    Friend WithEvents LblRateCons As System.Windows.Forms.Label
    Friend WithEvents TxtRateCons As System.Windows.Forms.TextBox
    Friend WithEvents LblRateLevel_4 As System.Windows.Forms.Label
    Friend WithEvents TxtRateLevel_4 As System.Windows.Forms.TextBox
    Friend WithEvents LblRateLevel_5 As System.Windows.Forms.Label
    Friend WithEvents TxtRateLevel_5 As System.Windows.Forms.TextBox
    Friend WithEvents LblRateExtra As System.Windows.Forms.Label
    Friend WithEvents TxtRateExtra As System.Windows.Forms.TextBox
    Friend WithEvents LblRate_lineporsant As System.Windows.Forms.Label
    Friend WithEvents TxtRate_lineporsant As System.Windows.Forms.TextBox
    Friend WithEvents LblDesc As System.Windows.Forms.Label
    Friend WithEvents TxtDesc As System.Windows.Forms.TextBox
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
End Class
