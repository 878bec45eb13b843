<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDefine_SellPowerCraft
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmDefine_SellPowerCraft))
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel11 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel12 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel8 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.BtnEdit = New System.Windows.Forms.Button()
        Me.BtnNew = New System.Windows.Forms.Button()
        Me.BtnDell = New System.Windows.Forms.Button()
        Me.BtnPrint = New System.Windows.Forms.Button()
        Me.BtnSerch = New System.Windows.Forms.Button()
        Me.Cln_Idkala = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_One = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Name = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_RateSmall = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_RateBig = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_RateCons = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_RateLevel_4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_RateLevel_5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_RateExtra = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Rate_lineporsant = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Desc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_IdCodeOne = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.Transparent
        Me.StatusStrip1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2, Me.ToolStripStatusLabel5, Me.ToolStripStatusLabel11, Me.ToolStripStatusLabel3, Me.ToolStripStatusLabel12, Me.ToolStripStatusLabel8})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 573)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.ManagerRenderMode
        Me.StatusStrip1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StatusStrip1.Size = New System.Drawing.Size(1133, 29)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 97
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
        'ToolStripStatusLabel5
        '
        Me.ToolStripStatusLabel5.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel5.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        Me.ToolStripStatusLabel5.Size = New System.Drawing.Size(60, 24)
        Me.ToolStripStatusLabel5.Text = "F3 ویرایش"
        '
        'ToolStripStatusLabel11
        '
        Me.ToolStripStatusLabel11.Name = "ToolStripStatusLabel11"
        Me.ToolStripStatusLabel11.Size = New System.Drawing.Size(48, 24)
        Me.ToolStripStatusLabel11.Text = "F4 حذف"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(58, 24)
        Me.ToolStripStatusLabel3.Text = "F5  جستجو"
        '
        'ToolStripStatusLabel12
        '
        Me.ToolStripStatusLabel12.Name = "ToolStripStatusLabel12"
        Me.ToolStripStatusLabel12.Size = New System.Drawing.Size(73, 24)
        Me.ToolStripStatusLabel12.Text = "F6  چاپ لیست"
        '
        'ToolStripStatusLabel8
        '
        Me.ToolStripStatusLabel8.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel8.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel8.Name = "ToolStripStatusLabel8"
        Me.ToolStripStatusLabel8.Size = New System.Drawing.Size(64, 24)
        Me.ToolStripStatusLabel8.Text = "ESC خروج"
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.AllowUserToOrderColumns = True
        Me.DGV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_Idkala, Me.Cln_One, Me.Cln_Name, Me.Cln_RateSmall, Me.Cln_RateBig, Me.Cln_RateCons, Me.Cln_RateLevel_4, Me.Cln_RateLevel_5, Me.Cln_RateExtra, Me.Cln_Rate_lineporsant, Me.Cln_Desc, Me.Cln_IdCodeOne, Me.Cln_Id})
        Me.DGV.Location = New System.Drawing.Point(3, 25)
        Me.DGV.MultiSelect = False
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        Me.DGV.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DGV.Size = New System.Drawing.Size(1117, 460)
        Me.DGV.TabIndex = 2
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.DGV)
        Me.GroupBox2.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(4, 56)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox2.Size = New System.Drawing.Size(1123, 499)
        Me.GroupBox2.TabIndex = 96
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "کالا و پورسانت"
        '
        'BtnEdit
        '
        Me.BtnEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnEdit.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BtnEdit.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnEdit.Location = New System.Drawing.Point(915, 12)
        Me.BtnEdit.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnEdit.Name = "BtnEdit"
        Me.BtnEdit.Size = New System.Drawing.Size(103, 30)
        Me.BtnEdit.TabIndex = 93
        Me.BtnEdit.Text = "ویرایش"
        Me.BtnEdit.UseVisualStyleBackColor = True
        '
        'BtnNew
        '
        Me.BtnNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnNew.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BtnNew.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnNew.Location = New System.Drawing.Point(1023, 12)
        Me.BtnNew.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnNew.Name = "BtnNew"
        Me.BtnNew.Size = New System.Drawing.Size(103, 30)
        Me.BtnNew.TabIndex = 94
        Me.BtnNew.Text = "جدید "
        Me.BtnNew.UseVisualStyleBackColor = True
        '
        'BtnDell
        '
        Me.BtnDell.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnDell.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BtnDell.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnDell.Location = New System.Drawing.Point(806, 12)
        Me.BtnDell.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnDell.Name = "BtnDell"
        Me.BtnDell.Size = New System.Drawing.Size(103, 30)
        Me.BtnDell.TabIndex = 93
        Me.BtnDell.Text = "حذف"
        Me.BtnDell.UseVisualStyleBackColor = True
        '
        'BtnPrint
        '
        Me.BtnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnPrint.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BtnPrint.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnPrint.Location = New System.Drawing.Point(588, 11)
        Me.BtnPrint.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnPrint.Name = "BtnPrint"
        Me.BtnPrint.Size = New System.Drawing.Size(103, 30)
        Me.BtnPrint.TabIndex = 93
        Me.BtnPrint.Text = "چاپ لیست"
        Me.BtnPrint.UseVisualStyleBackColor = True
        '
        'BtnSerch
        '
        Me.BtnSerch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSerch.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BtnSerch.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSerch.Location = New System.Drawing.Point(697, 12)
        Me.BtnSerch.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnSerch.Name = "BtnSerch"
        Me.BtnSerch.Size = New System.Drawing.Size(103, 30)
        Me.BtnSerch.TabIndex = 93
        Me.BtnSerch.Text = "جستجو"
        Me.BtnSerch.UseVisualStyleBackColor = True
        '
        'Cln_Idkala
        '
        Me.Cln_Idkala.DataPropertyName = "IdKala"
        Me.Cln_Idkala.HeaderText = "کد کالا"
        Me.Cln_Idkala.Name = "Cln_Idkala"
        Me.Cln_Idkala.ReadOnly = True
        Me.Cln_Idkala.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Cln_Idkala.Width = 75
        '
        'Cln_One
        '
        Me.Cln_One.DataPropertyName = "GroupName"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.Gainsboro
        Me.Cln_One.DefaultCellStyle = DataGridViewCellStyle2
        Me.Cln_One.HeaderText = "گروه کالا"
        Me.Cln_One.Name = "Cln_One"
        Me.Cln_One.ReadOnly = True
        Me.Cln_One.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Cln_One.Width = 140
        '
        'Cln_Name
        '
        Me.Cln_Name.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Cln_Name.DataPropertyName = "Nam"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Cln_Name.DefaultCellStyle = DataGridViewCellStyle3
        Me.Cln_Name.HeaderText = "نام کالا"
        Me.Cln_Name.MaxInputLength = 100
        Me.Cln_Name.MinimumWidth = 220
        Me.Cln_Name.Name = "Cln_Name"
        Me.Cln_Name.ReadOnly = True
        Me.Cln_Name.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Cln_Name.Width = 220
        '
        'Cln_RateSmall
        '
        Me.Cln_RateSmall.DataPropertyName = "RateSmall"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Cln_RateSmall.DefaultCellStyle = DataGridViewCellStyle4
        Me.Cln_RateSmall.HeaderText = "خرده (درصد)"
        Me.Cln_RateSmall.MaxInputLength = 20
        Me.Cln_RateSmall.Name = "Cln_RateSmall"
        Me.Cln_RateSmall.ReadOnly = True
        Me.Cln_RateSmall.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Cln_RateSmall.Width = 75
        '
        'Cln_RateBig
        '
        Me.Cln_RateBig.DataPropertyName = "RateBig"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.NullValue = Nothing
        Me.Cln_RateBig.DefaultCellStyle = DataGridViewCellStyle5
        Me.Cln_RateBig.HeaderText = "عمده (درصد)"
        Me.Cln_RateBig.Name = "Cln_RateBig"
        Me.Cln_RateBig.ReadOnly = True
        Me.Cln_RateBig.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Cln_RateBig.Width = 80
        '
        'Cln_RateCons
        '
        Me.Cln_RateCons.DataPropertyName = "RateCons"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Cln_RateCons.DefaultCellStyle = DataGridViewCellStyle6
        Me.Cln_RateCons.HeaderText = "مصرف کننده(درصد)"
        Me.Cln_RateCons.Name = "Cln_RateCons"
        Me.Cln_RateCons.ReadOnly = True
        Me.Cln_RateCons.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Cln_RateCons.Width = 85
        '
        'Cln_RateLevel_4
        '
        Me.Cln_RateLevel_4.DataPropertyName = "RateLevel_4"
        Me.Cln_RateLevel_4.HeaderText = "سطح 4  (درصد)"
        Me.Cln_RateLevel_4.Name = "Cln_RateLevel_4"
        Me.Cln_RateLevel_4.ReadOnly = True
        Me.Cln_RateLevel_4.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Cln_RateLevel_4.Width = 75
        '
        'Cln_RateLevel_5
        '
        Me.Cln_RateLevel_5.DataPropertyName = "RateLevel_5"
        Me.Cln_RateLevel_5.HeaderText = "سطح 5  (درصد)"
        Me.Cln_RateLevel_5.Name = "Cln_RateLevel_5"
        Me.Cln_RateLevel_5.ReadOnly = True
        Me.Cln_RateLevel_5.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Cln_RateLevel_5.Width = 75
        '
        'Cln_RateExtra
        '
        Me.Cln_RateExtra.DataPropertyName = "RateExtra"
        Me.Cln_RateExtra.HeaderText = "تعیین نشده(درصد)"
        Me.Cln_RateExtra.Name = "Cln_RateExtra"
        Me.Cln_RateExtra.ReadOnly = True
        Me.Cln_RateExtra.Width = 85
        '
        'Cln_Rate_lineporsant
        '
        Me.Cln_Rate_lineporsant.DataPropertyName = "Rate_lineporsant"
        Me.Cln_Rate_lineporsant.HeaderText = "پورسانت ردیفی"
        Me.Cln_Rate_lineporsant.Name = "Cln_Rate_lineporsant"
        Me.Cln_Rate_lineporsant.ReadOnly = True
        Me.Cln_Rate_lineporsant.Width = 80
        '
        'Cln_Desc
        '
        Me.Cln_Desc.DataPropertyName = "Desc"
        Me.Cln_Desc.HeaderText = "توضیحات"
        Me.Cln_Desc.Name = "Cln_Desc"
        Me.Cln_Desc.ReadOnly = True
        Me.Cln_Desc.Width = 120
        '
        'Cln_IdCodeOne
        '
        Me.Cln_IdCodeOne.DataPropertyName = "IdCodeOne"
        Me.Cln_IdCodeOne.HeaderText = "کدگروه اصلی"
        Me.Cln_IdCodeOne.Name = "Cln_IdCodeOne"
        Me.Cln_IdCodeOne.ReadOnly = True
        Me.Cln_IdCodeOne.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Cln_IdCodeOne.Visible = False
        '
        'Cln_Id
        '
        Me.Cln_Id.DataPropertyName = "Id"
        Me.Cln_Id.HeaderText = "Id"
        Me.Cln_Id.Name = "Cln_Id"
        Me.Cln_Id.ReadOnly = True
        Me.Cln_Id.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Cln_Id.Visible = False
        '
        'FrmDefine_SellPowerCraft
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1133, 602)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.BtnSerch)
        Me.Controls.Add(Me.BtnPrint)
        Me.Controls.Add(Me.BtnDell)
        Me.Controls.Add(Me.BtnEdit)
        Me.Controls.Add(Me.BtnNew)
        Me.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "FrmDefine_SellPowerCraft"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "رابطه کالا و پورسانت"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel11 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel12 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel8 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnEdit As System.Windows.Forms.Button
    Friend WithEvents BtnNew As System.Windows.Forms.Button
    Friend WithEvents BtnDell As System.Windows.Forms.Button
    Friend WithEvents BtnPrint As System.Windows.Forms.Button
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel5 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents BtnSerch As System.Windows.Forms.Button
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Cln_Idkala As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_One As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Name As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_RateSmall As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_RateBig As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_RateCons As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_RateLevel_4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_RateLevel_5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_RateExtra As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Rate_lineporsant As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Desc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_IdCodeOne As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Id As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
