<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_add_sanad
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.LIdSanad = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtDate = New FarsiDate.FarsiDate()
        Me.RdBtnPishNevis = New System.Windows.Forms.RadioButton()
        Me.RdBtnMoaghat = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtSanadDesc = New System.Windows.Forms.TextBox()
        Me.DgvItems = New System.Windows.Forms.DataGridView()
        Me.LSum = New System.Windows.Forms.Label()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnNew = New System.Windows.Forms.Button()
        Me.BtnDelete = New System.Windows.Forms.Button()
        Me.ChkNumbersanad = New System.Windows.Forms.CheckBox()
        Me.ChkAzSanad = New System.Windows.Forms.CheckBox()
        Me.TxtAzSanad = New System.Windows.Forms.TextBox()
        Me.ChkTaSanad = New System.Windows.Forms.CheckBox()
        Me.TxtTaSanad = New System.Windows.Forms.TextBox()
        Me.ChkTime = New System.Windows.Forms.CheckBox()
        Me.FarsiDate1 = New FarsiDate.FarsiDate()
        Me.FarsiDate2 = New FarsiDate.FarsiDate()
        Me.BtnShow = New System.Windows.Forms.Button()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.DgvItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.RightToLeftLayout = True
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.AddRange(New System.Windows.Forms.Control() {Me.LIdSanad, Me.Label1, Me.TxtDate, Me.RdBtnPishNevis, Me.RdBtnMoaghat, Me.Label2, Me.TxtSanadDesc, Me.DgvItems, Me.LSum, Me.BtnSave, Me.BtnNew, Me.BtnDelete})
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Text = "ثبت سند"
        Me.LIdSanad.Location = New System.Drawing.Point(620, 12)
        Me.LIdSanad.Name = "LIdSanad"
        Me.LIdSanad.Size = New System.Drawing.Size(150, 13)
        Me.LIdSanad.Text = "شماره سند : جدید"
        Me.Label1.Location = New System.Drawing.Point(560, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 13)
        Me.Label1.Text = "تاریخ"
        Me.TxtDate.Location = New System.Drawing.Point(440, 8)
        Me.TxtDate.Name = "TxtDate"
        Me.TxtDate.Size = New System.Drawing.Size(110, 21)
        Me.TxtDate.TabIndex = 0
        Me.RdBtnPishNevis.Checked = True
        Me.RdBtnPishNevis.Location = New System.Drawing.Point(320, 8)
        Me.RdBtnPishNevis.Name = "RdBtnPishNevis"
        Me.RdBtnPishNevis.Size = New System.Drawing.Size(100, 20)
        Me.RdBtnPishNevis.Text = "پیش نویس"
        Me.RdBtnMoaghat.Location = New System.Drawing.Point(220, 8)
        Me.RdBtnMoaghat.Name = "RdBtnMoaghat"
        Me.RdBtnMoaghat.Size = New System.Drawing.Size(90, 20)
        Me.RdBtnMoaghat.Text = "موقت"
        Me.Label2.Location = New System.Drawing.Point(720, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(50, 13)
        Me.Label2.Text = "شرح سند"
        Me.TxtSanadDesc.Location = New System.Drawing.Point(10, 38)
        Me.TxtSanadDesc.Name = "TxtSanadDesc"
        Me.TxtSanadDesc.Size = New System.Drawing.Size(700, 21)
        Me.TxtSanadDesc.TabIndex = 1
        Me.DgvItems.AllowUserToAddRows = True
        Me.DgvItems.Location = New System.Drawing.Point(10, 66)
        Me.DgvItems.Name = "DgvItems"
        Me.DgvItems.Size = New System.Drawing.Size(760, 330)
        Me.DgvItems.TabIndex = 2
        Me.LSum.Location = New System.Drawing.Point(300, 408)
        Me.LSum.Name = "LSum"
        Me.LSum.Size = New System.Drawing.Size(470, 13)
        Me.LSum.Text = "جمع بدهکار : 0   جمع بستانکار : 0   اختلاف : 0"
        Me.BtnSave.Location = New System.Drawing.Point(202, 403)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(90, 25)
        Me.BtnSave.TabIndex = 3
        Me.BtnSave.Text = "ثبت F2"
        Me.BtnNew.Location = New System.Drawing.Point(106, 403)
        Me.BtnNew.Name = "BtnNew"
        Me.BtnNew.Size = New System.Drawing.Size(90, 25)
        Me.BtnNew.Text = "جدید F3"
        Me.BtnDelete.Location = New System.Drawing.Point(10, 403)
        Me.BtnDelete.Name = "BtnDelete"
        Me.BtnDelete.Size = New System.Drawing.Size(90, 25)
        Me.BtnDelete.Text = "حذف سند"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.AddRange(New System.Windows.Forms.Control() {Me.ChkNumbersanad, Me.ChkAzSanad, Me.TxtAzSanad, Me.ChkTaSanad, Me.TxtTaSanad, Me.ChkTime, Me.FarsiDate1, Me.FarsiDate2, Me.BtnShow, Me.DGV})
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Text = "جستجوی اسناد"
        Me.ChkNumbersanad.Location = New System.Drawing.Point(670, 10)
        Me.ChkNumbersanad.Name = "ChkNumbersanad"
        Me.ChkNumbersanad.Size = New System.Drawing.Size(100, 20)
        Me.ChkNumbersanad.Text = "شماره سند"
        Me.ChkAzSanad.Enabled = False
        Me.ChkAzSanad.Location = New System.Drawing.Point(620, 10)
        Me.ChkAzSanad.Name = "ChkAzSanad"
        Me.ChkAzSanad.Size = New System.Drawing.Size(45, 20)
        Me.ChkAzSanad.Text = "از"
        Me.TxtAzSanad.Enabled = False
        Me.TxtAzSanad.Location = New System.Drawing.Point(540, 10)
        Me.TxtAzSanad.Name = "TxtAzSanad"
        Me.TxtAzSanad.Size = New System.Drawing.Size(75, 21)
        Me.ChkTaSanad.Enabled = False
        Me.ChkTaSanad.Location = New System.Drawing.Point(490, 10)
        Me.ChkTaSanad.Name = "ChkTaSanad"
        Me.ChkTaSanad.Size = New System.Drawing.Size(45, 20)
        Me.ChkTaSanad.Text = "تا"
        Me.TxtTaSanad.Enabled = False
        Me.TxtTaSanad.Location = New System.Drawing.Point(410, 10)
        Me.TxtTaSanad.Name = "TxtTaSanad"
        Me.TxtTaSanad.Size = New System.Drawing.Size(75, 21)
        Me.ChkTime.Location = New System.Drawing.Point(330, 10)
        Me.ChkTime.Name = "ChkTime"
        Me.ChkTime.Size = New System.Drawing.Size(70, 20)
        Me.ChkTime.Text = "تاریخ"
        Me.FarsiDate1.Enabled = False
        Me.FarsiDate1.Location = New System.Drawing.Point(225, 10)
        Me.FarsiDate1.Name = "FarsiDate1"
        Me.FarsiDate1.Size = New System.Drawing.Size(100, 21)
        Me.FarsiDate2.Enabled = False
        Me.FarsiDate2.Location = New System.Drawing.Point(120, 10)
        Me.FarsiDate2.Name = "FarsiDate2"
        Me.FarsiDate2.Size = New System.Drawing.Size(100, 21)
        Me.BtnShow.Location = New System.Drawing.Point(10, 8)
        Me.BtnShow.Name = "BtnShow"
        Me.BtnShow.Size = New System.Drawing.Size(90, 25)
        Me.BtnShow.Text = "نمایش"
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.Location = New System.Drawing.Point(10, 40)
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV.Size = New System.Drawing.Size(760, 390)
        '
        'Frm_add_sanad
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(790, 465)
        Me.Controls.Add(Me.TabControl1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.KeyPreview = True
        Me.Name = "Frm_add_sanad"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "اسناد حسابداری"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.DgvItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents LIdSanad As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtDate As FarsiDate.FarsiDate
    Friend WithEvents RdBtnPishNevis As System.Windows.Forms.RadioButton
    Friend WithEvents RdBtnMoaghat As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtSanadDesc As System.Windows.Forms.TextBox
    Friend WithEvents DgvItems As System.Windows.Forms.DataGridView
    Friend WithEvents LSum As System.Windows.Forms.Label
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents BtnNew As System.Windows.Forms.Button
    Friend WithEvents BtnDelete As System.Windows.Forms.Button
    Friend WithEvents ChkNumbersanad As System.Windows.Forms.CheckBox
    Friend WithEvents ChkAzSanad As System.Windows.Forms.CheckBox
    Friend WithEvents TxtAzSanad As System.Windows.Forms.TextBox
    Friend WithEvents ChkTaSanad As System.Windows.Forms.CheckBox
    Friend WithEvents TxtTaSanad As System.Windows.Forms.TextBox
    Friend WithEvents ChkTime As System.Windows.Forms.CheckBox
    Friend WithEvents FarsiDate1 As FarsiDate.FarsiDate
    Friend WithEvents FarsiDate2 As FarsiDate.FarsiDate
    Friend WithEvents BtnShow As System.Windows.Forms.Button
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
End Class
