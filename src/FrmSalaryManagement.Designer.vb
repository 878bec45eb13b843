<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSalaryManagement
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
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.Cln_IdSalary = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Month = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Date = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Count = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Pay = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Dec = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Khales = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV2 = New System.Windows.Forms.DataGridView()
        Me.Cln_Personnel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Pay2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Dec2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Khales2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BtnDelete = New System.Windows.Forms.Button()
        Me.BtnRefresh = New System.Windows.Forms.Button()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGV2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DGV
        '
        Me.DGV.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.BackgroundColor = System.Drawing.Color.White
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_IdSalary, Me.Cln_Month, Me.Cln_Date, Me.Cln_Count, Me.Cln_Pay, Me.Cln_Dec, Me.Cln_Khales})
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV.MultiSelect = False
        Me.DGV.Location = New System.Drawing.Point(12, 12)
        Me.DGV.Name = "DGV"
        Me.DGV.Size = New System.Drawing.Size(836, 220)
        Me.DGV.TabIndex = 0
        Me.DGV.ReadOnly = True
        Me.DGV.RowHeadersVisible = False
        '
        'Cln_IdSalary
        '
        Me.Cln_IdSalary.DataPropertyName = "IdSalary"
        Me.Cln_IdSalary.HeaderText = "شماره لیست"
        Me.Cln_IdSalary.Name = "Cln_IdSalary"
        Me.Cln_IdSalary.Width = 80
        '
        'Cln_Month
        '
        Me.Cln_Month.DataPropertyName = "MonthName"
        Me.Cln_Month.HeaderText = "ماه"
        Me.Cln_Month.Name = "Cln_Month"
        Me.Cln_Month.Width = 90
        '
        'Cln_Date
        '
        Me.Cln_Date.DataPropertyName = "D_Date"
        Me.Cln_Date.HeaderText = "تاریخ"
        Me.Cln_Date.Name = "Cln_Date"
        Me.Cln_Date.Width = 90
        '
        'Cln_Count
        '
        Me.Cln_Count.DataPropertyName = "CountPersonnel"
        Me.Cln_Count.HeaderText = "تعداد پرسنل"
        Me.Cln_Count.Name = "Cln_Count"
        Me.Cln_Count.Width = 80
        '
        'Cln_Pay
        '
        Me.Cln_Pay.DataPropertyName = "SalaryPay"
        Me.Cln_Pay.HeaderText = "جمع پرداختی"
        Me.Cln_Pay.Name = "Cln_Pay"
        Me.Cln_Pay.Width = 120
        Me.Cln_Pay.DefaultCellStyle.Format = "###,##0"
        '
        'Cln_Dec
        '
        Me.Cln_Dec.DataPropertyName = "SalaryDec"
        Me.Cln_Dec.HeaderText = "جمع کسورات"
        Me.Cln_Dec.Name = "Cln_Dec"
        Me.Cln_Dec.Width = 120
        Me.Cln_Dec.DefaultCellStyle.Format = "###,##0"
        '
        'Cln_Khales
        '
        Me.Cln_Khales.DataPropertyName = "PayKhales"
        Me.Cln_Khales.HeaderText = "خالص پرداختی"
        Me.Cln_Khales.Name = "Cln_Khales"
        Me.Cln_Khales.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Cln_Khales.DefaultCellStyle.Format = "###,##0"
        '
        'DGV2
        '
        Me.DGV2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV2.AllowUserToAddRows = False
        Me.DGV2.AllowUserToDeleteRows = False
        Me.DGV2.BackgroundColor = System.Drawing.Color.White
        Me.DGV2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_Personnel, Me.Cln_Pay2, Me.Cln_Dec2, Me.Cln_Khales2})
        Me.DGV2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV2.MultiSelect = False
        Me.DGV2.Location = New System.Drawing.Point(12, 238)
        Me.DGV2.Name = "DGV2"
        Me.DGV2.Size = New System.Drawing.Size(836, 266)
        Me.DGV2.TabIndex = 1
        Me.DGV2.ReadOnly = True
        Me.DGV2.RowHeadersVisible = False
        '
        'Cln_Personnel
        '
        Me.Cln_Personnel.DataPropertyName = "Nam"
        Me.Cln_Personnel.HeaderText = "پرسنل"
        Me.Cln_Personnel.Name = "Cln_Personnel"
        Me.Cln_Personnel.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        '
        'Cln_Pay2
        '
        Me.Cln_Pay2.DataPropertyName = "SalaryPay"
        Me.Cln_Pay2.HeaderText = "پرداختی"
        Me.Cln_Pay2.Name = "Cln_Pay2"
        Me.Cln_Pay2.Width = 130
        Me.Cln_Pay2.DefaultCellStyle.Format = "###,##0"
        '
        'Cln_Dec2
        '
        Me.Cln_Dec2.DataPropertyName = "SalaryDec"
        Me.Cln_Dec2.HeaderText = "کسورات"
        Me.Cln_Dec2.Name = "Cln_Dec2"
        Me.Cln_Dec2.Width = 130
        Me.Cln_Dec2.DefaultCellStyle.Format = "###,##0"
        '
        'Cln_Khales2
        '
        Me.Cln_Khales2.DataPropertyName = "PayKhales"
        Me.Cln_Khales2.HeaderText = "خالص پرداختی"
        Me.Cln_Khales2.Name = "Cln_Khales2"
        Me.Cln_Khales2.Width = 130
        Me.Cln_Khales2.DefaultCellStyle.Format = "###,##0"
        '
        'BtnDelete
        '
        Me.BtnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnDelete.Location = New System.Drawing.Point(738, 516)
        Me.BtnDelete.Name = "BtnDelete"
        Me.BtnDelete.Size = New System.Drawing.Size(110, 30)
        Me.BtnDelete.TabIndex = 2
        Me.BtnDelete.Text = "حذف لیست"
        Me.BtnDelete.UseVisualStyleBackColor = True
        '
        'BtnRefresh
        '
        Me.BtnRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnRefresh.Location = New System.Drawing.Point(622, 516)
        Me.BtnRefresh.Name = "BtnRefresh"
        Me.BtnRefresh.Size = New System.Drawing.Size(110, 30)
        Me.BtnRefresh.TabIndex = 3
        Me.BtnRefresh.Text = "بروزرسانی"
        Me.BtnRefresh.UseVisualStyleBackColor = True
        '
        'FrmSalaryManagement
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(860, 560)
        Me.Controls.Add(Me.BtnRefresh)
        Me.Controls.Add(Me.BtnDelete)
        Me.Controls.Add(Me.DGV2)
        Me.Controls.Add(Me.DGV)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Name = "FrmSalaryManagement"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "مدیریت حقوق و دستمزد"
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGV2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents Cln_IdSalary As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Month As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Date As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Count As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Pay As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Dec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Khales As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV2 As System.Windows.Forms.DataGridView
    Friend WithEvents Cln_Personnel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Pay2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Dec2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Khales2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BtnDelete As System.Windows.Forms.Button
    Friend WithEvents BtnRefresh As System.Windows.Forms.Button
End Class
