<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmStoreAttributeList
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmStoreAttributeList))
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtVriableName = New System.Windows.Forms.TextBox()
        Me.GrBox1 = New System.Windows.Forms.GroupBox()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.ClnAttributeName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnValueName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnSelect = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ClnAttributeId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnValueId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BtnSelect = New System.Windows.Forms.Button()
        Me.BtnNewAttribute = New System.Windows.Forms.Button()
        Me.BtnAddValue = New System.Windows.Forms.Button()
        Me.GroupBox4.SuspendLayout()
        Me.GrBox1.SuspendLayout()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.Label1)
        Me.GroupBox4.Controls.Add(Me.TxtVriableName)
        Me.GroupBox4.Location = New System.Drawing.Point(7, 4)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox4.Size = New System.Drawing.Size(458, 77)
        Me.GroupBox4.TabIndex = 75
        Me.GroupBox4.TabStop = False
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(397, 33)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 21)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "جستجو :"
        '
        'TxtVriableName
        '
        Me.TxtVriableName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtVriableName.Location = New System.Drawing.Point(9, 29)
        Me.TxtVriableName.Name = "TxtVriableName"
        Me.TxtVriableName.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtVriableName.Size = New System.Drawing.Size(383, 29)
        Me.TxtVriableName.TabIndex = 1
        Me.TxtVriableName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GrBox1
        '
        Me.GrBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrBox1.Controls.Add(Me.DGV1)
        Me.GrBox1.Location = New System.Drawing.Point(7, 85)
        Me.GrBox1.Name = "GrBox1"
        Me.GrBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GrBox1.Size = New System.Drawing.Size(458, 502)
        Me.GrBox1.TabIndex = 76
        Me.GrBox1.TabStop = False
        Me.GrBox1.Text = "ویژگی ها"
        '
        'DGV1
        '
        Me.DGV1.AllowDrop = True
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToDeleteRows = False
        Me.DGV1.AllowUserToResizeColumns = False
        Me.DGV1.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DGV1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV1.BackgroundColor = System.Drawing.Color.White
        Me.DGV1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGV1.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ClnAttributeName, Me.ClnValueName, Me.ClnSelect, Me.ClnAttributeId, Me.ClnValueId})
        Me.DGV1.Cursor = System.Windows.Forms.Cursors.Default
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV1.DefaultCellStyle = DataGridViewCellStyle3
        Me.DGV1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV1.GridColor = System.Drawing.SystemColors.ButtonFace
        Me.DGV1.Location = New System.Drawing.Point(3, 25)
        Me.DGV1.MultiSelect = False
        Me.DGV1.Name = "DGV1"
        Me.DGV1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DGV1.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV1.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DGV1.RowTemplate.Height = 27
        Me.DGV1.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DGV1.Size = New System.Drawing.Size(452, 474)
        Me.DGV1.TabIndex = 75
        '
        'ClnAttributeName
        '
        Me.ClnAttributeName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ClnAttributeName.DataPropertyName = "AttributeName"
        Me.ClnAttributeName.HeaderText = "ویژگی"
        Me.ClnAttributeName.Name = "ClnAttributeName"
        Me.ClnAttributeName.ReadOnly = True
        '
        'ClnValueName
        '
        Me.ClnValueName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ClnValueName.DataPropertyName = "ValueName"
        Me.ClnValueName.HeaderText = "مقدار"
        Me.ClnValueName.Name = "ClnValueName"
        Me.ClnValueName.ReadOnly = True
        '
        'ClnSelect
        '
        Me.ClnSelect.HeaderText = "انتخاب"
        Me.ClnSelect.Name = "ClnSelect"
        Me.ClnSelect.ToolTipText = "انتخاب"
        Me.ClnSelect.Width = 50
        '
        'ClnAttributeId
        '
        Me.ClnAttributeId.DataPropertyName = "AttributeId"
        Me.ClnAttributeId.HeaderText = "ClnAttributeId"
        Me.ClnAttributeId.Name = "ClnAttributeId"
        Me.ClnAttributeId.Visible = False
        '
        'ClnValueId
        '
        Me.ClnValueId.DataPropertyName = "ValueId"
        Me.ClnValueId.HeaderText = "ClnValueId"
        Me.ClnValueId.Name = "ClnValueId"
        Me.ClnValueId.Visible = False
        '
        'BtnSelect
        '
        Me.BtnSelect.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnSelect.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.BtnSelect.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.BtnSelect.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnSelect.ForeColor = System.Drawing.Color.White
        Me.BtnSelect.Location = New System.Drawing.Point(8, 593)
        Me.BtnSelect.Name = "BtnSelect"
        Me.BtnSelect.Size = New System.Drawing.Size(98, 34)
        Me.BtnSelect.TabIndex = 77
        Me.BtnSelect.Text = "انتخاب"
        Me.BtnSelect.UseVisualStyleBackColor = False
        '
        'BtnNewAttribute
        '
        Me.BtnNewAttribute.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnNewAttribute.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnNewAttribute.Location = New System.Drawing.Point(112, 593)
        Me.BtnNewAttribute.Name = "BtnNewAttribute"
        Me.BtnNewAttribute.Size = New System.Drawing.Size(98, 34)
        Me.BtnNewAttribute.TabIndex = 78
        Me.BtnNewAttribute.Text = "ثبت ویژگی"
        '
        'BtnAddValue
        '
        Me.BtnAddValue.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnAddValue.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnAddValue.Location = New System.Drawing.Point(216, 593)
        Me.BtnAddValue.Name = "BtnAddValue"
        Me.BtnAddValue.Size = New System.Drawing.Size(98, 34)
        Me.BtnAddValue.TabIndex = 79
        Me.BtnAddValue.Text = "ثبت مقادیر"
        '
        'FrmStoreAttributeList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(469, 636)
        Me.Controls.Add(Me.BtnSelect)
        Me.Controls.Add(Me.BtnNewAttribute)
        Me.Controls.Add(Me.BtnAddValue)
        Me.Controls.Add(Me.GrBox1)
        Me.Controls.Add(Me.GroupBox4)
        Me.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "FrmStoreAttributeList"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "لیست ویژگی ها"
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GrBox1.ResumeLayout(False)
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtVriableName As System.Windows.Forms.TextBox
    Friend WithEvents GrBox1 As System.Windows.Forms.GroupBox
    Public WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents BtnSelect As System.Windows.Forms.Button
    Friend WithEvents BtnNewAttribute As System.Windows.Forms.Button
    Friend WithEvents BtnAddValue As System.Windows.Forms.Button
    Friend WithEvents ClnAttributeName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnValueName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnSelect As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ClnAttributeId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnValueId As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
