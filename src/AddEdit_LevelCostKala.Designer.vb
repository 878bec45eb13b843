<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AddEdit_LevelCostKala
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
        Me.LblHead = New System.Windows.Forms.Label()
        Me.TxtLevel = New System.Windows.Forms.TextBox()
        Me.ChkAddNew = New System.Windows.Forms.CheckBox()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.Cln_Idkala = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Cln_CostKala = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.LId = New System.Windows.Forms.Label()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LblHead
        '
        Me.LblHead.AutoSize = True
        Me.LblHead.Location = New System.Drawing.Point(12, 15)
        Me.LblHead.Name = "LblHead"
        Me.LblHead.Text = "سطح قیمت :"
        '
        'TxtLevel
        '
        Me.TxtLevel.Location = New System.Drawing.Point(100, 12)
        Me.TxtLevel.Name = "TxtLevel"
        Me.TxtLevel.Size = New System.Drawing.Size(250, 21)
        Me.TxtLevel.TabIndex = 0
        '
        'ChkAddNew
        '
        Me.ChkAddNew.AutoSize = True
        Me.ChkAddNew.Location = New System.Drawing.Point(370, 14)
        Me.ChkAddNew.Name = "ChkAddNew"
        Me.ChkAddNew.Text = "افزودن کالای جدید به سطح"
        Me.ChkAddNew.Visible = False
        Me.ChkAddNew.TabIndex = 1
        '
        'DGV
        '
        Me.DGV.BackgroundColor = System.Drawing.Color.White
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_Idkala, Me.Cln_CostKala})
        Me.DGV.Location = New System.Drawing.Point(12, 44)
        Me.DGV.Name = "DGV"
        Me.DGV.Size = New System.Drawing.Size(676, 340)
        Me.DGV.TabIndex = 2
        '
        'Cln_Idkala
        '
        Me.Cln_Idkala.HeaderText = "کالا"
        Me.Cln_Idkala.Name = "Cln_Idkala"
        Me.Cln_Idkala.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        '
        'Cln_CostKala
        '
        Me.Cln_CostKala.HeaderText = "قیمت"
        Me.Cln_CostKala.Name = "Cln_CostKala"
        Me.Cln_CostKala.Width = 80
        '
        'BtnSave
        '
        Me.BtnSave.Location = New System.Drawing.Point(12, 394)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(100, 30)
        Me.BtnSave.TabIndex = 3
        Me.BtnSave.Text = "ذخیره (F5)"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'BtnCancel
        '
        Me.BtnCancel.Location = New System.Drawing.Point(122, 394)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(100, 30)
        Me.BtnCancel.TabIndex = 4
        Me.BtnCancel.Text = "انصراف (Esc)"
        Me.BtnCancel.UseVisualStyleBackColor = True
        '
        'LId
        '
        Me.LId.Location = New System.Drawing.Point(600, 0)
        Me.LId.Name = "LId"
        Me.LId.Visible = False
        '
        'AddEdit_LevelCostKala
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(700, 436)
        Me.Controls.Add(Me.LblHead)
        Me.Controls.Add(Me.TxtLevel)
        Me.Controls.Add(Me.ChkAddNew)
        Me.Controls.Add(Me.DGV)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.BtnCancel)
        Me.Controls.Add(Me.LId)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AddEdit_LevelCostKala"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "سطح قیمت کالا"
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblHead As System.Windows.Forms.Label
    Friend WithEvents TxtLevel As System.Windows.Forms.TextBox
    Friend WithEvents ChkAddNew As System.Windows.Forms.CheckBox
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents Cln_Idkala As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Cln_CostKala As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
    Friend WithEvents LId As System.Windows.Forms.Label
End Class
