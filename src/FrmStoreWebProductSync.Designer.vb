<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmStoreWebProductSync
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
        Me.ChkAll = New System.Windows.Forms.CheckBox()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.Cln_Select = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Cln_NameWeb = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Sku = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_IdWeb = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_IdKala = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_State = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PrB = New System.Windows.Forms.ProgressBar()
        Me.BtnSync = New System.Windows.Forms.Button()
        Me.BtnExit = New System.Windows.Forms.Button()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ChkAll
        '
        Me.ChkAll.Location = New System.Drawing.Point(12, 12)
        Me.ChkAll.Name = "ChkAll"
        Me.ChkAll.AutoSize = True
        Me.ChkAll.TabIndex = 0
        Me.ChkAll.Text = "انتخاب همه"
        Me.ChkAll.UseVisualStyleBackColor = True
        Me.ChkAll.Checked = True
        '
        'DGV
        '
        Me.DGV.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.BackgroundColor = System.Drawing.Color.White
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_Select, Me.Cln_NameWeb, Me.Cln_Sku, Me.Cln_IdWeb, Me.Cln_IdKala, Me.Cln_State})
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV.MultiSelect = False
        Me.DGV.Location = New System.Drawing.Point(12, 36)
        Me.DGV.Name = "DGV"
        Me.DGV.Size = New System.Drawing.Size(696, 330)
        Me.DGV.TabIndex = 1
        Me.DGV.RowHeadersVisible = False
        '
        'Cln_Select
        '
        Me.Cln_Select.HeaderText = ""
        Me.Cln_Select.Name = "Cln_Select"
        Me.Cln_Select.Width = 35
        '
        'Cln_NameWeb
        '
        Me.Cln_NameWeb.HeaderText = "محصول سایت"
        Me.Cln_NameWeb.Name = "Cln_NameWeb"
        Me.Cln_NameWeb.ReadOnly = True
        Me.Cln_NameWeb.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        '
        'Cln_Sku
        '
        Me.Cln_Sku.HeaderText = "شناسه محصول (SKU)"
        Me.Cln_Sku.Name = "Cln_Sku"
        Me.Cln_Sku.ReadOnly = True
        Me.Cln_Sku.Width = 110
        '
        'Cln_IdWeb
        '
        Me.Cln_IdWeb.HeaderText = "کد سایت"
        Me.Cln_IdWeb.Name = "Cln_IdWeb"
        Me.Cln_IdWeb.ReadOnly = True
        Me.Cln_IdWeb.Width = 70
        '
        'Cln_IdKala
        '
        Me.Cln_IdKala.HeaderText = "کد کالا"
        Me.Cln_IdKala.Name = "Cln_IdKala"
        Me.Cln_IdKala.ReadOnly = True
        Me.Cln_IdKala.Width = 70
        '
        'Cln_State
        '
        Me.Cln_State.HeaderText = "وضعیت"
        Me.Cln_State.Name = "Cln_State"
        Me.Cln_State.ReadOnly = True
        Me.Cln_State.Width = 170
        '
        'PrB
        '
        Me.PrB.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PrB.Location = New System.Drawing.Point(12, 374)
        Me.PrB.Name = "PrB"
        Me.PrB.Size = New System.Drawing.Size(696, 16)
        Me.PrB.TabIndex = 2
        '
        'BtnSync
        '
        Me.BtnSync.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSync.Location = New System.Drawing.Point(608, 400)
        Me.BtnSync.Name = "BtnSync"
        Me.BtnSync.Size = New System.Drawing.Size(100, 28)
        Me.BtnSync.TabIndex = 3
        Me.BtnSync.Text = "همسان سازی"
        Me.BtnSync.UseVisualStyleBackColor = True
        '
        'BtnExit
        '
        Me.BtnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnExit.Location = New System.Drawing.Point(512, 400)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(90, 28)
        Me.BtnExit.TabIndex = 4
        Me.BtnExit.Text = "خروج"
        Me.BtnExit.UseVisualStyleBackColor = True
        '
        'FrmStoreWebProductSync
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(720, 440)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.BtnSync)
        Me.Controls.Add(Me.PrB)
        Me.Controls.Add(Me.DGV)
        Me.Controls.Add(Me.ChkAll)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Name = "FrmStoreWebProductSync"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "همسان سازی محصولات سایت با کالاها"
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ChkAll As System.Windows.Forms.CheckBox
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents Cln_Select As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Cln_NameWeb As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Sku As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_IdWeb As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_IdKala As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_State As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PrB As System.Windows.Forms.ProgressBar
    Friend WithEvents BtnSync As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
End Class
