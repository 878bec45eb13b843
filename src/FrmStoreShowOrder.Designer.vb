<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmStoreShowOrder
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
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmStoreShowOrder))
        Me.GrbAll = New System.Windows.Forms.GroupBox()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.LblMonOrder = New System.Windows.Forms.Label()
        Me.TxtMonOrder = New System.Windows.Forms.TextBox()
        Me.ClnId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnSku = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnCount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnFe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnSum = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnSyncStat = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GrbAll.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GrbAll
        '
        Me.GrbAll.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GrbAll.CausesValidation = False
        Me.GrbAll.Controls.Add(Me.DGV)
        Me.GrbAll.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GrbAll.ForeColor = System.Drawing.Color.Black
        Me.GrbAll.Location = New System.Drawing.Point(7, 8)
        Me.GrbAll.Name = "GrbAll"
        Me.GrbAll.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GrbAll.Size = New System.Drawing.Size(911, 438)
        Me.GrbAll.TabIndex = 81
        Me.GrbAll.TabStop = False
        Me.GrbAll.Text = "اقلام سفارش"
        '
        'DGV
        '
        Me.DGV.AllowDrop = True
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.AllowUserToOrderColumns = True
        Me.DGV.BackgroundColor = System.Drawing.Color.White
        Me.DGV.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGV.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ClnId, Me.ClnSku, Me.ClnName, Me.ClnCount, Me.ClnFe, Me.ClnSum, Me.ClnSyncStat})
        Me.DGV.Cursor = System.Windows.Forms.Cursors.Default
        Me.DGV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV.GridColor = System.Drawing.SystemColors.ButtonFace
        Me.DGV.Location = New System.Drawing.Point(3, 25)
        Me.DGV.MultiSelect = False
        Me.DGV.Name = "DGV"
        Me.DGV.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DGV.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGV.RowTemplate.Height = 25
        Me.DGV.RowTemplate.ReadOnly = True
        Me.DGV.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DGV.Size = New System.Drawing.Size(905, 410)
        Me.DGV.TabIndex = 18
        '
        'LblMonOrder
        '
        Me.LblMonOrder.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LblMonOrder.AutoSize = True
        Me.LblMonOrder.Location = New System.Drawing.Point(158, 456)
        Me.LblMonOrder.Name = "LblMonOrder"
        Me.LblMonOrder.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.LblMonOrder.Size = New System.Drawing.Size(52, 21)
        Me.LblMonOrder.TabIndex = 102
        Me.LblMonOrder.Text = "جمع کل :"
        '
        'TxtMonOrder
        '
        Me.TxtMonOrder.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TxtMonOrder.Location = New System.Drawing.Point(12, 451)
        Me.TxtMonOrder.Name = "TxtMonOrder"
        Me.TxtMonOrder.ReadOnly = True
        Me.TxtMonOrder.Size = New System.Drawing.Size(142, 29)
        Me.TxtMonOrder.TabIndex = 101
        Me.TxtMonOrder.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ClnId
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ClnId.DefaultCellStyle = DataGridViewCellStyle9
        Me.ClnId.HeaderText = "کد سایت"
        Me.ClnId.Name = "ClnId"
        '
        'ClnSku
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ClnSku.DefaultCellStyle = DataGridViewCellStyle3
        Me.ClnSku.HeaderText = "کد سیستم"
        Me.ClnSku.Name = "ClnSku"
        '
        'ClnName
        '
        Me.ClnName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.ClnName.DefaultCellStyle = DataGridViewCellStyle4
        Me.ClnName.HeaderText = "نام کالا"
        Me.ClnName.Name = "ClnName"
        '
        'ClnCount
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ClnCount.DefaultCellStyle = DataGridViewCellStyle5
        Me.ClnCount.HeaderText = "تعداد"
        Me.ClnCount.Name = "ClnCount"
        Me.ClnCount.Width = 90
        '
        'ClnFe
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ClnFe.DefaultCellStyle = DataGridViewCellStyle6
        Me.ClnFe.HeaderText = "فی"
        Me.ClnFe.Name = "ClnFe"
        Me.ClnFe.Width = 110
        '
        'ClnSum
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ClnSum.DefaultCellStyle = DataGridViewCellStyle7
        Me.ClnSum.HeaderText = "جمع"
        Me.ClnSum.Name = "ClnSum"
        Me.ClnSum.Width = 125
        '
        'ClnSyncStat
        '
        Me.ClnSyncStat.HeaderText = "ClnSyncStat"
        Me.ClnSyncStat.Name = "ClnSyncStat"
        Me.ClnSyncStat.Visible = False
        '
        'FrmStoreShowOrder
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(924, 486)
        Me.Controls.Add(Me.LblMonOrder)
        Me.Controls.Add(Me.TxtMonOrder)
        Me.Controls.Add(Me.GrbAll)
        Me.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.Name = "FrmStoreShowOrder"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ریز اقلام سفارش"
        Me.GrbAll.ResumeLayout(False)
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GrbAll As System.Windows.Forms.GroupBox
    Public WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents LblMonOrder As System.Windows.Forms.Label
    Friend WithEvents TxtMonOrder As System.Windows.Forms.TextBox
    Friend WithEvents ClnId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnSku As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnCount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnFe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnSum As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnSyncStat As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
