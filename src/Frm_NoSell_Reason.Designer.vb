<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_NoSell_Reason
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_NoSell_Reason))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.DGV_NoSell_Reason = New System.Windows.Forms.DataGridView()
        Me.Cln_Reason = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Select = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Cln_IdReason = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Btn_New = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Btn_Cancel = New System.Windows.Forms.Button()
        Me.Btn_Edit = New System.Windows.Forms.Button()
        Me.Btn_ChangeState = New System.Windows.Forms.Button()
        Me.Btn_Save = New System.Windows.Forms.Button()
        Me.TxtBox_NosellReasonName = New System.Windows.Forms.TextBox()
        Me.TxtBox_NosellId = New System.Windows.Forms.TextBox()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel6 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolFac = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolConvert = New System.Windows.Forms.ToolStripStatusLabel()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DGV_NoSell_Reason, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.DGV_NoSell_Reason)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 97)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(452, 452)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'DGV_NoSell_Reason
        '
        Me.DGV_NoSell_Reason.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV_NoSell_Reason.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV_NoSell_Reason.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_Reason, Me.Cln_Select, Me.Cln_IdReason})
        Me.DGV_NoSell_Reason.Location = New System.Drawing.Point(6, 29)
        Me.DGV_NoSell_Reason.Name = "DGV_NoSell_Reason"
        Me.DGV_NoSell_Reason.ReadOnly = True
        Me.DGV_NoSell_Reason.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DGV_NoSell_Reason.Size = New System.Drawing.Size(422, 408)
        Me.DGV_NoSell_Reason.TabIndex = 0
        '
        'Cln_Reason
        '
        Me.Cln_Reason.DataPropertyName = "reason"
        Me.Cln_Reason.HeaderText = "دلایل عدم فروش "
        Me.Cln_Reason.Name = "Cln_Reason"
        Me.Cln_Reason.ReadOnly = True
        Me.Cln_Reason.Width = 295
        '
        'Cln_Select
        '
        Me.Cln_Select.DataPropertyName = "Active"
        Me.Cln_Select.HeaderText = "فعال"
        Me.Cln_Select.Name = "Cln_Select"
        Me.Cln_Select.ReadOnly = True
        Me.Cln_Select.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Cln_Select.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Cln_Select.Width = 82
        '
        'Cln_IdReason
        '
        Me.Cln_IdReason.DataPropertyName = "Id"
        Me.Cln_IdReason.HeaderText = "Cln_IdReason"
        Me.Cln_IdReason.Name = "Cln_IdReason"
        Me.Cln_IdReason.ReadOnly = True
        Me.Cln_IdReason.Visible = False
        '
        'Btn_New
        '
        Me.Btn_New.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Btn_New.Location = New System.Drawing.Point(353, 19)
        Me.Btn_New.Name = "Btn_New"
        Me.Btn_New.Size = New System.Drawing.Size(75, 30)
        Me.Btn_New.TabIndex = 1
        Me.Btn_New.Text = "جدید"
        Me.Btn_New.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Btn_Cancel)
        Me.GroupBox2.Controls.Add(Me.Btn_Edit)
        Me.GroupBox2.Controls.Add(Me.Btn_ChangeState)
        Me.GroupBox2.Controls.Add(Me.Btn_Save)
        Me.GroupBox2.Controls.Add(Me.TxtBox_NosellReasonName)
        Me.GroupBox2.Controls.Add(Me.Btn_New)
        Me.GroupBox2.Controls.Add(Me.TxtBox_NosellId)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 1)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(452, 90)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        '
        'Btn_Cancel
        '
        Me.Btn_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Btn_Cancel.Location = New System.Drawing.Point(6, 19)
        Me.Btn_Cancel.Name = "Btn_Cancel"
        Me.Btn_Cancel.Size = New System.Drawing.Size(75, 30)
        Me.Btn_Cancel.TabIndex = 8
        Me.Btn_Cancel.Text = "انصراف"
        Me.Btn_Cancel.UseVisualStyleBackColor = True
        '
        'Btn_Edit
        '
        Me.Btn_Edit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Btn_Edit.Location = New System.Drawing.Point(259, 19)
        Me.Btn_Edit.Name = "Btn_Edit"
        Me.Btn_Edit.Size = New System.Drawing.Size(75, 30)
        Me.Btn_Edit.TabIndex = 7
        Me.Btn_Edit.Text = "ویرایش"
        Me.Btn_Edit.UseVisualStyleBackColor = True
        '
        'Btn_ChangeState
        '
        Me.Btn_ChangeState.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Btn_ChangeState.Location = New System.Drawing.Point(169, 19)
        Me.Btn_ChangeState.Name = "Btn_ChangeState"
        Me.Btn_ChangeState.Size = New System.Drawing.Size(75, 30)
        Me.Btn_ChangeState.TabIndex = 3
        Me.Btn_ChangeState.Text = "تغییر وضعیت"
        Me.Btn_ChangeState.UseVisualStyleBackColor = True
        '
        'Btn_Save
        '
        Me.Btn_Save.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Btn_Save.Location = New System.Drawing.Point(87, 19)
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
        Me.TxtBox_NosellReasonName.Location = New System.Drawing.Point(6, 54)
        Me.TxtBox_NosellReasonName.Name = "TxtBox_NosellReasonName"
        Me.TxtBox_NosellReasonName.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtBox_NosellReasonName.Size = New System.Drawing.Size(422, 27)
        Me.TxtBox_NosellReasonName.TabIndex = 4
        '
        'TxtBox_NosellId
        '
        Me.TxtBox_NosellId.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtBox_NosellId.Location = New System.Drawing.Point(186, 54)
        Me.TxtBox_NosellId.Name = "TxtBox_NosellId"
        Me.TxtBox_NosellId.Size = New System.Drawing.Size(58, 27)
        Me.TxtBox_NosellId.TabIndex = 5
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.Transparent
        Me.StatusStrip1.Font = New System.Drawing.Font("K Dylan Naz", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2, Me.ToolStripStatusLabel4, Me.ToolStripStatusLabel3, Me.ToolStripStatusLabel6, Me.ToolFac, Me.ToolConvert})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 549)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.ManagerRenderMode
        Me.StatusStrip1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StatusStrip1.Size = New System.Drawing.Size(476, 28)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 59
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel1.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel1.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(52, 23)
        Me.ToolStripStatusLabel1.Text = "F1 راهنما"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel2.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel2.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(53, 23)
        Me.ToolStripStatusLabel2.Text = "F2 جدید"
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel4.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel4.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(64, 23)
        Me.ToolStripStatusLabel4.Text = "F3 ویرایش"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel3.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel3.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(84, 23)
        Me.ToolStripStatusLabel3.Text = "F4 تغییر وضعیت"
        '
        'ToolStripStatusLabel6
        '
        Me.ToolStripStatusLabel6.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel6.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel6.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ToolStripStatusLabel6.Name = "ToolStripStatusLabel6"
        Me.ToolStripStatusLabel6.Size = New System.Drawing.Size(56, 23)
        Me.ToolStripStatusLabel6.Text = "F5 ذخیره"
        '
        'ToolFac
        '
        Me.ToolFac.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolFac.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolFac.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ToolFac.Name = "ToolFac"
        Me.ToolFac.Size = New System.Drawing.Size(63, 23)
        Me.ToolFac.Text = "F6 انصراف"
        '
        'ToolConvert
        '
        Me.ToolConvert.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolConvert.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolConvert.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ToolConvert.Name = "ToolConvert"
        Me.ToolConvert.Size = New System.Drawing.Size(67, 23)
        Me.ToolConvert.Text = "ESC خروج"
        '
        'Frm_NoSell_Reason
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(476, 577)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Frm_NoSell_Reason"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "دلایل عدم فروش"
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.DGV_NoSell_Reason, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents DGV_NoSell_Reason As System.Windows.Forms.DataGridView
    Friend WithEvents Btn_New As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Btn_ChangeState As System.Windows.Forms.Button
    Friend WithEvents TxtBox_NosellReasonName As System.Windows.Forms.TextBox
    Friend WithEvents TxtBox_NosellId As System.Windows.Forms.TextBox
    Friend WithEvents Btn_Save As System.Windows.Forms.Button
    Friend WithEvents Btn_Edit As System.Windows.Forms.Button
    Friend WithEvents Btn_Cancel As System.Windows.Forms.Button
    Friend WithEvents Cln_Reason As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Select As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Cln_IdReason As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel4 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel6 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolFac As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolConvert As System.Windows.Forms.ToolStripStatusLabel
End Class
