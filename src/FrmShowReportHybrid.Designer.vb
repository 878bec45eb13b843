<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmShowReportHybrid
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmShowReportHybrid))
        Me.TabSell = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.DGVSell = New System.Windows.Forms.DataGridView()
        Me.TabBackSell = New System.Windows.Forms.TabPage()
        Me.DGVBackSell = New System.Windows.Forms.DataGridView()
        Me.TabSell.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.DGVSell, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabBackSell.SuspendLayout()
        CType(Me.DGVBackSell, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabSell
        '
        Me.TabSell.Alignment = System.Windows.Forms.TabAlignment.Bottom
        Me.TabSell.Controls.Add(Me.TabPage1)
        Me.TabSell.Controls.Add(Me.TabBackSell)
        Me.TabSell.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabSell.Location = New System.Drawing.Point(0, 0)
        Me.TabSell.Name = "TabSell"
        Me.TabSell.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TabSell.RightToLeftLayout = True
        Me.TabSell.SelectedIndex = 0
        Me.TabSell.Size = New System.Drawing.Size(933, 640)
        Me.TabSell.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.DGVSell)
        Me.TabPage1.Location = New System.Drawing.Point(4, 4)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(925, 606)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "فروش"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'DGVSell
        '
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.DGVSell.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGVSell.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVSell.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGVSell.Location = New System.Drawing.Point(3, 3)
        Me.DGVSell.Name = "DGVSell"
        Me.DGVSell.Size = New System.Drawing.Size(919, 600)
        Me.DGVSell.TabIndex = 0
        '
        'TabBackSell
        '
        Me.TabBackSell.Controls.Add(Me.DGVBackSell)
        Me.TabBackSell.Location = New System.Drawing.Point(4, 4)
        Me.TabBackSell.Name = "TabBackSell"
        Me.TabBackSell.Padding = New System.Windows.Forms.Padding(3)
        Me.TabBackSell.Size = New System.Drawing.Size(925, 606)
        Me.TabBackSell.TabIndex = 1
        Me.TabBackSell.Text = "برگشت از فروش"
        Me.TabBackSell.UseVisualStyleBackColor = True
        '
        'DGVBackSell
        '
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.DGVBackSell.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle2
        Me.DGVBackSell.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVBackSell.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGVBackSell.Location = New System.Drawing.Point(3, 3)
        Me.DGVBackSell.Name = "DGVBackSell"
        Me.DGVBackSell.Size = New System.Drawing.Size(919, 600)
        Me.DGVBackSell.TabIndex = 1
        '
        'FrmShowReportHybrid
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(933, 640)
        Me.Controls.Add(Me.TabSell)
        Me.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "FrmShowReportHybrid"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "گزارش هیبریدی"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TabSell.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        CType(Me.DGVSell, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabBackSell.ResumeLayout(False)
        CType(Me.DGVBackSell, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabSell As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabBackSell As System.Windows.Forms.TabPage
    Friend WithEvents DGVSell As System.Windows.Forms.DataGridView
    Friend WithEvents DGVBackSell As System.Windows.Forms.DataGridView
End Class
