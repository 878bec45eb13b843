<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmErorrList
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
        Me.TxtFrom = New System.Windows.Forms.TextBox()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.Cln_Idkala = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Type = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Desc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BtnExit = New System.Windows.Forms.Button()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TxtFrom
        '
        Me.TxtFrom.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtFrom.Location = New System.Drawing.Point(12, 12)
        Me.TxtFrom.Name = "TxtFrom"
        Me.TxtFrom.Size = New System.Drawing.Size(676, 40)
        Me.TxtFrom.TabIndex = 0
        Me.TxtFrom.Text = ""
        Me.TxtFrom.Multiline = True
        Me.TxtFrom.ReadOnly = True
        Me.TxtFrom.BackColor = System.Drawing.Color.White
        '
        'DGV
        '
        Me.DGV.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.BackgroundColor = System.Drawing.Color.White
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_Idkala, Me.Cln_Type, Me.Cln_Desc})
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV.MultiSelect = False
        Me.DGV.Location = New System.Drawing.Point(12, 58)
        Me.DGV.Name = "DGV"
        Me.DGV.Size = New System.Drawing.Size(676, 318)
        Me.DGV.TabIndex = 1
        Me.DGV.ReadOnly = True
        Me.DGV.RowHeadersVisible = False
        '
        'Cln_Idkala
        '
        Me.Cln_Idkala.DataPropertyName = "Idkala"
        Me.Cln_Idkala.HeaderText = "شماره"
        Me.Cln_Idkala.Name = "Cln_Idkala"
        Me.Cln_Idkala.Width = 100
        '
        'Cln_Type
        '
        Me.Cln_Type.DataPropertyName = "Type"
        Me.Cln_Type.HeaderText = "نوع"
        Me.Cln_Type.Name = "Cln_Type"
        Me.Cln_Type.Visible = False
        Me.Cln_Type.Width = 120
        '
        'Cln_Desc
        '
        Me.Cln_Desc.DataPropertyName = "Desc"
        Me.Cln_Desc.HeaderText = "شرح"
        Me.Cln_Desc.Name = "Cln_Desc"
        Me.Cln_Desc.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        '
        'BtnExit
        '
        Me.BtnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnExit.Location = New System.Drawing.Point(12, 384)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(90, 28)
        Me.BtnExit.TabIndex = 2
        Me.BtnExit.Text = "بستن"
        Me.BtnExit.UseVisualStyleBackColor = True
        '
        'FrmErorrList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(700, 420)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.DGV)
        Me.Controls.Add(Me.TxtFrom)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Name = "FrmErorrList"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "لیست خطاها"
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TxtFrom As System.Windows.Forms.TextBox
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents Cln_Idkala As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Type As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Desc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BtnExit As System.Windows.Forms.Button
End Class
