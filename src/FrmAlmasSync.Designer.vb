<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAlmasSync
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmAlmasSync))
        Me.Label7 = New System.Windows.Forms.Label()
        Me.SyncAll = New System.Windows.Forms.Button()
        Me.BtnSyncBank = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxtBank = New System.Windows.Forms.TextBox()
        Me.BtnSyncBox = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtBox = New System.Windows.Forms.TextBox()
        Me.BtnSyncAnbar = New System.Windows.Forms.Button()
        Me.BtnSyncKala = New System.Windows.Forms.Button()
        Me.BtnSyncPeople = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TxtAnbar = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxtPeople = New System.Windows.Forms.TextBox()
        Me.TxtKala = New System.Windows.Forms.TextBox()
        Me.Pb = New System.Windows.Forms.ProgressBar()
        Me.TxtNot = New System.Windows.Forms.TextBox()
        Me.BtnSyncPrice = New System.Windows.Forms.Button()
        Me.BtnSyncMoeinPeople = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(306, 27)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(0, 21)
        Me.Label7.TabIndex = 135
        '
        'SyncAll
        '
        Me.SyncAll.Location = New System.Drawing.Point(12, 127)
        Me.SyncAll.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SyncAll.Name = "SyncAll"
        Me.SyncAll.Size = New System.Drawing.Size(139, 30)
        Me.SyncAll.TabIndex = 134
        Me.SyncAll.Text = "بروزرسانی کلی"
        Me.SyncAll.UseVisualStyleBackColor = True
        '
        'BtnSyncBank
        '
        Me.BtnSyncBank.Location = New System.Drawing.Point(12, 16)
        Me.BtnSyncBank.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.BtnSyncBank.Name = "BtnSyncBank"
        Me.BtnSyncBank.Size = New System.Drawing.Size(75, 30)
        Me.BtnSyncBank.TabIndex = 133
        Me.BtnSyncBank.Text = "بروزرسانی"
        Me.BtnSyncBank.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(158, 20)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(33, 21)
        Me.Label5.TabIndex = 132
        Me.Label5.Text = "بانک"
        '
        'TxtBank
        '
        Me.TxtBank.BackColor = System.Drawing.Color.White
        Me.TxtBank.ForeColor = System.Drawing.Color.Red
        Me.TxtBank.Location = New System.Drawing.Point(88, 16)
        Me.TxtBank.Name = "TxtBank"
        Me.TxtBank.ReadOnly = True
        Me.TxtBank.Size = New System.Drawing.Size(63, 29)
        Me.TxtBank.TabIndex = 131
        Me.TxtBank.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'BtnSyncBox
        '
        Me.BtnSyncBox.Location = New System.Drawing.Point(12, 74)
        Me.BtnSyncBox.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.BtnSyncBox.Name = "BtnSyncBox"
        Me.BtnSyncBox.Size = New System.Drawing.Size(75, 30)
        Me.BtnSyncBox.TabIndex = 130
        Me.BtnSyncBox.Text = "بروزرسانی"
        Me.BtnSyncBox.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(153, 78)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 21)
        Me.Label3.TabIndex = 129
        Me.Label3.Text = "صندوق"
        '
        'TxtBox
        '
        Me.TxtBox.BackColor = System.Drawing.Color.White
        Me.TxtBox.ForeColor = System.Drawing.Color.Red
        Me.TxtBox.Location = New System.Drawing.Point(88, 74)
        Me.TxtBox.Name = "TxtBox"
        Me.TxtBox.ReadOnly = True
        Me.TxtBox.Size = New System.Drawing.Size(63, 29)
        Me.TxtBox.TabIndex = 128
        Me.TxtBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'BtnSyncAnbar
        '
        Me.BtnSyncAnbar.Location = New System.Drawing.Point(216, 126)
        Me.BtnSyncAnbar.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.BtnSyncAnbar.Name = "BtnSyncAnbar"
        Me.BtnSyncAnbar.Size = New System.Drawing.Size(75, 30)
        Me.BtnSyncAnbar.TabIndex = 127
        Me.BtnSyncAnbar.Text = "بروزرسانی"
        Me.BtnSyncAnbar.UseVisualStyleBackColor = True
        '
        'BtnSyncKala
        '
        Me.BtnSyncKala.Location = New System.Drawing.Point(216, 71)
        Me.BtnSyncKala.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.BtnSyncKala.Name = "BtnSyncKala"
        Me.BtnSyncKala.Size = New System.Drawing.Size(75, 30)
        Me.BtnSyncKala.TabIndex = 126
        Me.BtnSyncKala.Text = "بروزرسانی"
        Me.BtnSyncKala.UseVisualStyleBackColor = True
        '
        'BtnSyncPeople
        '
        Me.BtnSyncPeople.Location = New System.Drawing.Point(216, 19)
        Me.BtnSyncPeople.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.BtnSyncPeople.Name = "BtnSyncPeople"
        Me.BtnSyncPeople.Size = New System.Drawing.Size(75, 30)
        Me.BtnSyncPeople.TabIndex = 125
        Me.BtnSyncPeople.Text = "بروزرسانی"
        Me.BtnSyncPeople.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(373, 131)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(29, 21)
        Me.Label10.TabIndex = 122
        Me.Label10.Text = "انبار"
        '
        'TxtAnbar
        '
        Me.TxtAnbar.BackColor = System.Drawing.Color.White
        Me.TxtAnbar.ForeColor = System.Drawing.Color.Red
        Me.TxtAnbar.Location = New System.Drawing.Point(292, 127)
        Me.TxtAnbar.Name = "TxtAnbar"
        Me.TxtAnbar.ReadOnly = True
        Me.TxtAnbar.Size = New System.Drawing.Size(63, 29)
        Me.TxtAnbar.TabIndex = 116
        Me.TxtAnbar.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(358, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(71, 21)
        Me.Label2.TabIndex = 120
        Me.Label2.Text = "طرف حساب"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(375, 75)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(26, 21)
        Me.Label6.TabIndex = 119
        Me.Label6.Text = "کالا"
        '
        'TxtPeople
        '
        Me.TxtPeople.BackColor = System.Drawing.Color.White
        Me.TxtPeople.ForeColor = System.Drawing.Color.Red
        Me.TxtPeople.Location = New System.Drawing.Point(292, 20)
        Me.TxtPeople.Name = "TxtPeople"
        Me.TxtPeople.ReadOnly = True
        Me.TxtPeople.Size = New System.Drawing.Size(63, 29)
        Me.TxtPeople.TabIndex = 114
        Me.TxtPeople.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtKala
        '
        Me.TxtKala.BackColor = System.Drawing.Color.White
        Me.TxtKala.ForeColor = System.Drawing.Color.Red
        Me.TxtKala.Location = New System.Drawing.Point(292, 71)
        Me.TxtKala.Name = "TxtKala"
        Me.TxtKala.ReadOnly = True
        Me.TxtKala.Size = New System.Drawing.Size(63, 29)
        Me.TxtKala.TabIndex = 115
        Me.TxtKala.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Pb
        '
        Me.Pb.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Pb.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Pb.Location = New System.Drawing.Point(1, 230)
        Me.Pb.Maximum = 110
        Me.Pb.Name = "Pb"
        Me.Pb.Size = New System.Drawing.Size(123, 28)
        Me.Pb.Step = 20
        Me.Pb.TabIndex = 136
        '
        'TxtNot
        '
        Me.TxtNot.BackColor = System.Drawing.Color.White
        Me.TxtNot.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtNot.ForeColor = System.Drawing.Color.Red
        Me.TxtNot.Location = New System.Drawing.Point(131, 233)
        Me.TxtNot.Name = "TxtNot"
        Me.TxtNot.ReadOnly = True
        Me.TxtNot.Size = New System.Drawing.Size(299, 22)
        Me.TxtNot.TabIndex = 137
        Me.TxtNot.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'BtnSyncPrice
        '
        Me.BtnSyncPrice.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSyncPrice.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.BtnSyncPrice.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.BtnSyncPrice.ForeColor = System.Drawing.Color.White
        Me.BtnSyncPrice.Location = New System.Drawing.Point(216, 186)
        Me.BtnSyncPrice.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.BtnSyncPrice.Name = "BtnSyncPrice"
        Me.BtnSyncPrice.Size = New System.Drawing.Size(162, 28)
        Me.BtnSyncPrice.TabIndex = 138
        Me.BtnSyncPrice.Text = "بروزرسانی موجودی و قیمت کالا"
        Me.BtnSyncPrice.UseVisualStyleBackColor = False
        '
        'BtnSyncMoeinPeople
        '
        Me.BtnSyncMoeinPeople.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSyncMoeinPeople.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.BtnSyncMoeinPeople.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.BtnSyncMoeinPeople.ForeColor = System.Drawing.Color.White
        Me.BtnSyncMoeinPeople.Location = New System.Drawing.Point(12, 186)
        Me.BtnSyncMoeinPeople.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.BtnSyncMoeinPeople.Name = "BtnSyncMoeinPeople"
        Me.BtnSyncMoeinPeople.Size = New System.Drawing.Size(162, 28)
        Me.BtnSyncMoeinPeople.TabIndex = 139
        Me.BtnSyncMoeinPeople.Text = "بروزرسانی معین طرف حساب"
        Me.BtnSyncMoeinPeople.UseVisualStyleBackColor = False
        '
        'FrmAlmasSync
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(434, 258)
        Me.Controls.Add(Me.BtnSyncMoeinPeople)
        Me.Controls.Add(Me.BtnSyncPrice)
        Me.Controls.Add(Me.TxtNot)
        Me.Controls.Add(Me.Pb)
        Me.Controls.Add(Me.SyncAll)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.BtnSyncBox)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TxtBox)
        Me.Controls.Add(Me.BtnSyncAnbar)
        Me.Controls.Add(Me.BtnSyncBank)
        Me.Controls.Add(Me.TxtKala)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TxtPeople)
        Me.Controls.Add(Me.TxtBank)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TxtAnbar)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.BtnSyncPeople)
        Me.Controls.Add(Me.BtnSyncKala)
        Me.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.Name = "FrmAlmasSync"
        Me.RightToLeftLayout = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "انجام بروزرسانی ها"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents SyncAll As System.Windows.Forms.Button
    Friend WithEvents BtnSyncBank As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtBank As TextBox
    Friend WithEvents BtnSyncBox As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtBox As TextBox
    Friend WithEvents BtnSyncAnbar As System.Windows.Forms.Button
    Friend WithEvents BtnSyncKala As System.Windows.Forms.Button
    Friend WithEvents BtnSyncPeople As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TxtAnbar As TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtPeople As TextBox
    Friend WithEvents TxtKala As TextBox
    Friend WithEvents Pb As ProgressBar
    Friend WithEvents TxtNot As TextBox
    Friend WithEvents BtnSyncPrice As Button
    Friend WithEvents BtnSyncMoeinPeople As Button
End Class
