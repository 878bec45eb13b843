<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmValue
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LCode = New System.Windows.Forms.Label()
        Me.LName = New System.Windows.Forms.Label()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.Cln_Title = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Value = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BtnExit = New System.Windows.Forms.Button()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(370, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.AutoSize = True
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "کد طرف حساب :"
        '
        'LCode
        '
        Me.LCode.Location = New System.Drawing.Point(300, 15)
        Me.LCode.Name = "LCode"
        Me.LCode.AutoSize = True
        Me.LCode.TabIndex = 1
        Me.LCode.Text = "0"
        '
        'LName
        '
        Me.LName.Location = New System.Drawing.Point(12, 15)
        Me.LName.Name = "LName"
        Me.LName.Size = New System.Drawing.Size(280, 16)
        Me.LName.TabIndex = 2
        Me.LName.Text = ""
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.BackgroundColor = System.Drawing.Color.White
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_Title, Me.Cln_Value})
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV.MultiSelect = False
        Me.DGV.Location = New System.Drawing.Point(12, 40)
        Me.DGV.Name = "DGV"
        Me.DGV.Size = New System.Drawing.Size(436, 210)
        Me.DGV.TabIndex = 3
        Me.DGV.ReadOnly = True
        Me.DGV.RowHeadersVisible = False
        Me.DGV.ColumnHeadersVisible = False
        '
        'Cln_Title
        '
        Me.Cln_Title.HeaderText = "شرح"
        Me.Cln_Title.Name = "Cln_Title"
        Me.Cln_Title.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        '
        'Cln_Value
        '
        Me.Cln_Value.HeaderText = "مقدار"
        Me.Cln_Value.Name = "Cln_Value"
        Me.Cln_Value.Width = 170
        '
        'BtnExit
        '
        Me.BtnExit.Location = New System.Drawing.Point(12, 260)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(90, 28)
        Me.BtnExit.TabIndex = 4
        Me.BtnExit.Text = "بستن"
        Me.BtnExit.UseVisualStyleBackColor = True
        '
        'FrmValue
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(460, 300)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.DGV)
        Me.Controls.Add(Me.LName)
        Me.Controls.Add(Me.LCode)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmValue"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "استعلام مشتری"
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LCode As System.Windows.Forms.Label
    Friend WithEvents LName As System.Windows.Forms.Label
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents Cln_Title As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Value As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BtnExit As System.Windows.Forms.Button
End Class
