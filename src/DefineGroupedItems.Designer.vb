Partial Class DefineGroupedItems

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
    Private Sub InitializeComponent(ByVal ItemCaption As String, ByVal FormCaption As String)
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.LblNamOne = New System.Windows.Forms.Label()
        Me.TxtNamOne = New System.Windows.Forms.TextBox()
        Me.LblRefrenceOne = New System.Windows.Forms.Label()
        Me.TxtRefrenceOne = New System.Windows.Forms.TextBox()
        Me.DGVOne = New System.Windows.Forms.DataGridView()
        Me.Cln_IdOne = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_NamOne = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_refrenceOne = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LblNam = New System.Windows.Forms.Label()
        Me.TxtNam = New System.Windows.Forms.TextBox()
        Me.LblOne = New System.Windows.Forms.Label()
        Me.CmbOne = New System.Windows.Forms.ComboBox()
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
        CType(Me.DGVOne, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(6, 6)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.RightToLeftLayout = True
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(608, 420)
        Me.TabControl1.TabIndex = 0
        '
        'LblNamOne
        '
        Me.LblNamOne.AutoSize = True
        Me.LblNamOne.Location = New System.Drawing.Point(10, 13)
        Me.LblNamOne.Name = "LblNamOne"
        Me.LblNamOne.Text = "نام گروه :"
        Me.TabPage2.Controls.Add(Me.LblNamOne)
        '
        'TxtNamOne
        '
        Me.TxtNamOne.Location = New System.Drawing.Point(110, 10)
        Me.TxtNamOne.Name = "TxtNamOne"
        Me.TxtNamOne.Size = New System.Drawing.Size(190, 21)
        Me.TxtNamOne.TabIndex = 0
        Me.TabPage2.Controls.Add(Me.TxtNamOne)
        '
        'LblRefrenceOne
        '
        Me.LblRefrenceOne.AutoSize = True
        Me.LblRefrenceOne.Location = New System.Drawing.Point(310, 13)
        Me.LblRefrenceOne.Name = "LblRefrenceOne"
        Me.LblRefrenceOne.Text = "کد حسابداری :"
        Me.TabPage2.Controls.Add(Me.LblRefrenceOne)
        '
        'TxtRefrenceOne
        '
        Me.TxtRefrenceOne.Location = New System.Drawing.Point(410, 10)
        Me.TxtRefrenceOne.Name = "TxtRefrenceOne"
        Me.TxtRefrenceOne.Size = New System.Drawing.Size(190, 21)
        Me.TxtRefrenceOne.TabIndex = 1
        Me.TabPage2.Controls.Add(Me.TxtRefrenceOne)
        '
        'DGVOne
        '
        Me.DGVOne.AllowUserToAddRows = False
        Me.DGVOne.AllowUserToDeleteRows = False
        Me.DGVOne.BackgroundColor = System.Drawing.Color.White
        Me.DGVOne.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVOne.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_IdOne, Me.Cln_NamOne, Me.Cln_refrenceOne})
        Me.DGVOne.Location = New System.Drawing.Point(10, 80)
        Me.DGVOne.MultiSelect = False
        Me.DGVOne.Name = "DGVOne"
        Me.DGVOne.ReadOnly = True
        Me.DGVOne.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVOne.Size = New System.Drawing.Size(580, 300)
        Me.DGVOne.TabIndex = 20
        Me.TabPage2.Controls.Add(Me.DGVOne)
        '
        'Cln_IdOne
        '
        Me.Cln_IdOne.DataPropertyName = "Id"
        Me.Cln_IdOne.HeaderText = "کد"
        Me.Cln_IdOne.Name = "Cln_IdOne"
        Me.Cln_IdOne.Width = 60
        '
        'Cln_NamOne
        '
        Me.Cln_NamOne.DataPropertyName = "NamOne"
        Me.Cln_NamOne.HeaderText = "نام گروه"
        Me.Cln_NamOne.Name = "Cln_NamOne"
        Me.Cln_NamOne.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        '
        'Cln_refrenceOne
        '
        Me.Cln_refrenceOne.DataPropertyName = "refrence"
        Me.Cln_refrenceOne.HeaderText = "کد حسابداری"
        Me.Cln_refrenceOne.Name = "Cln_refrenceOne"
        Me.Cln_refrenceOne.Width = 100
        '
        'LblNam
        '
        Me.LblNam.AutoSize = True
        Me.LblNam.Location = New System.Drawing.Point(10, 13)
        Me.LblNam.Name = "LblNam"
        Me.LblNam.Text = "نام :"
        Me.TabPage3.Controls.Add(Me.LblNam)
        '
        'TxtNam
        '
        Me.TxtNam.Location = New System.Drawing.Point(110, 10)
        Me.TxtNam.Name = "TxtNam"
        Me.TxtNam.Size = New System.Drawing.Size(190, 21)
        Me.TxtNam.TabIndex = 0
        Me.TabPage3.Controls.Add(Me.TxtNam)
        '
        'LblOne
        '
        Me.LblOne.AutoSize = True
        Me.LblOne.Location = New System.Drawing.Point(310, 13)
        Me.LblOne.Name = "LblOne"
        Me.LblOne.Text = "گروه اصلی :"
        Me.TabPage3.Controls.Add(Me.LblOne)
        '
        'CmbOne
        '
        Me.CmbOne.Location = New System.Drawing.Point(410, 10)
        Me.CmbOne.Name = "CmbOne"
        Me.CmbOne.Size = New System.Drawing.Size(190, 21)
        Me.CmbOne.TabIndex = 1
        Me.CmbOne.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TabPage3.Controls.Add(Me.CmbOne)
        '
        'LblRefrence
        '
        Me.LblRefrence.AutoSize = True
        Me.LblRefrence.Location = New System.Drawing.Point(10, 43)
        Me.LblRefrence.Name = "LblRefrence"
        Me.LblRefrence.Text = "کد حسابداری :"
        Me.TabPage3.Controls.Add(Me.LblRefrence)
        '
        'TxtRefrence
        '
        Me.TxtRefrence.Location = New System.Drawing.Point(110, 40)
        Me.TxtRefrence.Name = "TxtRefrence"
        Me.TxtRefrence.Size = New System.Drawing.Size(190, 21)
        Me.TxtRefrence.TabIndex = 2
        Me.TabPage3.Controls.Add(Me.TxtRefrence)
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.BackgroundColor = System.Drawing.Color.White
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_Id, Me.Cln_Nam, Me.Cln_refrence})
        Me.DGV.Location = New System.Drawing.Point(10, 80)
        Me.DGV.MultiSelect = False
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV.Size = New System.Drawing.Size(580, 300)
        Me.DGV.TabIndex = 20
        Me.TabPage3.Controls.Add(Me.DGV)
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
        Me.Cln_Nam.DataPropertyName = "Nam"
        Me.Cln_Nam.HeaderText = ItemCaption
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
        'TabControl1
        '
        '
        'TabPage2
        '
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Text = "گروه اصلی"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Text = ItemCaption
        Me.TabPage3.UseVisualStyleBackColor = True
        Me.Controls.Add(Me.TabControl1)
        '
        'BtnNew
        '
        Me.BtnNew.Location = New System.Drawing.Point(10, 445)
        Me.BtnNew.Name = "BtnNew"
        Me.BtnNew.Size = New System.Drawing.Size(100, 30)
        Me.BtnNew.TabIndex = 30
        Me.BtnNew.Text = "جدید (F2)"
        Me.BtnNew.UseVisualStyleBackColor = True
        Me.Controls.Add(Me.BtnNew)
        '
        'BtnEdit
        '
        Me.BtnEdit.Location = New System.Drawing.Point(120, 445)
        Me.BtnEdit.Name = "BtnEdit"
        Me.BtnEdit.Size = New System.Drawing.Size(100, 30)
        Me.BtnEdit.TabIndex = 31
        Me.BtnEdit.Text = "ویرایش (F3)"
        Me.BtnEdit.UseVisualStyleBackColor = True
        Me.Controls.Add(Me.BtnEdit)
        '
        'BtnSave
        '
        Me.BtnSave.Location = New System.Drawing.Point(230, 445)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(100, 30)
        Me.BtnSave.TabIndex = 32
        Me.BtnSave.Text = "ذخیره (F5)"
        Me.BtnSave.UseVisualStyleBackColor = True
        Me.Controls.Add(Me.BtnSave)
        '
        'BtnCancel
        '
        Me.BtnCancel.Location = New System.Drawing.Point(340, 445)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(100, 30)
        Me.BtnCancel.TabIndex = 33
        Me.BtnCancel.Text = "انصراف (Esc)"
        Me.BtnCancel.UseVisualStyleBackColor = True
        Me.Controls.Add(Me.BtnCancel)
        '
        'DefineGroupedItems
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(620, 490)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = FormCaption
        CType(Me.DGVOne, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblNamOne As System.Windows.Forms.Label
    Friend WithEvents LblRefrenceOne As System.Windows.Forms.Label
    Friend WithEvents Cln_IdOne As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_NamOne As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_refrenceOne As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LblNam As System.Windows.Forms.Label
    Friend WithEvents LblOne As System.Windows.Forms.Label
    Friend WithEvents LblRefrence As System.Windows.Forms.Label
    Friend WithEvents Cln_Id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Nam As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_refrence As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
