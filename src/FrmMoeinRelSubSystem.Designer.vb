<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMoeinRelSubSystem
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
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CmbType = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtMoeinName = New System.Windows.Forms.TextBox()
        Me.TxtMoeinRefrence = New System.Windows.Forms.TextBox()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnNew = New System.Windows.Forms.Button()
        Me.BtnDelete = New System.Windows.Forms.Button()
        Me.DGV = New System.Windows.Forms.DataGridView()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        Me.Label1.Location = New System.Drawing.Point(470, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 13)
        Me.Label1.Text = "عنوان"
        Me.TxtName.Location = New System.Drawing.Point(200, 12)
        Me.TxtName.Name = "TxtName"
        Me.TxtName.Size = New System.Drawing.Size(260, 21)
        Me.TxtName.TabIndex = 0
        Me.Label2.Location = New System.Drawing.Point(470, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 13)
        Me.Label2.Text = "نوع"
        Me.CmbType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbType.Items.AddRange(New Object() {"دریافت", "پرداخت", "دریافت و پرداخت"})
        Me.CmbType.Location = New System.Drawing.Point(300, 42)
        Me.CmbType.Name = "CmbType"
        Me.CmbType.Size = New System.Drawing.Size(160, 21)
        Me.CmbType.TabIndex = 1
        Me.Label3.Location = New System.Drawing.Point(470, 75)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 13)
        Me.Label3.Text = "حساب معین"
        Me.TxtMoeinName.Location = New System.Drawing.Point(200, 72)
        Me.TxtMoeinName.Name = "TxtMoeinName"
        Me.TxtMoeinName.ReadOnly = True
        Me.TxtMoeinName.Size = New System.Drawing.Size(260, 21)
        Me.TxtMoeinName.TabIndex = 2
        Me.TxtMoeinRefrence.Location = New System.Drawing.Point(100, 72)
        Me.TxtMoeinRefrence.Name = "TxtMoeinRefrence"
        Me.TxtMoeinRefrence.ReadOnly = True
        Me.TxtMoeinRefrence.Size = New System.Drawing.Size(90, 21)
        Me.TxtMoeinRefrence.TabStop = False
        Me.BtnSave.Location = New System.Drawing.Point(202, 102)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(90, 25)
        Me.BtnSave.TabIndex = 3
        Me.BtnSave.Text = "ثبت F2"
        Me.BtnNew.Location = New System.Drawing.Point(106, 102)
        Me.BtnNew.Name = "BtnNew"
        Me.BtnNew.Size = New System.Drawing.Size(90, 25)
        Me.BtnNew.Text = "جدید"
        Me.BtnDelete.Location = New System.Drawing.Point(10, 102)
        Me.BtnDelete.Name = "BtnDelete"
        Me.BtnDelete.Size = New System.Drawing.Size(90, 25)
        Me.BtnDelete.Text = "حذف"
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.Location = New System.Drawing.Point(10, 135)
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV.Size = New System.Drawing.Size(540, 240)
        '
        'FrmMoeinRelSubSystem
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(560, 385)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.TxtName, Me.Label2, Me.CmbType, Me.Label3, Me.TxtMoeinName, Me.TxtMoeinRefrence, Me.BtnSave, Me.BtnNew, Me.BtnDelete, Me.DGV})
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "FrmMoeinRelSubSystem"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "انواع دریافت و پرداخت"
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtName As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CmbType As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtMoeinName As System.Windows.Forms.TextBox
    Friend WithEvents TxtMoeinRefrence As System.Windows.Forms.TextBox
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents BtnNew As System.Windows.Forms.Button
    Friend WithEvents BtnDelete As System.Windows.Forms.Button
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
End Class
