<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAlmasExitSanad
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmAlmasExitSanad))
        Me.BtnExiteGetSanad = New System.Windows.Forms.Button()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.Txttitle = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.SaveFileD = New System.Windows.Forms.SaveFileDialog()
        Me.TxtNot = New System.Windows.Forms.TextBox()
        Me.Pb = New System.Windows.Forms.ProgressBar()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BtnExiteGetSanad
        '
        Me.BtnExiteGetSanad.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnExiteGetSanad.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.BtnExiteGetSanad.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.BtnExiteGetSanad.ForeColor = System.Drawing.Color.White
        Me.BtnExiteGetSanad.Location = New System.Drawing.Point(125, 47)
        Me.BtnExiteGetSanad.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.BtnExiteGetSanad.Name = "BtnExiteGetSanad"
        Me.BtnExiteGetSanad.Size = New System.Drawing.Size(94, 28)
        Me.BtnExiteGetSanad.TabIndex = 2
        Me.BtnExiteGetSanad.Text = "دریافت فایل"
        Me.BtnExiteGetSanad.UseVisualStyleBackColor = False
        '
        'DGV
        '
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Location = New System.Drawing.Point(343, 84)
        Me.DGV.Name = "DGV"
        Me.DGV.Size = New System.Drawing.Size(74, 11)
        Me.DGV.TabIndex = 129
        Me.DGV.Visible = False
        '
        'Txttitle
        '
        Me.Txttitle.Location = New System.Drawing.Point(3, 11)
        Me.Txttitle.Name = "Txttitle"
        Me.Txttitle.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Txttitle.Size = New System.Drawing.Size(332, 29)
        Me.Txttitle.TabIndex = 1
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(337, 16)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(88, 21)
        Me.Label9.TabIndex = 131
        Me.Label9.Text = "عنوان فایل اکسل"
        '
        'TxtNot
        '
        Me.TxtNot.BackColor = System.Drawing.Color.White
        Me.TxtNot.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtNot.ForeColor = System.Drawing.Color.Red
        Me.TxtNot.Location = New System.Drawing.Point(129, 86)
        Me.TxtNot.Name = "TxtNot"
        Me.TxtNot.ReadOnly = True
        Me.TxtNot.Size = New System.Drawing.Size(295, 22)
        Me.TxtNot.TabIndex = 139
        Me.TxtNot.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Pb
        '
        Me.Pb.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Pb.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Pb.Location = New System.Drawing.Point(2, 82)
        Me.Pb.Maximum = 110
        Me.Pb.Name = "Pb"
        Me.Pb.Size = New System.Drawing.Size(123, 28)
        Me.Pb.Step = 20
        Me.Pb.TabIndex = 140
        '
        'FrmAlmasExitSanad
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(428, 111)
        Me.Controls.Add(Me.Pb)
        Me.Controls.Add(Me.TxtNot)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Txttitle)
        Me.Controls.Add(Me.DGV)
        Me.Controls.Add(Me.BtnExiteGetSanad)
        Me.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "FrmAlmasExitSanad"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "خروجی فایل دریافت"
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents BtnExiteGetSanad As System.Windows.Forms.Button
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents Txttitle As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents SaveFileD As System.Windows.Forms.SaveFileDialog
    Friend WithEvents TxtNot As System.Windows.Forms.TextBox
    Friend WithEvents Pb As System.Windows.Forms.ProgressBar
End Class
