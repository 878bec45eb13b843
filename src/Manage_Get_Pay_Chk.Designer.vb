<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Manage_Get_Pay_Chk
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
        Me.RdoGet = New System.Windows.Forms.RadioButton()
        Me.RdoPay = New System.Windows.Forms.RadioButton()
        Me.ChkTime = New System.Windows.Forms.CheckBox()
        Me.FarsiDate1 = New FarsiDate.FarsiDate()
        Me.FarsiDate2 = New FarsiDate.FarsiDate()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtSearch = New System.Windows.Forms.TextBox()
        Me.BtnShow = New System.Windows.Forms.Button()
        Me.BtnTimeline = New System.Windows.Forms.Button()
        Me.BtnSetting = New System.Windows.Forms.Button()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.LSum = New System.Windows.Forms.Label()
        Me.GrbState = New System.Windows.Forms.GroupBox()
        Me.Rdo0 = New System.Windows.Forms.RadioButton()
        Me.Rdo1 = New System.Windows.Forms.RadioButton()
        Me.Rdo2 = New System.Windows.Forms.RadioButton()
        Me.Rdo3 = New System.Windows.Forms.RadioButton()
        Me.Rdo4 = New System.Windows.Forms.RadioButton()
        Me.GrbSanad = New System.Windows.Forms.GroupBox()
        Me.RdoSanad = New System.Windows.Forms.RadioButton()
        Me.TxtSanad = New System.Windows.Forms.TextBox()
        Me.GrbState.SuspendLayout()
        Me.GrbSanad.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        Me.RdoGet.Checked = True
        Me.RdoGet.Location = New System.Drawing.Point(770, 10)
        Me.RdoGet.Name = "RdoGet"
        Me.RdoGet.Size = New System.Drawing.Size(100, 20)
        Me.RdoGet.Text = "چک های دریافتی"
        Me.RdoPay.Location = New System.Drawing.Point(660, 10)
        Me.RdoPay.Name = "RdoPay"
        Me.RdoPay.Size = New System.Drawing.Size(100, 20)
        Me.RdoPay.Text = "چک های پرداختی"
        Me.ChkTime.Location = New System.Drawing.Point(560, 10)
        Me.ChkTime.Name = "ChkTime"
        Me.ChkTime.Size = New System.Drawing.Size(90, 20)
        Me.ChkTime.Text = "تاریخ سررسید"
        Me.FarsiDate1.Enabled = False
        Me.FarsiDate1.Location = New System.Drawing.Point(450, 10)
        Me.FarsiDate1.Name = "FarsiDate1"
        Me.FarsiDate1.Size = New System.Drawing.Size(100, 21)
        Me.FarsiDate2.Enabled = False
        Me.FarsiDate2.Location = New System.Drawing.Point(340, 10)
        Me.FarsiDate2.Name = "FarsiDate2"
        Me.FarsiDate2.Size = New System.Drawing.Size(100, 21)
        Me.Label1.Location = New System.Drawing.Point(290, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 13)
        Me.Label1.Text = "جستجو"
        Me.TxtSearch.Location = New System.Drawing.Point(150, 10)
        Me.TxtSearch.Name = "TxtSearch"
        Me.TxtSearch.Size = New System.Drawing.Size(130, 21)
        Me.BtnShow.Location = New System.Drawing.Point(10, 8)
        Me.BtnShow.Name = "BtnShow"
        Me.BtnShow.Size = New System.Drawing.Size(130, 25)
        Me.BtnShow.Text = "نمایش F5"
        Me.BtnTimeline.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnTimeline.Location = New System.Drawing.Point(10, 448)
        Me.BtnTimeline.Name = "BtnTimeline"
        Me.BtnTimeline.Size = New System.Drawing.Size(130, 25)
        Me.BtnTimeline.Text = "سوابق چک"
        Me.BtnSetting.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnSetting.Location = New System.Drawing.Point(146, 448)
        Me.BtnSetting.Name = "BtnSetting"
        Me.BtnSetting.Size = New System.Drawing.Size(130, 25)
        Me.BtnSetting.Text = "تنظیمات ستون ها"
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV.Location = New System.Drawing.Point(10, 88)
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV.Size = New System.Drawing.Size(860, 352)
        Me.LSum.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LSum.Location = New System.Drawing.Point(500, 454)
        Me.LSum.Name = "LSum"
        Me.LSum.Size = New System.Drawing.Size(370, 13)
        '
        'GrbState
        '
        Me.GrbState.Controls.AddRange(New System.Windows.Forms.Control() {Me.Rdo0, Me.Rdo1, Me.Rdo2, Me.Rdo3, Me.Rdo4})
        Me.GrbState.Location = New System.Drawing.Point(300, 36)
        Me.GrbState.Name = "GrbState"
        Me.GrbState.Size = New System.Drawing.Size(570, 46)
        Me.GrbState.Text = "وضعیت چک"
        Me.Rdo0.Checked = True
        Me.Rdo0.Location = New System.Drawing.Point(440, 18)
        Me.Rdo0.Name = "Rdo0"
        Me.Rdo0.Size = New System.Drawing.Size(120, 20)
        Me.Rdo0.Text = "در جریان وصول"
        Me.Rdo1.Location = New System.Drawing.Point(330, 18)
        Me.Rdo1.Name = "Rdo1"
        Me.Rdo1.Size = New System.Drawing.Size(100, 20)
        Me.Rdo1.Text = "وصول شده"
        Me.Rdo2.Location = New System.Drawing.Point(220, 18)
        Me.Rdo2.Name = "Rdo2"
        Me.Rdo2.Size = New System.Drawing.Size(100, 20)
        Me.Rdo2.Text = "برگشتی"
        Me.Rdo3.Location = New System.Drawing.Point(110, 18)
        Me.Rdo3.Name = "Rdo3"
        Me.Rdo3.Size = New System.Drawing.Size(100, 20)
        Me.Rdo3.Text = "عودت"
        Me.Rdo4.Location = New System.Drawing.Point(10, 18)
        Me.Rdo4.Name = "Rdo4"
        Me.Rdo4.Size = New System.Drawing.Size(90, 20)
        Me.Rdo4.Text = "برات"
        '
        'GrbSanad
        '
        Me.GrbSanad.Controls.AddRange(New System.Windows.Forms.Control() {Me.RdoSanad, Me.TxtSanad})
        Me.GrbSanad.Location = New System.Drawing.Point(10, 36)
        Me.GrbSanad.Name = "GrbSanad"
        Me.GrbSanad.Size = New System.Drawing.Size(280, 46)
        Me.GrbSanad.Text = "نمایش یک چک"
        Me.RdoSanad.Location = New System.Drawing.Point(150, 18)
        Me.RdoSanad.Name = "RdoSanad"
        Me.RdoSanad.Size = New System.Drawing.Size(120, 20)
        Me.RdoSanad.Text = "فقط چک شماره"
        Me.TxtSanad.Location = New System.Drawing.Point(10, 17)
        Me.TxtSanad.Name = "TxtSanad"
        Me.TxtSanad.Size = New System.Drawing.Size(130, 21)
        '
        'Manage_Get_Pay_Chk
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(880, 480)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.RdoGet, Me.RdoPay, Me.ChkTime, Me.FarsiDate1, Me.FarsiDate2, Me.Label1, Me.TxtSearch, Me.BtnShow, Me.BtnTimeline, Me.BtnSetting, Me.DGV, Me.LSum, Me.GrbState, Me.GrbSanad})
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.KeyPreview = True
        Me.Name = "Manage_Get_Pay_Chk"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "مدیریت چک"
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrbState.ResumeLayout(False)
        Me.GrbSanad.ResumeLayout(False)
        Me.GrbSanad.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents RdoGet As System.Windows.Forms.RadioButton
    Friend WithEvents RdoPay As System.Windows.Forms.RadioButton
    Friend WithEvents ChkTime As System.Windows.Forms.CheckBox
    Friend WithEvents FarsiDate1 As FarsiDate.FarsiDate
    Friend WithEvents FarsiDate2 As FarsiDate.FarsiDate
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtSearch As System.Windows.Forms.TextBox
    Friend WithEvents BtnShow As System.Windows.Forms.Button
    Friend WithEvents BtnTimeline As System.Windows.Forms.Button
    Friend WithEvents BtnSetting As System.Windows.Forms.Button
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents LSum As System.Windows.Forms.Label
    Friend WithEvents GrbState As System.Windows.Forms.GroupBox
    Friend WithEvents Rdo0 As System.Windows.Forms.RadioButton
    Friend WithEvents Rdo1 As System.Windows.Forms.RadioButton
    Friend WithEvents Rdo2 As System.Windows.Forms.RadioButton
    Friend WithEvents Rdo3 As System.Windows.Forms.RadioButton
    Friend WithEvents Rdo4 As System.Windows.Forms.RadioButton
    Friend WithEvents GrbSanad As System.Windows.Forms.GroupBox
    Friend WithEvents RdoSanad As System.Windows.Forms.RadioButton
    Friend WithEvents TxtSanad As System.Windows.Forms.TextBox
End Class
