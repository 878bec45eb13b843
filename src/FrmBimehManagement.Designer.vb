<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmBimehManagement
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
        Me.Cln_Id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Company = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_ListNumber = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Year = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Month = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Date = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Personnel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_TotalMon = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_PriceBimeh = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Desc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV2 = New System.Windows.Forms.DataGridView()
        Me.Cln_IdItem = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_PersonnelName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_CodeBimeh = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_NameJob = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_TotalDay = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_TotalMon2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_TotalBimeh = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BtnNew = New System.Windows.Forms.Button()
        Me.BtnEdit = New System.Windows.Forms.Button()
        Me.BtnDeleteList = New System.Windows.Forms.Button()
        Me.BtnDeletePersonnel = New System.Windows.Forms.Button()
        Me.BtnPrint = New System.Windows.Forms.Button()
        Me.BtnBackupBimeh = New System.Windows.Forms.Button()
        Me.BtnSelect = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.BtnExit = New System.Windows.Forms.Button()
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
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_Id, Me.Cln_Company, Me.Cln_ListNumber, Me.Cln_Year, Me.Cln_Month, Me.Cln_Date, Me.Cln_Personnel, Me.Cln_TotalMon, Me.Cln_PriceBimeh, Me.Cln_Desc})
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV.MultiSelect = False
        Me.DGV.Location = New System.Drawing.Point(12, 12)
        Me.DGV.Name = "DGV"
        Me.DGV.Size = New System.Drawing.Size(796, 260)
        Me.DGV.TabIndex = 0
        Me.DGV.ReadOnly = True
        Me.DGV.RowHeadersVisible = False
        '
        'Cln_Id
        '
        Me.Cln_Id.DataPropertyName = "Id"
        Me.Cln_Id.HeaderText = "کد"
        Me.Cln_Id.Name = "Cln_Id"
        Me.Cln_Id.Visible = False
        '
        'Cln_Company
        '
        Me.Cln_Company.DataPropertyName = "NameCompany"
        Me.Cln_Company.HeaderText = "کارگاه"
        Me.Cln_Company.Name = "Cln_Company"
        Me.Cln_Company.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        '
        'Cln_ListNumber
        '
        Me.Cln_ListNumber.DataPropertyName = "ListNumber"
        Me.Cln_ListNumber.HeaderText = "شماره لیست"
        Me.Cln_ListNumber.Name = "Cln_ListNumber"
        Me.Cln_ListNumber.Width = 70
        '
        'Cln_Year
        '
        Me.Cln_Year.DataPropertyName = "Year"
        Me.Cln_Year.HeaderText = "سال"
        Me.Cln_Year.Name = "Cln_Year"
        Me.Cln_Year.Width = 50
        '
        'Cln_Month
        '
        Me.Cln_Month.DataPropertyName = "Month"
        Me.Cln_Month.HeaderText = "ماه"
        Me.Cln_Month.Name = "Cln_Month"
        Me.Cln_Month.Width = 40
        '
        'Cln_Date
        '
        Me.Cln_Date.DataPropertyName = "D_date"
        Me.Cln_Date.HeaderText = "تاریخ"
        Me.Cln_Date.Name = "Cln_Date"
        Me.Cln_Date.Width = 80
        '
        'Cln_Personnel
        '
        Me.Cln_Personnel.DataPropertyName = "ListPersonnel"
        Me.Cln_Personnel.HeaderText = "تعداد پرسنل"
        Me.Cln_Personnel.Name = "Cln_Personnel"
        Me.Cln_Personnel.Width = 70
        '
        'Cln_TotalMon
        '
        Me.Cln_TotalMon.DataPropertyName = "Total_Mon"
        Me.Cln_TotalMon.HeaderText = "جمع مزایا و حقوق"
        Me.Cln_TotalMon.Name = "Cln_TotalMon"
        Me.Cln_TotalMon.Width = 110
        Me.Cln_TotalMon.DefaultCellStyle.Format = "###,###"
        '
        'Cln_PriceBimeh
        '
        Me.Cln_PriceBimeh.DataPropertyName = "priceBimeh"
        Me.Cln_PriceBimeh.HeaderText = "جمع حق بیمه"
        Me.Cln_PriceBimeh.Name = "Cln_PriceBimeh"
        Me.Cln_PriceBimeh.Width = 100
        Me.Cln_PriceBimeh.DefaultCellStyle.Format = "###,###"
        '
        'Cln_Desc
        '
        Me.Cln_Desc.DataPropertyName = "Description"
        Me.Cln_Desc.HeaderText = "شرح"
        Me.Cln_Desc.Name = "Cln_Desc"
        Me.Cln_Desc.Width = 120
        '
        'DGV2
        '
        Me.DGV2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV2.AllowUserToAddRows = False
        Me.DGV2.AllowUserToDeleteRows = False
        Me.DGV2.BackgroundColor = System.Drawing.Color.White
        Me.DGV2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_IdItem, Me.Cln_PersonnelName, Me.Cln_CodeBimeh, Me.Cln_NameJob, Me.Cln_TotalDay, Me.Cln_TotalMon2, Me.Cln_TotalBimeh})
        Me.DGV2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV2.MultiSelect = False
        Me.DGV2.Location = New System.Drawing.Point(12, 278)
        Me.DGV2.Name = "DGV2"
        Me.DGV2.Size = New System.Drawing.Size(796, 226)
        Me.DGV2.TabIndex = 1
        Me.DGV2.ReadOnly = True
        Me.DGV2.RowHeadersVisible = False
        '
        'Cln_IdItem
        '
        Me.Cln_IdItem.DataPropertyName = "IdItem"
        Me.Cln_IdItem.HeaderText = ""
        Me.Cln_IdItem.Name = "Cln_IdItem"
        Me.Cln_IdItem.Visible = False
        '
        'Cln_PersonnelName
        '
        Me.Cln_PersonnelName.DataPropertyName = "PersonnelName"
        Me.Cln_PersonnelName.HeaderText = "نام پرسنل"
        Me.Cln_PersonnelName.Name = "Cln_PersonnelName"
        Me.Cln_PersonnelName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        '
        'Cln_CodeBimeh
        '
        Me.Cln_CodeBimeh.DataPropertyName = "CodeBimeh"
        Me.Cln_CodeBimeh.HeaderText = "شماره بیمه"
        Me.Cln_CodeBimeh.Name = "Cln_CodeBimeh"
        Me.Cln_CodeBimeh.Width = 90
        '
        'Cln_NameJob
        '
        Me.Cln_NameJob.DataPropertyName = "NameJob"
        Me.Cln_NameJob.HeaderText = "شغل"
        Me.Cln_NameJob.Name = "Cln_NameJob"
        Me.Cln_NameJob.Width = 100
        '
        'Cln_TotalDay
        '
        Me.Cln_TotalDay.DataPropertyName = "Total_Day"
        Me.Cln_TotalDay.HeaderText = "روز کارکرد"
        Me.Cln_TotalDay.Name = "Cln_TotalDay"
        Me.Cln_TotalDay.Width = 70
        '
        'Cln_TotalMon2
        '
        Me.Cln_TotalMon2.DataPropertyName = "Total_Mon"
        Me.Cln_TotalMon2.HeaderText = "جمع مزایا و حقوق"
        Me.Cln_TotalMon2.Name = "Cln_TotalMon2"
        Me.Cln_TotalMon2.Width = 110
        Me.Cln_TotalMon2.DefaultCellStyle.Format = "###,###"
        '
        'Cln_TotalBimeh
        '
        Me.Cln_TotalBimeh.DataPropertyName = "Total_Bimeh"
        Me.Cln_TotalBimeh.HeaderText = "حق بیمه"
        Me.Cln_TotalBimeh.Name = "Cln_TotalBimeh"
        Me.Cln_TotalBimeh.Width = 100
        Me.Cln_TotalBimeh.DefaultCellStyle.Format = "###,###"
        '
        'BtnNew
        '
        Me.BtnNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnNew.Location = New System.Drawing.Point(718, 516)
        Me.BtnNew.Name = "BtnNew"
        Me.BtnNew.Size = New System.Drawing.Size(90, 30)
        Me.BtnNew.TabIndex = 2
        Me.BtnNew.Text = "جدید"
        Me.BtnNew.UseVisualStyleBackColor = True
        '
        'BtnEdit
        '
        Me.BtnEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnEdit.Location = New System.Drawing.Point(622, 516)
        Me.BtnEdit.Name = "BtnEdit"
        Me.BtnEdit.Size = New System.Drawing.Size(90, 30)
        Me.BtnEdit.TabIndex = 3
        Me.BtnEdit.Text = "ویرایش"
        Me.BtnEdit.UseVisualStyleBackColor = True
        '
        'BtnDeleteList
        '
        Me.BtnDeleteList.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnDeleteList.Location = New System.Drawing.Point(526, 516)
        Me.BtnDeleteList.Name = "BtnDeleteList"
        Me.BtnDeleteList.Size = New System.Drawing.Size(90, 30)
        Me.BtnDeleteList.TabIndex = 4
        Me.BtnDeleteList.Text = "حذف لیست"
        Me.BtnDeleteList.UseVisualStyleBackColor = True
        '
        'BtnDeletePersonnel
        '
        Me.BtnDeletePersonnel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnDeletePersonnel.Location = New System.Drawing.Point(430, 516)
        Me.BtnDeletePersonnel.Name = "BtnDeletePersonnel"
        Me.BtnDeletePersonnel.Size = New System.Drawing.Size(90, 30)
        Me.BtnDeletePersonnel.TabIndex = 5
        Me.BtnDeletePersonnel.Text = "حذف پرسنل"
        Me.BtnDeletePersonnel.UseVisualStyleBackColor = True
        '
        'BtnPrint
        '
        Me.BtnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnPrint.Location = New System.Drawing.Point(334, 516)
        Me.BtnPrint.Name = "BtnPrint"
        Me.BtnPrint.Size = New System.Drawing.Size(90, 30)
        Me.BtnPrint.TabIndex = 6
        Me.BtnPrint.Text = "چاپ"
        Me.BtnPrint.UseVisualStyleBackColor = True
        '
        'BtnBackupBimeh
        '
        Me.BtnBackupBimeh.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnBackupBimeh.Location = New System.Drawing.Point(238, 516)
        Me.BtnBackupBimeh.Name = "BtnBackupBimeh"
        Me.BtnBackupBimeh.Size = New System.Drawing.Size(90, 30)
        Me.BtnBackupBimeh.TabIndex = 7
        Me.BtnBackupBimeh.Text = "فایل دیسکت"
        Me.BtnBackupBimeh.UseVisualStyleBackColor = True
        '
        'BtnSelect
        '
        Me.BtnSelect.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSelect.Location = New System.Drawing.Point(718, 516)
        Me.BtnSelect.Name = "BtnSelect"
        Me.BtnSelect.Size = New System.Drawing.Size(90, 30)
        Me.BtnSelect.TabIndex = 8
        Me.BtnSelect.Text = "انتخاب"
        Me.BtnSelect.UseVisualStyleBackColor = True
        Me.BtnSelect.Visible = False
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(622, 516)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(90, 30)
        Me.btnCancel.TabIndex = 9
        Me.btnCancel.Text = "انصراف"
        Me.btnCancel.UseVisualStyleBackColor = True
        Me.btnCancel.Visible = False
        '
        'BtnExit
        '
        Me.BtnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnExit.Location = New System.Drawing.Point(12, 516)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(90, 30)
        Me.BtnExit.TabIndex = 10
        Me.BtnExit.Text = "خروج"
        Me.BtnExit.UseVisualStyleBackColor = True
        '
        'FrmBimehManagement
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(820, 560)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.BtnSelect)
        Me.Controls.Add(Me.BtnBackupBimeh)
        Me.Controls.Add(Me.BtnPrint)
        Me.Controls.Add(Me.BtnDeletePersonnel)
        Me.Controls.Add(Me.BtnDeleteList)
        Me.Controls.Add(Me.BtnEdit)
        Me.Controls.Add(Me.BtnNew)
        Me.Controls.Add(Me.DGV2)
        Me.Controls.Add(Me.DGV)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Name = "FrmBimehManagement"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "بیمه تامین اجتماعی"
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGV2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents Cln_Id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Company As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_ListNumber As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Year As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Month As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Date As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Personnel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_TotalMon As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_PriceBimeh As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Desc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV2 As System.Windows.Forms.DataGridView
    Friend WithEvents Cln_IdItem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_PersonnelName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_CodeBimeh As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_NameJob As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_TotalDay As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_TotalMon2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_TotalBimeh As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BtnNew As System.Windows.Forms.Button
    Friend WithEvents BtnEdit As System.Windows.Forms.Button
    Friend WithEvents BtnDeleteList As System.Windows.Forms.Button
    Friend WithEvents BtnDeletePersonnel As System.Windows.Forms.Button
    Friend WithEvents BtnPrint As System.Windows.Forms.Button
    Friend WithEvents BtnBackupBimeh As System.Windows.Forms.Button
    Friend WithEvents BtnSelect As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
End Class
