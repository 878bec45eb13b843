<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmNewAnbarToAnbarShow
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
        Me.TxtKalaDate = New FarsiDate.FarsiDate()
        Me.LSanad = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.TxtSanad = New System.Windows.Forms.TextBox()
        Me.LblSanad = New System.Windows.Forms.Label()
        Me.cln_type = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cln_name = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cln_count = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cln_b = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_OneAnbar = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_TwoAnbar = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Fe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Mon = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Disc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Code = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_CodeOneAnbar = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_CodeTwoAnbar = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_DK = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Cln_KOL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_JOZ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_OldKol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_OldJoz = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_OldOneAnbar = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_OldTwoAnbar = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_FeOLD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Batch = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_ShamsiExp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_miladiExp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ChkShowFe = New System.Windows.Forms.CheckBox()
        Me.txtSanadTawlid = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.Btnsave = New System.Windows.Forms.Button()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'TxtKalaDate
        '
        Me.TxtKalaDate.Location = New System.Drawing.Point(6, 8)
        Me.TxtKalaDate.Name = "TxtKalaDate"
        Me.TxtKalaDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtKalaDate.Size = New System.Drawing.Size(110, 24)
        Me.TxtKalaDate.TabIndex = 0
        Me.TxtKalaDate.ThisText = Nothing
        '
        'LSanad
        '
        Me.LSanad.AutoSize = True
        Me.LSanad.Location = New System.Drawing.Point(122, 8)
        Me.LSanad.Name = "LSanad"
        Me.LSanad.Size = New System.Drawing.Size(33, 20)
        Me.LSanad.TabIndex = 1
        Me.LSanad.Text = "تاریخ"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.DGV1)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 43)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(988, 260)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.Text = ""
        '
        'DGV1
        '
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.cln_type, Me.cln_name, Me.cln_count, Me.cln_b, Me.Cln_OneAnbar, Me.Cln_TwoAnbar, Me.Cln_Fe, Me.Cln_Mon, Me.Cln_Disc, Me.Cln_Code, Me.Cln_CodeOneAnbar, Me.Cln_CodeTwoAnbar, Me.Cln_DK, Me.Cln_KOL, Me.Cln_JOZ, Me.Cln_OldKol, Me.Cln_OldJoz, Me.Cln_OldOneAnbar, Me.Cln_OldTwoAnbar, Me.Cln_FeOLD, Me.Cln_Id, Me.Cln_Batch, Me.Cln_ShamsiExp, Me.Cln_miladiExp})
        Me.DGV1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV1.Name = "DGV1"
        Me.DGV1.TabIndex = 3
        '
        'TxtSanad
        '
        Me.TxtSanad.Location = New System.Drawing.Point(161, 8)
        Me.TxtSanad.Name = "TxtSanad"
        Me.TxtSanad.Size = New System.Drawing.Size(120, 21)
        Me.TxtSanad.TabIndex = 4
        '
        'LblSanad
        '
        Me.LblSanad.AutoSize = True
        Me.LblSanad.Location = New System.Drawing.Point(287, 8)
        Me.LblSanad.Name = "LblSanad"
        Me.LblSanad.Size = New System.Drawing.Size(55, 20)
        Me.LblSanad.TabIndex = 5
        Me.LblSanad.Text = "شماره سند"
        '
        'cln_type
        '
        Me.cln_type.HeaderText = "نوع"
        Me.cln_type.Name = "cln_type"
        '
        'cln_name
        '
        Me.cln_name.HeaderText = "نام کالا"
        Me.cln_name.Name = "cln_name"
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
        'Cln_OneAnbar
        '
        Me.Cln_OneAnbar.HeaderText = "انبار مبدا"
        Me.Cln_OneAnbar.Name = "Cln_OneAnbar"
        '
        'Cln_TwoAnbar
        '
        Me.Cln_TwoAnbar.HeaderText = "انبار مقصد"
        Me.Cln_TwoAnbar.Name = "Cln_TwoAnbar"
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
        Me.Cln_Id.HeaderText = "Id"
        Me.Cln_Id.Name = "Cln_Id"
        Me.Cln_Id.Visible = False
        '
        'Cln_Batch
        '
        Me.Cln_Batch.HeaderText = "بچ"
        Me.Cln_Batch.Name = "Cln_Batch"
        '
        'Cln_ShamsiExp
        '
        Me.Cln_ShamsiExp.HeaderText = "انقضا شمسی"
        Me.Cln_ShamsiExp.Name = "Cln_ShamsiExp"
        '
        'Cln_miladiExp
        '
        Me.Cln_miladiExp.HeaderText = "انقضا میلادی"
        Me.Cln_miladiExp.Name = "Cln_miladiExp"
        '
        'ChkShowFe
        '
        Me.ChkShowFe.AutoSize = True
        Me.ChkShowFe.Location = New System.Drawing.Point(348, 8)
        Me.ChkShowFe.Name = "ChkShowFe"
        Me.ChkShowFe.Size = New System.Drawing.Size(66, 20)
        Me.ChkShowFe.TabIndex = 6
        Me.ChkShowFe.Text = "نمایش فی"
        Me.ChkShowFe.UseVisualStyleBackColor = True
        '
        'txtSanadTawlid
        '
        Me.txtSanadTawlid.Location = New System.Drawing.Point(420, 8)
        Me.txtSanadTawlid.Name = "txtSanadTawlid"
        Me.txtSanadTawlid.Size = New System.Drawing.Size(120, 21)
        Me.txtSanadTawlid.TabIndex = 7
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(546, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(55, 20)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "سند تولید"
        '
        'BtnCancel
        '
        Me.BtnCancel.Location = New System.Drawing.Point(607, 8)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(90, 27)
        Me.BtnCancel.TabIndex = 9
        Me.BtnCancel.Text = "انصراف"
        Me.BtnCancel.UseVisualStyleBackColor = True
        '
        'Btnsave
        '
        Me.Btnsave.Location = New System.Drawing.Point(703, 8)
        Me.Btnsave.Name = "Btnsave"
        Me.Btnsave.Size = New System.Drawing.Size(90, 27)
        Me.Btnsave.TabIndex = 10
        Me.Btnsave.Text = "ذخیره"
        Me.Btnsave.UseVisualStyleBackColor = True
        '
        'FrmNewAnbarToAnbarShow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1000, 309)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.TxtKalaDate)
        Me.Controls.Add(Me.LSanad)
        Me.Controls.Add(Me.TxtSanad)
        Me.Controls.Add(Me.LblSanad)
        Me.Controls.Add(Me.ChkShowFe)
        Me.Controls.Add(Me.txtSanadTawlid)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.BtnCancel)
        Me.Controls.Add(Me.Btnsave)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.KeyPreview = True
        Me.Name = "FrmNewAnbarToAnbarShow"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "انتقال کالا از انبار به انبار"
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents BtnCancel As System.Windows.Forms.Button
    Friend WithEvents Btnsave As System.Windows.Forms.Button
End Class
