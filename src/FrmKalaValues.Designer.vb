<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmKalaValues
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtNameKala = New System.Windows.Forms.TextBox()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.ClnPrice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnLevel0 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ClnLevel1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ClnLevel2 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ClnLevel3 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ClnLevel4 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ClnBatch = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnExp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnCancel = New System.Windows.Forms.Button()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(580, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.AutoSize = True
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "کالا :"
        '
        'TxtNameKala
        '
        Me.TxtNameKala.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtNameKala.Location = New System.Drawing.Point(12, 12)
        Me.TxtNameKala.Name = "TxtNameKala"
        Me.TxtNameKala.Size = New System.Drawing.Size(560, 21)
        Me.TxtNameKala.TabIndex = 1
        Me.TxtNameKala.Text = ""
        Me.TxtNameKala.ReadOnly = True
        '
        'DGV
        '
        Me.DGV.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.BackgroundColor = System.Drawing.Color.White
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ClnPrice, Me.ClnLevel0, Me.ClnLevel1, Me.ClnLevel2, Me.ClnLevel3, Me.ClnLevel4, Me.ClnBatch, Me.ClnExp})
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV.MultiSelect = False
        Me.DGV.Location = New System.Drawing.Point(12, 42)
        Me.DGV.Name = "DGV"
        Me.DGV.Size = New System.Drawing.Size(616, 290)
        Me.DGV.TabIndex = 2
        Me.DGV.AllowUserToAddRows = True
        Me.DGV.AllowUserToDeleteRows = True
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        '
        'ClnPrice
        '
        Me.ClnPrice.HeaderText = "قیمت"
        Me.ClnPrice.Name = "ClnPrice"
        Me.ClnPrice.Width = 110
        '
        'ClnLevel0
        '
        Me.ClnLevel0.HeaderText = "خرده"
        Me.ClnLevel0.Name = "ClnLevel0"
        Me.ClnLevel0.Width = 45
        '
        'ClnLevel1
        '
        Me.ClnLevel1.HeaderText = "عمده"
        Me.ClnLevel1.Name = "ClnLevel1"
        Me.ClnLevel1.Width = 45
        '
        'ClnLevel2
        '
        Me.ClnLevel2.HeaderText = "مصرف کننده"
        Me.ClnLevel2.Name = "ClnLevel2"
        Me.ClnLevel2.Width = 70
        '
        'ClnLevel3
        '
        Me.ClnLevel3.HeaderText = "سطح 4"
        Me.ClnLevel3.Name = "ClnLevel3"
        Me.ClnLevel3.Width = 45
        '
        'ClnLevel4
        '
        Me.ClnLevel4.HeaderText = "سطح 5"
        Me.ClnLevel4.Name = "ClnLevel4"
        Me.ClnLevel4.Width = 45
        '
        'ClnBatch
        '
        Me.ClnBatch.HeaderText = "سری ساخت"
        Me.ClnBatch.Name = "ClnBatch"
        Me.ClnBatch.Width = 100
        '
        'ClnExp
        '
        Me.ClnExp.HeaderText = "تاریخ انقضا"
        Me.ClnExp.Name = "ClnExp"
        Me.ClnExp.Width = 90
        '
        'BtnSave
        '
        Me.BtnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSave.Location = New System.Drawing.Point(538, 342)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(90, 28)
        Me.BtnSave.TabIndex = 3
        Me.BtnSave.Text = "تایید"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'BtnCancel
        '
        Me.BtnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnCancel.Location = New System.Drawing.Point(442, 342)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(90, 28)
        Me.BtnCancel.TabIndex = 4
        Me.BtnCancel.Text = "انصراف"
        Me.BtnCancel.UseVisualStyleBackColor = True
        '
        'FrmKalaValues
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(640, 380)
        Me.Controls.Add(Me.BtnCancel)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.DGV)
        Me.Controls.Add(Me.TxtNameKala)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Name = "FrmKalaValues"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "قیمت های کالا"
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtNameKala As System.Windows.Forms.TextBox
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents ClnPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnLevel0 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ClnLevel1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ClnLevel2 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ClnLevel3 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ClnLevel4 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ClnBatch As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnExp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
End Class
