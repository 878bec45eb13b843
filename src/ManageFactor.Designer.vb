<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ManageFactor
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
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CmbFac = New System.Windows.Forms.ComboBox()
        Me.ChkLimit = New System.Windows.Forms.CheckBox()
        Me.TxtIdFac = New System.Windows.Forms.TextBox()
        Me.BtnShow = New System.Windows.Forms.Button()
        Me.BtnShowFactor = New System.Windows.Forms.Button()
        Me.BtnEdit = New System.Windows.Forms.Button()
        Me.BtnPrint = New System.Windows.Forms.Button()
        Me.BtnSetting = New System.Windows.Forms.Button()
        Me.BtnConvert = New System.Windows.Forms.Button()
        Me.BtnDelete = New System.Windows.Forms.Button()
        Me.Cln_IdFactor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_D_date = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_PeopleName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_UserName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_AllMon = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Disc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PnlHead.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PnlHead
        '
        Me.PnlHead.Controls.Add(Me.Label1)
        Me.PnlHead.Controls.Add(Me.CmbFac)
        Me.PnlHead.Controls.Add(Me.ChkLimit)
        Me.PnlHead.Controls.Add(Me.TxtIdFac)
        Me.PnlHead.Controls.Add(Me.BtnShow)
        Me.PnlHead.Controls.Add(Me.BtnShowFactor)
        Me.PnlHead.Controls.Add(Me.BtnEdit)
        Me.PnlHead.Controls.Add(Me.BtnPrint)
        Me.PnlHead.Controls.Add(Me.BtnSetting)
        Me.PnlHead.Controls.Add(Me.BtnConvert)
        Me.PnlHead.Controls.Add(Me.BtnDelete)
        Me.PnlHead.Name = "PnlHead"
        Me.PnlHead.Size = New System.Drawing.Size(1010, 40)
        Me.PnlHead.TabIndex = 0
        Me.PnlHead.Dock = System.Windows.Forms.DockStyle.Top
        '
        'DGV
        '
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_IdFactor, Me.Cln_D_date, Me.Cln_PeopleName, Me.Cln_UserName, Me.Cln_AllMon, Me.Cln_Disc})
        Me.DGV.BackgroundColor = System.Drawing.Color.White
        Me.DGV.Name = "DGV"
        Me.DGV.TabIndex = 1
        Me.DGV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.ReadOnly = True
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(10, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "نوع فاکتور"
        Me.Label1.AutoSize = True
        '
        'CmbFac
        '
        Me.CmbFac.Location = New System.Drawing.Point(80, 8)
        Me.CmbFac.Name = "CmbFac"
        Me.CmbFac.Size = New System.Drawing.Size(140, 21)
        Me.CmbFac.TabIndex = 3
        Me.CmbFac.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbFac.Items.AddRange(New Object() {"خرید", "برگشت از خرید", "خرید امانی", "فروش", "برگشت از فروش", "فروش امانی", "ضایعات", "پیش فاکتور", "خدمات", "رسید تامین کالا", "پیش فاکتور خرید"})
        '
        'ChkLimit
        '
        Me.ChkLimit.Location = New System.Drawing.Point(235, 10)
        Me.ChkLimit.Name = "ChkLimit"
        Me.ChkLimit.TabIndex = 4
        Me.ChkLimit.Text = "شماره فاکتور"
        Me.ChkLimit.UseVisualStyleBackColor = True
        Me.ChkLimit.AutoSize = True
        '
        'TxtIdFac
        '
        Me.TxtIdFac.Location = New System.Drawing.Point(335, 8)
        Me.TxtIdFac.Name = "TxtIdFac"
        Me.TxtIdFac.Size = New System.Drawing.Size(90, 21)
        Me.TxtIdFac.TabIndex = 5
        '
        'BtnShow
        '
        Me.BtnShow.Location = New System.Drawing.Point(435, 6)
        Me.BtnShow.Name = "BtnShow"
        Me.BtnShow.Size = New System.Drawing.Size(75, 26)
        Me.BtnShow.TabIndex = 6
        Me.BtnShow.Text = "نمایش"
        Me.BtnShow.UseVisualStyleBackColor = True
        '
        'BtnShowFactor
        '
        Me.BtnShowFactor.Location = New System.Drawing.Point(515, 6)
        Me.BtnShowFactor.Name = "BtnShowFactor"
        Me.BtnShowFactor.Size = New System.Drawing.Size(75, 26)
        Me.BtnShowFactor.TabIndex = 7
        Me.BtnShowFactor.Text = "مشاهده"
        Me.BtnShowFactor.UseVisualStyleBackColor = True
        '
        'BtnEdit
        '
        Me.BtnEdit.Location = New System.Drawing.Point(595, 6)
        Me.BtnEdit.Name = "BtnEdit"
        Me.BtnEdit.Size = New System.Drawing.Size(75, 26)
        Me.BtnEdit.TabIndex = 8
        Me.BtnEdit.Text = "ویرایش"
        Me.BtnEdit.UseVisualStyleBackColor = True
        '
        'BtnPrint
        '
        Me.BtnPrint.Location = New System.Drawing.Point(675, 6)
        Me.BtnPrint.Name = "BtnPrint"
        Me.BtnPrint.Size = New System.Drawing.Size(75, 26)
        Me.BtnPrint.TabIndex = 9
        Me.BtnPrint.Text = "چاپ"
        Me.BtnPrint.UseVisualStyleBackColor = True
        '
        'BtnSetting
        '
        Me.BtnSetting.Location = New System.Drawing.Point(755, 6)
        Me.BtnSetting.Name = "BtnSetting"
        Me.BtnSetting.Size = New System.Drawing.Size(75, 26)
        Me.BtnSetting.TabIndex = 10
        Me.BtnSetting.Text = "تنظیمات"
        Me.BtnSetting.UseVisualStyleBackColor = True
        '
        'BtnConvert
        '
        Me.BtnConvert.Location = New System.Drawing.Point(835, 6)
        Me.BtnConvert.Name = "BtnConvert"
        Me.BtnConvert.Size = New System.Drawing.Size(75, 26)
        Me.BtnConvert.TabIndex = 11
        Me.BtnConvert.Text = "تبدیل"
        Me.BtnConvert.UseVisualStyleBackColor = True
        '
        'BtnDelete
        '
        Me.BtnDelete.Location = New System.Drawing.Point(915, 6)
        Me.BtnDelete.Name = "BtnDelete"
        Me.BtnDelete.Size = New System.Drawing.Size(75, 26)
        Me.BtnDelete.TabIndex = 12
        Me.BtnDelete.Text = "حذف"
        Me.BtnDelete.UseVisualStyleBackColor = True
        '
        'Cln_IdFactor
        '
        Me.Cln_IdFactor.HeaderText = "شماره"
        Me.Cln_IdFactor.Name = "Cln_IdFactor"
        Me.Cln_IdFactor.DataPropertyName = "IdFactor"
        '
        'Cln_D_date
        '
        Me.Cln_D_date.HeaderText = "تاریخ"
        Me.Cln_D_date.Name = "Cln_D_date"
        Me.Cln_D_date.DataPropertyName = "D_date"
        '
        'Cln_PeopleName
        '
        Me.Cln_PeopleName.HeaderText = "طرف حساب"
        Me.Cln_PeopleName.Name = "Cln_PeopleName"
        Me.Cln_PeopleName.DataPropertyName = "PeopleName"
        '
        'Cln_UserName
        '
        Me.Cln_UserName.HeaderText = "کاربر"
        Me.Cln_UserName.Name = "Cln_UserName"
        Me.Cln_UserName.DataPropertyName = "UserName"
        '
        'Cln_AllMon
        '
        Me.Cln_AllMon.HeaderText = "مبلغ فاکتور"
        Me.Cln_AllMon.Name = "Cln_AllMon"
        Me.Cln_AllMon.DataPropertyName = "AllMon"
        '
        'Cln_Disc
        '
        Me.Cln_Disc.HeaderText = "توضیحات"
        Me.Cln_Disc.Name = "Cln_Disc"
        Me.Cln_Disc.DataPropertyName = "Disc"
        '
        'ManageFactor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1010, 520)
        Me.Controls.Add(Me.DGV)
        Me.Controls.Add(Me.PnlHead)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.KeyPreview = True
        Me.Name = "ManageFactor"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "مدیریت فاکتورها"
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlHead.ResumeLayout(False)
        Me.PnlHead.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PnlHead As System.Windows.Forms.Panel
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CmbFac As System.Windows.Forms.ComboBox
    Friend WithEvents ChkLimit As System.Windows.Forms.CheckBox
    Friend WithEvents TxtIdFac As System.Windows.Forms.TextBox
    Friend WithEvents BtnShow As System.Windows.Forms.Button
    Friend WithEvents BtnShowFactor As System.Windows.Forms.Button
    Friend WithEvents BtnEdit As System.Windows.Forms.Button
    Friend WithEvents BtnPrint As System.Windows.Forms.Button
    Friend WithEvents BtnSetting As System.Windows.Forms.Button
    Friend WithEvents BtnConvert As System.Windows.Forms.Button
    Friend WithEvents BtnDelete As System.Windows.Forms.Button
    Friend WithEvents Cln_IdFactor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_D_date As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_PeopleName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_UserName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_AllMon As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Disc As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
