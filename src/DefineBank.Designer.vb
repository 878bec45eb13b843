<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DefineBank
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
        Me.LblN_bank = New System.Windows.Forms.Label()
        Me.TxtN_bank = New System.Windows.Forms.TextBox()
        Me.LblShobeh = New System.Windows.Forms.Label()
        Me.TxtShobeh = New System.Windows.Forms.TextBox()
        Me.LblNumber_n = New System.Windows.Forms.Label()
        Me.TxtNumber_n = New System.Windows.Forms.TextBox()
        Me.LblNam = New System.Windows.Forms.Label()
        Me.TxtNam = New System.Windows.Forms.TextBox()
        Me.LblRefrence = New System.Windows.Forms.Label()
        Me.TxtRefrence = New System.Windows.Forms.TextBox()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.Cln_Id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_N_bank = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Shobeh = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Number_n = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_refrence = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BtnNew = New System.Windows.Forms.Button()
        Me.BtnEdit = New System.Windows.Forms.Button()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnCancel = New System.Windows.Forms.Button()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LblN_bank
        '
        Me.LblN_bank.AutoSize = True
        Me.LblN_bank.Location = New System.Drawing.Point(10, 13)
        Me.LblN_bank.Name = "LblN_bank"
        Me.LblN_bank.Text = "نام بانک :"
        Me.Controls.Add(Me.LblN_bank)
        '
        'TxtN_bank
        '
        Me.TxtN_bank.Location = New System.Drawing.Point(110, 10)
        Me.TxtN_bank.Name = "TxtN_bank"
        Me.TxtN_bank.Size = New System.Drawing.Size(190, 21)
        Me.TxtN_bank.TabIndex = 0
        Me.Controls.Add(Me.TxtN_bank)
        '
        'LblShobeh
        '
        Me.LblShobeh.AutoSize = True
        Me.LblShobeh.Location = New System.Drawing.Point(310, 13)
        Me.LblShobeh.Name = "LblShobeh"
        Me.LblShobeh.Text = "شعبه :"
        Me.Controls.Add(Me.LblShobeh)
        '
        'TxtShobeh
        '
        Me.TxtShobeh.Location = New System.Drawing.Point(410, 10)
        Me.TxtShobeh.Name = "TxtShobeh"
        Me.TxtShobeh.Size = New System.Drawing.Size(190, 21)
        Me.TxtShobeh.TabIndex = 1
        Me.Controls.Add(Me.TxtShobeh)
        '
        'LblNumber_n
        '
        Me.LblNumber_n.AutoSize = True
        Me.LblNumber_n.Location = New System.Drawing.Point(10, 43)
        Me.LblNumber_n.Name = "LblNumber_n"
        Me.LblNumber_n.Text = "شماره حساب :"
        Me.Controls.Add(Me.LblNumber_n)
        '
        'TxtNumber_n
        '
        Me.TxtNumber_n.Location = New System.Drawing.Point(110, 40)
        Me.TxtNumber_n.Name = "TxtNumber_n"
        Me.TxtNumber_n.Size = New System.Drawing.Size(190, 21)
        Me.TxtNumber_n.TabIndex = 2
        Me.Controls.Add(Me.TxtNumber_n)
        '
        'LblNam
        '
        Me.LblNam.AutoSize = True
        Me.LblNam.Location = New System.Drawing.Point(310, 43)
        Me.LblNam.Name = "LblNam"
        Me.LblNam.Text = "صاحب حساب :"
        Me.Controls.Add(Me.LblNam)
        '
        'TxtNam
        '
        Me.TxtNam.Location = New System.Drawing.Point(410, 40)
        Me.TxtNam.Name = "TxtNam"
        Me.TxtNam.Size = New System.Drawing.Size(190, 21)
        Me.TxtNam.TabIndex = 3
        Me.Controls.Add(Me.TxtNam)
        '
        'LblRefrence
        '
        Me.LblRefrence.AutoSize = True
        Me.LblRefrence.Location = New System.Drawing.Point(10, 73)
        Me.LblRefrence.Name = "LblRefrence"
        Me.LblRefrence.Text = "کد حسابداری :"
        Me.Controls.Add(Me.LblRefrence)
        '
        'TxtRefrence
        '
        Me.TxtRefrence.Location = New System.Drawing.Point(110, 70)
        Me.TxtRefrence.Name = "TxtRefrence"
        Me.TxtRefrence.Size = New System.Drawing.Size(190, 21)
        Me.TxtRefrence.TabIndex = 4
        Me.Controls.Add(Me.TxtRefrence)
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.BackgroundColor = System.Drawing.Color.White
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_Id, Me.Cln_N_bank, Me.Cln_Shobeh, Me.Cln_Number_n, Me.Cln_refrence})
        Me.DGV.Location = New System.Drawing.Point(10, 110)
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
        'Cln_N_bank
        '
        Me.Cln_N_bank.DataPropertyName = "n_bank"
        Me.Cln_N_bank.HeaderText = "نام بانک"
        Me.Cln_N_bank.Name = "Cln_N_bank"
        Me.Cln_N_bank.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        '
        'Cln_Shobeh
        '
        Me.Cln_Shobeh.DataPropertyName = "shobeh"
        Me.Cln_Shobeh.HeaderText = "شعبه"
        Me.Cln_Shobeh.Name = "Cln_Shobeh"
        Me.Cln_Shobeh.Width = 100
        '
        'Cln_Number_n
        '
        Me.Cln_Number_n.DataPropertyName = "number_n"
        Me.Cln_Number_n.HeaderText = "شماره حساب"
        Me.Cln_Number_n.Name = "Cln_Number_n"
        Me.Cln_Number_n.Width = 120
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
        Me.BtnNew.Location = New System.Drawing.Point(10, 435)
        Me.BtnNew.Name = "BtnNew"
        Me.BtnNew.Size = New System.Drawing.Size(100, 30)
        Me.BtnNew.TabIndex = 30
        Me.BtnNew.Text = "جدید (F2)"
        Me.BtnNew.UseVisualStyleBackColor = True
        Me.Controls.Add(Me.BtnNew)
        '
        'BtnEdit
        '
        Me.BtnEdit.Location = New System.Drawing.Point(120, 435)
        Me.BtnEdit.Name = "BtnEdit"
        Me.BtnEdit.Size = New System.Drawing.Size(100, 30)
        Me.BtnEdit.TabIndex = 31
        Me.BtnEdit.Text = "ویرایش (F3)"
        Me.BtnEdit.UseVisualStyleBackColor = True
        Me.Controls.Add(Me.BtnEdit)
        '
        'BtnSave
        '
        Me.BtnSave.Location = New System.Drawing.Point(230, 435)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(100, 30)
        Me.BtnSave.TabIndex = 32
        Me.BtnSave.Text = "ذخیره (F5)"
        Me.BtnSave.UseVisualStyleBackColor = True
        Me.Controls.Add(Me.BtnSave)
        '
        'BtnCancel
        '
        Me.BtnCancel.Location = New System.Drawing.Point(340, 435)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(100, 30)
        Me.BtnCancel.TabIndex = 33
        Me.BtnCancel.Text = "انصراف (Esc)"
        Me.BtnCancel.UseVisualStyleBackColor = True
        Me.Controls.Add(Me.BtnCancel)
        '
        'DefineBank
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(620, 480)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "DefineBank"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "تعریف بانک"
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblN_bank As System.Windows.Forms.Label
    Friend WithEvents TxtN_bank As System.Windows.Forms.TextBox
    Friend WithEvents LblShobeh As System.Windows.Forms.Label
    Friend WithEvents TxtShobeh As System.Windows.Forms.TextBox
    Friend WithEvents LblNumber_n As System.Windows.Forms.Label
    Friend WithEvents TxtNumber_n As System.Windows.Forms.TextBox
    Friend WithEvents LblNam As System.Windows.Forms.Label
    Friend WithEvents TxtNam As System.Windows.Forms.TextBox
    Friend WithEvents LblRefrence As System.Windows.Forms.Label
    Friend WithEvents TxtRefrence As System.Windows.Forms.TextBox
    Friend WithEvents Cln_Id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_N_bank As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Shobeh As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Number_n As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_refrence As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
