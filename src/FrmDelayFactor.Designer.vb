<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDelayFactor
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
        Me.ChkPassed = New System.Windows.Forms.CheckBox()
        Me.BtnShow = New System.Windows.Forms.Button()
        Me.BtnSetting = New System.Windows.Forms.Button()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.Cln_IdFactor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Nam = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Tell1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Tell2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Date = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_ExitFactorDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_EndDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_PayDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_KindFrosh = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Rate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_TimeRemain = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_NumDay = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_MonFactor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Pay = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Remain = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_IdPaySanad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Disc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Group = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_VisitorNam = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_ReciveNam = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_DriverNam = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LSum = New System.Windows.Forms.Label()
        Me.BtnExit = New System.Windows.Forms.Button()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.Location = New System.Drawing.Point(940, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.AutoSize = True
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "جستجو :"
        '
        'TxtSearch
        '
        Me.TxtSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtSearch.Location = New System.Drawing.Point(700, 12)
        Me.TxtSearch.Name = "TxtSearch"
        Me.TxtSearch.Size = New System.Drawing.Size(230, 21)
        Me.TxtSearch.TabIndex = 1
        Me.TxtSearch.Text = ""
        '
        'ChkPassed
        '
        Me.ChkPassed.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkPassed.Location = New System.Drawing.Point(540, 14)
        Me.ChkPassed.Name = "ChkPassed"
        Me.ChkPassed.AutoSize = True
        Me.ChkPassed.TabIndex = 2
        Me.ChkPassed.Text = "فقط وعده های گذشته"
        Me.ChkPassed.UseVisualStyleBackColor = True
        '
        'BtnShow
        '
        Me.BtnShow.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnShow.Location = New System.Drawing.Point(440, 10)
        Me.BtnShow.Name = "BtnShow"
        Me.BtnShow.Size = New System.Drawing.Size(90, 25)
        Me.BtnShow.TabIndex = 3
        Me.BtnShow.Text = "نمایش"
        Me.BtnShow.UseVisualStyleBackColor = True
        '
        'BtnSetting
        '
        Me.BtnSetting.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnSetting.Location = New System.Drawing.Point(12, 10)
        Me.BtnSetting.Name = "BtnSetting"
        Me.BtnSetting.Size = New System.Drawing.Size(110, 25)
        Me.BtnSetting.TabIndex = 4
        Me.BtnSetting.Text = "تنظیمات ستون ها"
        Me.BtnSetting.UseVisualStyleBackColor = True
        '
        'DGV
        '
        Me.DGV.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.BackgroundColor = System.Drawing.Color.White
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_IdFactor, Me.Cln_Nam, Me.Cln_Tell1, Me.Cln_Tell2, Me.Cln_Date, Me.Cln_ExitFactorDate, Me.Cln_EndDate, Me.Cln_PayDate, Me.Cln_KindFrosh, Me.Cln_Rate, Me.Cln_TimeRemain, Me.Cln_NumDay, Me.Cln_MonFactor, Me.Cln_Pay, Me.Cln_Remain, Me.Cln_IdPaySanad, Me.Cln_Disc, Me.Cln_Group, Me.Cln_VisitorNam, Me.Cln_ReciveNam, Me.Cln_DriverNam})
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV.MultiSelect = False
        Me.DGV.Location = New System.Drawing.Point(12, 42)
        Me.DGV.Name = "DGV"
        Me.DGV.Size = New System.Drawing.Size(976, 470)
        Me.DGV.TabIndex = 5
        Me.DGV.ReadOnly = True
        Me.DGV.RowHeadersVisible = False
        '
        'Cln_IdFactor
        '
        Me.Cln_IdFactor.DataPropertyName = "IdFactor"
        Me.Cln_IdFactor.HeaderText = "شماره فاکتور"
        Me.Cln_IdFactor.Name = "Cln_IdFactor"
        Me.Cln_IdFactor.Width = 70
        '
        'Cln_Nam
        '
        Me.Cln_Nam.DataPropertyName = "Nam"
        Me.Cln_Nam.HeaderText = "طرف حساب"
        Me.Cln_Nam.Name = "Cln_Nam"
        Me.Cln_Nam.Width = 160
        '
        'Cln_Tell1
        '
        Me.Cln_Tell1.DataPropertyName = "Tell1"
        Me.Cln_Tell1.HeaderText = "تلفن 1"
        Me.Cln_Tell1.Name = "Cln_Tell1"
        Me.Cln_Tell1.Width = 90
        '
        'Cln_Tell2
        '
        Me.Cln_Tell2.DataPropertyName = "Tell2"
        Me.Cln_Tell2.HeaderText = "تلفن 2"
        Me.Cln_Tell2.Name = "Cln_Tell2"
        Me.Cln_Tell2.Width = 90
        '
        'Cln_Date
        '
        Me.Cln_Date.DataPropertyName = "D_date"
        Me.Cln_Date.HeaderText = "تاریخ فاکتور"
        Me.Cln_Date.Name = "Cln_Date"
        Me.Cln_Date.Width = 80
        '
        'Cln_ExitFactorDate
        '
        Me.Cln_ExitFactorDate.DataPropertyName = "ExitFactorDate"
        Me.Cln_ExitFactorDate.HeaderText = "تاریخ خروج"
        Me.Cln_ExitFactorDate.Name = "Cln_ExitFactorDate"
        Me.Cln_ExitFactorDate.Width = 80
        '
        'Cln_EndDate
        '
        Me.Cln_EndDate.DataPropertyName = "EndDate"
        Me.Cln_EndDate.HeaderText = "تاریخ وعده"
        Me.Cln_EndDate.Name = "Cln_EndDate"
        Me.Cln_EndDate.Width = 80
        '
        'Cln_PayDate
        '
        Me.Cln_PayDate.DataPropertyName = "PayDate"
        Me.Cln_PayDate.HeaderText = "تاریخ آخرین دریافت"
        Me.Cln_PayDate.Name = "Cln_PayDate"
        Me.Cln_PayDate.Width = 90
        '
        'Cln_KindFrosh
        '
        Me.Cln_KindFrosh.DataPropertyName = "KindFrosh"
        Me.Cln_KindFrosh.HeaderText = "نوع فروش"
        Me.Cln_KindFrosh.Name = "Cln_KindFrosh"
        Me.Cln_KindFrosh.Width = 60
        '
        'Cln_Rate
        '
        Me.Cln_Rate.DataPropertyName = "Rate"
        Me.Cln_Rate.HeaderText = "نرخ"
        Me.Cln_Rate.Name = "Cln_Rate"
        Me.Cln_Rate.Width = 50
        '
        'Cln_TimeRemain
        '
        Me.Cln_TimeRemain.DataPropertyName = "TimeRemain"
        Me.Cln_TimeRemain.HeaderText = "روز مانده"
        Me.Cln_TimeRemain.Name = "Cln_TimeRemain"
        Me.Cln_TimeRemain.Width = 60
        '
        'Cln_NumDay
        '
        Me.Cln_NumDay.DataPropertyName = "NumDay"
        Me.Cln_NumDay.HeaderText = "مدت وعده"
        Me.Cln_NumDay.Name = "Cln_NumDay"
        Me.Cln_NumDay.Width = 60
        '
        'Cln_MonFactor
        '
        Me.Cln_MonFactor.DataPropertyName = "MonFactor"
        Me.Cln_MonFactor.HeaderText = "مبلغ فاکتور"
        Me.Cln_MonFactor.Name = "Cln_MonFactor"
        Me.Cln_MonFactor.Width = 100
        Me.Cln_MonFactor.DefaultCellStyle.Format = "###,##0"
        '
        'Cln_Pay
        '
        Me.Cln_Pay.DataPropertyName = "Pay"
        Me.Cln_Pay.HeaderText = "دریافتی"
        Me.Cln_Pay.Name = "Cln_Pay"
        Me.Cln_Pay.Width = 100
        Me.Cln_Pay.DefaultCellStyle.Format = "###,##0"
        '
        'Cln_Remain
        '
        Me.Cln_Remain.DataPropertyName = "Remain"
        Me.Cln_Remain.HeaderText = "مانده"
        Me.Cln_Remain.Name = "Cln_Remain"
        Me.Cln_Remain.Width = 100
        Me.Cln_Remain.DefaultCellStyle.Format = "###,##0"
        '
        'Cln_IdPaySanad
        '
        Me.Cln_IdPaySanad.DataPropertyName = "IdPaySanad"
        Me.Cln_IdPaySanad.HeaderText = "آخرین سند دریافت"
        Me.Cln_IdPaySanad.Name = "Cln_IdPaySanad"
        Me.Cln_IdPaySanad.Width = 80
        '
        'Cln_Disc
        '
        Me.Cln_Disc.DataPropertyName = "Disc"
        Me.Cln_Disc.HeaderText = "شرح"
        Me.Cln_Disc.Name = "Cln_Disc"
        Me.Cln_Disc.Width = 120
        '
        'Cln_Group
        '
        Me.Cln_Group.DataPropertyName = "GroupName"
        Me.Cln_Group.HeaderText = "گروه"
        Me.Cln_Group.Name = "Cln_Group"
        Me.Cln_Group.Width = 90
        '
        'Cln_VisitorNam
        '
        Me.Cln_VisitorNam.DataPropertyName = "VisitorNam"
        Me.Cln_VisitorNam.HeaderText = "بازاریاب"
        Me.Cln_VisitorNam.Name = "Cln_VisitorNam"
        Me.Cln_VisitorNam.Width = 100
        '
        'Cln_ReciveNam
        '
        Me.Cln_ReciveNam.DataPropertyName = "ReciveNam"
        Me.Cln_ReciveNam.HeaderText = "تحویل گیرنده"
        Me.Cln_ReciveNam.Name = "Cln_ReciveNam"
        Me.Cln_ReciveNam.Width = 100
        '
        'Cln_DriverNam
        '
        Me.Cln_DriverNam.DataPropertyName = "DriverNam"
        Me.Cln_DriverNam.HeaderText = "راننده"
        Me.Cln_DriverNam.Name = "Cln_DriverNam"
        Me.Cln_DriverNam.Width = 100
        '
        'LSum
        '
        Me.LSum.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LSum.Location = New System.Drawing.Point(12, 522)
        Me.LSum.Name = "LSum"
        Me.LSum.Size = New System.Drawing.Size(976, 18)
        Me.LSum.TabIndex = 6
        Me.LSum.Text = ""
        '
        'BtnExit
        '
        Me.BtnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnExit.Location = New System.Drawing.Point(12, 544)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(90, 28)
        Me.BtnExit.TabIndex = 7
        Me.BtnExit.Text = "خروج"
        Me.BtnExit.UseVisualStyleBackColor = True
        '
        'FrmDelayFactor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 580)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.LSum)
        Me.Controls.Add(Me.DGV)
        Me.Controls.Add(Me.BtnSetting)
        Me.Controls.Add(Me.BtnShow)
        Me.Controls.Add(Me.ChkPassed)
        Me.Controls.Add(Me.TxtSearch)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Name = "FrmDelayFactor"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "پیگیری وعده"
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtSearch As System.Windows.Forms.TextBox
    Friend WithEvents ChkPassed As System.Windows.Forms.CheckBox
    Friend WithEvents BtnShow As System.Windows.Forms.Button
    Friend WithEvents BtnSetting As System.Windows.Forms.Button
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents Cln_IdFactor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Nam As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Tell1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Tell2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Date As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_ExitFactorDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_EndDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_PayDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_KindFrosh As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Rate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_TimeRemain As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_NumDay As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_MonFactor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Pay As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Remain As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_IdPaySanad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Disc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Group As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_VisitorNam As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_ReciveNam As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_DriverNam As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LSum As System.Windows.Forms.Label
    Friend WithEvents BtnExit As System.Windows.Forms.Button
End Class
