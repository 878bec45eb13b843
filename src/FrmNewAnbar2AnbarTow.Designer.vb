Partial Class FrmNewAnbar2AnbarTow
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.TxtSanad = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtKalaDate = New FarsiDate.FarsiDate()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel8 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.LblSanad = New System.Windows.Forms.Label()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.LSanad = New System.Windows.Forms.Label()
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.Btnsave = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtManualCode = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtDisc = New System.Windows.Forms.TextBox()
        Me.cmbFromAnbar = New System.Windows.Forms.ComboBox()
        Me.cmbToAnbar = New System.Windows.Forms.ComboBox()
        Me.ChkSampleTranslate = New System.Windows.Forms.CheckBox()
        Me.TxtSampleTranslate = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TxtIdSample = New System.Windows.Forms.TextBox()
        Me.BtnAdvSelect = New System.Windows.Forms.Button()
        Me.cln_type = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_ManualCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cln_name = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Vahed = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cln_count = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cln_b = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_AllJoz = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Fe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Mon = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Disc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Code = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_DK = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Cln_KOL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_JOZ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_OldKol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_OldJoz = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_OldOneAnbar = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_OldTwoAnbar = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_FeOLD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_CodeOneAnbar = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_CodeTwoAnbar = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TxtSanad
        '
        Me.TxtSanad.Location = New System.Drawing.Point(67, 8)
        Me.TxtSanad.Name = "TxtSanad"
        Me.TxtSanad.Size = New System.Drawing.Size(120, 21)
        Me.TxtSanad.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(348, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(90, 20)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = ""
        '
        'TxtKalaDate
        '
        Me.TxtKalaDate.Location = New System.Drawing.Point(232, 8)
        Me.TxtKalaDate.Name = "TxtKalaDate"
        Me.TxtKalaDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtKalaDate.Size = New System.Drawing.Size(110, 24)
        Me.TxtKalaDate.TabIndex = 2
        Me.TxtKalaDate.ThisText = Nothing
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(444, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(90, 20)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = ""
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(84, 17)
        Me.ToolStripStatusLabel1.Text = "F1: راهنما"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(76, 17)
        Me.ToolStripStatusLabel2.Text = "F2: ذخیره"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(84, 17)
        Me.ToolStripStatusLabel3.Text = "F3: انصراف"
        '
        'ToolStripStatusLabel8
        '
        Me.ToolStripStatusLabel8.Name = "ToolStripStatusLabel8"
        Me.ToolStripStatusLabel8.Size = New System.Drawing.Size(76, 17)
        Me.ToolStripStatusLabel8.Text = "Esc: خروج"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.DGV1)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 131)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(988, 260)
        Me.GroupBox3.TabIndex = 4
        Me.GroupBox3.Text = "کالاها"
        '
        'LblSanad
        '
        Me.LblSanad.AutoSize = True
        Me.LblSanad.Location = New System.Drawing.Point(6, 8)
        Me.LblSanad.Name = "LblSanad"
        Me.LblSanad.Size = New System.Drawing.Size(55, 20)
        Me.LblSanad.TabIndex = 5
        Me.LblSanad.Text = "شماره سند"
        '
        'DGV1
        '
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.cln_type, Me.Cln_ManualCode, Me.cln_name, Me.Cln_Vahed, Me.cln_count, Me.cln_b, Me.Cln_AllJoz, Me.Cln_Fe, Me.Cln_Mon, Me.Cln_Disc, Me.Cln_Code, Me.Cln_DK, Me.Cln_KOL, Me.Cln_JOZ, Me.Cln_OldKol, Me.Cln_OldJoz, Me.Cln_OldOneAnbar, Me.Cln_OldTwoAnbar, Me.Cln_FeOLD, Me.Cln_Id, Me.Cln_CodeOneAnbar, Me.Cln_CodeTwoAnbar})
        Me.DGV1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV1.Name = "DGV1"
        Me.DGV1.TabIndex = 6
        '
        'LSanad
        '
        Me.LSanad.AutoSize = True
        Me.LSanad.Location = New System.Drawing.Point(193, 8)
        Me.LSanad.Name = "LSanad"
        Me.LSanad.Size = New System.Drawing.Size(33, 20)
        Me.LSanad.TabIndex = 7
        Me.LSanad.Text = "تاریخ"
        '
        'BtnCancel
        '
        Me.BtnCancel.Location = New System.Drawing.Point(636, 8)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(90, 27)
        Me.BtnCancel.TabIndex = 8
        Me.BtnCancel.Text = "انصراف (F3)"
        Me.BtnCancel.UseVisualStyleBackColor = True
        '
        'Btnsave
        '
        Me.Btnsave.Location = New System.Drawing.Point(540, 8)
        Me.Btnsave.Name = "Btnsave"
        Me.Btnsave.Size = New System.Drawing.Size(90, 27)
        Me.Btnsave.TabIndex = 9
        Me.Btnsave.Text = "ذخیره (F2)"
        Me.Btnsave.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2, Me.ToolStripStatusLabel3, Me.ToolStripStatusLabel8})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 397)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StatusStrip1.Size = New System.Drawing.Size(1000, 22)
        Me.StatusStrip1.TabIndex = 10
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.cmbFromAnbar)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.cmbToAnbar)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtManualCode)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.txtDisc)
        Me.GroupBox1.Controls.Add(Me.ChkSampleTranslate)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.TxtSampleTranslate)
        Me.GroupBox1.Controls.Add(Me.TxtIdSample)
        Me.GroupBox1.Controls.Add(Me.BtnAdvSelect)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 43)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(988, 82)
        Me.GroupBox1.TabIndex = 11
        Me.GroupBox1.Text = "مشخصات انتقال"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(698, 47)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(90, 20)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = ""
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(794, 47)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(90, 20)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = ""
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(728, 20)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(50, 20)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "به انبار"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(930, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(50, 20)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "از انبار"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(532, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 20)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = "کد دستی"
        '
        'txtManualCode
        '
        Me.txtManualCode.Location = New System.Drawing.Point(406, 20)
        Me.txtManualCode.Name = "txtManualCode"
        Me.txtManualCode.Size = New System.Drawing.Size(120, 21)
        Me.txtManualCode.TabIndex = 17
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(356, 20)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(44, 20)
        Me.Label8.TabIndex = 18
        Me.Label8.Text = "توضیحات"
        '
        'txtDisc
        '
        Me.txtDisc.Location = New System.Drawing.Point(230, 20)
        Me.txtDisc.Name = "txtDisc"
        Me.txtDisc.Size = New System.Drawing.Size(120, 21)
        Me.txtDisc.TabIndex = 19
        '
        'cmbFromAnbar
        '
        Me.cmbFromAnbar.FormattingEnabled = True
        Me.cmbFromAnbar.Location = New System.Drawing.Point(784, 20)
        Me.cmbFromAnbar.Name = "cmbFromAnbar"
        Me.cmbFromAnbar.Size = New System.Drawing.Size(140, 21)
        Me.cmbFromAnbar.TabIndex = 20
        '
        'cmbToAnbar
        '
        Me.cmbToAnbar.FormattingEnabled = True
        Me.cmbToAnbar.Location = New System.Drawing.Point(582, 20)
        Me.cmbToAnbar.Name = "cmbToAnbar"
        Me.cmbToAnbar.Size = New System.Drawing.Size(140, 21)
        Me.cmbToAnbar.TabIndex = 21
        '
        'ChkSampleTranslate
        '
        Me.ChkSampleTranslate.AutoSize = True
        Me.ChkSampleTranslate.Enabled = False
        Me.ChkSampleTranslate.Location = New System.Drawing.Point(136, 20)
        Me.ChkSampleTranslate.Name = "ChkSampleTranslate"
        Me.ChkSampleTranslate.Size = New System.Drawing.Size(88, 20)
        Me.ChkSampleTranslate.TabIndex = 22
        Me.ChkSampleTranslate.Text = "انتقال نمونه"
        Me.ChkSampleTranslate.UseVisualStyleBackColor = True
        Me.ChkSampleTranslate.Visible = False
        '
        'TxtSampleTranslate
        '
        Me.TxtSampleTranslate.Location = New System.Drawing.Point(65, 20)
        Me.TxtSampleTranslate.Name = "TxtSampleTranslate"
        Me.TxtSampleTranslate.Size = New System.Drawing.Size(120, 21)
        Me.TxtSampleTranslate.TabIndex = 23
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(191, 20)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(33, 20)
        Me.Label9.TabIndex = 24
        Me.Label9.Text = "نمونه"
        '
        'TxtIdSample
        '
        Me.TxtIdSample.Location = New System.Drawing.Point(-61, 20)
        Me.TxtIdSample.Name = "TxtIdSample"
        Me.TxtIdSample.Size = New System.Drawing.Size(120, 21)
        Me.TxtIdSample.TabIndex = 25
        Me.TxtIdSample.Visible = False
        '
        'BtnAdvSelect
        '
        Me.BtnAdvSelect.Location = New System.Drawing.Point(890, 47)
        Me.BtnAdvSelect.Name = "BtnAdvSelect"
        Me.BtnAdvSelect.Size = New System.Drawing.Size(90, 27)
        Me.BtnAdvSelect.TabIndex = 26
        Me.BtnAdvSelect.Text = "انتخاب پیشرفته"
        Me.BtnAdvSelect.UseVisualStyleBackColor = True
        '
        'cln_type
        '
        Me.cln_type.HeaderText = "گروه"
        Me.cln_type.Name = "cln_type"
        '
        'Cln_ManualCode
        '
        Me.Cln_ManualCode.HeaderText = "کد دستی"
        Me.Cln_ManualCode.Name = "Cln_ManualCode"
        '
        'cln_name
        '
        Me.cln_name.HeaderText = "نام کالا"
        Me.cln_name.Name = "cln_name"
        '
        'Cln_Vahed
        '
        Me.Cln_Vahed.HeaderText = "واحد"
        Me.Cln_Vahed.Name = "Cln_Vahed"
        '
        'cln_count
        '
        Me.cln_count.HeaderText = "تعداد"
        Me.cln_count.Name = "cln_count"
        '
        'cln_b
        '
        Me.cln_b.HeaderText = "نسبت جزء"
        Me.cln_b.Name = "cln_b"
        '
        'Cln_AllJoz
        '
        Me.Cln_AllJoz.HeaderText = "کل جزء"
        Me.Cln_AllJoz.Name = "Cln_AllJoz"
        '
        'Cln_Fe
        '
        Me.Cln_Fe.HeaderText = "فی"
        Me.Cln_Fe.Name = "Cln_Fe"
        '
        'Cln_Mon
        '
        Me.Cln_Mon.HeaderText = "مبلغ"
        Me.Cln_Mon.Name = "Cln_Mon"
        '
        'Cln_Disc
        '
        Me.Cln_Disc.HeaderText = "توضیحات"
        Me.Cln_Disc.Name = "Cln_Disc"
        '
        'Cln_Code
        '
        Me.Cln_Code.HeaderText = "کد کالا"
        Me.Cln_Code.Name = "Cln_Code"
        '
        'Cln_DK
        '
        Me.Cln_DK.HeaderText = "جزء"
        Me.Cln_DK.Name = "Cln_DK"
        '
        'Cln_KOL
        '
        Me.Cln_KOL.HeaderText = "کل"
        Me.Cln_KOL.Name = "Cln_KOL"
        '
        'Cln_JOZ
        '
        Me.Cln_JOZ.HeaderText = "جزء"
        Me.Cln_JOZ.Name = "Cln_JOZ"
        '
        'Cln_OldKol
        '
        Me.Cln_OldKol.HeaderText = "OldKol"
        Me.Cln_OldKol.Name = "Cln_OldKol"
        Me.Cln_OldKol.Visible = False
        '
        'Cln_OldJoz
        '
        Me.Cln_OldJoz.HeaderText = "OldJoz"
        Me.Cln_OldJoz.Name = "Cln_OldJoz"
        Me.Cln_OldJoz.Visible = False
        '
        'Cln_OldOneAnbar
        '
        Me.Cln_OldOneAnbar.HeaderText = "OldOneAnbar"
        Me.Cln_OldOneAnbar.Name = "Cln_OldOneAnbar"
        Me.Cln_OldOneAnbar.Visible = False
        '
        'Cln_OldTwoAnbar
        '
        Me.Cln_OldTwoAnbar.HeaderText = "OldTwoAnbar"
        Me.Cln_OldTwoAnbar.Name = "Cln_OldTwoAnbar"
        Me.Cln_OldTwoAnbar.Visible = False
        '
        'Cln_FeOLD
        '
        Me.Cln_FeOLD.HeaderText = "FeOLD"
        Me.Cln_FeOLD.Name = "Cln_FeOLD"
        Me.Cln_FeOLD.Visible = False
        '
        'Cln_Id
        '
        Me.Cln_Id.HeaderText = "ردیف"
        Me.Cln_Id.Name = "Cln_Id"
        Me.Cln_Id.Visible = False
        '
        'Cln_CodeOneAnbar
        '
        Me.Cln_CodeOneAnbar.HeaderText = "CodeOneAnbar"
        Me.Cln_CodeOneAnbar.Name = "Cln_CodeOneAnbar"
        Me.Cln_CodeOneAnbar.Visible = False
        '
        'Cln_CodeTwoAnbar
        '
        Me.Cln_CodeTwoAnbar.HeaderText = "CodeTwoAnbar"
        Me.Cln_CodeTwoAnbar.Name = "Cln_CodeTwoAnbar"
        Me.Cln_CodeTwoAnbar.Visible = False
        '
        'FrmNewAnbar2AnbarTow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1000, 419)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.LblSanad)
        Me.Controls.Add(Me.TxtSanad)
        Me.Controls.Add(Me.LSanad)
        Me.Controls.Add(Me.TxtKalaDate)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Btnsave)
        Me.Controls.Add(Me.BtnCancel)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.KeyPreview = True
        Me.Name = "FrmNewAnbar2AnbarTow"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "انتقال کالا از انبار به انبار"
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Cln_CodeOneAnbar As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_CodeTwoAnbar As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
