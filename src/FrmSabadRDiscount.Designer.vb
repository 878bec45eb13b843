<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSabadRDiscount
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
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmSabadRDiscount))
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.Cln_SabadName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_GroupName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnDate1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnDAte2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnActive = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Cln_IdSabad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnActiveDate = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Cln_IdG = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.DGV2 = New System.Windows.Forms.DataGridView()
        Me.BtnEdit = New System.Windows.Forms.Button()
        Me.BtnDel = New System.Windows.Forms.Button()
        Me.BtnNew = New System.Windows.Forms.Button()
        Me.GrBTime = New System.Windows.Forms.GroupBox()
        Me.BtnPrint = New System.Windows.Forms.Button()
        Me.Cln_Az = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Ta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Darsad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnIdSabad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Activedate = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Date1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Date2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_IdGroup = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox8.SuspendLayout()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DGV2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrBTime.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.DGV1)
        Me.GroupBox8.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GroupBox8.Location = New System.Drawing.Point(338, 77)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox8.Size = New System.Drawing.Size(514, 418)
        Me.GroupBox8.TabIndex = 31
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "لیست سبد کالا"
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToDeleteRows = False
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_SabadName, Me.Cln_GroupName, Me.ClnDate1, Me.ClnDAte2, Me.ClnActive, Me.Cln_IdSabad, Me.ClnActiveDate, Me.Cln_IdG})
        Me.DGV1.Location = New System.Drawing.Point(6, 19)
        Me.DGV1.MultiSelect = False
        Me.DGV1.Name = "DGV1"
        Me.DGV1.ReadOnly = True
        Me.DGV1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DGV1.Size = New System.Drawing.Size(494, 393)
        Me.DGV1.TabIndex = 27
        '
        'Cln_SabadName
        '
        Me.Cln_SabadName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Cln_SabadName.DataPropertyName = "SabadName"
        Me.Cln_SabadName.HeaderText = "نام سبد"
        Me.Cln_SabadName.Name = "Cln_SabadName"
        Me.Cln_SabadName.ReadOnly = True
        '
        'Cln_GroupName
        '
        Me.Cln_GroupName.DataPropertyName = "GrpName"
        Me.Cln_GroupName.HeaderText = "گروه مشتری"
        Me.Cln_GroupName.Name = "Cln_GroupName"
        Me.Cln_GroupName.ReadOnly = True
        Me.Cln_GroupName.Width = 105
        '
        'ClnDate1
        '
        Me.ClnDate1.DataPropertyName = "Date1"
        Me.ClnDate1.HeaderText = "از تاریخ"
        Me.ClnDate1.Name = "ClnDate1"
        Me.ClnDate1.ReadOnly = True
        Me.ClnDate1.Width = 75
        '
        'ClnDAte2
        '
        Me.ClnDAte2.DataPropertyName = "date2"
        Me.ClnDAte2.HeaderText = "تا تاریخ"
        Me.ClnDAte2.Name = "ClnDate2"
        Me.ClnDAte2.ReadOnly = True
        Me.ClnDAte2.Width = 75
        '
        'ClnActive
        '
        Me.ClnActive.DataPropertyName = "Active"
        Me.ClnActive.HeaderText = "فعال"
        Me.ClnActive.Name = "ClnActive"
        Me.ClnActive.ReadOnly = True
        Me.ClnActive.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ClnActive.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.ClnActive.Width = 50
        '
        'Cln_IdSabad
        '
        Me.Cln_IdSabad.DataPropertyName = "idsabad"
        Me.Cln_IdSabad.HeaderText = "IdSabad"
        Me.Cln_IdSabad.Name = "Cln_IdSabad"
        Me.Cln_IdSabad.ReadOnly = True
        Me.Cln_IdSabad.Visible = False
        '
        'ClnActiveDate
        '
        Me.ClnActiveDate.DataPropertyName = "ActiveDate"
        Me.ClnActiveDate.HeaderText = "ClnActiveDate"
        Me.ClnActiveDate.Name = "ClnActiveDate"
        Me.ClnActiveDate.ReadOnly = True
        Me.ClnActiveDate.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ClnActiveDate.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.ClnActiveDate.Visible = False
        '
        'Cln_IdG
        '
        Me.Cln_IdG.DataPropertyName = "IdGroup"
        Me.Cln_IdG.HeaderText = "IdG"
        Me.Cln_IdG.Name = "Cln_IdG"
        Me.Cln_IdG.ReadOnly = True
        Me.Cln_IdG.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.DGV2)
        Me.GroupBox1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(6, 74)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox1.Size = New System.Drawing.Size(326, 418)
        Me.GroupBox1.TabIndex = 32
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "تخفیفات حجمی"
        '
        'DGV2
        '
        Me.DGV2.AllowUserToAddRows = False
        Me.DGV2.AllowUserToDeleteRows = False
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.DGV2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_Az, Me.Cln_Ta, Me.Cln_Darsad, Me.ClnIdSabad, Me.ClnId, Me.Activedate, Me.Date1, Me.Date2, Me.Cln_IdGroup, Me.Column1})
        Me.DGV2.Location = New System.Drawing.Point(3, 22)
        Me.DGV2.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.DGV2.MultiSelect = False
        Me.DGV2.Name = "DGV2"
        Me.DGV2.ReadOnly = True
        Me.DGV2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DGV2.Size = New System.Drawing.Size(320, 391)
        Me.DGV2.TabIndex = 12
        '
        'BtnEdit
        '
        Me.BtnEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnEdit.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BtnEdit.Location = New System.Drawing.Point(655, 28)
        Me.BtnEdit.Name = "BtnEdit"
        Me.BtnEdit.Size = New System.Drawing.Size(88, 30)
        Me.BtnEdit.TabIndex = 35
        Me.BtnEdit.Text = "ويرايش"
        Me.BtnEdit.UseVisualStyleBackColor = True
        '
        'BtnDel
        '
        Me.BtnDel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnDel.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BtnDel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnDel.Location = New System.Drawing.Point(566, 28)
        Me.BtnDel.Name = "BtnDel"
        Me.BtnDel.Size = New System.Drawing.Size(88, 30)
        Me.BtnDel.TabIndex = 34
        Me.BtnDel.Text = "حذف"
        Me.BtnDel.UseVisualStyleBackColor = True
        '
        'BtnNew
        '
        Me.BtnNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnNew.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BtnNew.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnNew.Location = New System.Drawing.Point(744, 28)
        Me.BtnNew.Name = "BtnNew"
        Me.BtnNew.Size = New System.Drawing.Size(88, 30)
        Me.BtnNew.TabIndex = 33
        Me.BtnNew.Text = "جديد"
        Me.BtnNew.UseVisualStyleBackColor = True
        '
        'GrBTime
        '
        Me.GrBTime.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrBTime.Controls.Add(Me.BtnPrint)
        Me.GrBTime.Controls.Add(Me.BtnNew)
        Me.GrBTime.Controls.Add(Me.BtnEdit)
        Me.GrBTime.Controls.Add(Me.BtnDel)
        Me.GrBTime.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GrBTime.Location = New System.Drawing.Point(6, 1)
        Me.GrBTime.Name = "GrBTime"
        Me.GrBTime.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GrBTime.Size = New System.Drawing.Size(846, 70)
        Me.GrBTime.TabIndex = 45
        Me.GrBTime.TabStop = False
        Me.GrBTime.Text = "عملیات"
        '
        'BtnPrint
        '
        Me.BtnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnPrint.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BtnPrint.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnPrint.Location = New System.Drawing.Point(475, 28)
        Me.BtnPrint.Name = "BtnPrint"
        Me.BtnPrint.Size = New System.Drawing.Size(88, 30)
        Me.BtnPrint.TabIndex = 36
        Me.BtnPrint.Text = "تهیه گزارش"
        Me.BtnPrint.UseVisualStyleBackColor = True
        '
        'Cln_Az
        '
        Me.Cln_Az.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Cln_Az.DataPropertyName = "AzMon"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle1.Format = "N0"
        DataGridViewCellStyle1.NullValue = "0"
        Me.Cln_Az.DefaultCellStyle = DataGridViewCellStyle1
        Me.Cln_Az.HeaderText = "از مبلغ"
        Me.Cln_Az.Name = "Cln_Az"
        Me.Cln_Az.ReadOnly = True
        '
        'Cln_Ta
        '
        Me.Cln_Ta.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Cln_Ta.DataPropertyName = "TaMon"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.LightCyan
        DataGridViewCellStyle2.Format = "N0"
        DataGridViewCellStyle2.NullValue = "0"
        Me.Cln_Ta.DefaultCellStyle = DataGridViewCellStyle2
        Me.Cln_Ta.HeaderText = "تا مبلغ"
        Me.Cln_Ta.Name = "Cln_Ta"
        Me.Cln_Ta.ReadOnly = True
        '
        'Cln_Darsad
        '
        Me.Cln_Darsad.DataPropertyName = "Darsad"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.NullValue = "0"
        Me.Cln_Darsad.DefaultCellStyle = DataGridViewCellStyle3
        Me.Cln_Darsad.HeaderText = "تخفیف"
        Me.Cln_Darsad.Name = "Cln_Darsad"
        Me.Cln_Darsad.ReadOnly = True
        Me.Cln_Darsad.Width = 60
        '
        'ClnIdSabad
        '
        Me.ClnIdSabad.DataPropertyName = "IdSabad"
        Me.ClnIdSabad.HeaderText = "ClnIdSabad"
        Me.ClnIdSabad.Name = "ClnIdSabad"
        Me.ClnIdSabad.ReadOnly = True
        Me.ClnIdSabad.Visible = False
        '
        'ClnId
        '
        Me.ClnId.DataPropertyName = "Id"
        Me.ClnId.HeaderText = "ClnId"
        Me.ClnId.Name = "ClnId"
        Me.ClnId.ReadOnly = True
        Me.ClnId.Visible = False
        '
        'Activedate
        '
        Me.Activedate.DataPropertyName = "ActiveDate"
        Me.Activedate.HeaderText = "Activedate"
        Me.Activedate.Name = "Activedate"
        Me.Activedate.ReadOnly = True
        Me.Activedate.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Activedate.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Activedate.Visible = False
        '
        'Date1
        '
        Me.Date1.DataPropertyName = "Date1"
        Me.Date1.HeaderText = "Date1"
        Me.Date1.Name = "Date1"
        Me.Date1.ReadOnly = True
        Me.Date1.Visible = False
        '
        'Date2
        '
        Me.Date2.DataPropertyName = "Date2"
        Me.Date2.HeaderText = "Date2"
        Me.Date2.Name = "Date2"
        Me.Date2.ReadOnly = True
        Me.Date2.Visible = False
        '
        'Cln_IdGroup
        '
        Me.Cln_IdGroup.DataPropertyName = "IdGroup"
        Me.Cln_IdGroup.HeaderText = "IdGroup"
        Me.Cln_IdGroup.Name = "Cln_IdGroup"
        Me.Cln_IdGroup.ReadOnly = True
        Me.Cln_IdGroup.Visible = False
        '
        'Column1
        '
        Me.Column1.HeaderText = "Column1"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Visible = False
        '
        'FrmSabadRDiscount
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(857, 500)
        Me.Controls.Add(Me.GrBTime)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox8)
        Me.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "FrmSabadRDiscount"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "سبدکالا و تخفیف حجمی"
        Me.GroupBox8.ResumeLayout(False)
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.DGV2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrBTime.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents DGV2 As System.Windows.Forms.DataGridView
    Friend WithEvents BtnEdit As System.Windows.Forms.Button
    Friend WithEvents BtnDel As System.Windows.Forms.Button
    Friend WithEvents BtnNew As System.Windows.Forms.Button
    Friend WithEvents GrBTime As System.Windows.Forms.GroupBox
    Friend WithEvents BtnPrint As System.Windows.Forms.Button
    Friend WithEvents Cln_SabadName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_GroupName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnDate1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnDAte2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnActive As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Cln_IdSabad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnActiveDate As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Cln_IdG As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Az As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Ta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Darsad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnIdSabad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Activedate As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Date1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Date2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_IdGroup As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
