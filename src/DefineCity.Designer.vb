<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DefineCity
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
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.LblNamO = New System.Windows.Forms.Label()
        Me.TxtNamO = New System.Windows.Forms.TextBox()
        Me.DGVOstan = New System.Windows.Forms.DataGridView()
        Me.Cln_IdOstan = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_NamO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LblNamCI = New System.Windows.Forms.Label()
        Me.TxtNamCI = New System.Windows.Forms.TextBox()
        Me.LblOstanCity = New System.Windows.Forms.Label()
        Me.CmbOstanCity = New System.Windows.Forms.ComboBox()
        Me.DGVCity = New System.Windows.Forms.DataGridView()
        Me.Cln_IdCity = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_NamCI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_NamOCity = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LblNamP = New System.Windows.Forms.Label()
        Me.TxtNamP = New System.Windows.Forms.TextBox()
        Me.LblCityPart = New System.Windows.Forms.Label()
        Me.CmbCityPart = New System.Windows.Forms.ComboBox()
        Me.DGVPart = New System.Windows.Forms.DataGridView()
        Me.Cln_IdPart = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_NamP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_NamCIPart = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BtnNew = New System.Windows.Forms.Button()
        Me.BtnEdit = New System.Windows.Forms.Button()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnCancel = New System.Windows.Forms.Button()
        CType(Me.DGVOstan, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVCity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVPart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Location = New System.Drawing.Point(6, 6)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.RightToLeftLayout = True
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(608, 390)
        Me.TabControl1.TabIndex = 0
        '
        'LblNamO
        '
        Me.LblNamO.AutoSize = True
        Me.LblNamO.Location = New System.Drawing.Point(10, 13)
        Me.LblNamO.Name = "LblNamO"
        Me.LblNamO.Text = "نام استان :"
        Me.TabPage2.Controls.Add(Me.LblNamO)
        '
        'TxtNamO
        '
        Me.TxtNamO.Location = New System.Drawing.Point(110, 10)
        Me.TxtNamO.Name = "TxtNamO"
        Me.TxtNamO.Size = New System.Drawing.Size(190, 21)
        Me.TxtNamO.TabIndex = 0
        Me.TabPage2.Controls.Add(Me.TxtNamO)
        '
        'DGVOstan
        '
        Me.DGVOstan.AllowUserToAddRows = False
        Me.DGVOstan.AllowUserToDeleteRows = False
        Me.DGVOstan.BackgroundColor = System.Drawing.Color.White
        Me.DGVOstan.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVOstan.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_IdOstan, Me.Cln_NamO})
        Me.DGVOstan.Location = New System.Drawing.Point(10, 50)
        Me.DGVOstan.MultiSelect = False
        Me.DGVOstan.Name = "DGVOstan"
        Me.DGVOstan.ReadOnly = True
        Me.DGVOstan.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVOstan.Size = New System.Drawing.Size(580, 300)
        Me.DGVOstan.TabIndex = 20
        Me.TabPage2.Controls.Add(Me.DGVOstan)
        '
        'Cln_IdOstan
        '
        Me.Cln_IdOstan.DataPropertyName = "Id"
        Me.Cln_IdOstan.HeaderText = "کد"
        Me.Cln_IdOstan.Name = "Cln_IdOstan"
        Me.Cln_IdOstan.Width = 60
        '
        'Cln_NamO
        '
        Me.Cln_NamO.DataPropertyName = "NamO"
        Me.Cln_NamO.HeaderText = "استان"
        Me.Cln_NamO.Name = "Cln_NamO"
        Me.Cln_NamO.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        '
        'LblNamCI
        '
        Me.LblNamCI.AutoSize = True
        Me.LblNamCI.Location = New System.Drawing.Point(10, 13)
        Me.LblNamCI.Name = "LblNamCI"
        Me.LblNamCI.Text = "نام شهر :"
        Me.TabPage3.Controls.Add(Me.LblNamCI)
        '
        'TxtNamCI
        '
        Me.TxtNamCI.Location = New System.Drawing.Point(110, 10)
        Me.TxtNamCI.Name = "TxtNamCI"
        Me.TxtNamCI.Size = New System.Drawing.Size(190, 21)
        Me.TxtNamCI.TabIndex = 0
        Me.TabPage3.Controls.Add(Me.TxtNamCI)
        '
        'LblOstanCity
        '
        Me.LblOstanCity.AutoSize = True
        Me.LblOstanCity.Location = New System.Drawing.Point(310, 13)
        Me.LblOstanCity.Name = "LblOstanCity"
        Me.LblOstanCity.Text = "استان :"
        Me.TabPage3.Controls.Add(Me.LblOstanCity)
        '
        'CmbOstanCity
        '
        Me.CmbOstanCity.Location = New System.Drawing.Point(410, 10)
        Me.CmbOstanCity.Name = "CmbOstanCity"
        Me.CmbOstanCity.Size = New System.Drawing.Size(190, 21)
        Me.CmbOstanCity.TabIndex = 1
        Me.CmbOstanCity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TabPage3.Controls.Add(Me.CmbOstanCity)
        '
        'DGVCity
        '
        Me.DGVCity.AllowUserToAddRows = False
        Me.DGVCity.AllowUserToDeleteRows = False
        Me.DGVCity.BackgroundColor = System.Drawing.Color.White
        Me.DGVCity.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVCity.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_IdCity, Me.Cln_NamCI, Me.Cln_NamOCity})
        Me.DGVCity.Location = New System.Drawing.Point(10, 50)
        Me.DGVCity.MultiSelect = False
        Me.DGVCity.Name = "DGVCity"
        Me.DGVCity.ReadOnly = True
        Me.DGVCity.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVCity.Size = New System.Drawing.Size(580, 300)
        Me.DGVCity.TabIndex = 20
        Me.TabPage3.Controls.Add(Me.DGVCity)
        '
        'Cln_IdCity
        '
        Me.Cln_IdCity.DataPropertyName = "Id"
        Me.Cln_IdCity.HeaderText = "کد"
        Me.Cln_IdCity.Name = "Cln_IdCity"
        Me.Cln_IdCity.Width = 60
        '
        'Cln_NamCI
        '
        Me.Cln_NamCI.DataPropertyName = "NamCI"
        Me.Cln_NamCI.HeaderText = "شهر"
        Me.Cln_NamCI.Name = "Cln_NamCI"
        Me.Cln_NamCI.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        '
        'Cln_NamOCity
        '
        Me.Cln_NamOCity.DataPropertyName = "NamO"
        Me.Cln_NamOCity.HeaderText = "استان"
        Me.Cln_NamOCity.Name = "Cln_NamOCity"
        Me.Cln_NamOCity.Width = 120
        '
        'LblNamP
        '
        Me.LblNamP.AutoSize = True
        Me.LblNamP.Location = New System.Drawing.Point(10, 13)
        Me.LblNamP.Name = "LblNamP"
        Me.LblNamP.Text = "نام منطقه :"
        Me.TabPage4.Controls.Add(Me.LblNamP)
        '
        'TxtNamP
        '
        Me.TxtNamP.Location = New System.Drawing.Point(110, 10)
        Me.TxtNamP.Name = "TxtNamP"
        Me.TxtNamP.Size = New System.Drawing.Size(190, 21)
        Me.TxtNamP.TabIndex = 0
        Me.TabPage4.Controls.Add(Me.TxtNamP)
        '
        'LblCityPart
        '
        Me.LblCityPart.AutoSize = True
        Me.LblCityPart.Location = New System.Drawing.Point(310, 13)
        Me.LblCityPart.Name = "LblCityPart"
        Me.LblCityPart.Text = "شهر :"
        Me.TabPage4.Controls.Add(Me.LblCityPart)
        '
        'CmbCityPart
        '
        Me.CmbCityPart.Location = New System.Drawing.Point(410, 10)
        Me.CmbCityPart.Name = "CmbCityPart"
        Me.CmbCityPart.Size = New System.Drawing.Size(190, 21)
        Me.CmbCityPart.TabIndex = 1
        Me.CmbCityPart.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TabPage4.Controls.Add(Me.CmbCityPart)
        '
        'DGVPart
        '
        Me.DGVPart.AllowUserToAddRows = False
        Me.DGVPart.AllowUserToDeleteRows = False
        Me.DGVPart.BackgroundColor = System.Drawing.Color.White
        Me.DGVPart.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVPart.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_IdPart, Me.Cln_NamP, Me.Cln_NamCIPart})
        Me.DGVPart.Location = New System.Drawing.Point(10, 50)
        Me.DGVPart.MultiSelect = False
        Me.DGVPart.Name = "DGVPart"
        Me.DGVPart.ReadOnly = True
        Me.DGVPart.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVPart.Size = New System.Drawing.Size(580, 300)
        Me.DGVPart.TabIndex = 20
        Me.TabPage4.Controls.Add(Me.DGVPart)
        '
        'Cln_IdPart
        '
        Me.Cln_IdPart.DataPropertyName = "Id"
        Me.Cln_IdPart.HeaderText = "کد"
        Me.Cln_IdPart.Name = "Cln_IdPart"
        Me.Cln_IdPart.Width = 60
        '
        'Cln_NamP
        '
        Me.Cln_NamP.DataPropertyName = "NamP"
        Me.Cln_NamP.HeaderText = "منطقه"
        Me.Cln_NamP.Name = "Cln_NamP"
        Me.Cln_NamP.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        '
        'Cln_NamCIPart
        '
        Me.Cln_NamCIPart.DataPropertyName = "NamCI"
        Me.Cln_NamCIPart.HeaderText = "استان / شهر"
        Me.Cln_NamCIPart.Name = "Cln_NamCIPart"
        Me.Cln_NamCIPart.Width = 160
        '
        'TabControl1
        '
        '
        'TabPage2
        '
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Text = "استان"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Text = "شهر"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'TabPage4
        '
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Text = "منطقه"
        Me.TabPage4.UseVisualStyleBackColor = True
        Me.Controls.Add(Me.TabControl1)
        '
        'BtnNew
        '
        Me.BtnNew.Location = New System.Drawing.Point(10, 415)
        Me.BtnNew.Name = "BtnNew"
        Me.BtnNew.Size = New System.Drawing.Size(100, 30)
        Me.BtnNew.TabIndex = 30
        Me.BtnNew.Text = "جدید (F2)"
        Me.BtnNew.UseVisualStyleBackColor = True
        Me.Controls.Add(Me.BtnNew)
        '
        'BtnEdit
        '
        Me.BtnEdit.Location = New System.Drawing.Point(120, 415)
        Me.BtnEdit.Name = "BtnEdit"
        Me.BtnEdit.Size = New System.Drawing.Size(100, 30)
        Me.BtnEdit.TabIndex = 31
        Me.BtnEdit.Text = "ویرایش (F3)"
        Me.BtnEdit.UseVisualStyleBackColor = True
        Me.Controls.Add(Me.BtnEdit)
        '
        'BtnSave
        '
        Me.BtnSave.Location = New System.Drawing.Point(230, 415)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(100, 30)
        Me.BtnSave.TabIndex = 32
        Me.BtnSave.Text = "ذخیره (F5)"
        Me.BtnSave.UseVisualStyleBackColor = True
        Me.Controls.Add(Me.BtnSave)
        '
        'BtnCancel
        '
        Me.BtnCancel.Location = New System.Drawing.Point(340, 415)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(100, 30)
        Me.BtnCancel.TabIndex = 33
        Me.BtnCancel.Text = "انصراف (Esc)"
        Me.BtnCancel.UseVisualStyleBackColor = True
        Me.Controls.Add(Me.BtnCancel)
        '
        'DefineCity
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(620, 460)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "DefineCity"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "تعریف مناطق"
        CType(Me.DGVOstan, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVCity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVPart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents LblNamO As System.Windows.Forms.Label
    Friend WithEvents TxtNamO As System.Windows.Forms.TextBox
    Friend WithEvents DGVOstan As System.Windows.Forms.DataGridView
    Friend WithEvents Cln_IdOstan As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_NamO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LblNamCI As System.Windows.Forms.Label
    Friend WithEvents TxtNamCI As System.Windows.Forms.TextBox
    Friend WithEvents LblOstanCity As System.Windows.Forms.Label
    Friend WithEvents CmbOstanCity As System.Windows.Forms.ComboBox
    Friend WithEvents DGVCity As System.Windows.Forms.DataGridView
    Friend WithEvents Cln_IdCity As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_NamCI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_NamOCity As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LblNamP As System.Windows.Forms.Label
    Friend WithEvents TxtNamP As System.Windows.Forms.TextBox
    Friend WithEvents LblCityPart As System.Windows.Forms.Label
    Friend WithEvents CmbCityPart As System.Windows.Forms.ComboBox
    Friend WithEvents DGVPart As System.Windows.Forms.DataGridView
    Friend WithEvents Cln_IdPart As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_NamP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_NamCIPart As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BtnNew As System.Windows.Forms.Button
    Friend WithEvents BtnEdit As System.Windows.Forms.Button
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
End Class
