<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Recive_Check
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
        Me.LName = New System.Windows.Forms.Label()
        Me.LIdname = New System.Windows.Forms.Label()
        Me.LFac = New System.Windows.Forms.Label()
        Me.LState = New System.Windows.Forms.Label()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtallmoneyPay = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtRasChk = New System.Windows.Forms.TextBox()
        Me.BtnOk = New System.Windows.Forms.Button()
        Me.BtnCancel = New System.Windows.Forms.Button()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        Me.Label1.Location = New System.Drawing.Point(640, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 13)
        Me.Label1.Text = "طرف حساب :"
        Me.LName.Location = New System.Drawing.Point(380, 12)
        Me.LName.Name = "LName"
        Me.LName.Size = New System.Drawing.Size(250, 13)
        Me.LIdname.Location = New System.Drawing.Point(300, 12)
        Me.LIdname.Name = "LIdname"
        Me.LIdname.Size = New System.Drawing.Size(70, 13)
        Me.LFac.Location = New System.Drawing.Point(200, 12)
        Me.LFac.Name = "LFac"
        Me.LFac.Size = New System.Drawing.Size(90, 13)
        Me.LState.Location = New System.Drawing.Point(150, 12)
        Me.LState.Name = "LState"
        Me.LState.Size = New System.Drawing.Size(40, 13)
        Me.LState.Visible = False
        Me.DGV.Location = New System.Drawing.Point(10, 35)
        Me.DGV.Name = "DGV"
        Me.DGV.Size = New System.Drawing.Size(700, 250)
        Me.DGV.TabIndex = 0
        Me.Label2.Location = New System.Drawing.Point(640, 298)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(70, 13)
        Me.Label2.Text = "جمع چک ها"
        Me.TxtallmoneyPay.Location = New System.Drawing.Point(500, 295)
        Me.TxtallmoneyPay.Name = "TxtallmoneyPay"
        Me.TxtallmoneyPay.ReadOnly = True
        Me.TxtallmoneyPay.Size = New System.Drawing.Size(130, 21)
        Me.TxtallmoneyPay.Text = "0"
        Me.Label3.Location = New System.Drawing.Point(420, 298)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(70, 13)
        Me.Label3.Text = "راس (روز)"
        Me.TxtRasChk.Location = New System.Drawing.Point(330, 295)
        Me.TxtRasChk.Name = "TxtRasChk"
        Me.TxtRasChk.ReadOnly = True
        Me.TxtRasChk.Size = New System.Drawing.Size(80, 21)
        Me.TxtRasChk.Text = "0"
        Me.BtnOk.Location = New System.Drawing.Point(106, 293)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(90, 25)
        Me.BtnOk.TabIndex = 1
        Me.BtnOk.Text = "ثبت F2"
        Me.BtnCancel.Location = New System.Drawing.Point(10, 293)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(90, 25)
        Me.BtnCancel.TabIndex = 2
        Me.BtnCancel.Text = "انصراف"
        '
        'Recive_Check
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(720, 326)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.LName, Me.LIdname, Me.LFac, Me.LState, Me.DGV, Me.Label2, Me.TxtallmoneyPay, Me.Label3, Me.TxtRasChk, Me.BtnOk, Me.BtnCancel})
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Recive_Check"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "دریافت چک"
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LName As System.Windows.Forms.Label
    Friend WithEvents LIdname As System.Windows.Forms.Label
    Friend WithEvents LFac As System.Windows.Forms.Label
    Friend WithEvents LState As System.Windows.Forms.Label
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtallmoneyPay As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtRasChk As System.Windows.Forms.TextBox
    Friend WithEvents BtnOk As System.Windows.Forms.Button
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
End Class
