<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSecondaryBatch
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
        Me.TxtKala = New System.Windows.Forms.TextBox()
        Me.TxtIdkala = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtBatch = New System.Windows.Forms.TextBox()
        Me.TxtStatefactor = New System.Windows.Forms.TextBox()
        Me.TxtIdFactor = New System.Windows.Forms.TextBox()
        Me.LCount = New System.Windows.Forms.Label()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.ClnSerial = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnCancel = New System.Windows.Forms.Button()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(400, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.AutoSize = True
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "کالا :"
        '
        'TxtKala
        '
        Me.TxtKala.Location = New System.Drawing.Point(130, 12)
        Me.TxtKala.Name = "TxtKala"
        Me.TxtKala.Size = New System.Drawing.Size(260, 21)
        Me.TxtKala.TabIndex = 1
        Me.TxtKala.Text = ""
        '
        'TxtIdkala
        '
        Me.TxtIdkala.Location = New System.Drawing.Point(12, 12)
        Me.TxtIdkala.Name = "TxtIdkala"
        Me.TxtIdkala.Size = New System.Drawing.Size(110, 21)
        Me.TxtIdkala.TabIndex = 2
        Me.TxtIdkala.Text = ""
        Me.TxtIdkala.Visible = False
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(390, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.AutoSize = True
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "سری ساخت :"
        '
        'TxtBatch
        '
        Me.TxtBatch.Location = New System.Drawing.Point(130, 39)
        Me.TxtBatch.Name = "TxtBatch"
        Me.TxtBatch.Size = New System.Drawing.Size(260, 21)
        Me.TxtBatch.TabIndex = 4
        Me.TxtBatch.Text = ""
        '
        'TxtStatefactor
        '
        Me.TxtStatefactor.Location = New System.Drawing.Point(12, 39)
        Me.TxtStatefactor.Name = "TxtStatefactor"
        Me.TxtStatefactor.Size = New System.Drawing.Size(50, 21)
        Me.TxtStatefactor.TabIndex = 5
        Me.TxtStatefactor.Text = ""
        Me.TxtStatefactor.Visible = False
        '
        'TxtIdFactor
        '
        Me.TxtIdFactor.Location = New System.Drawing.Point(70, 39)
        Me.TxtIdFactor.Name = "TxtIdFactor"
        Me.TxtIdFactor.Size = New System.Drawing.Size(50, 21)
        Me.TxtIdFactor.TabIndex = 6
        Me.TxtIdFactor.Text = ""
        Me.TxtIdFactor.Visible = False
        '
        'LCount
        '
        Me.LCount.Location = New System.Drawing.Point(12, 70)
        Me.LCount.Name = "LCount"
        Me.LCount.Size = New System.Drawing.Size(436, 18)
        Me.LCount.TabIndex = 7
        Me.LCount.Text = ""
        '
        'DGV
        '
        Me.DGV.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.BackgroundColor = System.Drawing.Color.White
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ClnSerial})
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV.MultiSelect = False
        Me.DGV.Location = New System.Drawing.Point(12, 92)
        Me.DGV.Name = "DGV"
        Me.DGV.Size = New System.Drawing.Size(436, 290)
        Me.DGV.TabIndex = 8
        Me.DGV.AllowUserToAddRows = True
        Me.DGV.AllowUserToDeleteRows = True
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        '
        'ClnSerial
        '
        Me.ClnSerial.HeaderText = "سریال (سری ساخت فرعی)"
        Me.ClnSerial.Name = "ClnSerial"
        Me.ClnSerial.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        '
        'BtnSave
        '
        Me.BtnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSave.Location = New System.Drawing.Point(358, 392)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(90, 28)
        Me.BtnSave.TabIndex = 9
        Me.BtnSave.Text = "ذخیره"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'BtnCancel
        '
        Me.BtnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnCancel.Location = New System.Drawing.Point(262, 392)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(90, 28)
        Me.BtnCancel.TabIndex = 10
        Me.BtnCancel.Text = "انصراف"
        Me.BtnCancel.UseVisualStyleBackColor = True
        '
        'FrmSecondaryBatch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(460, 430)
        Me.Controls.Add(Me.BtnCancel)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.DGV)
        Me.Controls.Add(Me.LCount)
        Me.Controls.Add(Me.TxtIdFactor)
        Me.Controls.Add(Me.TxtStatefactor)
        Me.Controls.Add(Me.TxtBatch)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TxtIdkala)
        Me.Controls.Add(Me.TxtKala)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Name = "FrmSecondaryBatch"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "سری ساخت فرعی (سریال)"
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtKala As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdkala As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtBatch As System.Windows.Forms.TextBox
    Friend WithEvents TxtStatefactor As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdFactor As System.Windows.Forms.TextBox
    Friend WithEvents LCount As System.Windows.Forms.Label
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents ClnSerial As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
End Class
