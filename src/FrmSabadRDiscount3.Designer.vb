<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmSabadRDiscount3
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmSabadRDiscount3))
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.DGV2 = New System.Windows.Forms.DataGridView()
        Me.ClnAzKol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnAzJoz = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnCount1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnTakol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnTaJoz = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnCount2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnDiscount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnActive = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ClnIdKala2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnDkKol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnDkJoz = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnDk = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.btnSerch = New System.Windows.Forms.Button()
        Me.BtnDel = New System.Windows.Forms.Button()
        Me.Btnedit = New System.Windows.Forms.Button()
        Me.BtnAdd = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.BtnPrint = New System.Windows.Forms.Button()
        Me.ClnIdKala = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnNam = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnDate1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnDate2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnActiveDate = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.GroupBox8.SuspendLayout()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DGV2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox8
        '
        Me.GroupBox8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox8.Controls.Add(Me.DGV1)
        Me.GroupBox8.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GroupBox8.Location = New System.Drawing.Point(665, 78)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox8.Size = New System.Drawing.Size(516, 425)
        Me.GroupBox8.TabIndex = 29
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "لیست سبد"
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ClnIdKala, Me.ClnNam, Me.ClnDate1, Me.ClnDate2, Me.ClnActiveDate})
        Me.DGV1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV1.Location = New System.Drawing.Point(3, 25)
        Me.DGV1.MultiSelect = False
        Me.DGV1.Name = "DGV1"
        Me.DGV1.ReadOnly = True
        Me.DGV1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DGV1.Size = New System.Drawing.Size(510, 397)
        Me.DGV1.TabIndex = 27
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.DGV2)
        Me.GroupBox1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(4, 78)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox1.Size = New System.Drawing.Size(654, 425)
        Me.GroupBox1.TabIndex = 30
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "لیست تخفیف"
        '
        'DGV2
        '
        Me.DGV2.AllowUserToAddRows = False
        Me.DGV2.AllowUserToDeleteRows = False
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGV2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ClnAzKol, Me.ClnAzJoz, Me.ClnCount1, Me.ClnTakol, Me.ClnTaJoz, Me.ClnCount2, Me.ClnDiscount, Me.ClnActive, Me.ClnIdKala2, Me.ClnDkKol, Me.ClnDkJoz, Me.ClnDk})
        Me.DGV2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV2.Location = New System.Drawing.Point(3, 25)
        Me.DGV2.MultiSelect = False
        Me.DGV2.Name = "DGV2"
        Me.DGV2.ReadOnly = True
        Me.DGV2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DGV2.Size = New System.Drawing.Size(648, 397)
        Me.DGV2.TabIndex = 27
        '
        'ClnAzKol
        '
        Me.ClnAzKol.DataPropertyName = "AzKol"
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Gainsboro
        Me.ClnAzKol.DefaultCellStyle = DataGridViewCellStyle3
        Me.ClnAzKol.HeaderText = "از       واحد اول"
        Me.ClnAzKol.Name = "ClnAzKol"
        Me.ClnAzKol.ReadOnly = True
        Me.ClnAzKol.Width = 80
        '
        'ClnAzJoz
        '
        Me.ClnAzJoz.DataPropertyName = "AzJoz"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.Gainsboro
        Me.ClnAzJoz.DefaultCellStyle = DataGridViewCellStyle4
        Me.ClnAzJoz.HeaderText = "از      واحد دوم"
        Me.ClnAzJoz.Name = "ClnAzJoz"
        Me.ClnAzJoz.ReadOnly = True
        Me.ClnAzJoz.Width = 80
        '
        'ClnCount1
        '
        Me.ClnCount1.DataPropertyName = "Count1"
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.Gainsboro
        Me.ClnCount1.DefaultCellStyle = DataGridViewCellStyle5
        Me.ClnCount1.HeaderText = "از     مقدار"
        Me.ClnCount1.Name = "ClnCount1"
        Me.ClnCount1.ReadOnly = True
        Me.ClnCount1.Width = 80
        '
        'ClnTakol
        '
        Me.ClnTakol.DataPropertyName = "TaKol"
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.LightCyan
        Me.ClnTakol.DefaultCellStyle = DataGridViewCellStyle6
        Me.ClnTakol.HeaderText = "تا      واحد اول"
        Me.ClnTakol.Name = "ClnTaKol"
        Me.ClnTakol.ReadOnly = True
        Me.ClnTakol.Width = 80
        '
        'ClnTaJoz
        '
        Me.ClnTaJoz.DataPropertyName = "TaJoz"
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.LightCyan
        Me.ClnTaJoz.DefaultCellStyle = DataGridViewCellStyle7
        Me.ClnTaJoz.HeaderText = "تا      واحد دوم"
        Me.ClnTaJoz.Name = "ClnTaJoz"
        Me.ClnTaJoz.ReadOnly = True
        Me.ClnTaJoz.Width = 80
        '
        'ClnCount2
        '
        Me.ClnCount2.DataPropertyName = "Count2"
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.LightCyan
        Me.ClnCount2.DefaultCellStyle = DataGridViewCellStyle8
        Me.ClnCount2.HeaderText = "تا     مقدار"
        Me.ClnCount2.Name = "ClnCount2"
        Me.ClnCount2.ReadOnly = True
        Me.ClnCount2.Width = 80
        '
        'ClnDiscount
        '
        Me.ClnDiscount.DataPropertyName = "Discount"
        Me.ClnDiscount.HeaderText = "درصد تخفیف"
        Me.ClnDiscount.Name = "ClnDiscount"
        Me.ClnDiscount.ReadOnly = True
        Me.ClnDiscount.Width = 80
        '
        'ClnActive
        '
        Me.ClnActive.DataPropertyName = "Active"
        Me.ClnActive.HeaderText = "فعال"
        Me.ClnActive.Name = "ClnActive"
        Me.ClnActive.ReadOnly = True
        Me.ClnActive.Width = 45
        '
        'ClnIdKala2
        '
        Me.ClnIdKala2.DataPropertyName = "IdKala"
        Me.ClnIdKala2.HeaderText = "ClnIdKala"
        Me.ClnIdKala2.Name = "ClnIdKala2"
        Me.ClnIdKala2.ReadOnly = True
        Me.ClnIdKala2.Visible = False
        '
        'ClnDkKol
        '
        Me.ClnDkKol.DataPropertyName = "Dk_Kol"
        Me.ClnDkKol.HeaderText = "ClnDkKol"
        Me.ClnDkKol.Name = "ClnDkKol"
        Me.ClnDkKol.ReadOnly = True
        Me.ClnDkKol.Visible = False
        '
        'ClnDkJoz
        '
        Me.ClnDkJoz.DataPropertyName = "Dk_Joz"
        Me.ClnDkJoz.HeaderText = "ClnDkJoz"
        Me.ClnDkJoz.Name = "ClnDkJoz"
        Me.ClnDkJoz.ReadOnly = True
        Me.ClnDkJoz.Visible = False
        '
        'ClnDk
        '
        Me.ClnDk.DataPropertyName = "Dk"
        Me.ClnDk.HeaderText = "ClnDk"
        Me.ClnDk.Name = "ClnDk"
        Me.ClnDk.ReadOnly = True
        Me.ClnDk.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ClnDk.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.ClnDk.Visible = False
        '
        'btnSerch
        '
        Me.btnSerch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSerch.Location = New System.Drawing.Point(729, 25)
        Me.btnSerch.Name = "btnSerch"
        Me.btnSerch.Size = New System.Drawing.Size(107, 30)
        Me.btnSerch.TabIndex = 37
        Me.btnSerch.Text = "جستجو"
        Me.btnSerch.UseVisualStyleBackColor = True
        '
        'BtnDel
        '
        Me.BtnDel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnDel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnDel.Location = New System.Drawing.Point(838, 25)
        Me.BtnDel.Name = "BtnDel"
        Me.BtnDel.Size = New System.Drawing.Size(107, 30)
        Me.BtnDel.TabIndex = 35
        Me.BtnDel.Text = "حذف"
        Me.BtnDel.UseVisualStyleBackColor = True
        '
        'Btnedit
        '
        Me.Btnedit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Btnedit.Location = New System.Drawing.Point(947, 25)
        Me.Btnedit.Name = "Btnedit"
        Me.Btnedit.Size = New System.Drawing.Size(107, 30)
        Me.Btnedit.TabIndex = 36
        Me.Btnedit.Text = "ویرایش"
        Me.Btnedit.UseVisualStyleBackColor = True
        '
        'BtnAdd
        '
        Me.BtnAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnAdd.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnAdd.Location = New System.Drawing.Point(1056, 25)
        Me.BtnAdd.Name = "BtnAdd"
        Me.BtnAdd.Size = New System.Drawing.Size(107, 30)
        Me.BtnAdd.TabIndex = 34
        Me.BtnAdd.Text = "جدید"
        Me.BtnAdd.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.BtnPrint)
        Me.GroupBox2.Controls.Add(Me.btnSerch)
        Me.GroupBox2.Controls.Add(Me.BtnAdd)
        Me.GroupBox2.Controls.Add(Me.Btnedit)
        Me.GroupBox2.Controls.Add(Me.BtnDel)
        Me.GroupBox2.Location = New System.Drawing.Point(4, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox2.Size = New System.Drawing.Size(1177, 69)
        Me.GroupBox2.TabIndex = 38
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "عملیات"
        '
        'BtnPrint
        '
        Me.BtnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnPrint.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BtnPrint.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnPrint.Location = New System.Drawing.Point(620, 24)
        Me.BtnPrint.Name = "BtnPrint"
        Me.BtnPrint.Size = New System.Drawing.Size(107, 30)
        Me.BtnPrint.TabIndex = 42
        Me.BtnPrint.Text = "تهیه گزارش"
        Me.BtnPrint.UseVisualStyleBackColor = True
        '
        'ClnIdKala
        '
        Me.ClnIdKala.DataPropertyName = "Idkala"
        Me.ClnIdKala.HeaderText = "کد سبد"
        Me.ClnIdKala.Name = "ClnIdKala"
        Me.ClnIdKala.ReadOnly = True
        Me.ClnIdKala.Width = 70
        '
        'ClnNam
        '
        Me.ClnNam.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ClnNam.DataPropertyName = "Nam"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.ClnNam.DefaultCellStyle = DataGridViewCellStyle9
        Me.ClnNam.HeaderText = "نام سبد"
        Me.ClnNam.Name = "ClnNam"
        Me.ClnNam.ReadOnly = True
        '
        'ClnDate1
        '
        Me.ClnDate1.DataPropertyName = "Date1"
        Me.ClnDate1.HeaderText = "از تاریخ"
        Me.ClnDate1.Name = "ClnDate1"
        Me.ClnDate1.ReadOnly = True
        Me.ClnDate1.Width = 80
        '
        'ClnDate2
        '
        Me.ClnDate2.DataPropertyName = "Date2"
        Me.ClnDate2.HeaderText = "تا تاریخ"
        Me.ClnDate2.Name = "ClnDate2"
        Me.ClnDate2.ReadOnly = True
        Me.ClnDate2.Width = 80
        '
        'ClnActiveDate
        '
        Me.ClnActiveDate.DataPropertyName = "ActiveDate"
        Me.ClnActiveDate.HeaderText = "ClnActiveDate"
        Me.ClnActiveDate.Name = "ClnActiveDate"
        Me.ClnActiveDate.ReadOnly = True
        Me.ClnActiveDate.Visible = False
        '
        'FrmSabadRDiscount3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1187, 506)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox8)
        Me.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.Name = "FrmSabadRDiscount3"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "رابطه سبد و تخفیف نقدی"
        Me.GroupBox8.ResumeLayout(False)
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.DGV2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents DGV2 As System.Windows.Forms.DataGridView
    Friend WithEvents btnSerch As System.Windows.Forms.Button
    Friend WithEvents BtnDel As System.Windows.Forms.Button
    Friend WithEvents Btnedit As System.Windows.Forms.Button
    Friend WithEvents BtnAdd As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ClnAzKol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnAzJoz As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnCount1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnTakol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnTaJoz As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnCount2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnDiscount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnActive As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ClnIdKala2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnDkKol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnDkJoz As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnDk As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents BtnPrint As System.Windows.Forms.Button
    Friend WithEvents ClnActiveDate As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ClnDate2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnDate1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnNam As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnIdKala As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
