<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAddEditSabadRDiscount3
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
        Me.LblSabad = New System.Windows.Forms.Label()
        Me.CmbSabad = New System.Windows.Forms.ComboBox()
        Me.ChkActive = New System.Windows.Forms.CheckBox()
        Me.ChkActiveDate = New System.Windows.Forms.CheckBox()
        Me.LblDate1 = New System.Windows.Forms.Label()
        Me.TxtDate1 = New System.Windows.Forms.TextBox()
        Me.LblDate2 = New System.Windows.Forms.Label()
        Me.TxtDate2 = New System.Windows.Forms.TextBox()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.ClnAzKol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnAzJoz = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnTaKol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnTaJoz = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnDiscount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnCancel = New System.Windows.Forms.Button()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LblSabad
        '
        Me.LblSabad.AutoSize = True
        Me.LblSabad.Location = New System.Drawing.Point(12, 15)
        Me.LblSabad.Name = "LblSabad"
        Me.LblSabad.Text = "سبد کالا :"
        '
        'CmbSabad
        '
        Me.CmbSabad.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbSabad.Location = New System.Drawing.Point(120, 12)
        Me.CmbSabad.Name = "CmbSabad"
        Me.CmbSabad.Size = New System.Drawing.Size(300, 21)
        Me.CmbSabad.TabIndex = 0
        '
        'ChkActive
        '
        Me.ChkActive.AutoSize = True
        Me.ChkActive.Checked = True
        Me.ChkActive.Location = New System.Drawing.Point(12, 42)
        Me.ChkActive.Name = "ChkActive"
        Me.ChkActive.Text = "فعال"
        '
        'ChkActiveDate
        '
        Me.ChkActiveDate.AutoSize = True
        Me.ChkActiveDate.Location = New System.Drawing.Point(80, 42)
        Me.ChkActiveDate.Name = "ChkActiveDate"
        Me.ChkActiveDate.Text = "محدوده تاریخ"
        '
        'LblDate1
        '
        Me.LblDate1.AutoSize = True
        Me.LblDate1.Location = New System.Drawing.Point(190, 45)
        Me.LblDate1.Name = "LblDate1"
        Me.LblDate1.Text = "از تاریخ :"
        '
        'TxtDate1
        '
        Me.TxtDate1.Location = New System.Drawing.Point(250, 42)
        Me.TxtDate1.Name = "TxtDate1"
        Me.TxtDate1.Size = New System.Drawing.Size(80, 21)
        Me.TxtDate1.TabIndex = 10
        '
        'LblDate2
        '
        Me.LblDate2.AutoSize = True
        Me.LblDate2.Location = New System.Drawing.Point(350, 45)
        Me.LblDate2.Name = "LblDate2"
        Me.LblDate2.Text = "تا تاریخ :"
        '
        'TxtDate2
        '
        Me.TxtDate2.Location = New System.Drawing.Point(410, 42)
        Me.TxtDate2.Name = "TxtDate2"
        Me.TxtDate2.Size = New System.Drawing.Size(80, 21)
        Me.TxtDate2.TabIndex = 11
        '
        'DGV
        '
        Me.DGV.BackgroundColor = System.Drawing.Color.White
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ClnAzKol, Me.ClnAzJoz, Me.ClnTaKol, Me.ClnTaJoz, Me.ClnDiscount})
        Me.DGV.Location = New System.Drawing.Point(12, 74)
        Me.DGV.Name = "DGV"
        Me.DGV.Size = New System.Drawing.Size(536, 260)
        Me.DGV.TabIndex = 20
        '
        'ClnAzKol
        '
        Me.ClnAzKol.HeaderText = "از کل"
        Me.ClnAzKol.Name = "ClnAzKol"
        Me.ClnAzKol.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        '
        'ClnAzJoz
        '
        Me.ClnAzJoz.HeaderText = "از جز"
        Me.ClnAzJoz.Name = "ClnAzJoz"
        Me.ClnAzJoz.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        '
        'ClnTaKol
        '
        Me.ClnTaKol.HeaderText = "تا کل"
        Me.ClnTaKol.Name = "ClnTaKol"
        Me.ClnTaKol.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        '
        'ClnTaJoz
        '
        Me.ClnTaJoz.HeaderText = "تا جز"
        Me.ClnTaJoz.Name = "ClnTaJoz"
        Me.ClnTaJoz.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        '
        'ClnDiscount
        '
        Me.ClnDiscount.HeaderText = "درصد تخفیف"
        Me.ClnDiscount.Name = "ClnDiscount"
        Me.ClnDiscount.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        '
        'BtnSave
        '
        Me.BtnSave.Location = New System.Drawing.Point(12, 344)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(100, 30)
        Me.BtnSave.TabIndex = 30
        Me.BtnSave.Text = "ذخیره (F5)"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'BtnCancel
        '
        Me.BtnCancel.Location = New System.Drawing.Point(122, 344)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(100, 30)
        Me.BtnCancel.TabIndex = 31
        Me.BtnCancel.Text = "انصراف (Esc)"
        Me.BtnCancel.UseVisualStyleBackColor = True
        '
        'FrmAddEditSabadRDiscount3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(560, 386)
        Me.Controls.Add(Me.LblSabad)
        Me.Controls.Add(Me.CmbSabad)
        Me.Controls.Add(Me.ChkActive)
        Me.Controls.Add(Me.ChkActiveDate)
        Me.Controls.Add(Me.LblDate1)
        Me.Controls.Add(Me.TxtDate1)
        Me.Controls.Add(Me.LblDate2)
        Me.Controls.Add(Me.TxtDate2)
        Me.Controls.Add(Me.DGV)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.BtnCancel)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmAddEditSabadRDiscount3"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "تخفیف پلکانی تعدادی سبد کالا"
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblSabad As System.Windows.Forms.Label
    Friend WithEvents CmbSabad As System.Windows.Forms.ComboBox
    Friend WithEvents ChkActive As System.Windows.Forms.CheckBox
    Friend WithEvents ChkActiveDate As System.Windows.Forms.CheckBox
    Friend WithEvents LblDate1 As System.Windows.Forms.Label
    Friend WithEvents TxtDate1 As System.Windows.Forms.TextBox
    Friend WithEvents LblDate2 As System.Windows.Forms.Label
    Friend WithEvents TxtDate2 As System.Windows.Forms.TextBox
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents ClnAzKol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnAzJoz As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnTaKol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnTaJoz As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnDiscount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
End Class
