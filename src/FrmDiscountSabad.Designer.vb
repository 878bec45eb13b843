<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDiscountSabad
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
        Me.components = New System.ComponentModel.Container()
        Me.TxtIdkala = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel8 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.BtnService = New System.Windows.Forms.Button()
        Me.TxtJoz = New System.Windows.Forms.TextBox()
        Me.TxtKol = New System.Windows.Forms.TextBox()
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.TxtMiladiExp = New System.Windows.Forms.TextBox()
        Me.TxtEditMiladiExp = New System.Windows.Forms.TextBox()
        Me.TxtEditShamsiExp = New System.Windows.Forms.TextBox()
        Me.TxtEditBatch = New System.Windows.Forms.TextBox()
        Me.TxtEditIdGroup = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ChkActive = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.CbSabad = New System.Windows.Forms.ComboBox()
        Me.TxtVisitor = New System.Windows.Forms.TextBox()
        Me.EDIT = New System.Windows.Forms.Label()
        Me.Cln_Count1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Count2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_KolCount = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Cln_JozCount = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Cln_Namkala = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Batch = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_ShamsiExp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_MiladiExp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_DKol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_DJoz = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Dk = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Cln_Kol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_JOZ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Code = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_IdService = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_T = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Cln_Replace = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.Cln_IdSabadDiscount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GrBoxGroup = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtIdgroup = New System.Windows.Forms.TextBox()
        Me.ChkComGroup = New Janus.Windows.GridEX.EditControls.CheckedComboBox()
        Me.TxtIdkalaAward = New System.Windows.Forms.TextBox()
        Me.TxtCount2 = New System.Windows.Forms.TextBox()
        Me.TxtCount1 = New System.Windows.Forms.TextBox()
        Me.TxtIdServiceAward = New System.Windows.Forms.TextBox()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GrBoxGroup.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TxtIdkala
        '
        Me.TxtIdkala.Location = New System.Drawing.Point(198, 8)
        Me.TxtIdkala.Name = "TxtIdkala"
        Me.TxtIdkala.Size = New System.Drawing.Size(120, 21)
        Me.TxtIdkala.TabIndex = 0
        Me.TxtIdkala.Text = "0"
        Me.TxtIdkala.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.DGV)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 186)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(988, 260)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.Text = "کالاها"
        '
        'DGV
        '
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_Count1, Me.Cln_Count2, Me.Cln_KolCount, Me.Cln_JozCount, Me.Cln_Namkala, Me.Cln_Batch, Me.Cln_ShamsiExp, Me.Cln_MiladiExp, Me.Cln_DKol, Me.Cln_DJoz, Me.Cln_Dk, Me.Cln_Kol, Me.Cln_JOZ, Me.Cln_Code, Me.Cln_IdService, Me.Cln_T, Me.Cln_Replace, Me.Cln_IdSabadDiscount})
        Me.DGV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV.Name = "DGV"
        Me.DGV.TabIndex = 2
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2, Me.ToolStripStatusLabel3, Me.ToolStripStatusLabel8, Me.ToolStripStatusLabel5})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 452)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StatusStrip1.Size = New System.Drawing.Size(1000, 22)
        Me.StatusStrip1.TabIndex = 3
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(172, 17)
        Me.ToolStripStatusLabel1.Text = ""
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(172, 17)
        Me.ToolStripStatusLabel2.Text = ""
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(172, 17)
        Me.ToolStripStatusLabel3.Text = ""
        '
        'ToolStripStatusLabel8
        '
        Me.ToolStripStatusLabel8.Name = "ToolStripStatusLabel8"
        Me.ToolStripStatusLabel8.Size = New System.Drawing.Size(172, 17)
        Me.ToolStripStatusLabel8.Text = ""
        '
        'BtnSave
        '
        Me.BtnSave.Location = New System.Drawing.Point(6, 8)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(90, 27)
        Me.BtnSave.TabIndex = 4
        Me.BtnSave.Text = "ذخیره"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'BtnCancel
        '
        Me.BtnCancel.Location = New System.Drawing.Point(102, 8)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(90, 27)
        Me.BtnCancel.TabIndex = 5
        Me.BtnCancel.Text = "انصراف"
        Me.BtnCancel.UseVisualStyleBackColor = True
        '
        'BtnService
        '
        Me.BtnService.Location = New System.Drawing.Point(714, 47)
        Me.BtnService.Name = "BtnService"
        Me.BtnService.Size = New System.Drawing.Size(90, 27)
        Me.BtnService.TabIndex = 6
        Me.BtnService.Text = "خدمات"
        Me.BtnService.UseVisualStyleBackColor = True
        '
        'TxtJoz
        '
        Me.TxtJoz.Location = New System.Drawing.Point(355, 20)
        Me.TxtJoz.Name = "TxtJoz"
        Me.TxtJoz.Size = New System.Drawing.Size(120, 21)
        Me.TxtJoz.TabIndex = 7
        '
        'TxtKol
        '
        Me.TxtKol.Location = New System.Drawing.Point(481, 20)
        Me.TxtKol.Name = "TxtKol"
        Me.TxtKol.Size = New System.Drawing.Size(120, 21)
        Me.TxtKol.TabIndex = 8
        '
        'ToolStripStatusLabel5
        '
        Me.ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        Me.ToolStripStatusLabel5.Size = New System.Drawing.Size(172, 17)
        Me.ToolStripStatusLabel5.Text = ""
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(618, 47)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(90, 27)
        Me.Button1.TabIndex = 9
        Me.Button1.Text = "انتخاب کالا"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'TxtMiladiExp
        '
        Me.TxtMiladiExp.Location = New System.Drawing.Point(198, 8)
        Me.TxtMiladiExp.Name = "TxtMiladiExp"
        Me.TxtMiladiExp.Size = New System.Drawing.Size(120, 21)
        Me.TxtMiladiExp.TabIndex = 10
        Me.TxtMiladiExp.Visible = False
        '
        'TxtEditMiladiExp
        '
        Me.TxtEditMiladiExp.Location = New System.Drawing.Point(198, 8)
        Me.TxtEditMiladiExp.Name = "TxtEditMiladiExp"
        Me.TxtEditMiladiExp.Size = New System.Drawing.Size(120, 21)
        Me.TxtEditMiladiExp.TabIndex = 11
        Me.TxtEditMiladiExp.Visible = False
        '
        'TxtEditShamsiExp
        '
        Me.TxtEditShamsiExp.Location = New System.Drawing.Point(198, 8)
        Me.TxtEditShamsiExp.Name = "TxtEditShamsiExp"
        Me.TxtEditShamsiExp.Size = New System.Drawing.Size(120, 21)
        Me.TxtEditShamsiExp.TabIndex = 12
        Me.TxtEditShamsiExp.Visible = False
        '
        'TxtEditBatch
        '
        Me.TxtEditBatch.Location = New System.Drawing.Point(198, 8)
        Me.TxtEditBatch.Name = "TxtEditBatch"
        Me.TxtEditBatch.Size = New System.Drawing.Size(120, 21)
        Me.TxtEditBatch.TabIndex = 13
        Me.TxtEditBatch.Visible = False
        '
        'TxtEditIdGroup
        '
        Me.TxtEditIdGroup.Location = New System.Drawing.Point(198, 8)
        Me.TxtEditIdGroup.Name = "TxtEditIdGroup"
        Me.TxtEditIdGroup.Size = New System.Drawing.Size(120, 21)
        Me.TxtEditIdGroup.TabIndex = 14
        Me.TxtEditIdGroup.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(607, 20)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(171, 20)
        Me.Label5.TabIndex = 15
        Me.Label5.Text = "تخفیف کل / جزء / تعداد از / تا"
        '
        'ChkActive
        '
        Me.ChkActive.AutoSize = True
        Me.ChkActive.Location = New System.Drawing.Point(810, 47)
        Me.ChkActive.Name = "ChkActive"
        Me.ChkActive.Size = New System.Drawing.Size(44, 20)
        Me.ChkActive.TabIndex = 16
        Me.ChkActive.Text = "فعال"
        Me.ChkActive.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.CbSabad)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.TxtKol)
        Me.GroupBox1.Controls.Add(Me.TxtJoz)
        Me.GroupBox1.Controls.Add(Me.TxtCount1)
        Me.GroupBox1.Controls.Add(Me.TxtCount2)
        Me.GroupBox1.Controls.Add(Me.TxtVisitor)
        Me.GroupBox1.Controls.Add(Me.ChkActive)
        Me.GroupBox1.Controls.Add(Me.BtnService)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 43)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(988, 82)
        Me.GroupBox1.TabIndex = 17
        Me.GroupBox1.Text = "مشخصات تخفیف"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(930, 20)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(50, 20)
        Me.Label10.TabIndex = 18
        Me.Label10.Text = "سبد کالا"
        '
        'CbSabad
        '
        Me.CbSabad.FormattingEnabled = True
        Me.CbSabad.Location = New System.Drawing.Point(784, 20)
        Me.CbSabad.Name = "CbSabad"
        Me.CbSabad.Size = New System.Drawing.Size(140, 21)
        Me.CbSabad.TabIndex = 19
        '
        'TxtVisitor
        '
        Me.TxtVisitor.Location = New System.Drawing.Point(860, 47)
        Me.TxtVisitor.Name = "TxtVisitor"
        Me.TxtVisitor.Size = New System.Drawing.Size(120, 21)
        Me.TxtVisitor.TabIndex = 20
        '
        'EDIT
        '
        Me.EDIT.AutoSize = True
        Me.EDIT.Location = New System.Drawing.Point(198, 8)
        Me.EDIT.Name = "EDIT"
        Me.EDIT.Size = New System.Drawing.Size(30, 20)
        Me.EDIT.TabIndex = 21
        Me.EDIT.Text = "0"
        Me.EDIT.Visible = False
        '
        'Cln_Count1
        '
        Me.Cln_Count1.HeaderText = "از تعداد"
        Me.Cln_Count1.Name = "Cln_Count1"
        '
        'Cln_Count2
        '
        Me.Cln_Count2.HeaderText = "تا تعداد"
        Me.Cln_Count2.Name = "Cln_Count2"
        '
        'Cln_KolCount
        '
        Me.Cln_KolCount.HeaderText = "کل"
        Me.Cln_KolCount.Name = "Cln_KolCount"
        '
        'Cln_JozCount
        '
        Me.Cln_JozCount.HeaderText = "جزء"
        Me.Cln_JozCount.Name = "Cln_JozCount"
        '
        'Cln_Namkala
        '
        Me.Cln_Namkala.HeaderText = "نام کالا"
        Me.Cln_Namkala.Name = "Cln_Namkala"
        '
        'Cln_Batch
        '
        Me.Cln_Batch.HeaderText = "بچ"
        Me.Cln_Batch.Name = "Cln_Batch"
        Me.Cln_Batch.Visible = False
        '
        'Cln_ShamsiExp
        '
        Me.Cln_ShamsiExp.HeaderText = "انقضا"
        Me.Cln_ShamsiExp.Name = "Cln_ShamsiExp"
        Me.Cln_ShamsiExp.Visible = False
        '
        'Cln_MiladiExp
        '
        Me.Cln_MiladiExp.HeaderText = "انقضا میلادی"
        Me.Cln_MiladiExp.Name = "Cln_MiladiExp"
        Me.Cln_MiladiExp.Visible = False
        '
        'Cln_DKol
        '
        Me.Cln_DKol.HeaderText = "تخفیف کل"
        Me.Cln_DKol.Name = "Cln_DKol"
        '
        'Cln_DJoz
        '
        Me.Cln_DJoz.HeaderText = "تخفیف جزء"
        Me.Cln_DJoz.Name = "Cln_DJoz"
        '
        'Cln_Dk
        '
        Me.Cln_Dk.HeaderText = "جزء"
        Me.Cln_Dk.Name = "Cln_Dk"
        '
        'Cln_Kol
        '
        Me.Cln_Kol.HeaderText = "کل"
        Me.Cln_Kol.Name = "Cln_Kol"
        '
        'Cln_JOZ
        '
        Me.Cln_JOZ.HeaderText = "جزء"
        Me.Cln_JOZ.Name = "Cln_JOZ"
        '
        'Cln_Code
        '
        Me.Cln_Code.HeaderText = "کد کالا"
        Me.Cln_Code.Name = "Cln_Code"
        '
        'Cln_IdService
        '
        Me.Cln_IdService.HeaderText = "کد خدمات"
        Me.Cln_IdService.Name = "Cln_IdService"
        Me.Cln_IdService.Visible = False
        '
        'Cln_T
        '
        Me.Cln_T.HeaderText = "انتخاب"
        Me.Cln_T.Name = "Cln_T"
        '
        'Cln_Replace
        '
        Me.Cln_Replace.HeaderText = "جایگزین"
        Me.Cln_Replace.Name = "Cln_Replace"
        '
        'Cln_IdSabadDiscount
        '
        Me.Cln_IdSabadDiscount.HeaderText = "کد"
        Me.Cln_IdSabadDiscount.Name = "Cln_IdSabadDiscount"
        Me.Cln_IdSabadDiscount.Visible = False
        '
        'GrBoxGroup
        '
        Me.GrBoxGroup.Controls.Add(Me.Label2)
        Me.GrBoxGroup.Controls.Add(Me.ChkComGroup)
        Me.GrBoxGroup.Controls.Add(Me.TxtIdgroup)
        Me.GrBoxGroup.Enabled = False
        Me.GrBoxGroup.Location = New System.Drawing.Point(6, 131)
        Me.GrBoxGroup.Name = "GrBoxGroup"
        Me.GrBoxGroup.Size = New System.Drawing.Size(988, 49)
        Me.GrBoxGroup.TabIndex = 22
        Me.GrBoxGroup.Text = "گروه اشخاص"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(919, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(61, 20)
        Me.Label2.TabIndex = 23
        Me.Label2.Text = "گروه اشخاص"
        '
        'TxtIdgroup
        '
        Me.TxtIdgroup.Location = New System.Drawing.Point(617, 20)
        Me.TxtIdgroup.Name = "TxtIdgroup"
        Me.TxtIdgroup.Size = New System.Drawing.Size(120, 21)
        Me.TxtIdgroup.TabIndex = 24
        Me.TxtIdgroup.Visible = False
        '
        'ChkComGroup
        '
        Me.ChkComGroup.Enabled = False
        Me.ChkComGroup.Location = New System.Drawing.Point(743, 20)
        Me.ChkComGroup.Name = "ChkComGroup"
        Me.ChkComGroup.SaveSettings = False
        Me.ChkComGroup.Size = New System.Drawing.Size(170, 21)
        Me.ChkComGroup.TabIndex = 25
        Me.ChkComGroup.ValueItemDataMember = "(None)"
        '
        'TxtIdkalaAward
        '
        Me.TxtIdkalaAward.Location = New System.Drawing.Point(198, 8)
        Me.TxtIdkalaAward.Name = "TxtIdkalaAward"
        Me.TxtIdkalaAward.Size = New System.Drawing.Size(120, 21)
        Me.TxtIdkalaAward.TabIndex = 26
        Me.TxtIdkalaAward.Visible = False
        '
        'TxtCount2
        '
        Me.TxtCount2.Location = New System.Drawing.Point(103, 20)
        Me.TxtCount2.Name = "TxtCount2"
        Me.TxtCount2.Size = New System.Drawing.Size(120, 21)
        Me.TxtCount2.TabIndex = 27
        '
        'TxtCount1
        '
        Me.TxtCount1.Location = New System.Drawing.Point(229, 20)
        Me.TxtCount1.Name = "TxtCount1"
        Me.TxtCount1.Size = New System.Drawing.Size(120, 21)
        Me.TxtCount1.TabIndex = 28
        '
        'TxtIdServiceAward
        '
        Me.TxtIdServiceAward.Location = New System.Drawing.Point(198, 8)
        Me.TxtIdServiceAward.Name = "TxtIdServiceAward"
        Me.TxtIdServiceAward.Size = New System.Drawing.Size(120, 21)
        Me.TxtIdServiceAward.TabIndex = 29
        Me.TxtIdServiceAward.Visible = False
        '
        'FrmDiscountSabad
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1000, 474)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GrBoxGroup)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.BtnCancel)
        Me.Controls.Add(Me.TxtIdkala)
        Me.Controls.Add(Me.TxtMiladiExp)
        Me.Controls.Add(Me.TxtEditMiladiExp)
        Me.Controls.Add(Me.TxtEditShamsiExp)
        Me.Controls.Add(Me.TxtEditBatch)
        Me.Controls.Add(Me.TxtEditIdGroup)
        Me.Controls.Add(Me.EDIT)
        Me.Controls.Add(Me.TxtIdkalaAward)
        Me.Controls.Add(Me.TxtIdServiceAward)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.KeyPreview = True
        Me.Name = "FrmDiscountSabad"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "تخفیف سبد کالا"
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GrBoxGroup.ResumeLayout(False)
        Me.GrBoxGroup.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
