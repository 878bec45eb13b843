<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAttributePeople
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
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.Cln_Id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Manualcode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_NamA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Active = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtManualcode = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtNamA = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtDate1 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtDate2 = New System.Windows.Forms.TextBox()
        Me.ChkActive = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.DGVValue = New System.Windows.Forms.DataGridView()
        Me.Cln_IdV = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_NamV = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BtnNew = New System.Windows.Forms.Button()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnDelete = New System.Windows.Forms.Button()
        Me.BtnExit = New System.Windows.Forms.Button()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVValue, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DGV
        '
        Me.DGV.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.BackgroundColor = System.Drawing.Color.White
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_Id, Me.Cln_Manualcode, Me.Cln_NamA, Me.Cln_Active})
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV.MultiSelect = False
        Me.DGV.Location = New System.Drawing.Point(12, 12)
        Me.DGV.Name = "DGV"
        Me.DGV.Size = New System.Drawing.Size(300, 400)
        Me.DGV.TabIndex = 0
        Me.DGV.ReadOnly = True
        Me.DGV.RowHeadersVisible = False
        '
        'Cln_Id
        '
        Me.Cln_Id.DataPropertyName = "Id"
        Me.Cln_Id.HeaderText = "کد"
        Me.Cln_Id.Name = "Cln_Id"
        Me.Cln_Id.Visible = False
        '
        'Cln_Manualcode
        '
        Me.Cln_Manualcode.DataPropertyName = "Manualcode"
        Me.Cln_Manualcode.HeaderText = "کد"
        Me.Cln_Manualcode.Name = "Cln_Manualcode"
        Me.Cln_Manualcode.Width = 60
        '
        'Cln_NamA
        '
        Me.Cln_NamA.DataPropertyName = "NamA"
        Me.Cln_NamA.HeaderText = "عنوان"
        Me.Cln_NamA.Name = "Cln_NamA"
        Me.Cln_NamA.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        '
        'Cln_Active
        '
        Me.Cln_Active.DataPropertyName = "Active"
        Me.Cln_Active.HeaderText = "فعال"
        Me.Cln_Active.Name = "Cln_Active"
        Me.Cln_Active.Width = 40
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(640, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.AutoSize = True
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "کد :"
        '
        'TxtManualcode
        '
        Me.TxtManualcode.Location = New System.Drawing.Point(530, 12)
        Me.TxtManualcode.Name = "TxtManualcode"
        Me.TxtManualcode.Size = New System.Drawing.Size(100, 21)
        Me.TxtManualcode.TabIndex = 2
        Me.TxtManualcode.Text = ""
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(640, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.AutoSize = True
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "عنوان :"
        '
        'TxtNamA
        '
        Me.TxtNamA.Location = New System.Drawing.Point(330, 39)
        Me.TxtNamA.Name = "TxtNamA"
        Me.TxtNamA.Size = New System.Drawing.Size(300, 21)
        Me.TxtNamA.TabIndex = 4
        Me.TxtNamA.Text = ""
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(630, 69)
        Me.Label3.Name = "Label3"
        Me.Label3.AutoSize = True
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "از تاریخ :"
        '
        'TxtDate1
        '
        Me.TxtDate1.Location = New System.Drawing.Point(530, 66)
        Me.TxtDate1.Name = "TxtDate1"
        Me.TxtDate1.Size = New System.Drawing.Size(100, 21)
        Me.TxtDate1.TabIndex = 6
        Me.TxtDate1.Text = ""
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(470, 69)
        Me.Label4.Name = "Label4"
        Me.Label4.AutoSize = True
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "تا تاریخ :"
        '
        'TxtDate2
        '
        Me.TxtDate2.Location = New System.Drawing.Point(370, 66)
        Me.TxtDate2.Name = "TxtDate2"
        Me.TxtDate2.Size = New System.Drawing.Size(95, 21)
        Me.TxtDate2.TabIndex = 8
        Me.TxtDate2.Text = ""
        '
        'ChkActive
        '
        Me.ChkActive.Location = New System.Drawing.Point(330, 68)
        Me.ChkActive.Name = "ChkActive"
        Me.ChkActive.AutoSize = True
        Me.ChkActive.TabIndex = 9
        Me.ChkActive.Text = "فعال"
        Me.ChkActive.UseVisualStyleBackColor = True
        Me.ChkActive.Checked = True
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(630, 96)
        Me.Label5.Name = "Label5"
        Me.Label5.AutoSize = True
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "مقادیر :"
        '
        'DGVValue
        '
        Me.DGVValue.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVValue.AllowUserToAddRows = False
        Me.DGVValue.AllowUserToDeleteRows = False
        Me.DGVValue.BackgroundColor = System.Drawing.Color.White
        Me.DGVValue.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVValue.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_IdV, Me.Cln_NamV})
        Me.DGVValue.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVValue.MultiSelect = False
        Me.DGVValue.Location = New System.Drawing.Point(330, 116)
        Me.DGVValue.Name = "DGVValue"
        Me.DGVValue.Size = New System.Drawing.Size(358, 296)
        Me.DGVValue.TabIndex = 11
        Me.DGVValue.AllowUserToAddRows = True
        Me.DGVValue.AllowUserToDeleteRows = True
        Me.DGVValue.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        '
        'Cln_IdV
        '
        Me.Cln_IdV.HeaderText = ""
        Me.Cln_IdV.Name = "Cln_IdV"
        Me.Cln_IdV.Visible = False
        '
        'Cln_NamV
        '
        Me.Cln_NamV.HeaderText = "مقدار"
        Me.Cln_NamV.Name = "Cln_NamV"
        Me.Cln_NamV.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        '
        'BtnNew
        '
        Me.BtnNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnNew.Location = New System.Drawing.Point(598, 422)
        Me.BtnNew.Name = "BtnNew"
        Me.BtnNew.Size = New System.Drawing.Size(90, 28)
        Me.BtnNew.TabIndex = 12
        Me.BtnNew.Text = "جدید"
        Me.BtnNew.UseVisualStyleBackColor = True
        '
        'BtnSave
        '
        Me.BtnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSave.Location = New System.Drawing.Point(502, 422)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(90, 28)
        Me.BtnSave.TabIndex = 13
        Me.BtnSave.Text = "ذخیره"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'BtnDelete
        '
        Me.BtnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnDelete.Location = New System.Drawing.Point(406, 422)
        Me.BtnDelete.Name = "BtnDelete"
        Me.BtnDelete.Size = New System.Drawing.Size(90, 28)
        Me.BtnDelete.TabIndex = 14
        Me.BtnDelete.Text = "حذف"
        Me.BtnDelete.UseVisualStyleBackColor = True
        '
        'BtnExit
        '
        Me.BtnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnExit.Location = New System.Drawing.Point(12, 422)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(90, 28)
        Me.BtnExit.TabIndex = 15
        Me.BtnExit.Text = "خروج"
        Me.BtnExit.UseVisualStyleBackColor = True
        '
        'FrmAttributePeople
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(700, 460)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.BtnDelete)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.BtnNew)
        Me.Controls.Add(Me.DGVValue)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.ChkActive)
        Me.Controls.Add(Me.TxtDate2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TxtDate1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TxtNamA)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TxtManualcode)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.DGV)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Name = "FrmAttributePeople"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "تعریف پروفایل مشتریان"
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVValue, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents Cln_Id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Manualcode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_NamA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Active As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtManualcode As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtNamA As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtDate1 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtDate2 As System.Windows.Forms.TextBox
    Friend WithEvents ChkActive As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents DGVValue As System.Windows.Forms.DataGridView
    Friend WithEvents Cln_IdV As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_NamV As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BtnNew As System.Windows.Forms.Button
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents BtnDelete As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
End Class
