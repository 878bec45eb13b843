<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmStoreAddVariable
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
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmStoreAddVariable))
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtVriableName = New System.Windows.Forms.TextBox()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.ClnIdKala = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnNameKala = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GrBox1 = New System.Windows.Forms.GroupBox()
        Me.GrBox2 = New System.Windows.Forms.GroupBox()
        Me.DGV2 = New System.Windows.Forms.DataGridView()
        Me.ClnName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnValueId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnIdKala2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnNewStat = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.ContextMenuStripRightClick = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.BtnAddVariableMulti = New System.Windows.Forms.Button()
        Me.TxtShortDesc = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtLongDesc = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox4.SuspendLayout()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrBox1.SuspendLayout()
        Me.GrBox2.SuspendLayout()
        CType(Me.DGV2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.Label3)
        Me.GroupBox4.Controls.Add(Me.TxtLongDesc)
        Me.GroupBox4.Controls.Add(Me.Label2)
        Me.GroupBox4.Controls.Add(Me.TxtShortDesc)
        Me.GroupBox4.Controls.Add(Me.Label1)
        Me.GroupBox4.Controls.Add(Me.TxtVriableName)
        Me.GroupBox4.Location = New System.Drawing.Point(5, 1)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox4.Size = New System.Drawing.Size(839, 192)
        Me.GroupBox4.TabIndex = 74
        Me.GroupBox4.TabStop = False
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(703, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(97, 21)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "نام محصول متغیر :"
        '
        'TxtVriableName
        '
        Me.TxtVriableName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtVriableName.Location = New System.Drawing.Point(47, 17)
        Me.TxtVriableName.Name = "TxtVriableName"
        Me.TxtVriableName.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtVriableName.Size = New System.Drawing.Size(649, 29)
        Me.TxtVriableName.TabIndex = 1
        Me.TxtVriableName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DGV1
        '
        Me.DGV1.AllowDrop = True
        Me.DGV1.AllowUserToDeleteRows = False
        Me.DGV1.AllowUserToResizeColumns = False
        Me.DGV1.AllowUserToResizeRows = False
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DGV1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle13
        Me.DGV1.BackgroundColor = System.Drawing.Color.White
        Me.DGV1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGV1.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle14.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ClnIdKala, Me.ClnNameKala})
        Me.DGV1.Cursor = System.Windows.Forms.Cursors.Default
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle15.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle15.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV1.DefaultCellStyle = DataGridViewCellStyle15
        Me.DGV1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV1.GridColor = System.Drawing.SystemColors.ButtonFace
        Me.DGV1.Location = New System.Drawing.Point(3, 25)
        Me.DGV1.MultiSelect = False
        Me.DGV1.Name = "DGV1"
        Me.DGV1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DGV1.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle16.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV1.RowHeadersDefaultCellStyle = DataGridViewCellStyle16
        Me.DGV1.RowTemplate.Height = 27
        Me.DGV1.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV1.Size = New System.Drawing.Size(412, 367)
        Me.DGV1.TabIndex = 75
        '
        'ClnIdKala
        '
        Me.ClnIdKala.DataPropertyName = "IdKala"
        Me.ClnIdKala.HeaderText = "کد"
        Me.ClnIdKala.Name = "ClnIdKala"
        Me.ClnIdKala.ReadOnly = True
        Me.ClnIdKala.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ClnIdKala.Width = 50
        '
        'ClnNameKala
        '
        Me.ClnNameKala.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ClnNameKala.DataPropertyName = "NameKala"
        Me.ClnNameKala.HeaderText = "نام کالا"
        Me.ClnNameKala.Name = "ClnNameKala"
        Me.ClnNameKala.ReadOnly = True
        Me.ClnNameKala.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'GrBox1
        '
        Me.GrBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrBox1.Controls.Add(Me.DGV1)
        Me.GrBox1.Location = New System.Drawing.Point(426, 195)
        Me.GrBox1.Name = "GrBox1"
        Me.GrBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GrBox1.Size = New System.Drawing.Size(418, 395)
        Me.GrBox1.TabIndex = 75
        Me.GrBox1.TabStop = False
        Me.GrBox1.Text = "کالاها"
        '
        'GrBox2
        '
        Me.GrBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GrBox2.Controls.Add(Me.DGV2)
        Me.GrBox2.Location = New System.Drawing.Point(2, 195)
        Me.GrBox2.Name = "GrBox2"
        Me.GrBox2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GrBox2.Size = New System.Drawing.Size(418, 395)
        Me.GrBox2.TabIndex = 76
        Me.GrBox2.TabStop = False
        Me.GrBox2.Text = "ویژگی ها"
        '
        'DGV2
        '
        Me.DGV2.AllowDrop = True
        Me.DGV2.AllowUserToDeleteRows = False
        Me.DGV2.AllowUserToResizeColumns = False
        Me.DGV2.AllowUserToResizeRows = False
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DGV2.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle17
        Me.DGV2.BackgroundColor = System.Drawing.Color.White
        Me.DGV2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGV2.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle18.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle18.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle18.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle18
        Me.DGV2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ClnName, Me.ClnValueId, Me.ClnIdKala2, Me.ClnNewStat})
        Me.DGV2.Cursor = System.Windows.Forms.Cursors.Default
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle19.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle19.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle19.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle19.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV2.DefaultCellStyle = DataGridViewCellStyle19
        Me.DGV2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV2.GridColor = System.Drawing.SystemColors.ButtonFace
        Me.DGV2.Location = New System.Drawing.Point(3, 25)
        Me.DGV2.MultiSelect = False
        Me.DGV2.Name = "DGV2"
        Me.DGV2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DGV2.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle20.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle20.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle20.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV2.RowHeadersDefaultCellStyle = DataGridViewCellStyle20
        Me.DGV2.RowTemplate.Height = 27
        Me.DGV2.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV2.Size = New System.Drawing.Size(412, 367)
        Me.DGV2.TabIndex = 75
        '
        'ClnName
        '
        Me.ClnName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ClnName.DataPropertyName = "Name"
        Me.ClnName.HeaderText = "نام ویژگی - مقدار"
        Me.ClnName.Name = "ClnName"
        Me.ClnName.ReadOnly = True
        Me.ClnName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ClnValueId
        '
        Me.ClnValueId.DataPropertyName = "ValueId"
        Me.ClnValueId.HeaderText = "ClnValueId"
        Me.ClnValueId.Name = "ClnValueId"
        Me.ClnValueId.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ClnValueId.Visible = False
        '
        'ClnIdKala2
        '
        Me.ClnIdKala2.DataPropertyName = "IdKala"
        Me.ClnIdKala2.HeaderText = "ClnIdKala2"
        Me.ClnIdKala2.Name = "ClnIdKala2"
        Me.ClnIdKala2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ClnIdKala2.Visible = False
        '
        'ClnNewStat
        '
        Me.ClnNewStat.DataPropertyName = "NewStat"
        Me.ClnNewStat.HeaderText = "ClnNewStat"
        Me.ClnNewStat.Name = "ClnNewStat"
        Me.ClnNewStat.Visible = False
        '
        'BtnSave
        '
        Me.BtnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(186, Byte), Integer))
        Me.BtnSave.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.BtnSave.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnSave.ForeColor = System.Drawing.Color.White
        Me.BtnSave.Location = New System.Drawing.Point(8, 596)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(98, 34)
        Me.BtnSave.TabIndex = 76
        Me.BtnSave.Text = "ذخیره"
        Me.BtnSave.UseVisualStyleBackColor = False
        '
        'ContextMenuStripRightClick
        '
        Me.ContextMenuStripRightClick.Name = "ContextMenuStripRightClick"
        Me.ContextMenuStripRightClick.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ContextMenuStripRightClick.Size = New System.Drawing.Size(61, 4)
        '
        'BtnAddVariableMulti
        '
        Me.BtnAddVariableMulti.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnAddVariableMulti.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(186, Byte), Integer))
        Me.BtnAddVariableMulti.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.BtnAddVariableMulti.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnAddVariableMulti.ForeColor = System.Drawing.Color.White
        Me.BtnAddVariableMulti.Location = New System.Drawing.Point(728, 596)
        Me.BtnAddVariableMulti.Name = "BtnAddVariableMulti"
        Me.BtnAddVariableMulti.Size = New System.Drawing.Size(110, 34)
        Me.BtnAddVariableMulti.TabIndex = 77
        Me.BtnAddVariableMulti.Text = "تعریف دسته جمعی"
        Me.BtnAddVariableMulti.UseVisualStyleBackColor = False
        '
        'TxtShortDesc
        '
        Me.TxtShortDesc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtShortDesc.Location = New System.Drawing.Point(47, 49)
        Me.TxtShortDesc.Name = "TxtShortDesc"
        Me.TxtShortDesc.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtShortDesc.Size = New System.Drawing.Size(649, 29)
        Me.TxtShortDesc.TabIndex = 3
        Me.TxtShortDesc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(707, 52)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(89, 21)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "توضیحات کوتاه :"
        '
        'TxtLongDesc
        '
        Me.TxtLongDesc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtLongDesc.Location = New System.Drawing.Point(47, 82)
        Me.TxtLongDesc.Multiline = True
        Me.TxtLongDesc.Name = "TxtLongDesc"
        Me.TxtLongDesc.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtLongDesc.Size = New System.Drawing.Size(649, 102)
        Me.TxtLongDesc.TabIndex = 5
        Me.TxtLongDesc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(711, 113)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(88, 21)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "توضیحات کامل :"
        '
        'FrmStoreAddVariable
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(850, 637)
        Me.Controls.Add(Me.BtnAddVariableMulti)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.GrBox2)
        Me.Controls.Add(Me.GrBox1)
        Me.Controls.Add(Me.GroupBox4)
        Me.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "FrmStoreAddVariable"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "تعریف محصول متغیر"
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrBox1.ResumeLayout(False)
        Me.GrBox2.ResumeLayout(False)
        CType(Me.DGV2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents TxtVriableName As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents GrBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GrBox2 As System.Windows.Forms.GroupBox
    Public WithEvents DGV2 As System.Windows.Forms.DataGridView
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents ContextMenuStripRightClick As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ClnIdKala As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnNameKala As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnValueId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnIdKala2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnNewStat As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BtnAddVariableMulti As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtLongDesc As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtShortDesc As System.Windows.Forms.TextBox

End Class
