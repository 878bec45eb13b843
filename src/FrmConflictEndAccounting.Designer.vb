<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmConflictEndAccounting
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmConflictEndAccounting))
        Me.GrBox = New System.Windows.Forms.GroupBox()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Cln_type_sanad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_IdSanad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_D_date1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_TypeName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_TypeDiff = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Disc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Idsanad2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Delete = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.GrBox.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GrBox
        '
        Me.GrBox.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrBox.CausesValidation = False
        Me.GrBox.Controls.Add(Me.DGV)
        Me.GrBox.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GrBox.ForeColor = System.Drawing.Color.Black
        Me.GrBox.Location = New System.Drawing.Point(0, 3)
        Me.GrBox.Name = "GrBox"
        Me.GrBox.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GrBox.Size = New System.Drawing.Size(1066, 504)
        Me.GrBox.TabIndex = 45
        Me.GrBox.TabStop = False
        '
        'DGV
        '
        Me.DGV.AllowDrop = True
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.AllowUserToResizeColumns = False
        Me.DGV.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        Me.DGV.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV.BackgroundColor = System.Drawing.Color.White
        Me.DGV.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGV.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_type_sanad, Me.Cln_IdSanad, Me.Cln_D_date1, Me.Cln_TypeName, Me.Cln_TypeDiff, Me.Cln_Disc, Me.Cln_Idsanad2, Me.Cln_Delete})
        Me.DGV.Cursor = System.Windows.Forms.Cursors.Default
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV.DefaultCellStyle = DataGridViewCellStyle3
        Me.DGV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV.GridColor = System.Drawing.SystemColors.ButtonFace
        Me.DGV.Location = New System.Drawing.Point(3, 25)
        Me.DGV.MultiSelect = False
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        Me.DGV.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DGV.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DGV.RowTemplate.Height = 28
        Me.DGV.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DGV.Size = New System.Drawing.Size(1060, 476)
        Me.DGV.TabIndex = 18
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(772, 509)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(288, 21)
        Me.Label1.TabIndex = 46
        Me.Label1.Text = "قبل از بستن دوره مالی بایستی  مغایرت اسناد برطرف شود"
        '
        'Cln_type_sanad
        '
        Me.Cln_type_sanad.DataPropertyName = "type_sanad"
        Me.Cln_type_sanad.HeaderText = "type_sanad"
        Me.Cln_type_sanad.Name = "Cln_type_sanad"
        Me.Cln_type_sanad.ReadOnly = True
        Me.Cln_type_sanad.Visible = False
        '
        'Cln_IdSanad
        '
        Me.Cln_IdSanad.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Cln_IdSanad.DataPropertyName = "IdSanad"
        Me.Cln_IdSanad.FillWeight = 14.92537!
        Me.Cln_IdSanad.HeaderText = "شماره سند"
        Me.Cln_IdSanad.Name = "Cln_Idsanad"
        Me.Cln_IdSanad.ReadOnly = True
        Me.Cln_IdSanad.Width = 90
        '
        'Cln_D_date1
        '
        Me.Cln_D_date1.DataPropertyName = "D_date1"
        Me.Cln_D_date1.HeaderText = "تاریخ"
        Me.Cln_D_date1.Name = "Cln_D_date1"
        Me.Cln_D_date1.ReadOnly = True
        Me.Cln_D_date1.Width = 75
        '
        'Cln_TypeName
        '
        Me.Cln_TypeName.DataPropertyName = "TypeName"
        Me.Cln_TypeName.HeaderText = "نوع سند"
        Me.Cln_TypeName.Name = "Cln_TypeName"
        Me.Cln_TypeName.ReadOnly = True
        Me.Cln_TypeName.Width = 220
        '
        'Cln_TypeDiff
        '
        Me.Cln_TypeDiff.DataPropertyName = "TypeDiff"
        Me.Cln_TypeDiff.FillWeight = 185.0746!
        Me.Cln_TypeDiff.HeaderText = "نوع مغایرت"
        Me.Cln_TypeDiff.Name = "Cln_TypeDiff"
        Me.Cln_TypeDiff.ReadOnly = True
        Me.Cln_TypeDiff.Width = 185
        '
        'Cln_Disc
        '
        Me.Cln_Disc.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Cln_Disc.DataPropertyName = "Disc"
        Me.Cln_Disc.HeaderText = "توضیحات"
        Me.Cln_Disc.Name = "Cln_Disc"
        Me.Cln_Disc.ReadOnly = True
        '
        'Cln_Idsanad2
        '
        Me.Cln_Idsanad2.DataPropertyName = "Idsanad2"
        Me.Cln_Idsanad2.HeaderText = "IdSanad2"
        Me.Cln_Idsanad2.Name = "Cln_Idsanad2"
        Me.Cln_Idsanad2.ReadOnly = True
        Me.Cln_Idsanad2.Visible = False
        '
        'Cln_Delete
        '
        Me.Cln_Delete.HeaderText = "اصلاح مغایرت"
        Me.Cln_Delete.Name = "Cln_Delete"
        Me.Cln_Delete.ReadOnly = True
        Me.Cln_Delete.Width = 85
        '
        'FrmConflictEndAccounting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1066, 533)
        Me.Controls.Add(Me.GrBox)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.Name = "FrmConflictEndAccounting"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "لیست مغایرت دوره بستن با تاریخ "
        Me.GrBox.ResumeLayout(False)
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents GrBox As System.Windows.Forms.GroupBox
    Public WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Cln_type_sanad As DataGridViewTextBoxColumn
    Friend WithEvents Cln_IdSanad As DataGridViewTextBoxColumn
    Friend WithEvents Cln_D_date1 As DataGridViewTextBoxColumn
    Friend WithEvents Cln_TypeName As DataGridViewTextBoxColumn
    Friend WithEvents Cln_TypeDiff As DataGridViewTextBoxColumn
    Friend WithEvents Cln_Disc As DataGridViewTextBoxColumn
    Friend WithEvents Cln_Idsanad2 As DataGridViewTextBoxColumn
    Friend WithEvents Cln_Delete As DataGridViewButtonColumn
End Class
