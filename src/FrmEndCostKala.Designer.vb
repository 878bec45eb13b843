<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmEndCostKala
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
        Me.Lidkala = New System.Windows.Forms.Label()
        Me.LNameKala = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtBatch = New System.Windows.Forms.TextBox()
        Me.DGV3 = New System.Windows.Forms.DataGridView()
        Me.Cln_Nam = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Date = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_IdFactor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Kol1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Joz1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_EndFe1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LCount = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Tallmonw = New System.Windows.Forms.Label()
        Me.BtnExit = New System.Windows.Forms.Button()
        CType(Me.DGV3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(580, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.AutoSize = True
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "کد کالا :"
        '
        'Lidkala
        '
        Me.Lidkala.Location = New System.Drawing.Point(500, 15)
        Me.Lidkala.Name = "Lidkala"
        Me.Lidkala.AutoSize = True
        Me.Lidkala.TabIndex = 1
        Me.Lidkala.Text = "0"
        '
        'LNameKala
        '
        Me.LNameKala.Location = New System.Drawing.Point(200, 15)
        Me.LNameKala.Name = "LNameKala"
        Me.LNameKala.Size = New System.Drawing.Size(290, 16)
        Me.LNameKala.TabIndex = 2
        Me.LNameKala.Text = ""
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(130, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.AutoSize = True
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "سری ساخت :"
        '
        'TxtBatch
        '
        Me.TxtBatch.Location = New System.Drawing.Point(12, 12)
        Me.TxtBatch.Name = "TxtBatch"
        Me.TxtBatch.Size = New System.Drawing.Size(110, 21)
        Me.TxtBatch.TabIndex = 4
        Me.TxtBatch.Text = ""
        Me.TxtBatch.ReadOnly = True
        '
        'DGV3
        '
        Me.DGV3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV3.AllowUserToAddRows = False
        Me.DGV3.AllowUserToDeleteRows = False
        Me.DGV3.BackgroundColor = System.Drawing.Color.White
        Me.DGV3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV3.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_Nam, Me.Cln_Date, Me.Cln_IdFactor, Me.Cln_Kol1, Me.Cln_Joz1, Me.Cln_EndFe1})
        Me.DGV3.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV3.MultiSelect = False
        Me.DGV3.Location = New System.Drawing.Point(12, 42)
        Me.DGV3.Name = "DGV3"
        Me.DGV3.Size = New System.Drawing.Size(616, 300)
        Me.DGV3.TabIndex = 5
        Me.DGV3.ReadOnly = True
        Me.DGV3.RowHeadersVisible = False
        '
        'Cln_Nam
        '
        Me.Cln_Nam.DataPropertyName = "NAM"
        Me.Cln_Nam.HeaderText = "طرف حساب"
        Me.Cln_Nam.Name = "Cln_Nam"
        Me.Cln_Nam.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        '
        'Cln_Date
        '
        Me.Cln_Date.DataPropertyName = "d_date"
        Me.Cln_Date.HeaderText = "تاریخ"
        Me.Cln_Date.Name = "Cln_Date"
        Me.Cln_Date.Width = 80
        '
        'Cln_IdFactor
        '
        Me.Cln_IdFactor.DataPropertyName = "idfactor"
        Me.Cln_IdFactor.HeaderText = "شماره فاکتور"
        Me.Cln_IdFactor.Name = "Cln_IdFactor"
        Me.Cln_IdFactor.Width = 80
        '
        'Cln_Kol1
        '
        Me.Cln_Kol1.DataPropertyName = "KolCount"
        Me.Cln_Kol1.HeaderText = "تعداد کل"
        Me.Cln_Kol1.Name = "Cln_Kol1"
        Me.Cln_Kol1.Width = 70
        '
        'Cln_Joz1
        '
        Me.Cln_Joz1.DataPropertyName = "JozCount"
        Me.Cln_Joz1.HeaderText = "تعداد جزء"
        Me.Cln_Joz1.Name = "Cln_Joz1"
        Me.Cln_Joz1.Width = 70
        '
        'Cln_EndFe1
        '
        Me.Cln_EndFe1.DataPropertyName = "EndCost"
        Me.Cln_EndFe1.HeaderText = "قیمت تمام شده"
        Me.Cln_EndFe1.Name = "Cln_EndFe1"
        Me.Cln_EndFe1.Width = 100
        Me.Cln_EndFe1.DefaultCellStyle.Format = "###,###.##"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(580, 354)
        Me.Label3.Name = "Label3"
        Me.Label3.AutoSize = True
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "تعداد :"
        '
        'LCount
        '
        Me.LCount.Location = New System.Drawing.Point(450, 354)
        Me.LCount.Name = "LCount"
        Me.LCount.AutoSize = True
        Me.LCount.TabIndex = 7
        Me.LCount.Text = "0"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(300, 354)
        Me.Label4.Name = "Label4"
        Me.Label4.AutoSize = True
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "میانگین قیمت تمام شده :"
        '
        'Tallmonw
        '
        Me.Tallmonw.Location = New System.Drawing.Point(150, 354)
        Me.Tallmonw.Name = "Tallmonw"
        Me.Tallmonw.AutoSize = True
        Me.Tallmonw.TabIndex = 9
        Me.Tallmonw.Text = "0"
        '
        'BtnExit
        '
        Me.BtnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnExit.Location = New System.Drawing.Point(12, 380)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(90, 28)
        Me.BtnExit.TabIndex = 10
        Me.BtnExit.Text = "بستن"
        Me.BtnExit.UseVisualStyleBackColor = True
        '
        'FrmEndCostKala
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(640, 420)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.Tallmonw)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.LCount)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.DGV3)
        Me.Controls.Add(Me.TxtBatch)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.LNameKala)
        Me.Controls.Add(Me.Lidkala)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Name = "FrmEndCostKala"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "قیمت تمام شده کالا"
        CType(Me.DGV3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Lidkala As System.Windows.Forms.Label
    Friend WithEvents LNameKala As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtBatch As System.Windows.Forms.TextBox
    Friend WithEvents DGV3 As System.Windows.Forms.DataGridView
    Friend WithEvents Cln_Nam As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Date As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_IdFactor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Kol1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Joz1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_EndFe1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LCount As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Tallmonw As System.Windows.Forms.Label
    Friend WithEvents BtnExit As System.Windows.Forms.Button
End Class
