<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmShowNegativeStock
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.BtnManageFactor = New System.Windows.Forms.Button()
        Me.BtnKardexAnbar = New System.Windows.Forms.Button()
        Me.BtnKardexKala = New System.Windows.Forms.Button()
        Me.TxtSumKol = New System.Windows.Forms.TextBox()
        Me.BtnSearch = New System.Windows.Forms.Button()
        Me.TxtSumJoz = New System.Windows.Forms.TextBox()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CmbDocType = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.BtnRefresh = New System.Windows.Forms.Button()
        Me.CmbAnbar = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ClnIdKala = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnNameKala = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnBatch = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnShamsiExp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnMiladiExp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnDocTypeName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnIdFactor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnFactorDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnKol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnJoz = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnDKJOZ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnDocType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnTransId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox3.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.BtnManageFactor)
        Me.GroupBox3.Controls.Add(Me.BtnKardexAnbar)
        Me.GroupBox3.Controls.Add(Me.BtnKardexKala)
        Me.GroupBox3.Controls.Add(Me.TxtSumKol)
        Me.GroupBox3.Controls.Add(Me.BtnSearch)
        Me.GroupBox3.Controls.Add(Me.TxtSumJoz)
        Me.GroupBox3.Controls.Add(Me.DGV)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 82)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox3.Size = New System.Drawing.Size(975, 511)
        Me.GroupBox3.TabIndex = 71
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "لیست کالاهای موجودی منفی"
        '
        'BtnManageFactor
        '
        Me.BtnManageFactor.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnManageFactor.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BtnManageFactor.Location = New System.Drawing.Point(394, 475)
        Me.BtnManageFactor.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.BtnManageFactor.Name = "BtnManageFactor"
        Me.BtnManageFactor.Size = New System.Drawing.Size(143, 30)
        Me.BtnManageFactor.TabIndex = 113
        Me.BtnManageFactor.Text = "نمایش سند"
        Me.BtnManageFactor.UseVisualStyleBackColor = True
        '
        'BtnKardexAnbar
        '
        Me.BtnKardexAnbar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnKardexAnbar.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BtnKardexAnbar.Location = New System.Drawing.Point(538, 475)
        Me.BtnKardexAnbar.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.BtnKardexAnbar.Name = "BtnKardexAnbar"
        Me.BtnKardexAnbar.Size = New System.Drawing.Size(143, 30)
        Me.BtnKardexAnbar.TabIndex = 112
        Me.BtnKardexAnbar.Text = "کاردکس انبار"
        Me.BtnKardexAnbar.UseVisualStyleBackColor = True
        '
        'BtnKardexKala
        '
        Me.BtnKardexKala.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnKardexKala.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BtnKardexKala.Location = New System.Drawing.Point(682, 475)
        Me.BtnKardexKala.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.BtnKardexKala.Name = "BtnKardexKala"
        Me.BtnKardexKala.Size = New System.Drawing.Size(143, 30)
        Me.BtnKardexKala.TabIndex = 111
        Me.BtnKardexKala.Text = "کاردکس کالا"
        Me.BtnKardexKala.UseVisualStyleBackColor = True
        '
        'TxtSumKol
        '
        Me.TxtSumKol.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TxtSumKol.BackColor = System.Drawing.Color.Pink
        Me.TxtSumKol.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtSumKol.Location = New System.Drawing.Point(101, 475)
        Me.TxtSumKol.Name = "TxtSumKol"
        Me.TxtSumKol.ReadOnly = True
        Me.TxtSumKol.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtSumKol.Size = New System.Drawing.Size(91, 29)
        Me.TxtSumKol.TabIndex = 87
        Me.TxtSumKol.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'BtnSearch
        '
        Me.BtnSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSearch.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BtnSearch.Location = New System.Drawing.Point(827, 475)
        Me.BtnSearch.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.BtnSearch.Name = "BtnSearch"
        Me.BtnSearch.Size = New System.Drawing.Size(143, 30)
        Me.BtnSearch.TabIndex = 110
        Me.BtnSearch.Text = "جستجوی کالا"
        Me.BtnSearch.UseVisualStyleBackColor = True
        '
        'TxtSumJoz
        '
        Me.TxtSumJoz.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TxtSumJoz.BackColor = System.Drawing.Color.Pink
        Me.TxtSumJoz.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtSumJoz.Location = New System.Drawing.Point(9, 475)
        Me.TxtSumJoz.Name = "TxtSumJoz"
        Me.TxtSumJoz.ReadOnly = True
        Me.TxtSumJoz.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtSumJoz.Size = New System.Drawing.Size(91, 29)
        Me.TxtSumJoz.TabIndex = 86
        Me.TxtSumJoz.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ClnIdKala, Me.ClnNameKala, Me.ClnBatch, Me.ClnShamsiExp, Me.ClnMiladiExp, Me.ClnDocTypeName, Me.ClnIdFactor, Me.ClnFactorDate, Me.ClnKol, Me.ClnJoz, Me.ClnDKJOZ, Me.ClnDocType, Me.ClnTransId})
        Me.DGV.Location = New System.Drawing.Point(7, 19)
        Me.DGV.MultiSelect = False
        Me.DGV.Name = "DGV"
        Me.DGV.Size = New System.Drawing.Size(963, 451)
        Me.DGV.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.CmbDocType)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.BtnRefresh)
        Me.GroupBox1.Controls.Add(Me.CmbAnbar)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 1)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox1.Size = New System.Drawing.Size(977, 80)
        Me.GroupBox1.TabIndex = 111
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "عملیات"
        '
        'CmbDocType
        '
        Me.CmbDocType.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmbDocType.AutoCompleteCustomSource.AddRange(New String() {"همه", "فاکتور فروش", "انتقالات انبار", "ضایعات", "برگشت از خرید"})
        Me.CmbDocType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbDocType.FormattingEnabled = True
        Me.CmbDocType.Items.AddRange(New Object() {"همه", "فاکتور فروش", "خروج از انبار", "برگشت از خرید", "ضایعات"})
        Me.CmbDocType.Location = New System.Drawing.Point(456, 30)
        Me.CmbDocType.Name = "CmbDocType"
        Me.CmbDocType.Size = New System.Drawing.Size(168, 29)
        Me.CmbDocType.TabIndex = 115
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(628, 35)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 21)
        Me.Label2.TabIndex = 116
        Me.Label2.Text = "نوع سند :"
        '
        'BtnRefresh
        '
        Me.BtnRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnRefresh.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BtnRefresh.Location = New System.Drawing.Point(283, 30)
        Me.BtnRefresh.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.BtnRefresh.Name = "BtnRefresh"
        Me.BtnRefresh.Size = New System.Drawing.Size(143, 30)
        Me.BtnRefresh.TabIndex = 114
        Me.BtnRefresh.Text = "نمایش"
        Me.BtnRefresh.UseVisualStyleBackColor = True
        '
        'CmbAnbar
        '
        Me.CmbAnbar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmbAnbar.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbAnbar.FormattingEnabled = True
        Me.CmbAnbar.Location = New System.Drawing.Point(691, 30)
        Me.CmbAnbar.Name = "CmbAnbar"
        Me.CmbAnbar.Size = New System.Drawing.Size(230, 29)
        Me.CmbAnbar.TabIndex = 104
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(925, 35)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 21)
        Me.Label1.TabIndex = 105
        Me.Label1.Text = "انبار :"
        '
        'ClnIdKala
        '
        Me.ClnIdKala.DataPropertyName = "IdKala"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ClnIdKala.DefaultCellStyle = DataGridViewCellStyle2
        Me.ClnIdKala.HeaderText = "کد کالا"
        Me.ClnIdKala.Name = "ClnIdKala"
        Me.ClnIdKala.ReadOnly = True
        Me.ClnIdKala.Width = 75
        '
        'ClnNameKala
        '
        Me.ClnNameKala.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ClnNameKala.DataPropertyName = "NameKala"
        Me.ClnNameKala.HeaderText = "نام کالا"
        Me.ClnNameKala.Name = "ClnNameKala"
        Me.ClnNameKala.ReadOnly = True
        '
        'ClnBatch
        '
        Me.ClnBatch.DataPropertyName = "Batch"
        Me.ClnBatch.HeaderText = "سری ساخت"
        Me.ClnBatch.Name = "ClnBatch"
        Me.ClnBatch.Visible = False
        Me.ClnBatch.Width = 95
        '
        'ClnShamsiExp
        '
        Me.ClnShamsiExp.DataPropertyName = "ShamsiExp"
        Me.ClnShamsiExp.HeaderText = "شمسی"
        Me.ClnShamsiExp.Name = "ClnShamsiExp"
        Me.ClnShamsiExp.Visible = False
        Me.ClnShamsiExp.Width = 90
        '
        'ClnMiladiExp
        '
        Me.ClnMiladiExp.DataPropertyName = "MiladiExp"
        Me.ClnMiladiExp.HeaderText = "میلادی"
        Me.ClnMiladiExp.Name = "ClnMiladiExp"
        Me.ClnMiladiExp.Visible = False
        Me.ClnMiladiExp.Width = 90
        '
        'ClnDocTypeName
        '
        Me.ClnDocTypeName.DataPropertyName = "DocTypeName"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ClnDocTypeName.DefaultCellStyle = DataGridViewCellStyle3
        Me.ClnDocTypeName.HeaderText = "نوع سند"
        Me.ClnDocTypeName.Name = "ClnDocTypeName"
        Me.ClnDocTypeName.ReadOnly = True
        Me.ClnDocTypeName.Width = 120
        '
        'ClnIdFactor
        '
        Me.ClnIdFactor.DataPropertyName = "IdFactor"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ClnIdFactor.DefaultCellStyle = DataGridViewCellStyle4
        Me.ClnIdFactor.HeaderText = "شماره سند"
        Me.ClnIdFactor.Name = "ClnIdFactor"
        Me.ClnIdFactor.ReadOnly = True
        Me.ClnIdFactor.Width = 87
        '
        'ClnFactorDate
        '
        Me.ClnFactorDate.DataPropertyName = "D_date"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ClnFactorDate.DefaultCellStyle = DataGridViewCellStyle5
        Me.ClnFactorDate.HeaderText = "تاریخ"
        Me.ClnFactorDate.Name = "ClnFactorDate"
        Me.ClnFactorDate.ReadOnly = True
        '
        'ClnKol
        '
        Me.ClnKol.DataPropertyName = "Kol"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.Format = "N2"
        DataGridViewCellStyle6.NullValue = "0"
        Me.ClnKol.DefaultCellStyle = DataGridViewCellStyle6
        Me.ClnKol.HeaderText = "کل"
        Me.ClnKol.Name = "ClnKol"
        Me.ClnKol.ReadOnly = True
        Me.ClnKol.Width = 85
        '
        'ClnJoz
        '
        Me.ClnJoz.DataPropertyName = "Joz"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.Format = "N2"
        DataGridViewCellStyle7.NullValue = "0"
        Me.ClnJoz.DefaultCellStyle = DataGridViewCellStyle7
        Me.ClnJoz.HeaderText = "جزء"
        Me.ClnJoz.Name = "ClnJoz"
        Me.ClnJoz.ReadOnly = True
        Me.ClnJoz.Width = 85
        '
        'ClnDKJOZ
        '
        Me.ClnDKJOZ.DataPropertyName = "DK_JOZ"
        Me.ClnDKJOZ.HeaderText = "ClnDKJOZ"
        Me.ClnDKJOZ.Name = "ClnDKJOZ"
        Me.ClnDKJOZ.ReadOnly = True
        Me.ClnDKJOZ.Visible = False
        '
        'ClnDocType
        '
        Me.ClnDocType.DataPropertyName = "DocSort"
        Me.ClnDocType.HeaderText = "ClnDocType"
        Me.ClnDocType.Name = "ClnDocType"
        Me.ClnDocType.ReadOnly = True
        Me.ClnDocType.Visible = False
        '
        'ClnTransId
        '
        Me.ClnTransId.DataPropertyName = "TransId"
        Me.ClnTransId.HeaderText = "ClnTransId"
        Me.ClnTransId.Name = "ClnTransId"
        Me.ClnTransId.Visible = False
        '
        'FrmShowNegativeStock
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(988, 596)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "FrmShowNegativeStock"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "موجودی منفی انبار"
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnSearch As System.Windows.Forms.Button
    Friend WithEvents TxtSumKol As System.Windows.Forms.TextBox
    Friend WithEvents TxtSumJoz As System.Windows.Forms.TextBox
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CmbAnbar As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents BtnManageFactor As System.Windows.Forms.Button
    Friend WithEvents BtnKardexAnbar As System.Windows.Forms.Button
    Friend WithEvents BtnKardexKala As System.Windows.Forms.Button
    Friend WithEvents CmbDocType As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents BtnRefresh As System.Windows.Forms.Button
    Friend WithEvents ClnIdKala As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnNameKala As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnBatch As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnShamsiExp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnMiladiExp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnDocTypeName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnIdFactor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnFactorDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnKol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnJoz As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnDKJOZ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnDocType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnTransId As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
