<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Kala_Anbar_List_M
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
        Me.TxtSearch = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ChkAll = New System.Windows.Forms.CheckBox()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.BtnOk = New System.Windows.Forms.Button()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.BtnSetting = New System.Windows.Forms.Button()
        Me.TxtStateShowKala = New System.Windows.Forms.TextBox()
        Me.Cln_Select = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Cln_Id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_IdManual = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Nam = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_OneGroup = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_TwoGroup = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_NamAnbar = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_KolCount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_JozCount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Batch = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_ShamsiExp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_MiladiExp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Barcode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_SmallCost = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_BigCost = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_EndCost = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_LatestBuyFe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_DkJoz = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Cashing = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_DescribKala = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(940, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "جستجو :"
        '
        'TxtSearch
        '
        Me.TxtSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtSearch.Location = New System.Drawing.Point(700, 12)
        Me.TxtSearch.Name = "TxtSearch"
        Me.TxtSearch.Size = New System.Drawing.Size(230, 21)
        Me.TxtSearch.TabIndex = 0
        '
        'ChkAll
        '
        Me.ChkAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkAll.AutoSize = True
        Me.ChkAll.Location = New System.Drawing.Point(600, 14)
        Me.ChkAll.Name = "ChkAll"
        Me.ChkAll.Text = "انتخاب همه"
        Me.ChkAll.Visible = False
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV.BackgroundColor = System.Drawing.Color.White
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_Select, Me.Cln_Id, Me.Cln_IdManual, Me.Cln_Nam, Me.Cln_OneGroup, Me.Cln_TwoGroup, Me.Cln_NamAnbar, Me.Cln_KolCount, Me.Cln_JozCount, Me.Cln_Batch, Me.Cln_ShamsiExp, Me.Cln_MiladiExp, Me.Cln_Barcode, Me.Cln_SmallCost, Me.Cln_BigCost, Me.Cln_EndCost, Me.Cln_LatestBuyFe, Me.Cln_DkJoz, Me.Cln_Cashing, Me.Cln_DescribKala})
        Me.DGV.Location = New System.Drawing.Point(12, 42)
        Me.DGV.MultiSelect = False
        Me.DGV.Name = "DGV"
        Me.DGV.RowHeadersVisible = False
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV.Size = New System.Drawing.Size(976, 388)
        Me.DGV.TabIndex = 1
        '
        'Cln_Select
        '
        Me.Cln_Select.DataPropertyName = "Sel"
        Me.Cln_Select.HeaderText = "انتخاب"
        Me.Cln_Select.Name = "Cln_Select"
        Me.Cln_Select.Width = 45
        Me.Cln_Select.Visible = False
        '
        'Cln_Id
        '
        Me.Cln_Id.DataPropertyName = "Id"
        Me.Cln_Id.HeaderText = "کد"
        Me.Cln_Id.Name = "Cln_Id"
        Me.Cln_Id.ReadOnly = True
        Me.Cln_Id.Width = 60
        '
        'Cln_IdManual
        '
        Me.Cln_IdManual.DataPropertyName = "IdManual"
        Me.Cln_IdManual.HeaderText = "کد دستی"
        Me.Cln_IdManual.Name = "Cln_IdManual"
        Me.Cln_IdManual.ReadOnly = True
        Me.Cln_IdManual.Width = 70
        '
        'Cln_Nam
        '
        Me.Cln_Nam.DataPropertyName = "Nam"
        Me.Cln_Nam.HeaderText = "نام کالا"
        Me.Cln_Nam.Name = "Cln_Nam"
        Me.Cln_Nam.ReadOnly = True
        Me.Cln_Nam.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        '
        'Cln_OneGroup
        '
        Me.Cln_OneGroup.DataPropertyName = "NamOne"
        Me.Cln_OneGroup.HeaderText = "گروه اصلی"
        Me.Cln_OneGroup.Name = "Cln_OneGroup"
        Me.Cln_OneGroup.ReadOnly = True
        Me.Cln_OneGroup.Width = 100
        '
        'Cln_TwoGroup
        '
        Me.Cln_TwoGroup.DataPropertyName = "NamTwo"
        Me.Cln_TwoGroup.HeaderText = "گروه فرعی"
        Me.Cln_TwoGroup.Name = "Cln_TwoGroup"
        Me.Cln_TwoGroup.ReadOnly = True
        Me.Cln_TwoGroup.Width = 100
        '
        'Cln_NamAnbar
        '
        Me.Cln_NamAnbar.DataPropertyName = "NamAnbar"
        Me.Cln_NamAnbar.HeaderText = "نام انبار"
        Me.Cln_NamAnbar.Name = "Cln_NamAnbar"
        Me.Cln_NamAnbar.ReadOnly = True
        Me.Cln_NamAnbar.Width = 90
        '
        'Cln_KolCount
        '
        Me.Cln_KolCount.DataPropertyName = "KolCount"
        Me.Cln_KolCount.HeaderText = "کل"
        Me.Cln_KolCount.Name = "Cln_KolCount"
        Me.Cln_KolCount.ReadOnly = True
        Me.Cln_KolCount.Width = 60
        '
        'Cln_JozCount
        '
        Me.Cln_JozCount.DataPropertyName = "JozCount"
        Me.Cln_JozCount.HeaderText = "جزء"
        Me.Cln_JozCount.Name = "Cln_JozCount"
        Me.Cln_JozCount.ReadOnly = True
        Me.Cln_JozCount.Width = 60
        '
        'Cln_Batch
        '
        Me.Cln_Batch.DataPropertyName = "Batch"
        Me.Cln_Batch.HeaderText = "بچ"
        Me.Cln_Batch.Name = "Cln_Batch"
        Me.Cln_Batch.ReadOnly = True
        Me.Cln_Batch.Width = 80
        '
        'Cln_ShamsiExp
        '
        Me.Cln_ShamsiExp.DataPropertyName = "ShamsiExp"
        Me.Cln_ShamsiExp.HeaderText = "انقضاء(شمسی)"
        Me.Cln_ShamsiExp.Name = "Cln_ShamsiExp"
        Me.Cln_ShamsiExp.ReadOnly = True
        Me.Cln_ShamsiExp.Width = 80
        '
        'Cln_MiladiExp
        '
        Me.Cln_MiladiExp.DataPropertyName = "MiladiExp"
        Me.Cln_MiladiExp.HeaderText = "انقضاء"
        Me.Cln_MiladiExp.Name = "Cln_MiladiExp"
        Me.Cln_MiladiExp.ReadOnly = True
        Me.Cln_MiladiExp.Width = 80
        '
        'Cln_Barcode
        '
        Me.Cln_Barcode.DataPropertyName = "Barcode"
        Me.Cln_Barcode.HeaderText = "بارکد"
        Me.Cln_Barcode.Name = "Cln_Barcode"
        Me.Cln_Barcode.ReadOnly = True
        Me.Cln_Barcode.Width = 100
        '
        'Cln_SmallCost
        '
        Me.Cln_SmallCost.DataPropertyName = "SmallCost"
        Me.Cln_SmallCost.HeaderText = "خرده"
        Me.Cln_SmallCost.Name = "Cln_SmallCost"
        Me.Cln_SmallCost.ReadOnly = True
        Me.Cln_SmallCost.Width = 80
        '
        'Cln_BigCost
        '
        Me.Cln_BigCost.DataPropertyName = "BigCost"
        Me.Cln_BigCost.HeaderText = "عمده"
        Me.Cln_BigCost.Name = "Cln_BigCost"
        Me.Cln_BigCost.ReadOnly = True
        Me.Cln_BigCost.Width = 80
        '
        'Cln_EndCost
        '
        Me.Cln_EndCost.DataPropertyName = "EndCost"
        Me.Cln_EndCost.HeaderText = "مصرف کننده"
        Me.Cln_EndCost.Name = "Cln_EndCost"
        Me.Cln_EndCost.ReadOnly = True
        Me.Cln_EndCost.Width = 80
        '
        'Cln_LatestBuyFe
        '
        Me.Cln_LatestBuyFe.DataPropertyName = "LatestBuyFe"
        Me.Cln_LatestBuyFe.HeaderText = "آخرین قیمت خرید"
        Me.Cln_LatestBuyFe.Name = "Cln_LatestBuyFe"
        Me.Cln_LatestBuyFe.ReadOnly = True
        Me.Cln_LatestBuyFe.Width = 90
        '
        'Cln_DkJoz
        '
        Me.Cln_DkJoz.DataPropertyName = "DK_JOZ"
        Me.Cln_DkJoz.HeaderText = "تعداد در کارتن"
        Me.Cln_DkJoz.Name = "Cln_DkJoz"
        Me.Cln_DkJoz.ReadOnly = True
        Me.Cln_DkJoz.Width = 70
        Me.Cln_DkJoz.Visible = False
        '
        'Cln_Cashing
        '
        Me.Cln_Cashing.DataPropertyName = "Cashing"
        Me.Cln_Cashing.HeaderText = "فروش نقدی"
        Me.Cln_Cashing.Name = "Cln_Cashing"
        Me.Cln_Cashing.ReadOnly = True
        Me.Cln_Cashing.Width = 70
        Me.Cln_Cashing.Visible = False
        '
        'Cln_DescribKala
        '
        Me.Cln_DescribKala.DataPropertyName = "DescribKala"
        Me.Cln_DescribKala.HeaderText = "توضیحات کامل"
        Me.Cln_DescribKala.Name = "Cln_DescribKala"
        Me.Cln_DescribKala.ReadOnly = True
        Me.Cln_DescribKala.Width = 150
        Me.Cln_DescribKala.Visible = False
        '
        'BtnOk
        '
        Me.BtnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOk.Location = New System.Drawing.Point(886, 442)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(90, 28)
        Me.BtnOk.TabIndex = 2
        Me.BtnOk.Text = "تایید (F2)"
        Me.BtnOk.UseVisualStyleBackColor = True
        '
        'BtnExit
        '
        Me.BtnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnExit.Location = New System.Drawing.Point(12, 442)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(90, 28)
        Me.BtnExit.TabIndex = 4
        Me.BtnExit.Text = "انصراف (Esc)"
        Me.BtnExit.UseVisualStyleBackColor = True
        '
        'BtnSetting
        '
        Me.BtnSetting.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSetting.UseVisualStyleBackColor = True
        Me.BtnSetting.Location = New System.Drawing.Point(694, 442)
        Me.BtnSetting.Name = "BtnSetting"
        Me.BtnSetting.Size = New System.Drawing.Size(90, 28)
        Me.BtnSetting.Text = "تنظیمات"
        '
        'TxtStateShowKala
        '
        Me.TxtStateShowKala.Location = New System.Drawing.Point(230, 12)
        Me.TxtStateShowKala.Name = "TxtStateShowKala"
        Me.TxtStateShowKala.Size = New System.Drawing.Size(30, 21)
        Me.TxtStateShowKala.Visible = False
        '
        'Kala_Anbar_List_M
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnExit
        Me.ClientSize = New System.Drawing.Size(1000, 480)
        Me.Controls.Add(Me.DGV)
        Me.Controls.Add(Me.TxtSearch)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ChkAll)
        Me.Controls.Add(Me.BtnOk)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.BtnSetting)
        Me.Controls.Add(Me.TxtStateShowKala)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Kala_Anbar_List_M"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "لیست موجودی کالا در انبار"
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TxtSearch As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ChkAll As System.Windows.Forms.CheckBox
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents BtnOk As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents BtnSetting As System.Windows.Forms.Button
    Friend WithEvents TxtStateShowKala As System.Windows.Forms.TextBox
    Friend WithEvents Cln_Select As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Cln_Id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_IdManual As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Nam As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_OneGroup As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_TwoGroup As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_NamAnbar As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_KolCount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_JozCount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Batch As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_ShamsiExp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_MiladiExp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Barcode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_SmallCost As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_BigCost As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_EndCost As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_LatestBuyFe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_DkJoz As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Cashing As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_DescribKala As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
