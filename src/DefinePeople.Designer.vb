<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DefinePeople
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
        Me.LblGroup = New System.Windows.Forms.Label()
        Me.CmbGroup = New System.Windows.Forms.ComboBox()
        Me.LblTell1 = New System.Windows.Forms.Label()
        Me.TxtTell1 = New System.Windows.Forms.TextBox()
        Me.LblTell2 = New System.Windows.Forms.Label()
        Me.TxtTell2 = New System.Windows.Forms.TextBox()
        Me.LblFax = New System.Windows.Forms.Label()
        Me.TxtFax = New System.Windows.Forms.TextBox()
        Me.LblPostalCode = New System.Windows.Forms.Label()
        Me.TxtPostalCode = New System.Windows.Forms.TextBox()
        Me.LblMelliCode = New System.Windows.Forms.Label()
        Me.TxtMelliCode = New System.Windows.Forms.TextBox()
        Me.LblEconomicCode = New System.Windows.Forms.Label()
        Me.TxtEconomicCode = New System.Windows.Forms.TextBox()
        Me.LblMCode = New System.Windows.Forms.Label()
        Me.TxtMCode = New System.Windows.Forms.TextBox()
        Me.LblRefrence = New System.Windows.Forms.Label()
        Me.TxtRefrence = New System.Windows.Forms.TextBox()
        Me.LblOstan = New System.Windows.Forms.Label()
        Me.CmbOstan = New System.Windows.Forms.ComboBox()
        Me.LblCity = New System.Windows.Forms.Label()
        Me.CmbCity = New System.Windows.Forms.ComboBox()
        Me.LblPart = New System.Windows.Forms.Label()
        Me.CmbPart = New System.Windows.Forms.ComboBox()
        Me.LblAddress = New System.Windows.Forms.Label()
        Me.TxtAddress = New System.Windows.Forms.TextBox()
        Me.ChkBuyer = New System.Windows.Forms.CheckBox()
        Me.ChkSeller = New System.Windows.Forms.CheckBox()
        Me.ChkOther = New System.Windows.Forms.CheckBox()
        Me.ChkActiv = New System.Windows.Forms.CheckBox()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.Cln_Id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Nam = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Tell1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Tell2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_refrence = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BtnNew = New System.Windows.Forms.Button()
        Me.BtnEdit = New System.Windows.Forms.Button()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.BtnRelation = New System.Windows.Forms.Button()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LblNam
        '
        Me.LblNam.AutoSize = True
        Me.LblNam.Location = New System.Drawing.Point(10, 13)
        Me.LblNam.Name = "LblNam"
        Me.LblNam.Text = "نام طرف حساب :"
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
        'LblGroup
        '
        Me.LblGroup.AutoSize = True
        Me.LblGroup.Location = New System.Drawing.Point(310, 13)
        Me.LblGroup.Name = "LblGroup"
        Me.LblGroup.Text = "گروه :"
        Me.Controls.Add(Me.LblGroup)
        '
        'CmbGroup
        '
        Me.CmbGroup.Location = New System.Drawing.Point(410, 10)
        Me.CmbGroup.Name = "CmbGroup"
        Me.CmbGroup.Size = New System.Drawing.Size(190, 21)
        Me.CmbGroup.TabIndex = 1
        Me.CmbGroup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Controls.Add(Me.CmbGroup)
        '
        'LblTell1
        '
        Me.LblTell1.AutoSize = True
        Me.LblTell1.Location = New System.Drawing.Point(10, 43)
        Me.LblTell1.Name = "LblTell1"
        Me.LblTell1.Text = "تلفن :"
        Me.Controls.Add(Me.LblTell1)
        '
        'TxtTell1
        '
        Me.TxtTell1.Location = New System.Drawing.Point(110, 40)
        Me.TxtTell1.Name = "TxtTell1"
        Me.TxtTell1.Size = New System.Drawing.Size(190, 21)
        Me.TxtTell1.TabIndex = 2
        Me.Controls.Add(Me.TxtTell1)
        '
        'LblTell2
        '
        Me.LblTell2.AutoSize = True
        Me.LblTell2.Location = New System.Drawing.Point(310, 43)
        Me.LblTell2.Name = "LblTell2"
        Me.LblTell2.Text = "موبایل :"
        Me.Controls.Add(Me.LblTell2)
        '
        'TxtTell2
        '
        Me.TxtTell2.Location = New System.Drawing.Point(410, 40)
        Me.TxtTell2.Name = "TxtTell2"
        Me.TxtTell2.Size = New System.Drawing.Size(190, 21)
        Me.TxtTell2.TabIndex = 3
        Me.Controls.Add(Me.TxtTell2)
        '
        'LblFax
        '
        Me.LblFax.AutoSize = True
        Me.LblFax.Location = New System.Drawing.Point(10, 73)
        Me.LblFax.Name = "LblFax"
        Me.LblFax.Text = "فکس :"
        Me.Controls.Add(Me.LblFax)
        '
        'TxtFax
        '
        Me.TxtFax.Location = New System.Drawing.Point(110, 70)
        Me.TxtFax.Name = "TxtFax"
        Me.TxtFax.Size = New System.Drawing.Size(190, 21)
        Me.TxtFax.TabIndex = 4
        Me.Controls.Add(Me.TxtFax)
        '
        'LblPostalCode
        '
        Me.LblPostalCode.AutoSize = True
        Me.LblPostalCode.Location = New System.Drawing.Point(310, 73)
        Me.LblPostalCode.Name = "LblPostalCode"
        Me.LblPostalCode.Text = "کد پستی :"
        Me.Controls.Add(Me.LblPostalCode)
        '
        'TxtPostalCode
        '
        Me.TxtPostalCode.Location = New System.Drawing.Point(410, 70)
        Me.TxtPostalCode.Name = "TxtPostalCode"
        Me.TxtPostalCode.Size = New System.Drawing.Size(190, 21)
        Me.TxtPostalCode.TabIndex = 5
        Me.Controls.Add(Me.TxtPostalCode)
        '
        'LblMelliCode
        '
        Me.LblMelliCode.AutoSize = True
        Me.LblMelliCode.Location = New System.Drawing.Point(10, 103)
        Me.LblMelliCode.Name = "LblMelliCode"
        Me.LblMelliCode.Text = "کد ملی :"
        Me.Controls.Add(Me.LblMelliCode)
        '
        'TxtMelliCode
        '
        Me.TxtMelliCode.Location = New System.Drawing.Point(110, 100)
        Me.TxtMelliCode.Name = "TxtMelliCode"
        Me.TxtMelliCode.Size = New System.Drawing.Size(190, 21)
        Me.TxtMelliCode.TabIndex = 6
        Me.Controls.Add(Me.TxtMelliCode)
        '
        'LblEconomicCode
        '
        Me.LblEconomicCode.AutoSize = True
        Me.LblEconomicCode.Location = New System.Drawing.Point(310, 103)
        Me.LblEconomicCode.Name = "LblEconomicCode"
        Me.LblEconomicCode.Text = "کد اقتصادی :"
        Me.Controls.Add(Me.LblEconomicCode)
        '
        'TxtEconomicCode
        '
        Me.TxtEconomicCode.Location = New System.Drawing.Point(410, 100)
        Me.TxtEconomicCode.Name = "TxtEconomicCode"
        Me.TxtEconomicCode.Size = New System.Drawing.Size(190, 21)
        Me.TxtEconomicCode.TabIndex = 7
        Me.Controls.Add(Me.TxtEconomicCode)
        '
        'LblMCode
        '
        Me.LblMCode.AutoSize = True
        Me.LblMCode.Location = New System.Drawing.Point(10, 133)
        Me.LblMCode.Name = "LblMCode"
        Me.LblMCode.Text = "کد دستی :"
        Me.Controls.Add(Me.LblMCode)
        '
        'TxtMCode
        '
        Me.TxtMCode.Location = New System.Drawing.Point(110, 130)
        Me.TxtMCode.Name = "TxtMCode"
        Me.TxtMCode.Size = New System.Drawing.Size(190, 21)
        Me.TxtMCode.TabIndex = 8
        Me.Controls.Add(Me.TxtMCode)
        '
        'LblRefrence
        '
        Me.LblRefrence.AutoSize = True
        Me.LblRefrence.Location = New System.Drawing.Point(310, 133)
        Me.LblRefrence.Name = "LblRefrence"
        Me.LblRefrence.Text = "کد حسابداری :"
        Me.Controls.Add(Me.LblRefrence)
        '
        'TxtRefrence
        '
        Me.TxtRefrence.Location = New System.Drawing.Point(410, 130)
        Me.TxtRefrence.Name = "TxtRefrence"
        Me.TxtRefrence.Size = New System.Drawing.Size(190, 21)
        Me.TxtRefrence.TabIndex = 9
        Me.Controls.Add(Me.TxtRefrence)
        '
        'LblOstan
        '
        Me.LblOstan.AutoSize = True
        Me.LblOstan.Location = New System.Drawing.Point(10, 163)
        Me.LblOstan.Name = "LblOstan"
        Me.LblOstan.Text = "استان :"
        Me.Controls.Add(Me.LblOstan)
        '
        'CmbOstan
        '
        Me.CmbOstan.Location = New System.Drawing.Point(110, 160)
        Me.CmbOstan.Name = "CmbOstan"
        Me.CmbOstan.Size = New System.Drawing.Size(190, 21)
        Me.CmbOstan.TabIndex = 10
        Me.CmbOstan.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Controls.Add(Me.CmbOstan)
        '
        'LblCity
        '
        Me.LblCity.AutoSize = True
        Me.LblCity.Location = New System.Drawing.Point(310, 163)
        Me.LblCity.Name = "LblCity"
        Me.LblCity.Text = "شهر :"
        Me.Controls.Add(Me.LblCity)
        '
        'CmbCity
        '
        Me.CmbCity.Location = New System.Drawing.Point(410, 160)
        Me.CmbCity.Name = "CmbCity"
        Me.CmbCity.Size = New System.Drawing.Size(190, 21)
        Me.CmbCity.TabIndex = 11
        Me.CmbCity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Controls.Add(Me.CmbCity)
        '
        'LblPart
        '
        Me.LblPart.AutoSize = True
        Me.LblPart.Location = New System.Drawing.Point(10, 193)
        Me.LblPart.Name = "LblPart"
        Me.LblPart.Text = "منطقه :"
        Me.Controls.Add(Me.LblPart)
        '
        'CmbPart
        '
        Me.CmbPart.Location = New System.Drawing.Point(110, 190)
        Me.CmbPart.Name = "CmbPart"
        Me.CmbPart.Size = New System.Drawing.Size(190, 21)
        Me.CmbPart.TabIndex = 12
        Me.CmbPart.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Controls.Add(Me.CmbPart)
        '
        'LblAddress
        '
        Me.LblAddress.AutoSize = True
        Me.LblAddress.Location = New System.Drawing.Point(310, 193)
        Me.LblAddress.Name = "LblAddress"
        Me.LblAddress.Text = "آدرس :"
        Me.Controls.Add(Me.LblAddress)
        '
        'TxtAddress
        '
        Me.TxtAddress.Location = New System.Drawing.Point(410, 190)
        Me.TxtAddress.Name = "TxtAddress"
        Me.TxtAddress.Size = New System.Drawing.Size(190, 21)
        Me.TxtAddress.TabIndex = 13
        Me.Controls.Add(Me.TxtAddress)
        '
        'ChkBuyer
        '
        Me.ChkBuyer.Location = New System.Drawing.Point(10, 220)
        Me.ChkBuyer.Name = "ChkBuyer"
        Me.ChkBuyer.Size = New System.Drawing.Size(280, 21)
        Me.ChkBuyer.TabIndex = 14
        Me.ChkBuyer.Text = "خریدار"
        Me.Controls.Add(Me.ChkBuyer)
        '
        'ChkSeller
        '
        Me.ChkSeller.Location = New System.Drawing.Point(310, 220)
        Me.ChkSeller.Name = "ChkSeller"
        Me.ChkSeller.Size = New System.Drawing.Size(280, 21)
        Me.ChkSeller.TabIndex = 15
        Me.ChkSeller.Text = "فروشنده"
        Me.Controls.Add(Me.ChkSeller)
        '
        'ChkOther
        '
        Me.ChkOther.Location = New System.Drawing.Point(10, 250)
        Me.ChkOther.Name = "ChkOther"
        Me.ChkOther.Size = New System.Drawing.Size(280, 21)
        Me.ChkOther.TabIndex = 16
        Me.ChkOther.Text = "سایر"
        Me.Controls.Add(Me.ChkOther)
        '
        'ChkActiv
        '
        Me.ChkActiv.Location = New System.Drawing.Point(310, 250)
        Me.ChkActiv.Name = "ChkActiv"
        Me.ChkActiv.Size = New System.Drawing.Size(280, 21)
        Me.ChkActiv.TabIndex = 17
        Me.ChkActiv.Text = "فعال"
        Me.Controls.Add(Me.ChkActiv)
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.BackgroundColor = System.Drawing.Color.White
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_Id, Me.Cln_Nam, Me.Cln_Tell1, Me.Cln_Tell2, Me.Cln_refrence})
        Me.DGV.Location = New System.Drawing.Point(10, 290)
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
        Me.Cln_Nam.DataPropertyName = "Nam"
        Me.Cln_Nam.HeaderText = "نام طرف حساب"
        Me.Cln_Nam.Name = "Cln_Nam"
        Me.Cln_Nam.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        '
        'Cln_Tell1
        '
        Me.Cln_Tell1.DataPropertyName = "Tell1"
        Me.Cln_Tell1.HeaderText = "تلفن"
        Me.Cln_Tell1.Name = "Cln_Tell1"
        Me.Cln_Tell1.Width = 90
        '
        'Cln_Tell2
        '
        Me.Cln_Tell2.DataPropertyName = "Tell2"
        Me.Cln_Tell2.HeaderText = "موبایل"
        Me.Cln_Tell2.Name = "Cln_Tell2"
        Me.Cln_Tell2.Width = 90
        '
        'Cln_refrence
        '
        Me.Cln_refrence.DataPropertyName = "refrence"
        Me.Cln_refrence.HeaderText = "کد حسابداری"
        Me.Cln_refrence.Name = "Cln_refrence"
        Me.Cln_refrence.Width = 90
        '
        'BtnNew
        '
        Me.BtnNew.Location = New System.Drawing.Point(10, 615)
        Me.BtnNew.Name = "BtnNew"
        Me.BtnNew.Size = New System.Drawing.Size(100, 30)
        Me.BtnNew.TabIndex = 30
        Me.BtnNew.Text = "جدید (F2)"
        Me.BtnNew.UseVisualStyleBackColor = True
        Me.Controls.Add(Me.BtnNew)
        '
        'BtnEdit
        '
        Me.BtnEdit.Location = New System.Drawing.Point(120, 615)
        Me.BtnEdit.Name = "BtnEdit"
        Me.BtnEdit.Size = New System.Drawing.Size(100, 30)
        Me.BtnEdit.TabIndex = 31
        Me.BtnEdit.Text = "ویرایش (F3)"
        Me.BtnEdit.UseVisualStyleBackColor = True
        Me.Controls.Add(Me.BtnEdit)
        '
        'BtnSave
        '
        Me.BtnSave.Location = New System.Drawing.Point(230, 615)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(100, 30)
        Me.BtnSave.TabIndex = 32
        Me.BtnSave.Text = "ذخیره (F5)"
        Me.BtnSave.UseVisualStyleBackColor = True
        Me.Controls.Add(Me.BtnSave)
        '
        'BtnCancel
        '
        Me.BtnCancel.Location = New System.Drawing.Point(340, 615)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(100, 30)
        Me.BtnCancel.TabIndex = 33
        Me.BtnCancel.Text = "انصراف (Esc)"
        Me.BtnCancel.UseVisualStyleBackColor = True
        Me.Controls.Add(Me.BtnCancel)
        '
        'BtnRelation
        '
        Me.BtnRelation.Location = New System.Drawing.Point(450, 615)
        Me.BtnRelation.Name = "BtnRelation"
        Me.BtnRelation.Size = New System.Drawing.Size(100, 30)
        Me.BtnRelation.TabIndex = 34
        Me.BtnRelation.Text = "روابط"
        Me.BtnRelation.UseVisualStyleBackColor = True
        Me.Controls.Add(Me.BtnRelation)
        '
        'DefinePeople
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(620, 660)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "DefinePeople"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "تعریف طرف حساب"
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblNam As System.Windows.Forms.Label
    Friend WithEvents TxtNam As System.Windows.Forms.TextBox
    Friend WithEvents LblGroup As System.Windows.Forms.Label
    Friend WithEvents CmbGroup As System.Windows.Forms.ComboBox
    Friend WithEvents LblTell1 As System.Windows.Forms.Label
    Friend WithEvents TxtTell1 As System.Windows.Forms.TextBox
    Friend WithEvents LblTell2 As System.Windows.Forms.Label
    Friend WithEvents TxtTell2 As System.Windows.Forms.TextBox
    Friend WithEvents LblFax As System.Windows.Forms.Label
    Friend WithEvents TxtFax As System.Windows.Forms.TextBox
    Friend WithEvents LblPostalCode As System.Windows.Forms.Label
    Friend WithEvents TxtPostalCode As System.Windows.Forms.TextBox
    Friend WithEvents LblMelliCode As System.Windows.Forms.Label
    Friend WithEvents TxtMelliCode As System.Windows.Forms.TextBox
    Friend WithEvents LblEconomicCode As System.Windows.Forms.Label
    Friend WithEvents TxtEconomicCode As System.Windows.Forms.TextBox
    Friend WithEvents LblMCode As System.Windows.Forms.Label
    Friend WithEvents TxtMCode As System.Windows.Forms.TextBox
    Friend WithEvents LblRefrence As System.Windows.Forms.Label
    Friend WithEvents TxtRefrence As System.Windows.Forms.TextBox
    Friend WithEvents LblOstan As System.Windows.Forms.Label
    Friend WithEvents CmbOstan As System.Windows.Forms.ComboBox
    Friend WithEvents LblCity As System.Windows.Forms.Label
    Friend WithEvents CmbCity As System.Windows.Forms.ComboBox
    Friend WithEvents LblPart As System.Windows.Forms.Label
    Friend WithEvents CmbPart As System.Windows.Forms.ComboBox
    Friend WithEvents LblAddress As System.Windows.Forms.Label
    Friend WithEvents TxtAddress As System.Windows.Forms.TextBox
    Friend WithEvents ChkBuyer As System.Windows.Forms.CheckBox
    Friend WithEvents ChkSeller As System.Windows.Forms.CheckBox
    Friend WithEvents ChkOther As System.Windows.Forms.CheckBox
    Friend WithEvents ChkActiv As System.Windows.Forms.CheckBox
    Friend WithEvents Cln_Id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Nam As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Tell1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Tell2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_refrence As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BtnRelation As System.Windows.Forms.Button
End Class
