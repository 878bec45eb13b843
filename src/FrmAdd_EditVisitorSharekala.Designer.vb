<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAdd_EditVisitorSharekala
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
        Me.LblHead = New System.Windows.Forms.Label()
        Me.CmbHead = New System.Windows.Forms.ComboBox()
        Me.LblDate = New System.Windows.Forms.Label()
        Me.TxtDate = New FarsiDate.FarsiDate()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.Cln_Idkala = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Cln_Darsad_share = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Number_share = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnCancel = New System.Windows.Forms.Button()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LblHead
        '
        Me.LblHead.AutoSize = True
        Me.LblHead.Location = New System.Drawing.Point(12, 15)
        Me.LblHead.Name = "LblHead"
        Me.LblHead.Text = "ویزیتور :"
        '
        'CmbHead
        '
        Me.CmbHead.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbHead.Location = New System.Drawing.Point(100, 12)
        Me.CmbHead.Name = "CmbHead"
        Me.CmbHead.Size = New System.Drawing.Size(250, 21)
        Me.CmbHead.TabIndex = 0
        '
        'LblDate
        '
        Me.LblDate.AutoSize = True
        Me.LblDate.Location = New System.Drawing.Point(370, 15)
        Me.LblDate.Name = "LblDate"
        Me.LblDate.Text = "تا تاریخ :"
        '
        'TxtDate
        '
        Me.TxtDate.Location = New System.Drawing.Point(430, 12)
        Me.TxtDate.Name = "TxtDate"
        Me.TxtDate.Size = New System.Drawing.Size(100, 21)
        Me.TxtDate.TabIndex = 1
        '
        'DGV
        '
        Me.DGV.BackgroundColor = System.Drawing.Color.White
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_Idkala, Me.Cln_Darsad_share, Me.Cln_Number_share})
        Me.DGV.Location = New System.Drawing.Point(12, 44)
        Me.DGV.Name = "DGV"
        Me.DGV.Size = New System.Drawing.Size(676, 340)
        Me.DGV.TabIndex = 2
        '
        'Cln_Idkala
        '
        Me.Cln_Idkala.HeaderText = "کالا"
        Me.Cln_Idkala.Name = "Cln_Idkala"
        Me.Cln_Idkala.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        '
        'Cln_Darsad_share
        '
        Me.Cln_Darsad_share.HeaderText = "درصد سهمیه"
        Me.Cln_Darsad_share.Name = "Cln_Darsad_share"
        Me.Cln_Darsad_share.Width = 80
        '
        'Cln_Number_share
        '
        Me.Cln_Number_share.HeaderText = "تعداد سهمیه"
        Me.Cln_Number_share.Name = "Cln_Number_share"
        Me.Cln_Number_share.Width = 80
        '
        'BtnSave
        '
        Me.BtnSave.Location = New System.Drawing.Point(12, 394)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(100, 30)
        Me.BtnSave.TabIndex = 3
        Me.BtnSave.Text = "ذخیره (F5)"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'BtnCancel
        '
        Me.BtnCancel.Location = New System.Drawing.Point(122, 394)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(100, 30)
        Me.BtnCancel.TabIndex = 4
        Me.BtnCancel.Text = "انصراف (Esc)"
        Me.BtnCancel.UseVisualStyleBackColor = True
        '
        'FrmAdd_EditVisitorSharekala
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(700, 436)
        Me.Controls.Add(Me.LblHead)
        Me.Controls.Add(Me.CmbHead)
        Me.Controls.Add(Me.LblDate)
        Me.Controls.Add(Me.TxtDate)
        Me.Controls.Add(Me.DGV)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.BtnCancel)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmAdd_EditVisitorSharekala"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "سهمیه کالای ویزیتور"
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblHead As System.Windows.Forms.Label
    Friend WithEvents CmbHead As System.Windows.Forms.ComboBox
    Friend WithEvents LblDate As System.Windows.Forms.Label
    Friend WithEvents TxtDate As FarsiDate.FarsiDate
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents Cln_Idkala As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Cln_Darsad_share As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Number_share As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
End Class
