<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Kardex_Kala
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
        Me.TxtName = New System.Windows.Forms.TextBox()
        Me.TxtIdName = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtDkJoz = New System.Windows.Forms.TextBox()
        Me.ChkTime = New System.Windows.Forms.CheckBox()
        Me.FarsiDate1 = New FarsiDate.FarsiDate()
        Me.FarsiDate2 = New FarsiDate.FarsiDate()
        Me.BtnShow = New System.Windows.Forms.Button()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.LMandeh = New System.Windows.Forms.Label()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        Me.Label1.Location = New System.Drawing.Point(720, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 13)
        Me.Label1.Text = "کالا"
        Me.TxtName.Location = New System.Drawing.Point(470, 12)
        Me.TxtName.Name = "TxtName"
        Me.TxtName.ReadOnly = True
        Me.TxtName.Size = New System.Drawing.Size(240, 21)
        Me.TxtName.TabIndex = 0
        Me.TxtIdName.Location = New System.Drawing.Point(400, 12)
        Me.TxtIdName.Name = "TxtIdName"
        Me.TxtIdName.ReadOnly = True
        Me.TxtIdName.Size = New System.Drawing.Size(60, 21)
        Me.TxtIdName.TabStop = False
        Me.Label2.Location = New System.Drawing.Point(320, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(70, 13)
        Me.Label2.Text = "تعداد در بسته"
        Me.TxtDkJoz.Location = New System.Drawing.Point(260, 12)
        Me.TxtDkJoz.Name = "TxtDkJoz"
        Me.TxtDkJoz.ReadOnly = True
        Me.TxtDkJoz.Size = New System.Drawing.Size(50, 21)
        Me.TxtDkJoz.TabStop = False
        Me.ChkTime.Location = New System.Drawing.Point(700, 44)
        Me.ChkTime.Name = "ChkTime"
        Me.ChkTime.Size = New System.Drawing.Size(70, 20)
        Me.ChkTime.Text = "تاریخ"
        Me.FarsiDate1.Enabled = False
        Me.FarsiDate1.Location = New System.Drawing.Point(590, 42)
        Me.FarsiDate1.Name = "FarsiDate1"
        Me.FarsiDate1.Size = New System.Drawing.Size(100, 21)
        Me.FarsiDate2.Enabled = False
        Me.FarsiDate2.Location = New System.Drawing.Point(480, 42)
        Me.FarsiDate2.Name = "FarsiDate2"
        Me.FarsiDate2.Size = New System.Drawing.Size(100, 21)
        Me.BtnShow.Location = New System.Drawing.Point(10, 40)
        Me.BtnShow.Name = "BtnShow"
        Me.BtnShow.Size = New System.Drawing.Size(90, 25)
        Me.BtnShow.TabIndex = 1
        Me.BtnShow.Text = "نمایش"
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV.Location = New System.Drawing.Point(10, 72)
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV.Size = New System.Drawing.Size(760, 360)
        Me.LMandeh.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LMandeh.Location = New System.Drawing.Point(370, 440)
        Me.LMandeh.Name = "LMandeh"
        Me.LMandeh.Size = New System.Drawing.Size(400, 13)
        '
        'Kardex_Kala
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(780, 462)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.TxtName, Me.TxtIdName, Me.Label2, Me.TxtDkJoz, Me.ChkTime, Me.FarsiDate1, Me.FarsiDate2, Me.BtnShow, Me.DGV, Me.LMandeh})
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.KeyPreview = True
        Me.Name = "Kardex_Kala"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "کاردکس کالا"
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtName As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdName As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtDkJoz As System.Windows.Forms.TextBox
    Friend WithEvents ChkTime As System.Windows.Forms.CheckBox
    Friend WithEvents FarsiDate1 As FarsiDate.FarsiDate
    Friend WithEvents FarsiDate2 As FarsiDate.FarsiDate
    Friend WithEvents BtnShow As System.Windows.Forms.Button
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents LMandeh As System.Windows.Forms.Label
End Class
