<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_DefineUserGroup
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btn_select_group = New System.Windows.Forms.Button()
        Me.txtGroupName = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ChboxAnbarManager = New System.Windows.Forms.CheckBox()
        Me.ChBoxAccountingManager = New System.Windows.Forms.CheckBox()
        Me.ChBoxSalesManager = New System.Windows.Forms.CheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.BtnSelectPermission = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.btnNew = New System.Windows.Forms.Button()
        Me.btnUpdate = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btn_select_group)
        Me.GroupBox1.Controls.Add(Me.txtGroupName)
        Me.GroupBox1.Location = New System.Drawing.Point(5, 0)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox1.Size = New System.Drawing.Size(293, 70)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "نام"
        '
        'btn_select_group
        '
        Me.btn_select_group.Location = New System.Drawing.Point(30, 25)
        Me.btn_select_group.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btn_select_group.Name = "btn_select_group"
        Me.btn_select_group.Size = New System.Drawing.Size(34, 28)
        Me.btn_select_group.TabIndex = 3
        Me.btn_select_group.Text = "..."
        Me.btn_select_group.UseVisualStyleBackColor = True
        '
        'txtGroupName
        '
        Me.txtGroupName.Enabled = False
        Me.txtGroupName.Location = New System.Drawing.Point(72, 26)
        Me.txtGroupName.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtGroupName.Name = "txtGroupName"
        Me.txtGroupName.Size = New System.Drawing.Size(191, 29)
        Me.txtGroupName.TabIndex = 1
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ChboxAnbarManager)
        Me.GroupBox2.Controls.Add(Me.ChBoxAccountingManager)
        Me.GroupBox2.Controls.Add(Me.ChBoxSalesManager)
        Me.GroupBox2.Enabled = False
        Me.GroupBox2.Location = New System.Drawing.Point(5, 73)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox2.Size = New System.Drawing.Size(293, 153)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "انتخاب گروه ویژه"
        '
        'ChboxAnbarManager
        '
        Me.ChboxAnbarManager.AutoSize = True
        Me.ChboxAnbarManager.Location = New System.Drawing.Point(210, 99)
        Me.ChboxAnbarManager.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.ChboxAnbarManager.Name = "ChboxAnbarManager"
        Me.ChboxAnbarManager.Size = New System.Drawing.Size(68, 25)
        Me.ChboxAnbarManager.TabIndex = 2
        Me.ChboxAnbarManager.Text = "مدیر IT"
        Me.ChboxAnbarManager.UseVisualStyleBackColor = True
        '
        'ChBoxAccountingManager
        '
        Me.ChBoxAccountingManager.AutoSize = True
        Me.ChBoxAccountingManager.Location = New System.Drawing.Point(173, 68)
        Me.ChBoxAccountingManager.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.ChBoxAccountingManager.Name = "ChBoxAccountingManager"
        Me.ChBoxAccountingManager.Size = New System.Drawing.Size(105, 25)
        Me.ChBoxAccountingManager.TabIndex = 1
        Me.ChBoxAccountingManager.Text = "مدیر حسابداری"
        Me.ChBoxAccountingManager.UseVisualStyleBackColor = True
        '
        'ChBoxSalesManager
        '
        Me.ChBoxSalesManager.AutoSize = True
        Me.ChBoxSalesManager.Location = New System.Drawing.Point(191, 37)
        Me.ChBoxSalesManager.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.ChBoxSalesManager.Name = "ChBoxSalesManager"
        Me.ChBoxSalesManager.Size = New System.Drawing.Size(87, 25)
        Me.ChBoxSalesManager.TabIndex = 0
        Me.ChBoxSalesManager.Text = "مدیر فروش"
        Me.ChBoxSalesManager.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.BtnSelectPermission)
        Me.GroupBox3.Location = New System.Drawing.Point(5, 232)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.GroupBox3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox3.Size = New System.Drawing.Size(293, 91)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "انتخاب حق دسترسی ها"
        '
        'BtnSelectPermission
        '
        Me.BtnSelectPermission.Location = New System.Drawing.Point(30, 37)
        Me.BtnSelectPermission.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.BtnSelectPermission.Name = "BtnSelectPermission"
        Me.BtnSelectPermission.Size = New System.Drawing.Size(232, 31)
        Me.BtnSelectPermission.TabIndex = 0
        Me.BtnSelectPermission.Text = "انتخاب"
        Me.BtnSelectPermission.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.btnExit)
        Me.GroupBox4.Controls.Add(Me.btnNew)
        Me.GroupBox4.Controls.Add(Me.btnUpdate)
        Me.GroupBox4.Controls.Add(Me.btnSave)
        Me.GroupBox4.Controls.Add(Me.btnDelete)
        Me.GroupBox4.Location = New System.Drawing.Point(5, 328)
        Me.GroupBox4.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.GroupBox4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox4.Size = New System.Drawing.Size(293, 88)
        Me.GroupBox4.TabIndex = 3
        Me.GroupBox4.TabStop = False
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(5, 51)
        Me.btnExit.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(135, 31)
        Me.btnExit.TabIndex = 4
        Me.btnExit.Text = "خروج"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'btnNew
        '
        Me.btnNew.Location = New System.Drawing.Point(196, 17)
        Me.btnNew.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(92, 30)
        Me.btnNew.TabIndex = 3
        Me.btnNew.Text = "جدید"
        Me.btnNew.UseVisualStyleBackColor = True
        '
        'btnUpdate
        '
        Me.btnUpdate.Location = New System.Drawing.Point(98, 17)
        Me.btnUpdate.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(93, 30)
        Me.btnUpdate.TabIndex = 2
        Me.btnUpdate.Text = "ویرایش"
        Me.btnUpdate.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(5, 17)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(89, 30)
        Me.btnSave.TabIndex = 1
        Me.btnSave.Text = "ذخیره"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(145, 51)
        Me.btnDelete.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(143, 31)
        Me.btnDelete.TabIndex = 0
        Me.btnDelete.Text = "حذف"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'Frm_DefineUserGroup
        '
        Me.AcceptButton = Me.btnSave
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.ClientSize = New System.Drawing.Size(302, 426)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.Name = "Frm_DefineUserGroup"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "حق دسترسی"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtGroupName As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btn_select_group As System.Windows.Forms.Button
    Friend WithEvents ChboxAnbarManager As System.Windows.Forms.CheckBox
    Friend WithEvents ChBoxAccountingManager As System.Windows.Forms.CheckBox
    Friend WithEvents ChBoxSalesManager As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnSelectPermission As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
End Class
