<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AddEdit_PathVGroupP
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
        Me.LblVisitor = New System.Windows.Forms.Label()
        Me.CmbVisitor = New System.Windows.Forms.ComboBox()
        Me.LblGroup = New System.Windows.Forms.Label()
        Me.CmbGroup = New System.Windows.Forms.ComboBox()
        Me.LblOstan = New System.Windows.Forms.Label()
        Me.CmbOstan = New System.Windows.Forms.ComboBox()
        Me.LblCity = New System.Windows.Forms.Label()
        Me.CmbCity = New System.Windows.Forms.ComboBox()
        Me.LblPart = New System.Windows.Forms.Label()
        Me.CmbPart = New System.Windows.Forms.ComboBox()
        Me.LblD_Date = New System.Windows.Forms.Label()
        Me.TxtD_Date = New System.Windows.Forms.TextBox()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LblVisitor
        '
        Me.LblVisitor.AutoSize = True
        Me.LblVisitor.Location = New System.Drawing.Point(10, 15)
        Me.LblVisitor.Name = "LblVisitor"
        Me.LblVisitor.Text = "ویزیتور :"
        '
        'CmbVisitor
        '
        Me.CmbVisitor.Location = New System.Drawing.Point(120, 12)
        Me.CmbVisitor.Name = "CmbVisitor"
        Me.CmbVisitor.Size = New System.Drawing.Size(180, 21)
        Me.CmbVisitor.TabIndex = 0
        Me.CmbVisitor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'LblGroup
        '
        Me.LblGroup.AutoSize = True
        Me.LblGroup.Location = New System.Drawing.Point(310, 15)
        Me.LblGroup.Name = "LblGroup"
        Me.LblGroup.Text = "گروه طرف حساب :"
        '
        'CmbGroup
        '
        Me.CmbGroup.Location = New System.Drawing.Point(420, 12)
        Me.CmbGroup.Name = "CmbGroup"
        Me.CmbGroup.Size = New System.Drawing.Size(180, 21)
        Me.CmbGroup.TabIndex = 1
        Me.CmbGroup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'LblOstan
        '
        Me.LblOstan.AutoSize = True
        Me.LblOstan.Location = New System.Drawing.Point(10, 45)
        Me.LblOstan.Name = "LblOstan"
        Me.LblOstan.Text = "استان :"
        '
        'CmbOstan
        '
        Me.CmbOstan.Location = New System.Drawing.Point(120, 42)
        Me.CmbOstan.Name = "CmbOstan"
        Me.CmbOstan.Size = New System.Drawing.Size(180, 21)
        Me.CmbOstan.TabIndex = 2
        Me.CmbOstan.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'LblCity
        '
        Me.LblCity.AutoSize = True
        Me.LblCity.Location = New System.Drawing.Point(310, 45)
        Me.LblCity.Name = "LblCity"
        Me.LblCity.Text = "شهر :"
        '
        'CmbCity
        '
        Me.CmbCity.Location = New System.Drawing.Point(420, 42)
        Me.CmbCity.Name = "CmbCity"
        Me.CmbCity.Size = New System.Drawing.Size(180, 21)
        Me.CmbCity.TabIndex = 3
        Me.CmbCity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'LblPart
        '
        Me.LblPart.AutoSize = True
        Me.LblPart.Location = New System.Drawing.Point(10, 75)
        Me.LblPart.Name = "LblPart"
        Me.LblPart.Text = "منطقه :"
        '
        'CmbPart
        '
        Me.CmbPart.Location = New System.Drawing.Point(120, 72)
        Me.CmbPart.Name = "CmbPart"
        Me.CmbPart.Size = New System.Drawing.Size(180, 21)
        Me.CmbPart.TabIndex = 4
        Me.CmbPart.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'LblD_Date
        '
        Me.LblD_Date.AutoSize = True
        Me.LblD_Date.Location = New System.Drawing.Point(310, 75)
        Me.LblD_Date.Name = "LblD_Date"
        Me.LblD_Date.Text = "تاریخ :"
        '
        'TxtD_Date
        '
        Me.TxtD_Date.Location = New System.Drawing.Point(420, 72)
        Me.TxtD_Date.Name = "TxtD_Date"
        Me.TxtD_Date.Size = New System.Drawing.Size(180, 21)
        Me.TxtD_Date.TabIndex = 5
        '
        'BtnSave
        '
        Me.BtnSave.Location = New System.Drawing.Point(10, 115)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(100, 30)
        Me.BtnSave.TabIndex = 40
        Me.BtnSave.Text = "ذخیره (F5)"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'BtnCancel
        '
        Me.BtnCancel.Location = New System.Drawing.Point(120, 115)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(100, 30)
        Me.BtnCancel.TabIndex = 41
        Me.BtnCancel.Text = "انصراف (Esc)"
        Me.BtnCancel.UseVisualStyleBackColor = True
        '
        'AddEdit_PathVGroupP
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(610, 160)
        Me.Controls.Add(Me.LblVisitor)
        Me.Controls.Add(Me.CmbVisitor)
        Me.Controls.Add(Me.LblGroup)
        Me.Controls.Add(Me.CmbGroup)
        Me.Controls.Add(Me.LblOstan)
        Me.Controls.Add(Me.CmbOstan)
        Me.Controls.Add(Me.LblCity)
        Me.Controls.Add(Me.CmbCity)
        Me.Controls.Add(Me.LblPart)
        Me.Controls.Add(Me.CmbPart)
        Me.Controls.Add(Me.LblD_Date)
        Me.Controls.Add(Me.TxtD_Date)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.BtnCancel)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AddEdit_PathVGroupP"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "مسیر ویزیتور و گروه طرف حساب"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblVisitor As System.Windows.Forms.Label
    Friend WithEvents CmbVisitor As System.Windows.Forms.ComboBox
    Friend WithEvents LblGroup As System.Windows.Forms.Label
    Friend WithEvents CmbGroup As System.Windows.Forms.ComboBox
    Friend WithEvents LblOstan As System.Windows.Forms.Label
    Friend WithEvents CmbOstan As System.Windows.Forms.ComboBox
    Friend WithEvents LblCity As System.Windows.Forms.Label
    Friend WithEvents CmbCity As System.Windows.Forms.ComboBox
    Friend WithEvents LblPart As System.Windows.Forms.Label
    Friend WithEvents CmbPart As System.Windows.Forms.ComboBox
    Friend WithEvents LblD_Date As System.Windows.Forms.Label
    Friend WithEvents TxtD_Date As System.Windows.Forms.TextBox
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
End Class
