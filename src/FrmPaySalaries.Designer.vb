<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmPaySalaries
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
        Me.CmbMonth = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtDate = New System.Windows.Forms.TextBox()
        Me.BtnShow = New System.Windows.Forms.Button()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.Cln_IdPersonnel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Personnel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_ParameterId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Parameter = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Type = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_SubSystemType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Mon = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LSum = New System.Windows.Forms.Label()
        Me.BtnSave = New System.Windows.Forms.Button()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.Location = New System.Drawing.Point(810, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.AutoSize = True
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "ماه :"
        '
        'CmbMonth
        '
        Me.CmbMonth.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmbMonth.Location = New System.Drawing.Point(660, 12)
        Me.CmbMonth.Name = "CmbMonth"
        Me.CmbMonth.Size = New System.Drawing.Size(140, 21)
        Me.CmbMonth.TabIndex = 1
        Me.CmbMonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbMonth.Items.AddRange(New Object() {"فروردین", "اردیبهشت", "خرداد", "تیر", "مرداد", "شهریور", "مهر", "آبان", "آذر", "دی", "بهمن", "اسفند"})
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.Location = New System.Drawing.Point(610, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.AutoSize = True
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "تاریخ :"
        '
        'TxtDate
        '
        Me.TxtDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtDate.Location = New System.Drawing.Point(500, 12)
        Me.TxtDate.Name = "TxtDate"
        Me.TxtDate.Size = New System.Drawing.Size(100, 21)
        Me.TxtDate.TabIndex = 3
        Me.TxtDate.Text = ""
        '
        'BtnShow
        '
        Me.BtnShow.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnShow.Location = New System.Drawing.Point(380, 10)
        Me.BtnShow.Name = "BtnShow"
        Me.BtnShow.Size = New System.Drawing.Size(110, 25)
        Me.BtnShow.TabIndex = 4
        Me.BtnShow.Text = "نمایش پرسنل"
        Me.BtnShow.UseVisualStyleBackColor = True
        '
        'DGV
        '
        Me.DGV.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.BackgroundColor = System.Drawing.Color.White
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_IdPersonnel, Me.Cln_Personnel, Me.Cln_ParameterId, Me.Cln_Parameter, Me.Cln_Type, Me.Cln_SubSystemType, Me.Cln_Mon})
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV.MultiSelect = False
        Me.DGV.Location = New System.Drawing.Point(12, 42)
        Me.DGV.Name = "DGV"
        Me.DGV.Size = New System.Drawing.Size(836, 420)
        Me.DGV.TabIndex = 5
        Me.DGV.RowHeadersVisible = False
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        '
        'Cln_IdPersonnel
        '
        Me.Cln_IdPersonnel.DataPropertyName = "PersonnelId"
        Me.Cln_IdPersonnel.HeaderText = ""
        Me.Cln_IdPersonnel.Name = "Cln_IdPersonnel"
        Me.Cln_IdPersonnel.Visible = False
        '
        'Cln_Personnel
        '
        Me.Cln_Personnel.DataPropertyName = "Nam"
        Me.Cln_Personnel.HeaderText = "پرسنل"
        Me.Cln_Personnel.Name = "Cln_Personnel"
        Me.Cln_Personnel.ReadOnly = True
        Me.Cln_Personnel.Width = 200
        '
        'Cln_ParameterId
        '
        Me.Cln_ParameterId.DataPropertyName = "ParameterId"
        Me.Cln_ParameterId.HeaderText = ""
        Me.Cln_ParameterId.Name = "Cln_ParameterId"
        Me.Cln_ParameterId.Visible = False
        '
        'Cln_Parameter
        '
        Me.Cln_Parameter.DataPropertyName = "ParameterName"
        Me.Cln_Parameter.HeaderText = "عنوان"
        Me.Cln_Parameter.Name = "Cln_Parameter"
        Me.Cln_Parameter.ReadOnly = True
        Me.Cln_Parameter.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        '
        'Cln_Type
        '
        Me.Cln_Type.DataPropertyName = "TypeName"
        Me.Cln_Type.HeaderText = "نوع"
        Me.Cln_Type.Name = "Cln_Type"
        Me.Cln_Type.ReadOnly = True
        Me.Cln_Type.Width = 70
        '
        'Cln_SubSystemType
        '
        Me.Cln_SubSystemType.DataPropertyName = "SubSystemType"
        Me.Cln_SubSystemType.HeaderText = ""
        Me.Cln_SubSystemType.Name = "Cln_SubSystemType"
        Me.Cln_SubSystemType.Visible = False
        '
        'Cln_Mon
        '
        Me.Cln_Mon.DataPropertyName = "Mon"
        Me.Cln_Mon.HeaderText = "مبلغ"
        Me.Cln_Mon.Name = "Cln_Mon"
        Me.Cln_Mon.Width = 130
        Me.Cln_Mon.DefaultCellStyle.Format = "###,##0"
        '
        'LSum
        '
        Me.LSum.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LSum.Location = New System.Drawing.Point(12, 472)
        Me.LSum.Name = "LSum"
        Me.LSum.Size = New System.Drawing.Size(836, 18)
        Me.LSum.TabIndex = 6
        Me.LSum.Text = ""
        '
        'BtnSave
        '
        Me.BtnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSave.Location = New System.Drawing.Point(738, 500)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(110, 30)
        Me.BtnSave.TabIndex = 7
        Me.BtnSave.Text = "ثبت لیست حقوق"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'FrmPaySalaries
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(860, 560)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.LSum)
        Me.Controls.Add(Me.DGV)
        Me.Controls.Add(Me.BtnShow)
        Me.Controls.Add(Me.TxtDate)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.CmbMonth)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Name = "FrmPaySalaries"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ثبت حقوق و دستمزد"
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CmbMonth As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtDate As System.Windows.Forms.TextBox
    Friend WithEvents BtnShow As System.Windows.Forms.Button
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents Cln_IdPersonnel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Personnel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_ParameterId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Parameter As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Type As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_SubSystemType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Mon As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LSum As System.Windows.Forms.Label
    Friend WithEvents BtnSave As System.Windows.Forms.Button
End Class
