<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAnbarLevel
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
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmAnbarLevel))
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.BtnDelete = New System.Windows.Forms.Button()
        Me.BtnNew = New System.Windows.Forms.Button()
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.BtnEdite = New System.Windows.Forms.Button()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnSelect = New System.Windows.Forms.Button()
        Me.Btncancel2 = New System.Windows.Forms.Button()
        Me.GrBoxShow = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblExit = New System.Windows.Forms.Label()
        Me.CmbTwoAnbar = New System.Windows.Forms.ComboBox()
        Me.txtBarcode = New System.Windows.Forms.TextBox()
        Me.TxtManualCode = New System.Windows.Forms.TextBox()
        Me.TxtName = New System.Windows.Forms.TextBox()
        Me.CmbOneAnbar = New System.Windows.Forms.ComboBox()
        Me.TxtId = New System.Windows.Forms.TextBox()
        Me.GrBoxDgv = New System.Windows.Forms.GroupBox()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.ClnName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnManualCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnParent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnLevel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnImage = New System.Windows.Forms.DataGridViewImageColumn()
        Me.ClnIdAnbar = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GrBoxTrv = New System.Windows.Forms.GroupBox()
        Me.TV = New System.Windows.Forms.TreeView()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel6 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel7 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel15 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.GroupBox4.SuspendLayout()
        Me.GrBoxShow.SuspendLayout()
        Me.GrBoxDgv.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrBoxTrv.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.BtnDelete)
        Me.GroupBox4.Controls.Add(Me.BtnNew)
        Me.GroupBox4.Controls.Add(Me.BtnCancel)
        Me.GroupBox4.Controls.Add(Me.BtnEdite)
        Me.GroupBox4.Controls.Add(Me.BtnSave)
        Me.GroupBox4.Controls.Add(Me.BtnSelect)
        Me.GroupBox4.Controls.Add(Me.Btncancel2)
        Me.GroupBox4.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(842, 488)
        Me.GroupBox4.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.GroupBox4.Size = New System.Drawing.Size(337, 78)
        Me.GroupBox4.TabIndex = 75
        Me.GroupBox4.TabStop = False
        '
        'BtnDelete
        '
        Me.BtnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnDelete.BackColor = System.Drawing.Color.DarkRed
        Me.BtnDelete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.BtnDelete.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BtnDelete.ForeColor = System.Drawing.Color.White
        Me.BtnDelete.Location = New System.Drawing.Point(139, 30)
        Me.BtnDelete.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.BtnDelete.Name = "BtnDelete"
        Me.BtnDelete.Size = New System.Drawing.Size(63, 31)
        Me.BtnDelete.TabIndex = 95
        Me.BtnDelete.Text = "حذف"
        Me.BtnDelete.UseVisualStyleBackColor = False
        '
        'BtnNew
        '
        Me.BtnNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnNew.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(186, Byte), Integer))
        Me.BtnNew.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.BtnNew.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BtnNew.ForeColor = System.Drawing.Color.White
        Me.BtnNew.Location = New System.Drawing.Point(267, 30)
        Me.BtnNew.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.BtnNew.Name = "BtnNew"
        Me.BtnNew.Size = New System.Drawing.Size(63, 31)
        Me.BtnNew.TabIndex = 94
        Me.BtnNew.Text = "جدید"
        Me.BtnNew.UseVisualStyleBackColor = False
        '
        'BtnCancel
        '
        Me.BtnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnCancel.BackColor = System.Drawing.Color.DarkRed
        Me.BtnCancel.Enabled = False
        Me.BtnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.BtnCancel.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BtnCancel.ForeColor = System.Drawing.Color.White
        Me.BtnCancel.Location = New System.Drawing.Point(10, 30)
        Me.BtnCancel.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(63, 31)
        Me.BtnCancel.TabIndex = 96
        Me.BtnCancel.Text = "انصراف"
        Me.BtnCancel.UseVisualStyleBackColor = False
        '
        'BtnEdite
        '
        Me.BtnEdite.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnEdite.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(186, Byte), Integer))
        Me.BtnEdite.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.BtnEdite.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BtnEdite.ForeColor = System.Drawing.Color.White
        Me.BtnEdite.Location = New System.Drawing.Point(203, 30)
        Me.BtnEdite.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.BtnEdite.Name = "BtnEdite"
        Me.BtnEdite.Size = New System.Drawing.Size(63, 31)
        Me.BtnEdite.TabIndex = 56
        Me.BtnEdite.Text = "ویرایش"
        Me.BtnEdite.UseVisualStyleBackColor = False
        '
        'BtnSave
        '
        Me.BtnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSave.BackColor = System.Drawing.Color.DarkRed
        Me.BtnSave.Enabled = False
        Me.BtnSave.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.BtnSave.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BtnSave.ForeColor = System.Drawing.Color.White
        Me.BtnSave.Location = New System.Drawing.Point(75, 30)
        Me.BtnSave.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(63, 31)
        Me.BtnSave.TabIndex = 57
        Me.BtnSave.Text = "ذخیره"
        Me.BtnSave.UseVisualStyleBackColor = False
        '
        'BtnSelect
        '
        Me.BtnSelect.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSelect.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(186, Byte), Integer))
        Me.BtnSelect.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.BtnSelect.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BtnSelect.ForeColor = System.Drawing.Color.White
        Me.BtnSelect.Location = New System.Drawing.Point(267, 30)
        Me.BtnSelect.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.BtnSelect.Name = "BtnSelect"
        Me.BtnSelect.Size = New System.Drawing.Size(63, 31)
        Me.BtnSelect.TabIndex = 97
        Me.BtnSelect.Text = "انتخاب"
        Me.BtnSelect.UseVisualStyleBackColor = False
        Me.BtnSelect.Visible = False
        '
        'Btncancel2
        '
        Me.Btncancel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Btncancel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(186, Byte), Integer))
        Me.Btncancel2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Btncancel2.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Btncancel2.ForeColor = System.Drawing.Color.White
        Me.Btncancel2.Location = New System.Drawing.Point(203, 30)
        Me.Btncancel2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Btncancel2.Name = "Btncancel2"
        Me.Btncancel2.Size = New System.Drawing.Size(63, 31)
        Me.Btncancel2.TabIndex = 98
        Me.Btncancel2.Text = "انصراف"
        Me.Btncancel2.UseVisualStyleBackColor = False
        Me.Btncancel2.Visible = False
        '
        'GrBoxShow
        '
        Me.GrBoxShow.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrBoxShow.Controls.Add(Me.Label4)
        Me.GrBoxShow.Controls.Add(Me.Label3)
        Me.GrBoxShow.Controls.Add(Me.Label2)
        Me.GrBoxShow.Controls.Add(Me.Label1)
        Me.GrBoxShow.Controls.Add(Me.lblExit)
        Me.GrBoxShow.Controls.Add(Me.CmbTwoAnbar)
        Me.GrBoxShow.Controls.Add(Me.txtBarcode)
        Me.GrBoxShow.Controls.Add(Me.TxtManualCode)
        Me.GrBoxShow.Controls.Add(Me.TxtName)
        Me.GrBoxShow.Controls.Add(Me.CmbOneAnbar)
        Me.GrBoxShow.Controls.Add(Me.TxtId)
        Me.GrBoxShow.Enabled = False
        Me.GrBoxShow.Location = New System.Drawing.Point(839, 7)
        Me.GrBoxShow.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.GrBoxShow.Name = "GrBoxShow"
        Me.GrBoxShow.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.GrBoxShow.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GrBoxShow.Size = New System.Drawing.Size(340, 475)
        Me.GrBoxShow.TabIndex = 74
        Me.GrBoxShow.TabStop = False
        Me.GrBoxShow.Text = "درج اطلاعات"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(299, 51)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(25, 24)
        Me.Label4.TabIndex = 205
        Me.Label4.Text = "نام"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(274, 136)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(59, 24)
        Me.Label3.TabIndex = 204
        Me.Label3.Text = "کد دستی"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(284, 233)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(39, 24)
        Me.Label2.TabIndex = 203
        Me.Label2.Text = "بارکد"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(275, 317)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(55, 24)
        Me.Label1.TabIndex = 202
        Me.Label1.Text = "انبار والد"
        '
        'lblExit
        '
        Me.lblExit.AutoSize = True
        Me.lblExit.Location = New System.Drawing.Point(253, 413)
        Me.lblExit.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblExit.Name = "lblExit"
        Me.lblExit.Size = New System.Drawing.Size(80, 24)
        Me.lblExit.TabIndex = 201
        Me.lblExit.Text = "انبار سیستمی "
        '
        'CmbTwoAnbar
        '
        Me.CmbTwoAnbar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmbTwoAnbar.BackColor = System.Drawing.Color.White
        Me.CmbTwoAnbar.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbTwoAnbar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbTwoAnbar.FormattingEnabled = True
        Me.CmbTwoAnbar.Location = New System.Drawing.Point(12, 314)
        Me.CmbTwoAnbar.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.CmbTwoAnbar.Name = "CmbTwoAnbar"
        Me.CmbTwoAnbar.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmbTwoAnbar.Size = New System.Drawing.Size(240, 32)
        Me.CmbTwoAnbar.TabIndex = 98
        '
        'txtBarcode
        '
        Me.txtBarcode.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBarcode.Location = New System.Drawing.Point(12, 228)
        Me.txtBarcode.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtBarcode.Name = "txtBarcode"
        Me.txtBarcode.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtBarcode.Size = New System.Drawing.Size(242, 31)
        Me.txtBarcode.TabIndex = 96
        '
        'TxtManualCode
        '
        Me.TxtManualCode.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtManualCode.Location = New System.Drawing.Point(12, 132)
        Me.TxtManualCode.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.TxtManualCode.Name = "TxtManualCode"
        Me.TxtManualCode.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtManualCode.Size = New System.Drawing.Size(242, 31)
        Me.TxtManualCode.TabIndex = 94
        '
        'TxtName
        '
        Me.TxtName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtName.Location = New System.Drawing.Point(12, 48)
        Me.TxtName.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.TxtName.Name = "TxtName"
        Me.TxtName.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtName.Size = New System.Drawing.Size(242, 31)
        Me.TxtName.TabIndex = 49
        '
        'CmbOneAnbar
        '
        Me.CmbOneAnbar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmbOneAnbar.BackColor = System.Drawing.Color.White
        Me.CmbOneAnbar.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbOneAnbar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbOneAnbar.FormattingEnabled = True
        Me.CmbOneAnbar.Location = New System.Drawing.Point(12, 409)
        Me.CmbOneAnbar.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.CmbOneAnbar.Name = "CmbOneAnbar"
        Me.CmbOneAnbar.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmbOneAnbar.Size = New System.Drawing.Size(240, 32)
        Me.CmbOneAnbar.TabIndex = 55
        '
        'TxtId
        '
        Me.TxtId.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtId.Enabled = False
        Me.TxtId.Location = New System.Drawing.Point(23, 48)
        Me.TxtId.Name = "TxtId"
        Me.TxtId.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtId.Size = New System.Drawing.Size(53, 31)
        Me.TxtId.TabIndex = 206
        '
        'GrBoxDgv
        '
        Me.GrBoxDgv.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrBoxDgv.Controls.Add(Me.DGV)
        Me.GrBoxDgv.Location = New System.Drawing.Point(358, 7)
        Me.GrBoxDgv.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.GrBoxDgv.Name = "GrBoxDgv"
        Me.GrBoxDgv.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.GrBoxDgv.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GrBoxDgv.Size = New System.Drawing.Size(475, 562)
        Me.GrBoxDgv.TabIndex = 73
        Me.GrBoxDgv.TabStop = False
        Me.GrBoxDgv.Text = "سطح انبار"
        '
        'DGV
        '
        Me.DGV.AllowDrop = True
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.AllowUserToResizeColumns = False
        Me.DGV.AllowUserToResizeRows = False
        Me.DGV.BackgroundColor = System.Drawing.SystemColors.Control
        Me.DGV.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DGV.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle11.Font = New System.Drawing.Font("B Traffic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ClnName, Me.ClnManualCode, Me.ClnId, Me.ClnParent, Me.ClnLevel, Me.ClnImage, Me.ClnIdAnbar})
        Me.DGV.Cursor = System.Windows.Forms.Cursors.Default
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle12.Font = New System.Drawing.Font("B Traffic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV.DefaultCellStyle = DataGridViewCellStyle12
        Me.DGV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV.GridColor = System.Drawing.SystemColors.Control
        Me.DGV.Location = New System.Drawing.Point(4, 27)
        Me.DGV.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.DGV.MultiSelect = False
        Me.DGV.Name = "DGV"
        Me.DGV.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DGV.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle15.Font = New System.Drawing.Font("B Traffic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV.RowHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DGV.Size = New System.Drawing.Size(467, 532)
        Me.DGV.TabIndex = 64
        '
        'ClnName
        '
        Me.ClnName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ClnName.DataPropertyName = "Name"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.ClnName.DefaultCellStyle = DataGridViewCellStyle13
        Me.ClnName.HeaderText = "نام"
        Me.ClnName.Name = "ClnName"
        Me.ClnName.ReadOnly = True
        '
        'ClnManualCode
        '
        Me.ClnManualCode.DataPropertyName = "ManualId"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ClnManualCode.DefaultCellStyle = DataGridViewCellStyle14
        Me.ClnManualCode.HeaderText = "کد دستی"
        Me.ClnManualCode.Name = "ClnManualCode"
        Me.ClnManualCode.ReadOnly = True
        Me.ClnManualCode.Width = 110
        '
        'ClnId
        '
        Me.ClnId.DataPropertyName = "Id"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.BottomLeft
        Me.ClnId.DefaultCellStyle = DataGridViewCellStyle16
        Me.ClnId.HeaderText = "ClnId"
        Me.ClnId.Name = "ClnId"
        Me.ClnId.Visible = False
        '
        'ClnParent
        '
        Me.ClnParent.DataPropertyName = "Parent"
        Me.ClnParent.HeaderText = "ClnParent"
        Me.ClnParent.Name = "ClnParent"
        Me.ClnParent.Visible = False
        '
        'ClnLevel
        '
        Me.ClnLevel.DataPropertyName = "Level"
        Me.ClnLevel.HeaderText = "ClnLevel"
        Me.ClnLevel.Name = "ClnLevel"
        Me.ClnLevel.Visible = False
        '
        'ClnImage
        '
        Me.ClnImage.HeaderText = "ClnImage"
        Me.ClnImage.Name = "ClnImage"
        Me.ClnImage.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ClnImage.Visible = False
        '
        'ClnIdAnbar
        '
        Me.ClnIdAnbar.DataPropertyName = "IdAnbar"
        Me.ClnIdAnbar.HeaderText = "IdAnbar"
        Me.ClnIdAnbar.Name = "ClnIdAnbar"
        Me.ClnIdAnbar.Visible = False
        '
        'GrBoxTrv
        '
        Me.GrBoxTrv.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrBoxTrv.Controls.Add(Me.TV)
        Me.GrBoxTrv.Font = New System.Drawing.Font("B Traffic", 9.75!, System.Drawing.FontStyle.Bold)
        Me.GrBoxTrv.Location = New System.Drawing.Point(4, 7)
        Me.GrBoxTrv.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.GrBoxTrv.Name = "GrBoxTrv"
        Me.GrBoxTrv.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.GrBoxTrv.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GrBoxTrv.Size = New System.Drawing.Size(346, 562)
        Me.GrBoxTrv.TabIndex = 72
        Me.GrBoxTrv.TabStop = False
        Me.GrBoxTrv.Text = "سطوح انبار"
        '
        'TV
        '
        Me.TV.BackColor = System.Drawing.SystemColors.Control
        Me.TV.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TV.Font = New System.Drawing.Font("IRANSans(Small) Light", 12.0!)
        Me.TV.FullRowSelect = True
        Me.TV.HideSelection = False
        Me.TV.Indent = 70
        Me.TV.ItemHeight = 65
        Me.TV.Location = New System.Drawing.Point(4, 27)
        Me.TV.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.TV.Name = "TV"
        Me.TV.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TV.RightToLeftLayout = True
        Me.TV.Size = New System.Drawing.Size(338, 532)
        Me.TV.TabIndex = 66
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.Transparent
        Me.StatusStrip1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2, Me.ToolStripStatusLabel3, Me.ToolStripStatusLabel4, Me.ToolStripStatusLabel5, Me.ToolStripStatusLabel6, Me.ToolStripStatusLabel7, Me.ToolStripStatusLabel15})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 579)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.ManagerRenderMode
        Me.StatusStrip1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StatusStrip1.Size = New System.Drawing.Size(1186, 29)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 76
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel1.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(54, 24)
        Me.ToolStripStatusLabel1.Text = "F1 راهنما"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel2.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(52, 24)
        Me.ToolStripStatusLabel2.Text = "F2 جدید"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel3.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(60, 24)
        Me.ToolStripStatusLabel3.Text = "F3 ویرایش"
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel4.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(52, 24)
        Me.ToolStripStatusLabel4.Text = "F4 حذف"
        '
        'ToolStripStatusLabel5
        '
        Me.ToolStripStatusLabel5.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel5.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        Me.ToolStripStatusLabel5.Size = New System.Drawing.Size(63, 24)
        Me.ToolStripStatusLabel5.Text = "F5 بازخوانی"
        '
        'ToolStripStatusLabel6
        '
        Me.ToolStripStatusLabel6.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel6.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel6.Name = "ToolStripStatusLabel6"
        Me.ToolStripStatusLabel6.Size = New System.Drawing.Size(55, 24)
        Me.ToolStripStatusLabel6.Text = "F6 ذخیره"
        '
        'ToolStripStatusLabel7
        '
        Me.ToolStripStatusLabel7.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel7.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel7.Name = "ToolStripStatusLabel7"
        Me.ToolStripStatusLabel7.Size = New System.Drawing.Size(60, 24)
        Me.ToolStripStatusLabel7.Text = "F7 انصراف"
        '
        'ToolStripStatusLabel15
        '
        Me.ToolStripStatusLabel15.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel15.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel15.Name = "ToolStripStatusLabel15"
        Me.ToolStripStatusLabel15.Size = New System.Drawing.Size(64, 24)
        Me.ToolStripStatusLabel15.Text = "ESC خروج"
        '
        'FrmAnbarLevel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 24.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1186, 608)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GrBoxShow)
        Me.Controls.Add(Me.GrBoxDgv)
        Me.Controls.Add(Me.GrBoxTrv)
        Me.Name = "FrmAnbarLevel"
        Me.Font = New System.Drawing.Font("B Traffic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Text = "سطوح انبار"
        Me.KeyPreview = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 7, 4, 7)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.GroupBox4.ResumeLayout(False)
        Me.GrBoxShow.ResumeLayout(False)
        Me.GrBoxShow.PerformLayout()
        Me.GrBoxDgv.ResumeLayout(False)
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrBoxTrv.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
    Friend WithEvents BtnDelete As System.Windows.Forms.Button
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents BtnNew As System.Windows.Forms.Button
    Friend WithEvents BtnEdite As System.Windows.Forms.Button
    Friend WithEvents GrBoxShow As System.Windows.Forms.GroupBox
    Friend WithEvents TxtName As System.Windows.Forms.TextBox
    Public WithEvents CmbOneAnbar As System.Windows.Forms.ComboBox
    Friend WithEvents GrBoxDgv As System.Windows.Forms.GroupBox
    Public WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents GrBoxTrv As System.Windows.Forms.GroupBox
    Public WithEvents TV As System.Windows.Forms.TreeView
    Friend WithEvents TxtManualCode As System.Windows.Forms.TextBox
    Friend WithEvents txtBarcode As System.Windows.Forms.TextBox
    Public WithEvents CmbTwoAnbar As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblExit As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ClnName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnManualCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnParent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnLevel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnImage As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents ClnIdAnbar As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel4 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel5 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel6 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel7 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel15 As ToolStripStatusLabel
    Friend WithEvents Btncancel2 As Button
    Friend WithEvents BtnSelect As Button
    Friend WithEvents TxtId As TextBox
End Class
