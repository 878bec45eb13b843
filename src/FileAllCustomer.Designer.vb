<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FileAllCustomer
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
        Me.TxtSearch = New System.Windows.Forms.TextBox()
        Me.CmbFac = New System.Windows.Forms.ComboBox()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.Cln_IdFactor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_D_date = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Nam = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_KolCount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_JozCount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Fe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Mon = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.LState = New System.Windows.Forms.Label()
        Me.Lidkala = New System.Windows.Forms.Label()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "جستجو :"
        '
        'TxtSearch
        '
        Me.TxtSearch.Location = New System.Drawing.Point(70, 12)
        Me.TxtSearch.Name = "TxtSearch"
        Me.TxtSearch.Size = New System.Drawing.Size(300, 21)
        Me.TxtSearch.TabIndex = 0
        '
        'CmbFac
        '
        Me.CmbFac.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbFac.Items.AddRange(New Object() {"فروش", "خرید", "برگشت از فروش", "برگشت از خرید"})
        Me.CmbFac.Location = New System.Drawing.Point(390, 12)
        Me.CmbFac.Name = "CmbFac"
        Me.CmbFac.Size = New System.Drawing.Size(140, 21)
        Me.CmbFac.TabIndex = 1
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV.BackgroundColor = System.Drawing.Color.White
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_IdFactor, Me.Cln_D_date, Me.Cln_Nam, Me.Cln_KolCount, Me.Cln_JozCount, Me.Cln_Fe, Me.Cln_Mon})
        Me.DGV.Location = New System.Drawing.Point(12, 42)
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV.Size = New System.Drawing.Size(676, 400)
        Me.DGV.TabIndex = 2
        '
        'Cln_IdFactor
        '
        Me.Cln_IdFactor.DataPropertyName = "IdFactor"
        Me.Cln_IdFactor.HeaderText = "شماره فاکتور"
        Me.Cln_IdFactor.Name = "Cln_IdFactor"
        Me.Cln_IdFactor.Width = 80
        '
        'Cln_D_date
        '
        Me.Cln_D_date.DataPropertyName = "D_date"
        Me.Cln_D_date.HeaderText = "تاریخ"
        Me.Cln_D_date.Name = "Cln_D_date"
        Me.Cln_D_date.Width = 80
        '
        'Cln_Nam
        '
        Me.Cln_Nam.DataPropertyName = "Nam"
        Me.Cln_Nam.HeaderText = "طرف حساب"
        Me.Cln_Nam.Name = "Cln_Nam"
        Me.Cln_Nam.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        '
        'Cln_KolCount
        '
        Me.Cln_KolCount.DataPropertyName = "KolCount"
        Me.Cln_KolCount.HeaderText = "تعداد کل"
        Me.Cln_KolCount.Name = "Cln_KolCount"
        Me.Cln_KolCount.Width = 70
        '
        'Cln_JozCount
        '
        Me.Cln_JozCount.DataPropertyName = "JozCount"
        Me.Cln_JozCount.HeaderText = "تعداد جز"
        Me.Cln_JozCount.Name = "Cln_JozCount"
        Me.Cln_JozCount.Width = 70
        '
        'Cln_Fe
        '
        Me.Cln_Fe.DataPropertyName = "Fe"
        Me.Cln_Fe.HeaderText = "فی"
        Me.Cln_Fe.Name = "Cln_Fe"
        Me.Cln_Fe.Width = 90
        '
        'Cln_Mon
        '
        Me.Cln_Mon.DataPropertyName = "Mon"
        Me.Cln_Mon.HeaderText = "مبلغ"
        Me.Cln_Mon.Name = "Cln_Mon"
        Me.Cln_Mon.Width = 100
        '
        'BtnExit
        '
        Me.BtnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnExit.Location = New System.Drawing.Point(588, 452)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(100, 30)
        Me.BtnExit.TabIndex = 3
        Me.BtnExit.Text = "خروج (Esc)"
        Me.BtnExit.UseVisualStyleBackColor = True
        '
        'LState
        '
        Me.LState.Location = New System.Drawing.Point(300, 460)
        Me.LState.Name = "LState"
        Me.LState.Size = New System.Drawing.Size(10, 13)
        Me.LState.Visible = False
        '
        'Lidkala
        '
        Me.Lidkala.Location = New System.Drawing.Point(300, 460)
        Me.Lidkala.Name = "Lidkala"
        Me.Lidkala.Size = New System.Drawing.Size(10, 13)
        Me.Lidkala.Visible = False
        '
        'FileAllCustomer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(700, 494)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TxtSearch)
        Me.Controls.Add(Me.CmbFac)
        Me.Controls.Add(Me.DGV)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.LState)
        Me.Controls.Add(Me.Lidkala)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "FileAllCustomer"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "سابقه کالا"
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtSearch As System.Windows.Forms.TextBox
    Friend WithEvents CmbFac As System.Windows.Forms.ComboBox
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents Cln_IdFactor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_D_date As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Nam As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_KolCount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_JozCount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Fe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Mon As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents LState As System.Windows.Forms.Label
    Friend WithEvents Lidkala As System.Windows.Forms.Label
End Class
