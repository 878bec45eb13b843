<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmShowGetPaySanadR
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmShowGetPaySanadR))
        Me.LIdKala = New System.Windows.Forms.Label()
        Me.LIdCity = New System.Windows.Forms.Label()
        Me.ToolStripStatusLabel8 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.TxtAllDiscount = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TxtIdFactor = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtDiscountDarsad = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtAllCash = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Cln_IdSanad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_PeopleName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_D_date = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Cash = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Discount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_DarsadDisc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Idfactor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_mon = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_IdPeople = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BtnOk = New System.Windows.Forms.Button()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'LIdKala
        '
        Me.LIdKala.AutoSize = True
        Me.LIdKala.Location = New System.Drawing.Point(410, 88)
        Me.LIdKala.Name = "LIdKala"
        Me.LIdKala.Size = New System.Drawing.Size(0, 21)
        Me.LIdKala.TabIndex = 67
        Me.LIdKala.Visible = False
        '
        'LIdCity
        '
        Me.LIdCity.AutoSize = True
        Me.LIdCity.Location = New System.Drawing.Point(406, 78)
        Me.LIdCity.Name = "LIdCity"
        Me.LIdCity.Size = New System.Drawing.Size(0, 21)
        Me.LIdCity.TabIndex = 68
        Me.LIdCity.Visible = False
        '
        'ToolStripStatusLabel8
        '
        Me.ToolStripStatusLabel8.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel8.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel8.Name = "ToolStripStatusLabel8"
        Me.ToolStripStatusLabel8.Size = New System.Drawing.Size(64, 24)
        Me.ToolStripStatusLabel8.Text = "ESC خروج"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.Transparent
        Me.StatusStrip1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel8})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 370)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.ManagerRenderMode
        Me.StatusStrip1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StatusStrip1.Size = New System.Drawing.Size(655, 29)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 69
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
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
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_IdSanad, Me.Cln_PeopleName, Me.Cln_D_date, Me.Cln_Cash, Me.Cln_Discount, Me.Cln_DarsadDisc, Me.Cln_Idfactor, Me.Cln_mon, Me.Cln_IdPeople})
        Me.DGV.Location = New System.Drawing.Point(8, 25)
        Me.DGV.MultiSelect = False
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        Me.DGV.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DGV.Size = New System.Drawing.Size(630, 229)
        Me.DGV.TabIndex = 1
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.BtnOk)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.TxtAllCash)
        Me.GroupBox2.Controls.Add(Me.TxtDiscountDarsad)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.TxtAllDiscount)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.DGV)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 70)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox2.Size = New System.Drawing.Size(644, 290)
        Me.GroupBox2.TabIndex = 66
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "لیست قیمت"
        '
        'TxtAllDiscount
        '
        Me.TxtAllDiscount.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtAllDiscount.BackColor = System.Drawing.SystemColors.Window
        Me.TxtAllDiscount.Location = New System.Drawing.Point(244, 256)
        Me.TxtAllDiscount.MaxLength = 20
        Me.TxtAllDiscount.Name = "TxtAllDiscount"
        Me.TxtAllDiscount.ReadOnly = True
        Me.TxtAllDiscount.ShortcutsEnabled = False
        Me.TxtAllDiscount.Size = New System.Drawing.Size(118, 29)
        Me.TxtAllDiscount.TabIndex = 8
        Me.TxtAllDiscount.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(363, 260)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(73, 21)
        Me.Label3.TabIndex = 70
        Me.Label3.Text = "جمع تخفیفات"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TxtIdFactor)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox1.Size = New System.Drawing.Size(632, 67)
        Me.GroupBox1.TabIndex = 65
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "فاکنتور مربوطه"
        '
        'TxtIdFactor
        '
        Me.TxtIdFactor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtIdFactor.BackColor = System.Drawing.SystemColors.Window
        Me.TxtIdFactor.Enabled = False
        Me.TxtIdFactor.Location = New System.Drawing.Point(15, 22)
        Me.TxtIdFactor.MaxLength = 20
        Me.TxtIdFactor.Name = "TxtIdFactor"
        Me.TxtIdFactor.ReadOnly = True
        Me.TxtIdFactor.ShortcutsEnabled = False
        Me.TxtIdFactor.Size = New System.Drawing.Size(532, 29)
        Me.TxtIdFactor.TabIndex = 7
        Me.TxtIdFactor.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(553, 27)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(73, 21)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "شماره فاکتور"
        '
        'TxtDiscountDarsad
        '
        Me.TxtDiscountDarsad.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtDiscountDarsad.BackColor = System.Drawing.SystemColors.Window
        Me.TxtDiscountDarsad.Location = New System.Drawing.Point(98, 256)
        Me.TxtDiscountDarsad.MaxLength = 20
        Me.TxtDiscountDarsad.Name = "TxtDiscountDarsad"
        Me.TxtDiscountDarsad.ReadOnly = True
        Me.TxtDiscountDarsad.ShortcutsEnabled = False
        Me.TxtDiscountDarsad.Size = New System.Drawing.Size(52, 29)
        Me.TxtDiscountDarsad.TabIndex = 71
        Me.TxtDiscountDarsad.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(152, 260)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(77, 21)
        Me.Label1.TabIndex = 72
        Me.Label1.Text = "درصد تخفیف"
        '
        'TxtAllCash
        '
        Me.TxtAllCash.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtAllCash.BackColor = System.Drawing.SystemColors.Window
        Me.TxtAllCash.Location = New System.Drawing.Point(449, 256)
        Me.TxtAllCash.MaxLength = 20
        Me.TxtAllCash.Name = "TxtAllCash"
        Me.TxtAllCash.ReadOnly = True
        Me.TxtAllCash.ShortcutsEnabled = False
        Me.TxtAllCash.Size = New System.Drawing.Size(137, 29)
        Me.TxtAllCash.TabIndex = 73
        Me.TxtAllCash.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(586, 259)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 21)
        Me.Label4.TabIndex = 74
        Me.Label4.Text = "مبلغ نقد "
        '
        'Cln_IdSanad
        '
        Me.Cln_IdSanad.DataPropertyName = "IdSanad"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.Cln_IdSanad.DefaultCellStyle = DataGridViewCellStyle2
        Me.Cln_IdSanad.HeaderText = "سند"
        Me.Cln_IdSanad.MaxInputLength = 20
        Me.Cln_IdSanad.Name = "Cln_IdSanad"
        Me.Cln_IdSanad.ReadOnly = True
        Me.Cln_IdSanad.Width = 82
        '
        'Cln_PeopleName
        '
        Me.Cln_PeopleName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Cln_PeopleName.DataPropertyName = "Nam"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.Format = "N0"
        DataGridViewCellStyle3.NullValue = "0"
        Me.Cln_PeopleName.DefaultCellStyle = DataGridViewCellStyle3
        Me.Cln_PeopleName.HeaderText = "طرف حساب"
        Me.Cln_PeopleName.Name = "Cln_PeopleName"
        Me.Cln_PeopleName.ReadOnly = True
        Me.Cln_PeopleName.Width = 130
        '
        'Cln_D_date
        '
        Me.Cln_D_date.DataPropertyName = "D_date"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.Format = "N0"
        DataGridViewCellStyle4.NullValue = "0"
        Me.Cln_D_date.DefaultCellStyle = DataGridViewCellStyle4
        Me.Cln_D_date.HeaderText = "تاریخ "
        Me.Cln_D_date.Name = "Cln_D_date"
        Me.Cln_D_date.ReadOnly = True
        Me.Cln_D_date.Width = 85
        '
        'Cln_Cash
        '
        Me.Cln_Cash.DataPropertyName = "Cash"
        DataGridViewCellStyle5.Format = "N2"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.Cln_Cash.DefaultCellStyle = DataGridViewCellStyle5
        Me.Cln_Cash.HeaderText = "مبلغ نقد"
        Me.Cln_Cash.Name = "Cln_Cash"
        Me.Cln_Cash.ReadOnly = True
        Me.Cln_Cash.Width = 110
        '
        'Cln_Discount
        '
        Me.Cln_Discount.DataPropertyName = "Discount"
        DataGridViewCellStyle6.Format = "N2"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.Cln_Discount.DefaultCellStyle = DataGridViewCellStyle6
        Me.Cln_Discount.HeaderText = "مبلغ تخفیف"
        Me.Cln_Discount.Name = "Cln_Discount"
        Me.Cln_Discount.ReadOnly = True
        '
        'Cln_DarsadDisc
        '
        Me.Cln_DarsadDisc.DataPropertyName = "DarsadDisc"
        DataGridViewCellStyle7.NullValue = Nothing
        Me.Cln_DarsadDisc.DefaultCellStyle = DataGridViewCellStyle7
        Me.Cln_DarsadDisc.HeaderText = "درصد تخفیف "
        Me.Cln_DarsadDisc.Name = "Cln_DarsadDisc"
        Me.Cln_DarsadDisc.ReadOnly = True
        Me.Cln_DarsadDisc.Width = 80
        '
        'Cln_Idfactor
        '
        Me.Cln_Idfactor.DataPropertyName = "Idfactor"
        Me.Cln_Idfactor.HeaderText = "Idfactor"
        Me.Cln_Idfactor.Name = "Cln_Idfactor"
        Me.Cln_Idfactor.ReadOnly = True
        Me.Cln_Idfactor.Visible = False
        '
        'Cln_mon
        '
        Me.Cln_mon.DataPropertyName = "mon"
        Me.Cln_mon.HeaderText = "مبلغ "
        Me.Cln_mon.Name = "Cln_mon"
        Me.Cln_mon.ReadOnly = True
        Me.Cln_mon.Visible = False
        '
        'Cln_IdPeople
        '
        Me.Cln_IdPeople.DataPropertyName = "IdPeople"
        Me.Cln_IdPeople.HeaderText = "کد طرف حساب"
        Me.Cln_IdPeople.Name = "Cln_IdPeople"
        Me.Cln_IdPeople.ReadOnly = True
        Me.Cln_IdPeople.Visible = False
        '
        'BtnOk
        '
        Me.BtnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnOk.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnOk.Location = New System.Drawing.Point(7, 256)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(85, 30)
        Me.BtnOk.TabIndex = 75
        Me.BtnOk.Text = "ثبت درصد"
        Me.BtnOk.UseVisualStyleBackColor = True
        '
        'FrmShowGetPaySanadR
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(655, 399)
        Me.Controls.Add(Me.LIdKala)
        Me.Controls.Add(Me.LIdCity)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.Name = "FrmShowGetPaySanadR"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "رابطه فاکتور و دریافت از طرف حساب"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LIdKala As Label
    Friend WithEvents LIdCity As Label
    Friend WithEvents ToolStripStatusLabel8 As ToolStripStatusLabel
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents DGV As DataGridView
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents Label3 As Label
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Label2 As Label
    Friend WithEvents TxtAllDiscount As TextBox
    Friend WithEvents TxtIdFactor As TextBox
    Friend WithEvents TxtDiscountDarsad As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents TxtAllCash As TextBox
    Friend WithEvents Cln_IdSanad As DataGridViewTextBoxColumn
    Friend WithEvents Cln_PeopleName As DataGridViewTextBoxColumn
    Friend WithEvents Cln_D_date As DataGridViewTextBoxColumn
    Friend WithEvents Cln_Cash As DataGridViewTextBoxColumn
    Friend WithEvents Cln_Discount As DataGridViewTextBoxColumn
    Friend WithEvents Cln_DarsadDisc As DataGridViewTextBoxColumn
    Friend WithEvents Cln_Idfactor As DataGridViewTextBoxColumn
    Friend WithEvents Cln_mon As DataGridViewTextBoxColumn
    Friend WithEvents Cln_IdPeople As DataGridViewTextBoxColumn
    Friend WithEvents BtnOk As Button
End Class
