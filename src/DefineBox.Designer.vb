<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DefineBox
    Inherits DefineSingleTable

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
        Me.LblNam = New System.Windows.Forms.Label()
        Me.TxtNam = New System.Windows.Forms.TextBox()
        Me.LblRefrence = New System.Windows.Forms.Label()
        Me.TxtRefrence = New System.Windows.Forms.TextBox()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.Cln_Id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Nam = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_refrence = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BtnNew = New System.Windows.Forms.Button()
        Me.BtnEdit = New System.Windows.Forms.Button()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnCancel = New System.Windows.Forms.Button()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LblNam
        '
        Me.LblNam.AutoSize = True
        Me.LblNam.Location = New System.Drawing.Point(10, 13)
        Me.LblNam.Name = "LblNam"
        Me.LblNam.Text = "نام صندوق :"
        Me.Controls.Add(Me.LblNam)
        '
        'TxtNam
        '
        Me.TxtNam.Location = New System.Drawing.Point(110, 10)
        Me.TxtNam.Name = "TxtNam"
        Me.TxtNam.Size = New System.Drawing.Size(190, 21)
        Me.TxtNam.TabIndex = 0
        Me.Controls.Add(Me.TxtNam)
        '
        'LblRefrence
        '
        Me.LblRefrence.AutoSize = True
        Me.LblRefrence.Location = New System.Drawing.Point(310, 13)
        Me.LblRefrence.Name = "LblRefrence"
        Me.LblRefrence.Text = "کد حسابداری :"
        Me.Controls.Add(Me.LblRefrence)
        '
        'TxtRefrence
        '
        Me.TxtRefrence.Location = New System.Drawing.Point(410, 10)
        Me.TxtRefrence.Name = "TxtRefrence"
        Me.TxtRefrence.Size = New System.Drawing.Size(190, 21)
        Me.TxtRefrence.TabIndex = 1
        Me.Controls.Add(Me.TxtRefrence)
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.BackgroundColor = System.Drawing.Color.White
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_Id, Me.Cln_Nam, Me.Cln_refrence})
        Me.DGV.Location = New System.Drawing.Point(10, 50)
        Me.DGV.MultiSelect = False
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV.Size = New System.Drawing.Size(580, 300)
        Me.DGV.TabIndex = 20
        Me.Controls.Add(Me.DGV)
        '
        'Cln_Id
        '
        Me.Cln_Id.DataPropertyName = "Id"
        Me.Cln_Id.HeaderText = "کد"
        Me.Cln_Id.Name = "Cln_Id"
        Me.Cln_Id.Width = 60
        '
        'Cln_Nam
        '
        Me.Cln_Nam.DataPropertyName = "nam"
        Me.Cln_Nam.HeaderText = "نام صندوق"
        Me.Cln_Nam.Name = "Cln_Nam"
        Me.Cln_Nam.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        '
        'Cln_refrence
        '
        Me.Cln_refrence.DataPropertyName = "refrence"
        Me.Cln_refrence.HeaderText = "کد حسابداری"
        Me.Cln_refrence.Name = "Cln_refrence"
        Me.Cln_refrence.Width = 100
        '
        'BtnNew
        '
        Me.BtnNew.Location = New System.Drawing.Point(10, 375)
        Me.BtnNew.Name = "BtnNew"
        Me.BtnNew.Size = New System.Drawing.Size(100, 30)
        Me.BtnNew.TabIndex = 30
        Me.BtnNew.Text = "جدید (F2)"
        Me.BtnNew.UseVisualStyleBackColor = True
        Me.Controls.Add(Me.BtnNew)
        '
        'BtnEdit
        '
        Me.BtnEdit.Location = New System.Drawing.Point(120, 375)
        Me.BtnEdit.Name = "BtnEdit"
        Me.BtnEdit.Size = New System.Drawing.Size(100, 30)
        Me.BtnEdit.TabIndex = 31
        Me.BtnEdit.Text = "ویرایش (F3)"
        Me.BtnEdit.UseVisualStyleBackColor = True
        Me.Controls.Add(Me.BtnEdit)
        '
        'BtnSave
        '
        Me.BtnSave.Location = New System.Drawing.Point(230, 375)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(100, 30)
        Me.BtnSave.TabIndex = 32
        Me.BtnSave.Text = "ذخیره (F5)"
        Me.BtnSave.UseVisualStyleBackColor = True
        Me.Controls.Add(Me.BtnSave)
        '
        'BtnCancel
        '
        Me.BtnCancel.Location = New System.Drawing.Point(340, 375)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(100, 30)
        Me.BtnCancel.TabIndex = 33
        Me.BtnCancel.Text = "انصراف (Esc)"
        Me.BtnCancel.UseVisualStyleBackColor = True
        Me.Controls.Add(Me.BtnCancel)
        '
        'DefineBox
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(620, 420)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "DefineBox"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "تعریف صندوق"
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblNam As System.Windows.Forms.Label
    Friend WithEvents TxtNam As System.Windows.Forms.TextBox
    Friend WithEvents LblRefrence As System.Windows.Forms.Label
    Friend WithEvents TxtRefrence As System.Windows.Forms.TextBox
    Friend WithEvents Cln_Id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Nam As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_refrence As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
