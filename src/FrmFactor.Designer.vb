<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmFactor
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
        Me.PnlHead = New System.Windows.Forms.Panel()
        Me.PnlFoot = New System.Windows.Forms.Panel()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CmbFac = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtIdFactor = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtDate = New System.Windows.Forms.TextBox()
        Me.LEdit = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtPeople = New System.Windows.Forms.TextBox()
        Me.TxtIdPeople = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.CmbAnbar = New System.Windows.Forms.ComboBox()
        Me.CmbService = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxtDisc = New System.Windows.Forms.TextBox()
        Me.BtnAddKala = New System.Windows.Forms.Button()
        Me.BtnDelRow = New System.Windows.Forms.Button()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnNew = New System.Windows.Forms.Button()
        Me.BtnPrint = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TxtSumMon = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TxtDiscount = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TxtMonAdd = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TxtMonDec = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TxtAllMon = New System.Windows.Forms.TextBox()
        Me.Cln_IdKala = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_NamKala = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_DK = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_KolCount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_JozCount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Fe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_DarsadDiscount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_DarsadMon = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Mon = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_KalaDisc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Batch = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_ShamsiExp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_MiladiExp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PnlHead.SuspendLayout()
        Me.PnlFoot.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PnlHead
        '
        Me.PnlHead.Controls.Add(Me.Label1)
        Me.PnlHead.Controls.Add(Me.CmbFac)
        Me.PnlHead.Controls.Add(Me.Label2)
        Me.PnlHead.Controls.Add(Me.TxtIdFactor)
        Me.PnlHead.Controls.Add(Me.Label3)
        Me.PnlHead.Controls.Add(Me.TxtDate)
        Me.PnlHead.Controls.Add(Me.LEdit)
        Me.PnlHead.Controls.Add(Me.Label4)
        Me.PnlHead.Controls.Add(Me.TxtPeople)
        Me.PnlHead.Controls.Add(Me.TxtIdPeople)
        Me.PnlHead.Controls.Add(Me.Label5)
        Me.PnlHead.Controls.Add(Me.CmbAnbar)
        Me.PnlHead.Controls.Add(Me.CmbService)
        Me.PnlHead.Controls.Add(Me.Label6)
        Me.PnlHead.Controls.Add(Me.TxtDisc)
        Me.PnlHead.Name = "PnlHead"
        Me.PnlHead.Size = New System.Drawing.Size(900, 100)
        Me.PnlHead.TabIndex = 0
        Me.PnlHead.Dock = System.Windows.Forms.DockStyle.Top
        '
        'PnlFoot
        '
        Me.PnlFoot.Controls.Add(Me.BtnAddKala)
        Me.PnlFoot.Controls.Add(Me.BtnDelRow)
        Me.PnlFoot.Controls.Add(Me.BtnSave)
        Me.PnlFoot.Controls.Add(Me.BtnNew)
        Me.PnlFoot.Controls.Add(Me.BtnPrint)
        Me.PnlFoot.Controls.Add(Me.Label7)
        Me.PnlFoot.Controls.Add(Me.TxtSumMon)
        Me.PnlFoot.Controls.Add(Me.Label8)
        Me.PnlFoot.Controls.Add(Me.TxtDiscount)
        Me.PnlFoot.Controls.Add(Me.Label9)
        Me.PnlFoot.Controls.Add(Me.TxtMonAdd)
        Me.PnlFoot.Controls.Add(Me.Label10)
        Me.PnlFoot.Controls.Add(Me.TxtMonDec)
        Me.PnlFoot.Controls.Add(Me.Label11)
        Me.PnlFoot.Controls.Add(Me.TxtAllMon)
        Me.PnlFoot.Name = "PnlFoot"
        Me.PnlFoot.Size = New System.Drawing.Size(900, 76)
        Me.PnlFoot.TabIndex = 1
        Me.PnlFoot.Dock = System.Windows.Forms.DockStyle.Bottom
        '
        'DGV
        '
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_IdKala, Me.Cln_NamKala, Me.Cln_DK, Me.Cln_KolCount, Me.Cln_JozCount, Me.Cln_Fe, Me.Cln_DarsadDiscount, Me.Cln_DarsadMon, Me.Cln_Mon, Me.Cln_KalaDisc, Me.Cln_Batch, Me.Cln_ShamsiExp, Me.Cln_MiladiExp})
        Me.DGV.BackgroundColor = System.Drawing.Color.White
        Me.DGV.Name = "DGV"
        Me.DGV.TabIndex = 2
        Me.DGV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV.AllowUserToAddRows = False
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(10, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "نوع فاکتور"
        Me.Label1.AutoSize = True
        '
        'CmbFac
        '
        Me.CmbFac.Location = New System.Drawing.Point(80, 8)
        Me.CmbFac.Name = "CmbFac"
        Me.CmbFac.Size = New System.Drawing.Size(140, 21)
        Me.CmbFac.TabIndex = 4
        Me.CmbFac.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbFac.Items.AddRange(New Object() {"خرید", "برگشت از خرید", "خرید امانی", "فروش", "برگشت از فروش", "فروش امانی", "ضایعات", "پیش فاکتور", "خدمات", "رسید تامین کالا", "پیش فاکتور خرید"})
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(235, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "شماره"
        Me.Label2.AutoSize = True
        '
        'TxtIdFactor
        '
        Me.TxtIdFactor.Location = New System.Drawing.Point(280, 8)
        Me.TxtIdFactor.Name = "TxtIdFactor"
        Me.TxtIdFactor.Size = New System.Drawing.Size(80, 21)
        Me.TxtIdFactor.TabIndex = 6
        Me.TxtIdFactor.ReadOnly = True
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(375, 12)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "تاریخ"
        Me.Label3.AutoSize = True
        '
        'TxtDate
        '
        Me.TxtDate.Location = New System.Drawing.Point(415, 8)
        Me.TxtDate.Name = "TxtDate"
        Me.TxtDate.Size = New System.Drawing.Size(90, 21)
        Me.TxtDate.TabIndex = 8
        '
        'LEdit
        '
        Me.LEdit.Location = New System.Drawing.Point(900, 12)
        Me.LEdit.Name = "LEdit"
        Me.LEdit.TabIndex = 9
        Me.LEdit.Text = "0"
        Me.LEdit.AutoSize = True
        Me.LEdit.Visible = False
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(10, 42)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "طرف حساب"
        Me.Label4.AutoSize = True
        '
        'TxtPeople
        '
        Me.TxtPeople.Location = New System.Drawing.Point(80, 38)
        Me.TxtPeople.Name = "TxtPeople"
        Me.TxtPeople.Size = New System.Drawing.Size(220, 21)
        Me.TxtPeople.TabIndex = 11
        '
        'TxtIdPeople
        '
        Me.TxtIdPeople.Location = New System.Drawing.Point(305, 38)
        Me.TxtIdPeople.Name = "TxtIdPeople"
        Me.TxtIdPeople.Size = New System.Drawing.Size(55, 21)
        Me.TxtIdPeople.TabIndex = 12
        Me.TxtIdPeople.ReadOnly = True
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(375, 42)
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "انبار"
        Me.Label5.AutoSize = True
        '
        'CmbAnbar
        '
        Me.CmbAnbar.Location = New System.Drawing.Point(415, 38)
        Me.CmbAnbar.Name = "CmbAnbar"
        Me.CmbAnbar.Size = New System.Drawing.Size(140, 21)
        Me.CmbAnbar.TabIndex = 14
        Me.CmbAnbar.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'CmbService
        '
        Me.CmbService.Location = New System.Drawing.Point(570, 38)
        Me.CmbService.Name = "CmbService"
        Me.CmbService.Size = New System.Drawing.Size(160, 21)
        Me.CmbService.TabIndex = 15
        Me.CmbService.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbService.Visible = False
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(10, 72)
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "توضیحات"
        Me.Label6.AutoSize = True
        '
        'TxtDisc
        '
        Me.TxtDisc.Location = New System.Drawing.Point(80, 68)
        Me.TxtDisc.Name = "TxtDisc"
        Me.TxtDisc.Size = New System.Drawing.Size(650, 21)
        Me.TxtDisc.TabIndex = 17
        '
        'BtnAddKala
        '
        Me.BtnAddKala.Location = New System.Drawing.Point(10, 8)
        Me.BtnAddKala.Name = "BtnAddKala"
        Me.BtnAddKala.Size = New System.Drawing.Size(90, 26)
        Me.BtnAddKala.TabIndex = 18
        Me.BtnAddKala.Text = "افزودن کالا"
        Me.BtnAddKala.UseVisualStyleBackColor = True
        '
        'BtnDelRow
        '
        Me.BtnDelRow.Location = New System.Drawing.Point(105, 8)
        Me.BtnDelRow.Name = "BtnDelRow"
        Me.BtnDelRow.Size = New System.Drawing.Size(80, 26)
        Me.BtnDelRow.TabIndex = 19
        Me.BtnDelRow.Text = "حذف ردیف"
        Me.BtnDelRow.UseVisualStyleBackColor = True
        '
        'BtnSave
        '
        Me.BtnSave.Location = New System.Drawing.Point(10, 40)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(80, 26)
        Me.BtnSave.TabIndex = 20
        Me.BtnSave.Text = "ذخیره"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'BtnNew
        '
        Me.BtnNew.Location = New System.Drawing.Point(95, 40)
        Me.BtnNew.Name = "BtnNew"
        Me.BtnNew.Size = New System.Drawing.Size(80, 26)
        Me.BtnNew.TabIndex = 21
        Me.BtnNew.Text = "جدید"
        Me.BtnNew.UseVisualStyleBackColor = True
        '
        'BtnPrint
        '
        Me.BtnPrint.Location = New System.Drawing.Point(180, 40)
        Me.BtnPrint.Name = "BtnPrint"
        Me.BtnPrint.Size = New System.Drawing.Size(80, 26)
        Me.BtnPrint.TabIndex = 22
        Me.BtnPrint.Text = "چاپ"
        Me.BtnPrint.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(300, 12)
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 23
        Me.Label7.Text = "جمع ردیف ها"
        Me.Label7.AutoSize = True
        '
        'TxtSumMon
        '
        Me.TxtSumMon.Location = New System.Drawing.Point(380, 8)
        Me.TxtSumMon.Name = "TxtSumMon"
        Me.TxtSumMon.Size = New System.Drawing.Size(110, 21)
        Me.TxtSumMon.TabIndex = 24
        Me.TxtSumMon.ReadOnly = True
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(510, 12)
        Me.Label8.Name = "Label8"
        Me.Label8.TabIndex = 25
        Me.Label8.Text = "تخفیف"
        Me.Label8.AutoSize = True
        '
        'TxtDiscount
        '
        Me.TxtDiscount.Location = New System.Drawing.Point(560, 8)
        Me.TxtDiscount.Name = "TxtDiscount"
        Me.TxtDiscount.Size = New System.Drawing.Size(90, 21)
        Me.TxtDiscount.TabIndex = 26
        Me.TxtDiscount.Text = "0"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(300, 44)
        Me.Label9.Name = "Label9"
        Me.Label9.TabIndex = 27
        Me.Label9.Text = "اضافات"
        Me.Label9.AutoSize = True
        '
        'TxtMonAdd
        '
        Me.TxtMonAdd.Location = New System.Drawing.Point(380, 40)
        Me.TxtMonAdd.Name = "TxtMonAdd"
        Me.TxtMonAdd.Size = New System.Drawing.Size(110, 21)
        Me.TxtMonAdd.TabIndex = 28
        Me.TxtMonAdd.Text = "0"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(510, 44)
        Me.Label10.Name = "Label10"
        Me.Label10.TabIndex = 29
        Me.Label10.Text = "کسورات"
        Me.Label10.AutoSize = True
        '
        'TxtMonDec
        '
        Me.TxtMonDec.Location = New System.Drawing.Point(560, 40)
        Me.TxtMonDec.Name = "TxtMonDec"
        Me.TxtMonDec.Size = New System.Drawing.Size(90, 21)
        Me.TxtMonDec.TabIndex = 30
        Me.TxtMonDec.Text = "0"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(670, 44)
        Me.Label11.Name = "Label11"
        Me.Label11.TabIndex = 31
        Me.Label11.Text = "مبلغ فاکتور"
        Me.Label11.AutoSize = True
        '
        'TxtAllMon
        '
        Me.TxtAllMon.Location = New System.Drawing.Point(740, 40)
        Me.TxtAllMon.Name = "TxtAllMon"
        Me.TxtAllMon.Size = New System.Drawing.Size(120, 21)
        Me.TxtAllMon.TabIndex = 32
        Me.TxtAllMon.ReadOnly = True
        '
        'Cln_IdKala
        '
        Me.Cln_IdKala.HeaderText = "کد"
        Me.Cln_IdKala.Name = "Cln_IdKala"
        Me.Cln_IdKala.ReadOnly = True
        '
        'Cln_NamKala
        '
        Me.Cln_NamKala.HeaderText = "نام کالا"
        Me.Cln_NamKala.Name = "Cln_NamKala"
        Me.Cln_NamKala.ReadOnly = True
        Me.Cln_NamKala.Width = 220
        '
        'Cln_DK
        '
        Me.Cln_DK.HeaderText = "DK"
        Me.Cln_DK.Name = "Cln_DK"
        Me.Cln_DK.Visible = False
        '
        'Cln_KolCount
        '
        Me.Cln_KolCount.HeaderText = "تعداد کل"
        Me.Cln_KolCount.Name = "Cln_KolCount"
        '
        'Cln_JozCount
        '
        Me.Cln_JozCount.HeaderText = "تعداد جزء"
        Me.Cln_JozCount.Name = "Cln_JozCount"
        '
        'Cln_Fe
        '
        Me.Cln_Fe.HeaderText = "فی"
        Me.Cln_Fe.Name = "Cln_Fe"
        '
        'Cln_DarsadDiscount
        '
        Me.Cln_DarsadDiscount.HeaderText = "درصد تخفیف"
        Me.Cln_DarsadDiscount.Name = "Cln_DarsadDiscount"
        '
        'Cln_DarsadMon
        '
        Me.Cln_DarsadMon.HeaderText = "مبلغ تخفیف"
        Me.Cln_DarsadMon.Name = "Cln_DarsadMon"
        Me.Cln_DarsadMon.ReadOnly = True
        '
        'Cln_Mon
        '
        Me.Cln_Mon.HeaderText = "مبلغ"
        Me.Cln_Mon.Name = "Cln_Mon"
        Me.Cln_Mon.ReadOnly = True
        '
        'Cln_KalaDisc
        '
        Me.Cln_KalaDisc.HeaderText = "توضیحات"
        Me.Cln_KalaDisc.Name = "Cln_KalaDisc"
        '
        'Cln_Batch
        '
        Me.Cln_Batch.HeaderText = "بچ"
        Me.Cln_Batch.Name = "Cln_Batch"
        Me.Cln_Batch.Visible = False
        '
        'Cln_ShamsiExp
        '
        Me.Cln_ShamsiExp.HeaderText = "تاریخ انقضا"
        Me.Cln_ShamsiExp.Name = "Cln_ShamsiExp"
        Me.Cln_ShamsiExp.Visible = False
        '
        'Cln_MiladiExp
        '
        Me.Cln_MiladiExp.HeaderText = "تاریخ انقضا میلادی"
        Me.Cln_MiladiExp.Name = "Cln_MiladiExp"
        Me.Cln_MiladiExp.Visible = False
        '
        'FrmFactor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(900, 560)
        Me.Controls.Add(Me.DGV)
        Me.Controls.Add(Me.PnlFoot)
        Me.Controls.Add(Me.PnlHead)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.KeyPreview = True
        Me.Name = "FrmFactor"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "فاکتور"
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlHead.ResumeLayout(False)
        Me.PnlHead.PerformLayout()
        Me.PnlFoot.ResumeLayout(False)
        Me.PnlFoot.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PnlHead As System.Windows.Forms.Panel
    Friend WithEvents PnlFoot As System.Windows.Forms.Panel
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CmbFac As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtIdFactor As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtDate As System.Windows.Forms.TextBox
    Friend WithEvents LEdit As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtPeople As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdPeople As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents CmbAnbar As System.Windows.Forms.ComboBox
    Friend WithEvents CmbService As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtDisc As System.Windows.Forms.TextBox
    Friend WithEvents BtnAddKala As System.Windows.Forms.Button
    Friend WithEvents BtnDelRow As System.Windows.Forms.Button
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents BtnNew As System.Windows.Forms.Button
    Friend WithEvents BtnPrint As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtSumMon As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtDiscount As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TxtMonAdd As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TxtMonDec As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TxtAllMon As System.Windows.Forms.TextBox
    Friend WithEvents Cln_IdKala As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_NamKala As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_DK As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_KolCount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_JozCount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Fe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_DarsadDiscount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_DarsadMon As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Mon As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_KalaDisc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Batch As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_ShamsiExp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_MiladiExp As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
