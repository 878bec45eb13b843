<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAdd_EditTelegramManagement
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
        Me.LblHead = New System.Windows.Forms.Label()
        Me.CmbHead = New System.Windows.Forms.ComboBox()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.Cln_Section = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Type_Activity = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Text_Message = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_ActiveSend = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Cln_IdUserOwner = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Cln_SendToUser = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnCancel = New System.Windows.Forms.Button()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LblHead
        '
        Me.LblHead.AutoSize = True
        Me.LblHead.Location = New System.Drawing.Point(12, 15)
        Me.LblHead.Name = "LblHead"
        Me.LblHead.Text = "کاربر :"
        '
        'CmbHead
        '
        Me.CmbHead.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbHead.Location = New System.Drawing.Point(100, 12)
        Me.CmbHead.Name = "CmbHead"
        Me.CmbHead.Size = New System.Drawing.Size(250, 21)
        Me.CmbHead.TabIndex = 0
        '
        'DGV
        '
        Me.DGV.BackgroundColor = System.Drawing.Color.White
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_Section, Me.Cln_Type_Activity, Me.Cln_Text_Message, Me.Cln_ActiveSend, Me.Cln_IdUserOwner, Me.Cln_SendToUser})
        Me.DGV.Location = New System.Drawing.Point(12, 44)
        Me.DGV.Name = "DGV"
        Me.DGV.Size = New System.Drawing.Size(676, 340)
        Me.DGV.TabIndex = 2
        '
        'Cln_Section
        '
        Me.Cln_Section.HeaderText = "بخش"
        Me.Cln_Section.Name = "Cln_Section"
        Me.Cln_Section.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        '
        'Cln_Type_Activity
        '
        Me.Cln_Type_Activity.HeaderText = "نوع عملیات"
        Me.Cln_Type_Activity.Name = "Cln_Type_Activity"
        Me.Cln_Type_Activity.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        '
        'Cln_Text_Message
        '
        Me.Cln_Text_Message.HeaderText = "متن پیام"
        Me.Cln_Text_Message.Name = "Cln_Text_Message"
        Me.Cln_Text_Message.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        '
        'Cln_ActiveSend
        '
        Me.Cln_ActiveSend.HeaderText = "ارسال"
        Me.Cln_ActiveSend.Name = "Cln_ActiveSend"
        Me.Cln_ActiveSend.Width = 80
        '
        'Cln_IdUserOwner
        '
        Me.Cln_IdUserOwner.HeaderText = "گیرنده دوم"
        Me.Cln_IdUserOwner.Name = "Cln_IdUserOwner"
        Me.Cln_IdUserOwner.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        '
        'Cln_SendToUser
        '
        Me.Cln_SendToUser.HeaderText = "ارسال به کاربر"
        Me.Cln_SendToUser.Name = "Cln_SendToUser"
        Me.Cln_SendToUser.Width = 80
        '
        'BtnSave
        '
        Me.BtnSave.Location = New System.Drawing.Point(12, 394)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(100, 30)
        Me.BtnSave.TabIndex = 3
        Me.BtnSave.Text = "ذخیره (F5)"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'BtnCancel
        '
        Me.BtnCancel.Location = New System.Drawing.Point(122, 394)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(100, 30)
        Me.BtnCancel.TabIndex = 4
        Me.BtnCancel.Text = "انصراف (Esc)"
        Me.BtnCancel.UseVisualStyleBackColor = True
        '
        'FrmAdd_EditTelegramManagement
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(700, 436)
        Me.Controls.Add(Me.LblHead)
        Me.Controls.Add(Me.CmbHead)
        Me.Controls.Add(Me.DGV)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.BtnCancel)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmAdd_EditTelegramManagement"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "تنظیمات ارسال تلگرام کاربر"
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblHead As System.Windows.Forms.Label
    Friend WithEvents CmbHead As System.Windows.Forms.ComboBox
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents Cln_Section As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Type_Activity As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Text_Message As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_ActiveSend As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Cln_IdUserOwner As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Cln_SendToUser As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
End Class
