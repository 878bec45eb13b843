<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmNewPeygiri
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmNewPeygiri))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.FarsiDateEndNextPeygiri = New FarsiDate.FarsiDate()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.BtnNewPeople = New System.Windows.Forms.Button()
        Me.TxtDesc = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TxtWorkInNextFollow = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TxtCurrentwork = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.FarsiDateStartNextPeygiri = New FarsiDate.FarsiDate()
        Me.FarsiDateSabt = New FarsiDate.FarsiDate()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtNam = New System.Windows.Forms.TextBox()
        Me.TxtIdName = New System.Windows.Forms.TextBox()
        Me.TxtStateNewOrAddOrEdit = New System.Windows.Forms.TextBox()
        Me.TxtIdFirstFollow = New System.Windows.Forms.TextBox()
        Me.TxtIdFollowing = New System.Windows.Forms.TextBox()
        Me.Btn_New = New System.Windows.Forms.Button()
        Me.Btn_Cancel = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(528, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 19)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "مشتری"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.FarsiDateEndNextPeygiri)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.ComboBox3)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.BtnNewPeople)
        Me.GroupBox1.Controls.Add(Me.TxtDesc)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.TxtWorkInNextFollow)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.TxtCurrentwork)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.FarsiDateStartNextPeygiri)
        Me.GroupBox1.Controls.Add(Me.FarsiDateSabt)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.ComboBox2)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.ComboBox1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.TxtNam)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.TxtIdName)
        Me.GroupBox1.Controls.Add(Me.TxtStateNewOrAddOrEdit)
        Me.GroupBox1.Controls.Add(Me.TxtIdFirstFollow)
        Me.GroupBox1.Controls.Add(Me.TxtIdFollowing)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(574, 506)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'FarsiDateEndNextPeygiri
        '
        Me.FarsiDateEndNextPeygiri.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FarsiDateEndNextPeygiri.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FarsiDateEndNextPeygiri.Location = New System.Drawing.Point(15, 259)
        Me.FarsiDateEndNextPeygiri.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FarsiDateEndNextPeygiri.Name = "FarsiDateEndNextPeygiri"
        Me.FarsiDateEndNextPeygiri.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.FarsiDateEndNextPeygiri.Size = New System.Drawing.Size(151, 29)
        Me.FarsiDateEndNextPeygiri.TabIndex = 45
        Me.FarsiDateEndNextPeygiri.ThisText = Nothing
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(197, 269)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(15, 19)
        Me.Label11.TabIndex = 44
        Me.Label11.Text = "تا"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(422, 269)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(16, 19)
        Me.Label10.TabIndex = 43
        Me.Label10.Text = "از"
        '
        'ComboBox3
        '
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Location = New System.Drawing.Point(287, 110)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ComboBox3.Size = New System.Drawing.Size(151, 27)
        Me.ComboBox3.TabIndex = 42
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(496, 110)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(73, 19)
        Me.Label9.TabIndex = 41
        Me.Label9.Text = "وضعیت پیگیری"
        '
        'BtnNewPeople
        '
        Me.BtnNewPeople.Location = New System.Drawing.Point(444, 26)
        Me.BtnNewPeople.Name = "BtnNewPeople"
        Me.BtnNewPeople.Size = New System.Drawing.Size(31, 27)
        Me.BtnNewPeople.TabIndex = 40
        Me.BtnNewPeople.Text = "+"
        Me.BtnNewPeople.UseVisualStyleBackColor = True
        '
        'TxtDesc
        '
        Me.TxtDesc.Location = New System.Drawing.Point(15, 420)
        Me.TxtDesc.Multiline = True
        Me.TxtDesc.Name = "TxtDesc"
        Me.TxtDesc.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtDesc.Size = New System.Drawing.Size(423, 39)
        Me.TxtDesc.TabIndex = 39
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(532, 420)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(37, 19)
        Me.Label8.TabIndex = 38
        Me.Label8.Text = "توضیح"
        '
        'TxtWorkInNextFollow
        '
        Me.TxtWorkInNextFollow.Location = New System.Drawing.Point(15, 318)
        Me.TxtWorkInNextFollow.Multiline = True
        Me.TxtWorkInNextFollow.Name = "TxtWorkInNextFollow"
        Me.TxtWorkInNextFollow.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtWorkInNextFollow.Size = New System.Drawing.Size(423, 96)
        Me.TxtWorkInNextFollow.TabIndex = 37
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(449, 318)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(120, 19)
        Me.Label7.TabIndex = 36
        Me.Label7.Text = "اقدام لازم در پیگیری بعدی"
        '
        'TxtCurrentwork
        '
        Me.TxtCurrentwork.Location = New System.Drawing.Point(15, 155)
        Me.TxtCurrentwork.Multiline = True
        Me.TxtCurrentwork.Name = "TxtCurrentwork"
        Me.TxtCurrentwork.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtCurrentwork.Size = New System.Drawing.Size(423, 96)
        Me.TxtCurrentwork.TabIndex = 35
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(491, 155)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(78, 19)
        Me.Label6.TabIndex = 34
        Me.Label6.Text = "اقدام انجام شده"
        '
        'FarsiDateStartNextPeygiri
        '
        Me.FarsiDateStartNextPeygiri.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FarsiDateStartNextPeygiri.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FarsiDateStartNextPeygiri.Location = New System.Drawing.Point(260, 259)
        Me.FarsiDateStartNextPeygiri.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FarsiDateStartNextPeygiri.Name = "FarsiDateStartNextPeygiri"
        Me.FarsiDateStartNextPeygiri.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.FarsiDateStartNextPeygiri.Size = New System.Drawing.Size(151, 29)
        Me.FarsiDateStartNextPeygiri.TabIndex = 33
        Me.FarsiDateStartNextPeygiri.ThisText = Nothing
        '
        'FarsiDateSabt
        '
        Me.FarsiDateSabt.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FarsiDateSabt.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FarsiDateSabt.Location = New System.Drawing.Point(15, 76)
        Me.FarsiDateSabt.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FarsiDateSabt.Name = "FarsiDateSabt"
        Me.FarsiDateSabt.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.FarsiDateSabt.Size = New System.Drawing.Size(160, 29)
        Me.FarsiDateSabt.TabIndex = 32
        Me.FarsiDateSabt.ThisText = Nothing
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(208, 76)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(51, 19)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "تاریخ ثبت"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(481, 269)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(88, 19)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "تاریخ پیگیری بعدی"
        '
        'ComboBox2
        '
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Location = New System.Drawing.Point(287, 75)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ComboBox2.Size = New System.Drawing.Size(151, 27)
        Me.ComboBox2.TabIndex = 6
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(530, 78)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(39, 19)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "اولویت"
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(15, 26)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ComboBox1.Size = New System.Drawing.Size(160, 27)
        Me.ComboBox1.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(197, 29)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(62, 19)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "نحوه پیگیری"
        '
        'TxtNam
        '
        Me.TxtNam.Location = New System.Drawing.Point(287, 26)
        Me.TxtNam.Name = "TxtNam"
        Me.TxtNam.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtNam.Size = New System.Drawing.Size(151, 27)
        Me.TxtNam.TabIndex = 1
        '
        'TxtIdName
        '
        Me.TxtIdName.Location = New System.Drawing.Point(376, 26)
        Me.TxtIdName.Name = "TxtIdName"
        Me.TxtIdName.Size = New System.Drawing.Size(35, 27)
        Me.TxtIdName.TabIndex = 2
        '
        'TxtStateNewOrAddOrEdit
        '
        Me.TxtStateNewOrAddOrEdit.Location = New System.Drawing.Point(146, 350)
        Me.TxtStateNewOrAddOrEdit.Name = "TxtStateNewOrAddOrEdit"
        Me.TxtStateNewOrAddOrEdit.Size = New System.Drawing.Size(29, 27)
        Me.TxtStateNewOrAddOrEdit.TabIndex = 46
        Me.TxtStateNewOrAddOrEdit.Visible = False
        '
        'TxtIdFirstFollow
        '
        Me.TxtIdFirstFollow.Location = New System.Drawing.Point(201, 361)
        Me.TxtIdFirstFollow.Name = "TxtIdFirstFollow"
        Me.TxtIdFirstFollow.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtIdFirstFollow.Size = New System.Drawing.Size(38, 27)
        Me.TxtIdFirstFollow.TabIndex = 47
        Me.TxtIdFirstFollow.Visible = False
        '
        'TxtIdFollowing
        '
        Me.TxtIdFollowing.Location = New System.Drawing.Point(181, 350)
        Me.TxtIdFollowing.Name = "TxtIdFollowing"
        Me.TxtIdFollowing.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtIdFollowing.Size = New System.Drawing.Size(54, 27)
        Me.TxtIdFollowing.TabIndex = 48
        Me.TxtIdFollowing.Visible = False
        '
        'Btn_New
        '
        Me.Btn_New.Location = New System.Drawing.Point(507, 527)
        Me.Btn_New.Name = "Btn_New"
        Me.Btn_New.Size = New System.Drawing.Size(79, 28)
        Me.Btn_New.TabIndex = 2
        Me.Btn_New.Text = "ثبت"
        Me.Btn_New.UseVisualStyleBackColor = True
        '
        'Btn_Cancel
        '
        Me.Btn_Cancel.Location = New System.Drawing.Point(422, 527)
        Me.Btn_Cancel.Name = "Btn_Cancel"
        Me.Btn_Cancel.Size = New System.Drawing.Size(79, 28)
        Me.Btn_Cancel.TabIndex = 3
        Me.Btn_Cancel.Text = "انصراف"
        Me.Btn_Cancel.UseVisualStyleBackColor = True
        '
        'FrmNewPeygiri
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(593, 567)
        Me.Controls.Add(Me.Btn_Cancel)
        Me.Controls.Add(Me.Btn_New)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "FrmNewPeygiri"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "پیگیری جدید"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtIdName As System.Windows.Forms.TextBox
    Friend WithEvents TxtDesc As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtWorkInNextFollow As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtCurrentwork As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents FarsiDateStartNextPeygiri As FarsiDate.FarsiDate
    Friend WithEvents FarsiDateSabt As FarsiDate.FarsiDate
    Friend WithEvents Btn_New As System.Windows.Forms.Button
    Friend WithEvents Btn_Cancel As System.Windows.Forms.Button
    Friend WithEvents BtnNewPeople As System.Windows.Forms.Button
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents FarsiDateEndNextPeygiri As FarsiDate.FarsiDate
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents TxtStateNewOrAddOrEdit As System.Windows.Forms.TextBox
    Public WithEvents TxtIdFirstFollow As System.Windows.Forms.TextBox
    Public WithEvents TxtIdFollowing As System.Windows.Forms.TextBox
    Public WithEvents TxtNam As System.Windows.Forms.TextBox
End Class
