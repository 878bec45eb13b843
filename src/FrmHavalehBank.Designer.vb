<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmHavalehBank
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtBank = New System.Windows.Forms.TextBox()
        Me.TxtIdBank = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtMon = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtFollowupId = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtDesc = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtNamePos = New System.Windows.Forms.TextBox()
        Me.txtIdpos = New System.Windows.Forms.TextBox()
        Me.BtnPos = New System.Windows.Forms.Button()
        Me.TxtPosResult = New System.Windows.Forms.TextBox()
        Me.txtIdSanad = New System.Windows.Forms.TextBox()
        Me.LAdd = New System.Windows.Forms.Label()
        Me.BtnAddLine = New System.Windows.Forms.Button()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.BtnOk = New System.Windows.Forms.Button()
        Me.BtnCancel = New System.Windows.Forms.Button()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        Me.Label1.Location = New System.Drawing.Point(370, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 13)
        Me.Label1.Text = "بانک"
        Me.TxtBank.Location = New System.Drawing.Point(140, 12)
        Me.TxtBank.Name = "TxtBank"
        Me.TxtBank.ReadOnly = True
        Me.TxtBank.Size = New System.Drawing.Size(220, 21)
        Me.TxtBank.TabIndex = 0
        Me.TxtIdBank.Location = New System.Drawing.Point(80, 12)
        Me.TxtIdBank.Name = "TxtIdBank"
        Me.TxtIdBank.ReadOnly = True
        Me.TxtIdBank.Size = New System.Drawing.Size(50, 21)
        Me.TxtIdBank.TabStop = False
        Me.Label2.Location = New System.Drawing.Point(370, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 13)
        Me.Label2.Text = "مبلغ حواله"
        Me.txtMon.Location = New System.Drawing.Point(200, 42)
        Me.txtMon.Name = "txtMon"
        Me.txtMon.Size = New System.Drawing.Size(160, 21)
        Me.txtMon.TabIndex = 1
        Me.txtMon.Text = "0"
        Me.Label3.Location = New System.Drawing.Point(370, 75)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 13)
        Me.Label3.Text = "شماره پیگیری"
        Me.TxtFollowupId.Location = New System.Drawing.Point(200, 72)
        Me.TxtFollowupId.Name = "TxtFollowupId"
        Me.TxtFollowupId.Size = New System.Drawing.Size(160, 21)
        Me.TxtFollowupId.TabIndex = 2
        Me.Label4.Location = New System.Drawing.Point(370, 105)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 13)
        Me.Label4.Text = "شرح"
        Me.TxtDesc.Location = New System.Drawing.Point(80, 102)
        Me.TxtDesc.Name = "TxtDesc"
        Me.TxtDesc.Size = New System.Drawing.Size(280, 21)
        Me.TxtDesc.TabIndex = 3
        Me.Label5.Location = New System.Drawing.Point(370, 135)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 13)
        Me.Label5.Text = "کارتخوان"
        Me.txtNamePos.Location = New System.Drawing.Point(200, 132)
        Me.txtNamePos.Name = "txtNamePos"
        Me.txtNamePos.ReadOnly = True
        Me.txtNamePos.Size = New System.Drawing.Size(160, 21)
        Me.txtNamePos.TabStop = False
        Me.txtIdpos.Location = New System.Drawing.Point(150, 132)
        Me.txtIdpos.Name = "txtIdpos"
        Me.txtIdpos.ReadOnly = True
        Me.txtIdpos.Size = New System.Drawing.Size(40, 21)
        Me.txtIdpos.TabStop = False
        Me.BtnPos.Location = New System.Drawing.Point(10, 130)
        Me.BtnPos.Name = "BtnPos"
        Me.BtnPos.Size = New System.Drawing.Size(130, 25)
        Me.BtnPos.Text = "ارسال مبلغ به کارتخوان"
        Me.TxtPosResult.Location = New System.Drawing.Point(10, 162)
        Me.TxtPosResult.Name = "TxtPosResult"
        Me.TxtPosResult.ReadOnly = True
        Me.TxtPosResult.Size = New System.Drawing.Size(350, 21)
        Me.TxtPosResult.TabStop = False
        Me.txtIdSanad.Location = New System.Drawing.Point(10, 12)
        Me.txtIdSanad.Name = "txtIdSanad"
        Me.txtIdSanad.Size = New System.Drawing.Size(60, 21)
        Me.txtIdSanad.Visible = False
        Me.LAdd.Location = New System.Drawing.Point(10, 45)
        Me.LAdd.Name = "LAdd"
        Me.LAdd.Size = New System.Drawing.Size(20, 13)
        Me.LAdd.Text = "0"
        Me.LAdd.Visible = False
        Me.BtnAddLine.Location = New System.Drawing.Point(10, 70)
        Me.BtnAddLine.Name = "BtnAddLine"
        Me.BtnAddLine.Size = New System.Drawing.Size(130, 25)
        Me.BtnAddLine.Text = "افزودن به لیست حواله ها"
        Me.BtnAddLine.Visible = False
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.Location = New System.Drawing.Point(10, 192)
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV.Size = New System.Drawing.Size(440, 120)
        Me.DGV.Visible = False
        Me.BtnOk.Location = New System.Drawing.Point(360, 320)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(90, 25)
        Me.BtnOk.TabIndex = 4
        Me.BtnOk.Text = "تایید"
        Me.BtnCancel.Location = New System.Drawing.Point(264, 320)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(90, 25)
        Me.BtnCancel.TabIndex = 5
        Me.BtnCancel.Text = "انصراف"
        '
        'FrmHavalehBank
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(460, 352)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.TxtBank, Me.TxtIdBank, Me.Label2, Me.txtMon, Me.Label3, Me.TxtFollowupId, Me.Label4, Me.TxtDesc, Me.Label5, Me.txtNamePos, Me.txtIdpos, Me.BtnPos, Me.TxtPosResult, Me.txtIdSanad, Me.LAdd, Me.BtnAddLine, Me.DGV, Me.BtnOk, Me.BtnCancel})
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmHavalehBank"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "حواله بانکی"
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtBank As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdBank As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtMon As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtFollowupId As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtDesc As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtNamePos As System.Windows.Forms.TextBox
    Friend WithEvents txtIdpos As System.Windows.Forms.TextBox
    Friend WithEvents BtnPos As System.Windows.Forms.Button
    Friend WithEvents TxtPosResult As System.Windows.Forms.TextBox
    Friend WithEvents txtIdSanad As System.Windows.Forms.TextBox
    Friend WithEvents LAdd As System.Windows.Forms.Label
    Friend WithEvents BtnAddLine As System.Windows.Forms.Button
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents BtnOk As System.Windows.Forms.Button
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
End Class
