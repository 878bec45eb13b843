<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AddEdit_CostKala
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
        Me.LblCity = New System.Windows.Forms.Label()
        Me.TxtCity = New System.Windows.Forms.TextBox()
        Me.LblCostSmalKala = New System.Windows.Forms.Label()
        Me.TxtCostSmalKala = New System.Windows.Forms.TextBox()
        Me.LblCostBigKala = New System.Windows.Forms.Label()
        Me.TxtCostBigKala = New System.Windows.Forms.TextBox()
        Me.LblEndCost = New System.Windows.Forms.Label()
        Me.TxtEndCost = New System.Windows.Forms.TextBox()
        Me.LblCostLevel_4 = New System.Windows.Forms.Label()
        Me.TxtCostLevel_4 = New System.Windows.Forms.TextBox()
        Me.LblCostLevel_5 = New System.Windows.Forms.Label()
        Me.TxtCostLevel_5 = New System.Windows.Forms.TextBox()
        Me.LblCostDesc = New System.Windows.Forms.Label()
        Me.TxtCostDesc = New System.Windows.Forms.TextBox()
        Me.ChkAddNew = New System.Windows.Forms.CheckBox()
        Me.LId = New System.Windows.Forms.Label()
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
        'LblCity
        '
        Me.LblCity.AutoSize = True
        Me.LblCity.Location = New System.Drawing.Point(310, 15)
        Me.LblCity.Name = "LblCity"
        Me.LblCity.Text = "استان / شهرستان :"
        '
        'TxtCity
        '
        Me.TxtCity.Location = New System.Drawing.Point(420, 12)
        Me.TxtCity.Name = "TxtCity"
        Me.TxtCity.Size = New System.Drawing.Size(180, 21)
        Me.TxtCity.TabIndex = 1
        '
        'LblCostSmalKala
        '
        Me.LblCostSmalKala.AutoSize = True
        Me.LblCostSmalKala.Location = New System.Drawing.Point(10, 45)
        Me.LblCostSmalKala.Name = "LblCostSmalKala"
        Me.LblCostSmalKala.Text = "قیمت خرده :"
        '
        'TxtCostSmalKala
        '
        Me.TxtCostSmalKala.Location = New System.Drawing.Point(120, 42)
        Me.TxtCostSmalKala.Name = "TxtCostSmalKala"
        Me.TxtCostSmalKala.Size = New System.Drawing.Size(180, 21)
        Me.TxtCostSmalKala.TabIndex = 2
        '
        'LblCostBigKala
        '
        Me.LblCostBigKala.AutoSize = True
        Me.LblCostBigKala.Location = New System.Drawing.Point(310, 45)
        Me.LblCostBigKala.Name = "LblCostBigKala"
        Me.LblCostBigKala.Text = "قیمت عمده :"
        '
        'TxtCostBigKala
        '
        Me.TxtCostBigKala.Location = New System.Drawing.Point(420, 42)
        Me.TxtCostBigKala.Name = "TxtCostBigKala"
        Me.TxtCostBigKala.Size = New System.Drawing.Size(180, 21)
        Me.TxtCostBigKala.TabIndex = 3
        '
        'LblEndCost
        '
        Me.LblEndCost.AutoSize = True
        Me.LblEndCost.Location = New System.Drawing.Point(10, 75)
        Me.LblEndCost.Name = "LblEndCost"
        Me.LblEndCost.Text = "قیمت مصرف کننده :"
        '
        'TxtEndCost
        '
        Me.TxtEndCost.Location = New System.Drawing.Point(120, 72)
        Me.TxtEndCost.Name = "TxtEndCost"
        Me.TxtEndCost.Size = New System.Drawing.Size(180, 21)
        Me.TxtEndCost.TabIndex = 4
        '
        'LblCostLevel_4
        '
        Me.LblCostLevel_4.AutoSize = True
        Me.LblCostLevel_4.Location = New System.Drawing.Point(310, 75)
        Me.LblCostLevel_4.Name = "LblCostLevel_4"
        Me.LblCostLevel_4.Text = "قیمت سطح 4 :"
        '
        'TxtCostLevel_4
        '
        Me.TxtCostLevel_4.Location = New System.Drawing.Point(420, 72)
        Me.TxtCostLevel_4.Name = "TxtCostLevel_4"
        Me.TxtCostLevel_4.Size = New System.Drawing.Size(180, 21)
        Me.TxtCostLevel_4.TabIndex = 5
        '
        'LblCostLevel_5
        '
        Me.LblCostLevel_5.AutoSize = True
        Me.LblCostLevel_5.Location = New System.Drawing.Point(10, 105)
        Me.LblCostLevel_5.Name = "LblCostLevel_5"
        Me.LblCostLevel_5.Text = "قیمت سطح 5 :"
        '
        'TxtCostLevel_5
        '
        Me.TxtCostLevel_5.Location = New System.Drawing.Point(120, 102)
        Me.TxtCostLevel_5.Name = "TxtCostLevel_5"
        Me.TxtCostLevel_5.Size = New System.Drawing.Size(180, 21)
        Me.TxtCostLevel_5.TabIndex = 6
        '
        'LblCostDesc
        '
        Me.LblCostDesc.AutoSize = True
        Me.LblCostDesc.Location = New System.Drawing.Point(310, 105)
        Me.LblCostDesc.Name = "LblCostDesc"
        Me.LblCostDesc.Text = "توضیحات :"
        '
        'TxtCostDesc
        '
        Me.TxtCostDesc.Location = New System.Drawing.Point(420, 102)
        Me.TxtCostDesc.Name = "TxtCostDesc"
        Me.TxtCostDesc.Size = New System.Drawing.Size(180, 21)
        Me.TxtCostDesc.TabIndex = 7
        '
        'ChkAddNew
        '
        Me.ChkAddNew.Location = New System.Drawing.Point(10, 132)
        Me.ChkAddNew.Name = "ChkAddNew"
        Me.ChkAddNew.Size = New System.Drawing.Size(280, 21)
        Me.ChkAddNew.TabIndex = 8
        Me.ChkAddNew.Text = "ثبت قیمت برای کالای بدون قیمت در این شهرستان"
        '
        'LId
        '
        Me.LId.Location = New System.Drawing.Point(560, 0)
        Me.LId.Name = "LId"
        Me.LId.Size = New System.Drawing.Size(20, 21)
        Me.LId.Visible = False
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
        'AddEdit_CostKala
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(610, 220)
        Me.Controls.Add(Me.LblKala)
        Me.Controls.Add(Me.TxtKala)
        Me.Controls.Add(Me.LblCity)
        Me.Controls.Add(Me.TxtCity)
        Me.Controls.Add(Me.LblCostSmalKala)
        Me.Controls.Add(Me.TxtCostSmalKala)
        Me.Controls.Add(Me.LblCostBigKala)
        Me.Controls.Add(Me.TxtCostBigKala)
        Me.Controls.Add(Me.LblEndCost)
        Me.Controls.Add(Me.TxtEndCost)
        Me.Controls.Add(Me.LblCostLevel_4)
        Me.Controls.Add(Me.TxtCostLevel_4)
        Me.Controls.Add(Me.LblCostLevel_5)
        Me.Controls.Add(Me.TxtCostLevel_5)
        Me.Controls.Add(Me.LblCostDesc)
        Me.Controls.Add(Me.TxtCostDesc)
        Me.Controls.Add(Me.ChkAddNew)
        Me.Controls.Add(Me.LId)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.BtnCancel)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AddEdit_CostKala"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "قیمت کالا در شهرستان"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblKala As System.Windows.Forms.Label
    Friend WithEvents TxtKala As System.Windows.Forms.TextBox
    Friend WithEvents LblCity As System.Windows.Forms.Label
    Friend WithEvents TxtCity As System.Windows.Forms.TextBox
    Friend WithEvents LblCostSmalKala As System.Windows.Forms.Label
    Friend WithEvents TxtCostSmalKala As System.Windows.Forms.TextBox
    Friend WithEvents LblCostBigKala As System.Windows.Forms.Label
    Friend WithEvents TxtCostBigKala As System.Windows.Forms.TextBox
    Friend WithEvents LblEndCost As System.Windows.Forms.Label
    Friend WithEvents TxtEndCost As System.Windows.Forms.TextBox
    Friend WithEvents LblCostLevel_4 As System.Windows.Forms.Label
    Friend WithEvents TxtCostLevel_4 As System.Windows.Forms.TextBox
    Friend WithEvents LblCostLevel_5 As System.Windows.Forms.Label
    Friend WithEvents TxtCostLevel_5 As System.Windows.Forms.TextBox
    Friend WithEvents LblCostDesc As System.Windows.Forms.Label
    Friend WithEvents TxtCostDesc As System.Windows.Forms.TextBox
    Friend WithEvents ChkAddNew As System.Windows.Forms.CheckBox
    Friend WithEvents LId As System.Windows.Forms.Label
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
End Class
