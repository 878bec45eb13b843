<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDefine_OlaviatCrm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmDefine_OlaviatCrm))
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Btn_Cancel = New System.Windows.Forms.Button()
        Me.Btn_Edit = New System.Windows.Forms.Button()
        Me.Btn_Save = New System.Windows.Forms.Button()
        Me.TxtBox_NosellReasonName = New System.Windows.Forms.TextBox()
        Me.Btn_New = New System.Windows.Forms.Button()
        Me.TxtBox_NosellId = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Cln_Desc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Nam = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Btn_Cancel)
        Me.GroupBox2.Controls.Add(Me.Btn_Edit)
        Me.GroupBox2.Controls.Add(Me.Btn_Save)
        Me.GroupBox2.Controls.Add(Me.TxtBox_NosellReasonName)
        Me.GroupBox2.Controls.Add(Me.Btn_New)
        Me.GroupBox2.Controls.Add(Me.TxtBox_NosellId)
        Me.GroupBox2.Location = New System.Drawing.Point(4, 2)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(334, 95)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        '
        'Btn_Cancel
        '
        Me.Btn_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Btn_Cancel.Location = New System.Drawing.Point(4, 26)
        Me.Btn_Cancel.Name = "Btn_Cancel"
        Me.Btn_Cancel.Size = New System.Drawing.Size(75, 30)
        Me.Btn_Cancel.TabIndex = 8
        Me.Btn_Cancel.Text = "انصراف"
        Me.Btn_Cancel.UseVisualStyleBackColor = True
        '
        'Btn_Edit
        '
        Me.Btn_Edit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Btn_Edit.Location = New System.Drawing.Point(166, 26)
        Me.Btn_Edit.Name = "Btn_Edit"
        Me.Btn_Edit.Size = New System.Drawing.Size(75, 30)
        Me.Btn_Edit.TabIndex = 7
        Me.Btn_Edit.Text = "ویرایش"
        Me.Btn_Edit.UseVisualStyleBackColor = True
        '
        'Btn_Save
        '
        Me.Btn_Save.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Btn_Save.Location = New System.Drawing.Point(85, 26)
        Me.Btn_Save.Name = "Btn_Save"
        Me.Btn_Save.Size = New System.Drawing.Size(75, 30)
        Me.Btn_Save.TabIndex = 6
        Me.Btn_Save.Text = "ذخیره"
        Me.Btn_Save.UseVisualStyleBackColor = True
        '
        'TxtBox_NosellReasonName
        '
        Me.TxtBox_NosellReasonName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtBox_NosellReasonName.Enabled = False
        Me.TxtBox_NosellReasonName.Location = New System.Drawing.Point(8, 61)
        Me.TxtBox_NosellReasonName.Name = "TxtBox_NosellReasonName"
        Me.TxtBox_NosellReasonName.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtBox_NosellReasonName.Size = New System.Drawing.Size(318, 27)
        Me.TxtBox_NosellReasonName.TabIndex = 4
        '
        'Btn_New
        '
        Me.Btn_New.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Btn_New.Location = New System.Drawing.Point(247, 26)
        Me.Btn_New.Name = "Btn_New"
        Me.Btn_New.Size = New System.Drawing.Size(75, 30)
        Me.Btn_New.TabIndex = 1
        Me.Btn_New.Text = "جدید"
        Me.Btn_New.UseVisualStyleBackColor = True
        '
        'TxtBox_NosellId
        '
        Me.TxtBox_NosellId.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtBox_NosellId.Location = New System.Drawing.Point(184, 61)
        Me.TxtBox_NosellId.Name = "TxtBox_NosellId"
        Me.TxtBox_NosellId.Size = New System.Drawing.Size(58, 27)
        Me.TxtBox_NosellId.TabIndex = 5
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.DataGridView1)
        Me.GroupBox1.Location = New System.Drawing.Point(4, 103)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(334, 306)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        '
        'DataGridView1
        '
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_Id, Me.Cln_Nam, Me.Cln_Desc})
        Me.DataGridView1.Location = New System.Drawing.Point(8, 17)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DataGridView1.Size = New System.Drawing.Size(314, 272)
        Me.DataGridView1.TabIndex = 0
        '
        'Cln_Desc
        '
        Me.Cln_Desc.DataPropertyName = "Desc"
        Me.Cln_Desc.HeaderText = "شرح"
        Me.Cln_Desc.Name = "Cln_Desc"
        Me.Cln_Desc.Visible = False
        '
        'Cln_Nam
        '
        Me.Cln_Nam.DataPropertyName = "Nam"
        Me.Cln_Nam.HeaderText = "نام اولویت"
        Me.Cln_Nam.Name = "Cln_Nam"
        Me.Cln_Nam.Width = 250
        '
        'Cln_Id
        '
        Me.Cln_Id.DataPropertyName = "Id"
        Me.Cln_Id.HeaderText = "id"
        Me.Cln_Id.Name = "Cln_Id"
        Me.Cln_Id.Visible = False
        '
        'FrmDefine_OlaviatCrm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(341, 421)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "FrmDefine_OlaviatCrm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "تعریف اولویت"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Btn_Cancel As System.Windows.Forms.Button
    Friend WithEvents Btn_Edit As System.Windows.Forms.Button
    Friend WithEvents Btn_Save As System.Windows.Forms.Button
    Friend WithEvents TxtBox_NosellReasonName As System.Windows.Forms.TextBox
    Friend WithEvents Btn_New As System.Windows.Forms.Button
    Friend WithEvents TxtBox_NosellId As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Cln_Id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Nam As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Desc As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
