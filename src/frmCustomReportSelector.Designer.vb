<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCustomReportSelector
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
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCustomReportSelector))
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.TxtSearch = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.BtnOk = New System.Windows.Forms.Button()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.chxDontShowThisFormAgain = New System.Windows.Forms.CheckBox()
        Me.chxUseSystemDefaultReport = New System.Windows.Forms.CheckBox()
        Me.ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ReportType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ReportName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FileName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IsDefault = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Desc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LastModifiedDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox2.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.TxtSearch)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Location = New System.Drawing.Point(4, 2)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox2.Size = New System.Drawing.Size(534, 72)
        Me.GroupBox2.TabIndex = 37
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "فیلتر اطلاعات"
        '
        'TxtSearch
        '
        Me.TxtSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtSearch.Location = New System.Drawing.Point(6, 28)
        Me.TxtSearch.Name = "TxtSearch"
        Me.TxtSearch.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtSearch.Size = New System.Drawing.Size(476, 29)
        Me.TxtSearch.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(486, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(44, 21)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "جستجو"
        '
        'BtnExit
        '
        Me.BtnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnExit.Location = New System.Drawing.Point(356, 511)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(88, 30)
        Me.BtnExit.TabIndex = 36
        Me.BtnExit.Text = "انصراف"
        Me.BtnExit.UseVisualStyleBackColor = True
        '
        'BtnOk
        '
        Me.BtnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOk.Location = New System.Drawing.Point(450, 511)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(88, 30)
        Me.BtnOk.TabIndex = 35
        Me.BtnOk.Text = "انتخاب"
        Me.BtnOk.UseVisualStyleBackColor = True
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.AllowUserToOrderColumns = True
        Me.DGV.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle19.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle19.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle19.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle19.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle19
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ID, Me.ReportType, Me.ReportName, Me.FileName, Me.IsDefault, Me.Desc, Me.LastModifiedDate, Me.GroupId})
        Me.DGV.Location = New System.Drawing.Point(4, 82)
        Me.DGV.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.DGV.MultiSelect = False
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        Me.DGV.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV.Size = New System.Drawing.Size(534, 385)
        Me.DGV.TabIndex = 38
        '
        'chxDontShowThisFormAgain
        '
        Me.chxDontShowThisFormAgain.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chxDontShowThisFormAgain.AutoSize = True
        Me.chxDontShowThisFormAgain.Location = New System.Drawing.Point(184, 513)
        Me.chxDontShowThisFormAgain.Name = "chxDontShowThisFormAgain"
        Me.chxDontShowThisFormAgain.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chxDontShowThisFormAgain.Size = New System.Drawing.Size(166, 25)
        Me.chxDontShowThisFormAgain.TabIndex = 39
        Me.chxDontShowThisFormAgain.Text = "دیگر این پنجره را نمایش نده"
        Me.chxDontShowThisFormAgain.UseVisualStyleBackColor = True
        '
        'chxUseSystemDefaultReport
        '
        Me.chxUseSystemDefaultReport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chxUseSystemDefaultReport.AutoSize = True
        Me.chxUseSystemDefaultReport.Location = New System.Drawing.Point(330, 476)
        Me.chxUseSystemDefaultReport.Name = "chxUseSystemDefaultReport"
        Me.chxUseSystemDefaultReport.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chxUseSystemDefaultReport.Size = New System.Drawing.Size(204, 25)
        Me.chxUseSystemDefaultReport.TabIndex = 39
        Me.chxUseSystemDefaultReport.Text = "استفاده از گزارش پیش فرض سیستم"
        Me.chxUseSystemDefaultReport.UseVisualStyleBackColor = True
        '
        'ID
        '
        Me.ID.DataPropertyName = "ID"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ID.DefaultCellStyle = DataGridViewCellStyle20
        Me.ID.HeaderText = "ID"
        Me.ID.Name = "ID"
        Me.ID.ReadOnly = True
        Me.ID.Visible = False
        '
        'ReportType
        '
        Me.ReportType.DataPropertyName = "ReportType"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle21.BackColor = System.Drawing.Color.Gainsboro
        Me.ReportType.DefaultCellStyle = DataGridViewCellStyle21
        Me.ReportType.HeaderText = "ReportType"
        Me.ReportType.Name = "ReportType"
        Me.ReportType.ReadOnly = True
        Me.ReportType.Visible = False
        '
        'ReportName
        '
        Me.ReportName.DataPropertyName = "ReportName"
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.ReportName.DefaultCellStyle = DataGridViewCellStyle22
        Me.ReportName.HeaderText = "نام گزارش"
        Me.ReportName.Name = "ReportName"
        Me.ReportName.ReadOnly = True
        Me.ReportName.Width = 200
        '
        'FileName
        '
        Me.FileName.DataPropertyName = "FileName"
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle23.Format = "N0"
        DataGridViewCellStyle23.NullValue = Nothing
        Me.FileName.DefaultCellStyle = DataGridViewCellStyle23
        Me.FileName.HeaderText = "نام فایل"
        Me.FileName.Name = "FileName"
        Me.FileName.ReadOnly = True
        Me.FileName.Width = 150
        '
        'IsDefault
        '
        Me.IsDefault.DataPropertyName = "IsDefault"
        Me.IsDefault.HeaderText = ""
        Me.IsDefault.Name = "IsDefault"
        Me.IsDefault.ReadOnly = True
        Me.IsDefault.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.IsDefault.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.IsDefault.Visible = False
        Me.IsDefault.Width = 50
        '
        'Desc
        '
        Me.Desc.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Desc.DataPropertyName = "Desc"
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Desc.DefaultCellStyle = DataGridViewCellStyle24
        Me.Desc.HeaderText = "توضیحات"
        Me.Desc.Name = "Desc"
        Me.Desc.ReadOnly = True
        '
        'LastModifiedDate
        '
        Me.LastModifiedDate.DataPropertyName = "LastModifiedDate"
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle25.NullValue = Nothing
        Me.LastModifiedDate.DefaultCellStyle = DataGridViewCellStyle25
        Me.LastModifiedDate.HeaderText = "آخرین ویرایش"
        Me.LastModifiedDate.Name = "LastModifiedDate"
        Me.LastModifiedDate.ReadOnly = True
        Me.LastModifiedDate.Visible = False
        '
        'GroupId
        '
        Me.GroupId.DataPropertyName = "GroupId"
        Me.GroupId.HeaderText = "GroupId"
        Me.GroupId.Name = "GroupId"
        Me.GroupId.ReadOnly = True
        Me.GroupId.Visible = False
        '
        'frmCustomReportSelector
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(542, 549)
        Me.Controls.Add(Me.chxUseSystemDefaultReport)
        Me.Controls.Add(Me.chxDontShowThisFormAgain)
        Me.Controls.Add(Me.DGV)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.BtnOk)
        Me.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCustomReportSelector"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "انتخاب چاپ سفارشی"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents TxtSearch As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents BtnOk As System.Windows.Forms.Button
    Friend WithEvents chxUseSystemDefaultReport As System.Windows.Forms.CheckBox
    Private WithEvents chxDontShowThisFormAgain As System.Windows.Forms.CheckBox
    Friend WithEvents ID As DataGridViewTextBoxColumn
    Friend WithEvents ReportType As DataGridViewTextBoxColumn
    Friend WithEvents ReportName As DataGridViewTextBoxColumn
    Friend WithEvents FileName As DataGridViewTextBoxColumn
    Friend WithEvents IsDefault As DataGridViewCheckBoxColumn
    Friend WithEvents Desc As DataGridViewTextBoxColumn
    Friend WithEvents LastModifiedDate As DataGridViewTextBoxColumn
    Friend WithEvents GroupId As DataGridViewTextBoxColumn
    Public WithEvents DGV As System.Windows.Forms.DataGridView
End Class
