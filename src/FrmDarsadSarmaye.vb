<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmDarsadSarmaye
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Whole-number amounts, each zero on every new instance of the form.
    ''' </summary>
    Private TxtNsod As Long = 0
    Private Txtdramad As Long = 0
    Private TxtHDaramad As Long = 0
    Private TxtHFac As Long = 0
    Private Txtadd As Long = 0
    Private Txtdec As Long = 0
    Private TxtH As Long = 0
    Private TxtDiscountFroshCharge As Long = 0
    Private TxtDiscountFroshPeople As Long = 0
    Private TxtDiscountKharidPeople As Long = 0
    Private txtMonSellAddValue As Long = 0
    Private TxtMonBuyAddValue As Long = 0
    Private Sarmaye As Long = 0
    Private SodAmaliaty As Long = 0

    ''' <summary>
    ''' InitializeComponent must run first, because it creates every control and column that the
    ''' WithEvents fields below point to; until then those fields are Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally lets the base form release its handle even if disposing the components throws.
        Try
            ' components stays Nothing unless the designer adds non-visual components, so the
            ' check covers that case; when disposing is False (finalizer path), only the base form
            ' is released.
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmDarsadSarmaye))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtSarmayeh = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RdoVizheh = New System.Windows.Forms.RadioButton()
        Me.RdoMozon = New System.Windows.Forms.RadioButton()
        Me.RdoFifo = New System.Windows.Forms.RadioButton()
        Me.TxtSumResult = New System.Windows.Forms.TextBox()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.ClnId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnMon = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnDarsad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnResult = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.BtnPrint = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.ChkTime = New System.Windows.Forms.CheckBox()
        Me.ChkTaDate = New System.Windows.Forms.CheckBox()
        Me.ChkAzDate = New System.Windows.Forms.CheckBox()
        Me.FarsiDate1 = New FarsiDate.FarsiDate()
        Me.FarsiDate2 = New FarsiDate.FarsiDate()
        Me.BtnGet = New System.Windows.Forms.Button()
        Me.ChkCharge = New System.Windows.Forms.CheckBox()
        Me.ChkDiscount = New System.Windows.Forms.CheckBox()
        Me.RdoFifoWMA = New System.Windows.Forms.RadioButton()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(471, 35)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(103, 21)
        Me.Label1.TabIndex = 85
        Me.Label1.Text = "سود و زیان نا ویژه :"
        '
        'TxtSarmayeh
        '
        Me.TxtSarmayeh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtSarmayeh.BackColor = System.Drawing.Color.White
        Me.TxtSarmayeh.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtSarmayeh.Location = New System.Drawing.Point(105, 30)
        Me.TxtSarmayeh.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.TxtSarmayeh.Name = "TxtSarmayeh"
        Me.TxtSarmayeh.ReadOnly = True
        Me.TxtSarmayeh.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtSarmayeh.Size = New System.Drawing.Size(361, 29)
        Me.TxtSarmayeh.TabIndex = 84
        Me.TxtSarmayeh.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.RdoFifoWMA)
        Me.GroupBox1.Controls.Add(Me.RdoVizheh)
        Me.GroupBox1.Controls.Add(Me.RdoMozon)
        Me.GroupBox1.Controls.Add(Me.RdoFifo)
        Me.GroupBox1.Controls.Add(Me.TxtSumResult)
        Me.GroupBox1.Controls.Add(Me.DGV)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 85)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox1.Size = New System.Drawing.Size(662, 375)
        Me.GroupBox1.TabIndex = 83
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "لیست سرمایه گذار"
        '
        'RdoVizheh
        '
        Me.RdoVizheh.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RdoVizheh.AutoSize = True
        Me.RdoVizheh.Location = New System.Drawing.Point(395, 341)
        Me.RdoVizheh.Name = "RdoVizheh"
        Me.RdoVizheh.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RdoVizheh.Size = New System.Drawing.Size(92, 25)
        Me.RdoVizheh.TabIndex = 83
        Me.RdoVizheh.Text = "شناسایی ویژه"
        Me.RdoVizheh.UseVisualStyleBackColor = True
        '
        'RdoMozon
        '
        Me.RdoMozon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RdoMozon.AutoSize = True
        Me.RdoMozon.Checked = True
        Me.RdoMozon.Location = New System.Drawing.Point(557, 341)
        Me.RdoMozon.Name = "RdoMozon"
        Me.RdoMozon.Size = New System.Drawing.Size(96, 25)
        Me.RdoMozon.TabIndex = 81
        Me.RdoMozon.TabStop = True
        Me.RdoMozon.Text = "میانگین موزون"
        Me.RdoMozon.UseVisualStyleBackColor = True
        '
        'RdoFifo
        '
        Me.RdoFifo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RdoFifo.AutoSize = True
        Me.RdoFifo.Location = New System.Drawing.Point(493, 341)
        Me.RdoFifo.Name = "RdoFifo"
        Me.RdoFifo.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RdoFifo.Size = New System.Drawing.Size(58, 25)
        Me.RdoFifo.TabIndex = 82
        Me.RdoFifo.Text = "FIFO"
        Me.RdoFifo.UseVisualStyleBackColor = True
        '
        'TxtSumResult
        '
        Me.TxtSumResult.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TxtSumResult.BackColor = System.Drawing.Color.White
        Me.TxtSumResult.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtSumResult.Location = New System.Drawing.Point(5, 339)
        Me.TxtSumResult.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.TxtSumResult.Name = "TxtSumResult"
        Me.TxtSumResult.ReadOnly = True
        Me.TxtSumResult.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtSumResult.Size = New System.Drawing.Size(121, 29)
        Me.TxtSumResult.TabIndex = 59
        Me.TxtSumResult.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ClnId, Me.ClnName, Me.ClnMon, Me.ClnDarsad, Me.ClnResult})
        Me.DGV.Dock = System.Windows.Forms.DockStyle.Top
        Me.DGV.Location = New System.Drawing.Point(3, 25)
        Me.DGV.Name = "DGV"
        Me.DGV.Size = New System.Drawing.Size(656, 304)
        Me.DGV.TabIndex = 0
        '
        'ClnId
        '
        Me.ClnId.DataPropertyName = "Id"
        Me.ClnId.HeaderText = "Id"
        Me.ClnId.Name = "ClnId"
        Me.ClnId.ReadOnly = True
        Me.ClnId.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ClnId.Visible = False
        '
        'ClnName
        '
        Me.ClnName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ClnName.DataPropertyName = "Nam"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.ClnName.DefaultCellStyle = DataGridViewCellStyle2
        Me.ClnName.HeaderText = "نام سرمایه گذار"
        Me.ClnName.Name = "ClnName"
        Me.ClnName.ReadOnly = True
        Me.ClnName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ClnMon
        '
        Me.ClnMon.DataPropertyName = "AllMoney"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.Format = "N0"
        DataGridViewCellStyle3.NullValue = "0"
        Me.ClnMon.DefaultCellStyle = DataGridViewCellStyle3
        Me.ClnMon.HeaderText = "مبلغ"
        Me.ClnMon.Name = "ClnMon"
        Me.ClnMon.ReadOnly = True
        Me.ClnMon.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ClnMon.Width = 120
        '
        'ClnDarsad
        '
        Me.ClnDarsad.DataPropertyName = "DarsadSarmaye"
        Me.ClnDarsad.HeaderText = "درصد"
        Me.ClnDarsad.Name = "ClnDarsad"
        Me.ClnDarsad.Width = 80
        '
        'ClnResult
        '
        Me.ClnResult.DataPropertyName = "Result"
        Me.ClnResult.HeaderText = "سهم"
        Me.ClnResult.Name = "ClnResult"
        Me.ClnResult.Width = 120
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.TxtSarmayeh)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 2)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox2.Size = New System.Drawing.Size(662, 78)
        Me.GroupBox2.TabIndex = 86
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "سود و زیان نا ویژه"
        '
        'BtnPrint
        '
        Me.BtnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnPrint.Location = New System.Drawing.Point(6, 491)
        Me.BtnPrint.Name = "BtnPrint"
        Me.BtnPrint.Size = New System.Drawing.Size(95, 30)
        Me.BtnPrint.TabIndex = 87
        Me.BtnPrint.Text = "تهیه گزارش"
        Me.BtnPrint.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.ChkTime)
        Me.GroupBox3.Controls.Add(Me.ChkTaDate)
        Me.GroupBox3.Controls.Add(Me.ChkAzDate)
        Me.GroupBox3.Controls.Add(Me.FarsiDate1)
        Me.GroupBox3.Controls.Add(Me.FarsiDate2)
        Me.GroupBox3.Location = New System.Drawing.Point(314, 459)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox3.Size = New System.Drawing.Size(354, 71)
        Me.GroupBox3.TabIndex = 88
        Me.GroupBox3.TabStop = False
        '
        'ChkTime
        '
        Me.ChkTime.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkTime.AutoSize = True
        Me.ChkTime.Location = New System.Drawing.Point(235, 0)
        Me.ChkTime.Name = "ChkTime"
        Me.ChkTime.Size = New System.Drawing.Size(109, 25)
        Me.ChkTime.TabIndex = 69
        Me.ChkTime.Text = "محدودیت زمانی"
        Me.ChkTime.UseVisualStyleBackColor = True
        '
        'ChkTaDate
        '
        Me.ChkTaDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkTaDate.AutoSize = True
        Me.ChkTaDate.Location = New System.Drawing.Point(138, 36)
        Me.ChkTaDate.Name = "ChkTaDate"
        Me.ChkTaDate.Size = New System.Drawing.Size(36, 25)
        Me.ChkTaDate.TabIndex = 68
        Me.ChkTaDate.Text = "تا"
        Me.ChkTaDate.UseVisualStyleBackColor = True
        '
        'ChkAzDate
        '
        Me.ChkAzDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkAzDate.AutoSize = True
        Me.ChkAzDate.Location = New System.Drawing.Point(311, 36)
        Me.ChkAzDate.Name = "ChkAzDate"
        Me.ChkAzDate.Size = New System.Drawing.Size(37, 25)
        Me.ChkAzDate.TabIndex = 67
        Me.ChkAzDate.Text = "از"
        Me.ChkAzDate.UseVisualStyleBackColor = True
        '
        'FarsiDate1
        '
        Me.FarsiDate1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FarsiDate1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FarsiDate1.Location = New System.Drawing.Point(185, 34)
        Me.FarsiDate1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FarsiDate1.Name = "FarsiDate1"
        Me.FarsiDate1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FarsiDate1.Size = New System.Drawing.Size(123, 29)
        Me.FarsiDate1.TabIndex = 66
        Me.FarsiDate1.ThisText = Nothing
        '
        'FarsiDate2
        '
        Me.FarsiDate2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FarsiDate2.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FarsiDate2.Location = New System.Drawing.Point(12, 34)
        Me.FarsiDate2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FarsiDate2.Name = "FarsiDate2"
        Me.FarsiDate2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FarsiDate2.Size = New System.Drawing.Size(123, 29)
        Me.FarsiDate2.TabIndex = 65
        Me.FarsiDate2.ThisText = Nothing
        '
        'BtnGet
        '
        Me.BtnGet.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnGet.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BtnGet.Location = New System.Drawing.Point(103, 491)
        Me.BtnGet.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.BtnGet.Name = "BtnGet"
        Me.BtnGet.Size = New System.Drawing.Size(101, 30)
        Me.BtnGet.TabIndex = 89
        Me.BtnGet.Text = "محاسبه"
        Me.BtnGet.UseVisualStyleBackColor = True
        '
        'ChkCharge
        '
        Me.ChkCharge.AutoSize = True
        Me.ChkCharge.Checked = True
        Me.ChkCharge.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkCharge.Location = New System.Drawing.Point(370, 253)
        Me.ChkCharge.Name = "ChkCharge"
        Me.ChkCharge.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkCharge.Size = New System.Drawing.Size(190, 25)
        Me.ChkCharge.TabIndex = 91
        Me.ChkCharge.Text = "هزینه فاکتور خرید تاثیر داده شود"
        Me.ChkCharge.UseVisualStyleBackColor = True
        Me.ChkCharge.Visible = False
        '
        'ChkDiscount
        '
        Me.ChkDiscount.AutoSize = True
        Me.ChkDiscount.Checked = True
        Me.ChkDiscount.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkDiscount.Location = New System.Drawing.Point(114, 255)
        Me.ChkDiscount.Name = "ChkDiscount"
        Me.ChkDiscount.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkDiscount.Size = New System.Drawing.Size(211, 25)
        Me.ChkDiscount.TabIndex = 90
        Me.ChkDiscount.Text = "تخفیفات حجمی فاکتور  تاثیر داده شود"
        Me.ChkDiscount.UseVisualStyleBackColor = True
        Me.ChkDiscount.Visible = False
        '
        'RdoFifoWMA
        '
        Me.RdoFifoWMA.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RdoFifoWMA.AutoSize = True
        Me.RdoFifoWMA.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.RdoFifoWMA.Location = New System.Drawing.Point(253, 341)
        Me.RdoFifoWMA.Name = "RdoFifoWMA"
        Me.RdoFifoWMA.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RdoFifoWMA.Size = New System.Drawing.Size(136, 25)
        Me.RdoFifoWMA.TabIndex = 94
        Me.RdoFifoWMA.Text = "میانگین موزون متحرک"
        Me.RdoFifoWMA.UseVisualStyleBackColor = True
        '
        'FrmDarsadSarmaye
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(674, 533)
        Me.Controls.Add(Me.BtnGet)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.BtnPrint)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ChkCharge)
        Me.Controls.Add(Me.ChkDiscount)
        Me.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.Name = "FrmDarsadSarmaye"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "سود سرمایه گذاران"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As Label
    ''' <summary>
    ''' TxtSarmayeh and TxtSumResult are ReadOnly, so their text changes only through code, never by
    ''' typing.
    ''' </summary>
    Friend WithEvents TxtSarmayeh As TextBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents TxtSumResult As TextBox
    ''' <summary>
    ''' The user cannot add or delete rows, and only ClnId, ClnName and ClnMon are ReadOnly, so
    ''' cells under ClnDarsad and ClnResult stay editable.
    ''' </summary>
    Friend WithEvents DGV As DataGridView
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents BtnPrint As Button
    Friend WithEvents RdoVizheh As RadioButton
    ''' <summary>
    ''' RdoMozon starts checked and all four methods share GroupBox1, so the user can't leave none
    ''' selected.
    ''' </summary>
    Friend WithEvents RdoMozon As RadioButton
    Friend WithEvents RdoFifo As RadioButton
    ''' <summary>
    ''' These columns bind through DataPropertyName to Id, Nam, AllMoney, DarsadSarmaye and Result,
    ''' so a source without those names leaves them empty.
    ''' </summary>
    Friend WithEvents ClnId As DataGridViewTextBoxColumn
    Friend WithEvents ClnName As DataGridViewTextBoxColumn
    ''' <summary>
    ''' The N0 format shows whole numbers with group separators, so 1234567 shows as 1,234,567 under
    ''' a comma culture; a null cell shows 0.
    ''' </summary>
    Friend WithEvents ClnMon As DataGridViewTextBoxColumn
    Friend WithEvents ClnDarsad As DataGridViewTextBoxColumn
    Friend WithEvents ClnResult As DataGridViewTextBoxColumn
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents ChkTime As CheckBox
    Friend WithEvents ChkTaDate As CheckBox
    Friend WithEvents ChkAzDate As CheckBox
    Friend WithEvents FarsiDate1 As FarsiDate.FarsiDate
    Friend WithEvents FarsiDate2 As FarsiDate.FarsiDate
    ''' <summary>
    ''' The form is FixedSingle with MaximizeBox off, so ClientSize stays 674 by 533 and the
    ''' bottom-anchored buttons and date box keep their places.
    ''' </summary>
    Friend WithEvents BtnGet As Button
    ''' <summary>
    ''' Both boxes are hidden but start checked, so any code reading them sees True unless it
    ''' changes them.
    ''' </summary>
    Friend WithEvents ChkCharge As CheckBox
    Friend WithEvents ChkDiscount As CheckBox
    Friend WithEvents RdoFifoWMA As RadioButton
End Class
