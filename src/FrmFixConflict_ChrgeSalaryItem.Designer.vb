<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmFixConflict_ChrgeSalaryItem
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
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmFixConflict_ChrgeSalaryItem))
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.BtnUpdate = New System.Windows.Forms.Button()
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.Cln_IdSanadCharge = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Personel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Idsalary = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Month = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_D_Date = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Mon_KalaOtherCharge = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Mon_salary = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_conflict = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_select = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ChkAll = New System.Windows.Forms.CheckBox()
        Me.GroupBox3.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.DGV)
        Me.GroupBox3.Location = New System.Drawing.Point(5, -2)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox3.Size = New System.Drawing.Size(871, 356)
        Me.GroupBox3.TabIndex = 108
        Me.GroupBox3.TabStop = False
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle33.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle33.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        DataGridViewCellStyle33.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle33.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle33.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle33.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle33
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_IdSanadCharge, Me.Cln_Personel, Me.Cln_Idsalary, Me.Cln_Month, Me.Cln_D_Date, Me.Cln_Mon_KalaOtherCharge, Me.Cln_Mon_salary, Me.Cln_conflict, Me.Cln_select})
        Me.DGV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV.Location = New System.Drawing.Point(3, 25)
        Me.DGV.Name = "DGV"
        Me.DGV.Size = New System.Drawing.Size(865, 328)
        Me.DGV.TabIndex = 0
        '
        'BtnUpdate
        '
        Me.BtnUpdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnUpdate.Location = New System.Drawing.Point(186, 357)
        Me.BtnUpdate.Name = "BtnUpdate"
        Me.BtnUpdate.Size = New System.Drawing.Size(91, 34)
        Me.BtnUpdate.TabIndex = 109
        Me.BtnUpdate.Text = "اصلاح مغایرت"
        Me.BtnUpdate.UseVisualStyleBackColor = True
        '
        'BtnCancel
        '
        Me.BtnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnCancel.Location = New System.Drawing.Point(97, 357)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(86, 34)
        Me.BtnCancel.TabIndex = 110
        Me.BtnCancel.Text = "انصراف"
        Me.BtnCancel.UseVisualStyleBackColor = True
        '
        'Cln_IdSanadCharge
        '
        Me.Cln_IdSanadCharge.DataPropertyName = "IdSanadCharge"
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle35.NullValue = "0"
        Me.Cln_IdSanadCharge.DefaultCellStyle = DataGridViewCellStyle35
        Me.Cln_IdSanadCharge.HeaderText = "سند هزینه"
        Me.Cln_IdSanadCharge.Name = "Cln_IdSanadCharge"
        Me.Cln_IdSanadCharge.ReadOnly = True
        Me.Cln_IdSanadCharge.Width = 75
        '
        'Cln_Personel
        '
        Me.Cln_Personel.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Cln_Personel.DataPropertyName = "Personel"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Cln_Personel.DefaultCellStyle = DataGridViewCellStyle2
        Me.Cln_Personel.HeaderText = "پرسنل"
        Me.Cln_Personel.Name = "Cln_Personel"
        Me.Cln_Personel.ReadOnly = True
        '
        'Cln_Idsalary
        '
        Me.Cln_Idsalary.DataPropertyName = "Idsalary"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Cln_Idsalary.DefaultCellStyle = DataGridViewCellStyle6
        Me.Cln_Idsalary.HeaderText = "سند حقوقی"
        Me.Cln_Idsalary.Name = "Cln_Idsalary"
        Me.Cln_Idsalary.ReadOnly = True
        Me.Cln_Idsalary.Width = 65
        '
        'Cln_Month
        '
        Me.Cln_Month.DataPropertyName = "Month"
        Me.Cln_Month.HeaderText = "ماه"
        Me.Cln_Month.Name = "Cln_Month"
        Me.Cln_Month.ReadOnly = True
        Me.Cln_Month.Width = 80
        '
        'Cln_D_Date
        '
        Me.Cln_D_Date.DataPropertyName = "D_Date"
        Me.Cln_D_Date.HeaderText = "تاریخ"
        Me.Cln_D_Date.Name = "Cln_D_Date"
        Me.Cln_D_Date.ReadOnly = True
        Me.Cln_D_Date.Width = 70
        '
        'Cln_Mon_KalaOtherCharge
        '
        Me.Cln_Mon_KalaOtherCharge.DataPropertyName = "Mon_KalaOtherCharge"
        DataGridViewCellStyle4.Format = "N0"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.Cln_Mon_KalaOtherCharge.DefaultCellStyle = DataGridViewCellStyle4
        Me.Cln_Mon_KalaOtherCharge.HeaderText = "مبلغ هزینه"
        Me.Cln_Mon_KalaOtherCharge.Name = "Cln_Mon_KalaOtherCharge"
        Me.Cln_Mon_KalaOtherCharge.ReadOnly = True
        Me.Cln_Mon_KalaOtherCharge.Width = 120
        '
        'Cln_Mon_salary
        '
        Me.Cln_Mon_salary.DataPropertyName = "Mon_salary"
        DataGridViewCellStyle5.Format = "N0"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.Cln_Mon_salary.DefaultCellStyle = DataGridViewCellStyle5
        Me.Cln_Mon_salary.HeaderText = "مبلغ  حقوق و دستمزد"
        Me.Cln_Mon_salary.Name = "Cln_Mon_salary"
        Me.Cln_Mon_salary.ReadOnly = True
        Me.Cln_Mon_salary.Width = 120
        '
        'Cln_conflict
        '
        Me.Cln_conflict.DataPropertyName = "conflict"
        DataGridViewCellStyle3.Format = "N0"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.Cln_conflict.DefaultCellStyle = DataGridViewCellStyle3
        Me.Cln_conflict.HeaderText = "مبلغ مغایرت"
        Me.Cln_conflict.Name = "Cln_conflict"
        Me.Cln_conflict.ReadOnly = True
        Me.Cln_conflict.Width = 85
        '
        'Cln_select
        '
        Me.Cln_select.HeaderText = "انتخاب "
        Me.Cln_select.Name = "Cln_Select"
        Me.Cln_select.Width = 55
        '
        'ChkAll
        '
        Me.ChkAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkAll.AutoSize = True
        Me.ChkAll.Location = New System.Drawing.Point(8, 360)
        Me.ChkAll.Name = "ChkAll"
        Me.ChkAll.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkAll.Size = New System.Drawing.Size(84, 25)
        Me.ChkAll.TabIndex = 125
        Me.ChkAll.Text = "انتخاب همه"
        Me.ChkAll.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ChkAll.UseVisualStyleBackColor = True
        '
        'FrmFixConflict_ChrgeSalaryItem
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(879, 393)
        Me.Controls.Add(Me.ChkAll)
        Me.Controls.Add(Me.BtnCancel)
        Me.Controls.Add(Me.BtnUpdate)
        Me.Controls.Add(Me.GroupBox3)
        Me.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.Name = "FrmFixConflict_ChrgeSalaryItem"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "رفع مغایرت اسناد هزینه حقوق و دستمزد"
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents BtnUpdate As System.Windows.Forms.Button
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
    Friend WithEvents Cln_IdSanadCharge As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Personel As DataGridViewTextBoxColumn
    Friend WithEvents Cln_Idsalary As DataGridViewTextBoxColumn
    Friend WithEvents Cln_Month As DataGridViewTextBoxColumn
    Friend WithEvents Cln_D_Date As DataGridViewTextBoxColumn
    Friend WithEvents Cln_Mon_KalaOtherCharge As DataGridViewTextBoxColumn
    Friend WithEvents Cln_Mon_salary As DataGridViewTextBoxColumn
    Friend WithEvents Cln_conflict As DataGridViewTextBoxColumn
    Friend WithEvents Cln_select As DataGridViewCheckBoxColumn
    Friend WithEvents ChkAll As CheckBox
End Class
