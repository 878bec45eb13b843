<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_User_Access3_New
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
        Me.TV = New System.Windows.Forms.TreeView()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chken = New System.Windows.Forms.CheckBox()
        Me.chkar = New System.Windows.Forms.CheckBox()
        Me.chkper = New System.Windows.Forms.CheckBox()
        Me.chkKu = New System.Windows.Forms.CheckBox()
        Me.btn_save = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TV
        '
        Me.TV.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TV.CheckBoxes = True
        Me.TV.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.TV.FullRowSelect = True
        Me.TV.HideSelection = False
        Me.TV.Indent = 30
        Me.TV.ItemHeight = 30
        Me.TV.Location = New System.Drawing.Point(6, 5)
        Me.TV.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TV.Name = "TV"
        Me.TV.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TV.RightToLeftLayout = True
        Me.TV.ShowNodeToolTips = True
        Me.TV.Size = New System.Drawing.Size(376, 435)
        Me.TV.TabIndex = 6
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chken)
        Me.GroupBox1.Controls.Add(Me.chkar)
        Me.GroupBox1.Controls.Add(Me.chkper)
        Me.GroupBox1.Controls.Add(Me.chkKu)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 446)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox1.Size = New System.Drawing.Size(375, 57)
        Me.GroupBox1.TabIndex = 68
        Me.GroupBox1.TabStop = False
        '
        'chken
        '
        Me.chken.AutoSize = True
        Me.chken.Location = New System.Drawing.Point(43, 26)
        Me.chken.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.chken.Name = "chken"
        Me.chken.Size = New System.Drawing.Size(77, 25)
        Me.chken.TabIndex = 0
        Me.chken.Text = "English"
        Me.chken.UseVisualStyleBackColor = True
        '
        'chkar
        '
        Me.chkar.AutoSize = True
        Me.chkar.Location = New System.Drawing.Point(125, 26)
        Me.chkar.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.chkar.Name = "chkar"
        Me.chkar.Size = New System.Drawing.Size(53, 25)
        Me.chkar.TabIndex = 0
        Me.chkar.Text = "عربی"
        Me.chkar.UseVisualStyleBackColor = True
        '
        'chkper
        '
        Me.chkper.AutoSize = True
        Me.chkper.Location = New System.Drawing.Point(206, 26)
        Me.chkper.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.chkper.Name = "chkper"
        Me.chkper.Size = New System.Drawing.Size(61, 25)
        Me.chkper.TabIndex = 0
        Me.chkper.Text = "فارسی"
        Me.chkper.UseVisualStyleBackColor = True
        '
        'chkKu
        '
        Me.chkKu.AutoSize = True
        Me.chkKu.Checked = True
        Me.chkKu.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkKu.Location = New System.Drawing.Point(288, 26)
        Me.chkKu.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.chkKu.Name = "chkKu"
        Me.chkKu.Size = New System.Drawing.Size(57, 25)
        Me.chkKu.TabIndex = 0
        Me.chkKu.Text = "کردی"
        Me.chkKu.UseVisualStyleBackColor = True
        '
        'btn_save
        '
        Me.btn_save.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_save.Enabled = False
        Me.btn_save.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btn_save.Location = New System.Drawing.Point(140, 510)
        Me.btn_save.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btn_save.Name = "btn_save"
        Me.btn_save.Size = New System.Drawing.Size(97, 27)
        Me.btn_save.TabIndex = 67
        Me.btn_save.Text = "ثبت تغییرات"
        Me.btn_save.UseVisualStyleBackColor = True
        '
        'Frm_User_Access3_New
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(387, 549)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btn_save)
        Me.Controls.Add(Me.TV)
        Me.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.Name = "Frm_User_Access3_New"
        Me.ShowIcon = False
        Me.Text = "حق دسترسی"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TV As System.Windows.Forms.TreeView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chken As System.Windows.Forms.CheckBox
    Friend WithEvents chkar As System.Windows.Forms.CheckBox
    Friend WithEvents chkper As System.Windows.Forms.CheckBox
    Friend WithEvents chkKu As System.Windows.Forms.CheckBox
    Friend WithEvents btn_save As System.Windows.Forms.Button
End Class
