<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmShowItemWithoutRefrence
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmShowItemWithoutRefrence))
        Me.DGVList = New System.Windows.Forms.DataGridView()
        Me.Cln_PlaceName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Name = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_BtnSaverefrence = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.Cln_Ord = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GBox = New System.Windows.Forms.GroupBox()
        CType(Me.DGVList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'DGVList
        '
        Me.DGVList.AllowUserToOrderColumns = True
        Me.DGVList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_PlaceName, Me.Cln_Name, Me.Cln_BtnSaverefrence, Me.Cln_Ord, Me.Cln_Id})
        Me.DGVList.Location = New System.Drawing.Point(6, 18)
        Me.DGVList.Name = "DGVList"
        Me.DGVList.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DGVList.Size = New System.Drawing.Size(487, 550)
        Me.DGVList.TabIndex = 0
        '
        'Cln_PlaceName
        '
        Me.Cln_PlaceName.DataPropertyName = "Placename"
        Me.Cln_PlaceName.HeaderText = "بخش مربوطه"
        Me.Cln_PlaceName.Name = "Cln_PlaceName"
        Me.Cln_PlaceName.Width = 190
        '
        'Cln_Name
        '
        Me.Cln_Name.DataPropertyName = "nam"
        Me.Cln_Name.HeaderText = "نام"
        Me.Cln_Name.Name = "Cln_Name"
        Me.Cln_Name.Width = 150
        '
        'Cln_BtnSaverefrence
        '
        Me.Cln_BtnSaverefrence.DataPropertyName = "BtnText"
        Me.Cln_BtnSaverefrence.HeaderText = "اختصاص کدینگ"
        Me.Cln_BtnSaverefrence.Name = "Cln_BtnSaverefrence"
        Me.Cln_BtnSaverefrence.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Cln_BtnSaverefrence.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Cln_BtnSaverefrence.Text = ""
        '
        'Cln_Ord
        '
        Me.Cln_Ord.DataPropertyName = "Ord"
        Me.Cln_Ord.HeaderText = "Ord"
        Me.Cln_Ord.Name = "Cln_Ord"
        Me.Cln_Ord.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Cln_Ord.Visible = False
        '
        'Cln_Id
        '
        Me.Cln_Id.DataPropertyName = "Id"
        Me.Cln_Id.HeaderText = "Id"
        Me.Cln_Id.Name = "Cln_Id"
        Me.Cln_Id.Visible = False
        '
        'GBox
        '
        Me.GBox.Controls.Add(Me.DGVList)
        Me.GBox.Location = New System.Drawing.Point(12, 12)
        Me.GBox.Name = "GBox"
        Me.GBox.Size = New System.Drawing.Size(499, 581)
        Me.GBox.TabIndex = 1
        Me.GBox.TabStop = False
        '
        'FrmShowItemWithoutRefrence
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(523, 605)
        Me.Controls.Add(Me.GBox)
        Me.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "FrmShowItemWithoutRefrence"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "لیست بخش های فاقد کدینگ"
        CType(Me.DGVList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBox.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DGVList As System.Windows.Forms.DataGridView
    Friend WithEvents GBox As System.Windows.Forms.GroupBox
    Friend WithEvents Cln_PlaceName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Name As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_BtnSaverefrence As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents Cln_Ord As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Id As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
