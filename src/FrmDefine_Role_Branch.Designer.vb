<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDefine_Role_Branch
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
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmDefine_Role_Branch))
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.lblMsgNoRowEdit = New System.Windows.Forms.Label()
        Me.lblMsgDeleteOneGroup = New System.Windows.Forms.Label()
        Me.lblMsgCanNotDeleteBranch = New System.Windows.Forms.Label()
        Me.lblMsgNoRow = New System.Windows.Forms.Label()
        Me.lblMsgDeleteBranch = New System.Windows.Forms.Label()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.Cln_NamBranch = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_NamPeriod = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_IdBranch = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_IdPeriod = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.DGV2 = New System.Windows.Forms.DataGridView()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cmddel = New System.Windows.Forms.Button()
        Me.cmdadd = New System.Windows.Forms.Button()
        Me.cmdedit = New System.Windows.Forms.Button()
        Me.BtnDelOneGroup = New System.Windows.Forms.Button()
        Me.StatusStrip2 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel9 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel10 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel11 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel12 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel13 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel14 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel23 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Cln_NamGroup = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_IdOneGroup = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox8.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DGV2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.StatusStrip2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox8
        '
        Me.GroupBox8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox8.Controls.Add(Me.lblMsgNoRowEdit)
        Me.GroupBox8.Controls.Add(Me.lblMsgDeleteOneGroup)
        Me.GroupBox8.Controls.Add(Me.lblMsgCanNotDeleteBranch)
        Me.GroupBox8.Controls.Add(Me.lblMsgNoRow)
        Me.GroupBox8.Controls.Add(Me.lblMsgDeleteBranch)
        Me.GroupBox8.Controls.Add(Me.DGV)
        Me.GroupBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBox8.Location = New System.Drawing.Point(305, 90)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox8.Size = New System.Drawing.Size(299, 380)
        Me.GroupBox8.TabIndex = 29
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "شعب"
        '
        'lblMsgNoRowEdit
        '
        Me.lblMsgNoRowEdit.AutoSize = True
        Me.lblMsgNoRowEdit.Location = New System.Drawing.Point(102, 239)
        Me.lblMsgNoRowEdit.Name = "lblMsgNoRowEdit"
        Me.lblMsgNoRowEdit.Size = New System.Drawing.Size(118, 15)
        Me.lblMsgNoRowEdit.TabIndex = 38
        Me.lblMsgNoRowEdit.Text = "ريزيک بو چاکردن  نيه "
        Me.lblMsgNoRowEdit.Visible = False
        '
        'lblMsgDeleteOneGroup
        '
        Me.lblMsgDeleteOneGroup.AutoSize = True
        Me.lblMsgDeleteOneGroup.Location = New System.Drawing.Point(16, 204)
        Me.lblMsgDeleteOneGroup.Name = "lblMsgDeleteOneGroup"
        Me.lblMsgDeleteOneGroup.Size = New System.Drawing.Size(207, 15)
        Me.lblMsgDeleteOneGroup.TabIndex = 37
        Me.lblMsgDeleteOneGroup.Text = "به ریز بو سرینه وه ی ئه م په گه دلنیان؟"
        Me.lblMsgDeleteOneGroup.Visible = False
        '
        'lblMsgCanNotDeleteBranch
        '
        Me.lblMsgCanNotDeleteBranch.AutoSize = True
        Me.lblMsgCanNotDeleteBranch.Location = New System.Drawing.Point(102, 171)
        Me.lblMsgCanNotDeleteBranch.Name = "lblMsgCanNotDeleteBranch"
        Me.lblMsgCanNotDeleteBranch.Size = New System.Drawing.Size(141, 15)
        Me.lblMsgCanNotDeleteBranch.TabIndex = 36
        Me.lblMsgCanNotDeleteBranch.Text = "به ریز ئه م لقه ناسریته وه "
        Me.lblMsgCanNotDeleteBranch.Visible = False
        '
        'lblMsgNoRow
        '
        Me.lblMsgNoRow.AutoSize = True
        Me.lblMsgNoRow.Location = New System.Drawing.Point(117, 139)
        Me.lblMsgNoRow.Name = "lblMsgNoRow"
        Me.lblMsgNoRow.Size = New System.Drawing.Size(121, 15)
        Me.lblMsgNoRow.TabIndex = 35
        Me.lblMsgNoRow.Text = "ریزیک بو سرینه وه نیه "
        Me.lblMsgNoRow.Visible = False
        '
        'lblMsgDeleteBranch
        '
        Me.lblMsgDeleteBranch.AutoSize = True
        Me.lblMsgDeleteBranch.Location = New System.Drawing.Point(50, 109)
        Me.lblMsgDeleteBranch.Name = "lblMsgDeleteBranch"
        Me.lblMsgDeleteBranch.Size = New System.Drawing.Size(196, 15)
        Me.lblMsgDeleteBranch.TabIndex = 34
        Me.lblMsgDeleteBranch.Text = "به ريز بو سرینه وه ی ئه م لقه دلنیان؟"
        Me.lblMsgDeleteBranch.Visible = False
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_NamBranch, Me.Cln_NamPeriod, Me.Cln_IdBranch, Me.Cln_IdPeriod})
        Me.DGV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV.Location = New System.Drawing.Point(3, 17)
        Me.DGV.MultiSelect = False
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        Me.DGV.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DGV.Size = New System.Drawing.Size(293, 360)
        Me.DGV.TabIndex = 27
        '
        'Cln_NamBranch
        '
        Me.Cln_NamBranch.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Cln_NamBranch.DataPropertyName = "NamBranch"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Cln_NamBranch.DefaultCellStyle = DataGridViewCellStyle14
        Me.Cln_NamBranch.HeaderText = "نام شعبه"
        Me.Cln_NamBranch.Name = "Cln_NamBranch"
        Me.Cln_NamBranch.ReadOnly = True
        '
        'Cln_NamPeriod
        '
        Me.Cln_NamPeriod.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Cln_NamPeriod.DataPropertyName = "NamPeriod"
        Me.Cln_NamPeriod.HeaderText = "سال مالی"
        Me.Cln_NamPeriod.Name = "Cln_NamPeriod"
        Me.Cln_NamPeriod.ReadOnly = True
        '
        'Cln_IdBranch
        '
        Me.Cln_IdBranch.DataPropertyName = "IdBranch"
        Me.Cln_IdBranch.HeaderText = "IdBranch"
        Me.Cln_IdBranch.Name = "Cln_IdBranch"
        Me.Cln_IdBranch.ReadOnly = True
        Me.Cln_IdBranch.Visible = False
        '
        'Cln_IdPeriod
        '
        Me.Cln_IdPeriod.DataPropertyName = "IdPeriod"
        Me.Cln_IdPeriod.HeaderText = "IdPeriod"
        Me.Cln_IdPeriod.Name = "Cln_IdPeriod"
        Me.Cln_IdPeriod.ReadOnly = True
        Me.Cln_IdPeriod.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.DGV2)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 90)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox1.Size = New System.Drawing.Size(293, 380)
        Me.GroupBox1.TabIndex = 30
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "نقش"
        '
        'DGV2
        '
        Me.DGV2.AllowUserToAddRows = False
        Me.DGV2.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_NamGroup, Me.Cln_IdOneGroup})
        Me.DGV2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV2.Location = New System.Drawing.Point(3, 17)
        Me.DGV2.MultiSelect = False
        Me.DGV2.Name = "DGV2"
        Me.DGV2.ReadOnly = True
        Me.DGV2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DGV2.Size = New System.Drawing.Size(287, 360)
        Me.DGV2.TabIndex = 27
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.cmddel)
        Me.GroupBox2.Controls.Add(Me.cmdadd)
        Me.GroupBox2.Controls.Add(Me.cmdedit)
        Me.GroupBox2.Controls.Add(Me.BtnDelOneGroup)
        Me.GroupBox2.Location = New System.Drawing.Point(53, 8)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox2.Size = New System.Drawing.Size(551, 80)
        Me.GroupBox2.TabIndex = 31
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "عملیات"
        '
        'cmddel
        '
        Me.cmddel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmddel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmddel.Location = New System.Drawing.Point(237, 29)
        Me.cmddel.Name = "cmddel"
        Me.cmddel.Size = New System.Drawing.Size(99, 30)
        Me.cmddel.TabIndex = 38
        Me.cmddel.Text = "حذف شعب"
        Me.cmddel.UseVisualStyleBackColor = True
        '
        'cmdadd
        '
        Me.cmdadd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdadd.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdadd.Location = New System.Drawing.Point(445, 29)
        Me.cmdadd.Name = "cmdadd"
        Me.cmdadd.Size = New System.Drawing.Size(99, 30)
        Me.cmdadd.TabIndex = 37
        Me.cmdadd.Text = "جدید"
        Me.cmdadd.UseVisualStyleBackColor = True
        '
        'cmdedit
        '
        Me.cmdedit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdedit.Location = New System.Drawing.Point(341, 29)
        Me.cmdedit.Name = "cmdedit"
        Me.cmdedit.Size = New System.Drawing.Size(99, 30)
        Me.cmdedit.TabIndex = 39
        Me.cmdedit.Text = "ویرایش"
        Me.cmdedit.UseVisualStyleBackColor = True
        '
        'BtnDelOneGroup
        '
        Me.BtnDelOneGroup.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnDelOneGroup.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnDelOneGroup.Location = New System.Drawing.Point(97, 29)
        Me.BtnDelOneGroup.Name = "BtnDelOneGroup"
        Me.BtnDelOneGroup.Size = New System.Drawing.Size(134, 30)
        Me.BtnDelOneGroup.TabIndex = 40
        Me.BtnDelOneGroup.Text = "حذف نقش"
        Me.BtnDelOneGroup.UseVisualStyleBackColor = True
        '
        'StatusStrip2
        '
        Me.StatusStrip2.BackColor = System.Drawing.Color.Transparent
        Me.StatusStrip2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        Me.StatusStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel9, Me.ToolStripStatusLabel10, Me.ToolStripStatusLabel11, Me.ToolStripStatusLabel12, Me.ToolStripStatusLabel13, Me.ToolStripStatusLabel14, Me.ToolStripStatusLabel23})
        Me.StatusStrip2.Location = New System.Drawing.Point(0, 478)
        Me.StatusStrip2.Name = "StatusStrip2"
        Me.StatusStrip2.Padding = New System.Windows.Forms.Padding(11, 0, 1, 0)
        Me.StatusStrip2.RenderMode = System.Windows.Forms.ToolStripRenderMode.ManagerRenderMode
        Me.StatusStrip2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StatusStrip2.Size = New System.Drawing.Size(611, 22)
        Me.StatusStrip2.SizingGrip = False
        Me.StatusStrip2.TabIndex = 39
        '
        'ToolStripStatusLabel9
        '
        Me.ToolStripStatusLabel9.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel9.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        Me.ToolStripStatusLabel9.Name = "ToolStripStatusLabel9"
        Me.ToolStripStatusLabel9.Size = New System.Drawing.Size(79, 17)
        Me.ToolStripStatusLabel9.Text = "F1 راهنمایی"
        '
        'ToolStripStatusLabel10
        '
        Me.ToolStripStatusLabel10.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel10.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        Me.ToolStripStatusLabel10.Name = "ToolStripStatusLabel10"
        Me.ToolStripStatusLabel10.Size = New System.Drawing.Size(54, 17)
        Me.ToolStripStatusLabel10.Text = "F2 جدید"
        '
        'ToolStripStatusLabel11
        '
        Me.ToolStripStatusLabel11.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel11.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        Me.ToolStripStatusLabel11.Name = "ToolStripStatusLabel11"
        Me.ToolStripStatusLabel11.Size = New System.Drawing.Size(66, 17)
        Me.ToolStripStatusLabel11.Text = "F3 ویرایش"
        '
        'ToolStripStatusLabel12
        '
        Me.ToolStripStatusLabel12.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel12.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        Me.ToolStripStatusLabel12.Name = "ToolStripStatusLabel12"
        Me.ToolStripStatusLabel12.Size = New System.Drawing.Size(83, 17)
        Me.ToolStripStatusLabel12.Text = "F4 حذف شعب"
        '
        'ToolStripStatusLabel13
        '
        Me.ToolStripStatusLabel13.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel13.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        Me.ToolStripStatusLabel13.Name = "ToolStripStatusLabel13"
        Me.ToolStripStatusLabel13.Size = New System.Drawing.Size(80, 17)
        Me.ToolStripStatusLabel13.Text = "F5 بازخوانی" & ChrW(&H200C)
        '
        'ToolStripStatusLabel14
        '
        Me.ToolStripStatusLabel14.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel14.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        Me.ToolStripStatusLabel14.Name = "ToolStripStatusLabel14"
        Me.ToolStripStatusLabel14.Size = New System.Drawing.Size(78, 17)
        Me.ToolStripStatusLabel14.Text = "F6 حذف نقش"
        '
        'ToolStripStatusLabel23
        '
        Me.ToolStripStatusLabel23.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel23.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        Me.ToolStripStatusLabel23.Name = "ToolStripStatusLabel23"
        Me.ToolStripStatusLabel23.Size = New System.Drawing.Size(69, 17)
        Me.ToolStripStatusLabel23.Text = "ESC خروج"
        '
        'Cln_NamGroup
        '
        Me.Cln_NamGroup.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Cln_NamGroup.DataPropertyName = "NamGroup"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Cln_NamGroup.DefaultCellStyle = DataGridViewCellStyle2
        Me.Cln_NamGroup.HeaderText = "نام نقش"
        Me.Cln_NamGroup.Name = "Cln_NamGroup"
        Me.Cln_NamGroup.ReadOnly = True
        '
        'Cln_IdOneGroup
        '
        Me.Cln_IdOneGroup.DataPropertyName = "IdOneGroup"
        Me.Cln_IdOneGroup.HeaderText = "IdOneGroup"
        Me.Cln_IdOneGroup.Name = "Cln_IdOneGroup"
        Me.Cln_IdOneGroup.ReadOnly = True
        Me.Cln_IdOneGroup.Visible = False
        '
        'FrmDefine_Role_Branch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(611, 500)
        Me.Controls.Add(Me.StatusStrip2)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "FrmDefine_Role_Branch"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "رابطه نقش و شعب"
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.DGV2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.StatusStrip2.ResumeLayout(False)
        Me.StatusStrip2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents DGV2 As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cmddel As System.Windows.Forms.Button
    Friend WithEvents cmdadd As System.Windows.Forms.Button
    Friend WithEvents cmdedit As System.Windows.Forms.Button
    Friend WithEvents BtnDelOneGroup As System.Windows.Forms.Button
    Friend WithEvents lblMsgDeleteBranch As Label
    Friend WithEvents lblMsgNoRow As Label
    Friend WithEvents lblMsgCanNotDeleteBranch As Label
    Friend WithEvents lblMsgDeleteOneGroup As Label
    Friend WithEvents StatusStrip2 As StatusStrip
    Friend WithEvents ToolStripStatusLabel9 As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel10 As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel11 As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel12 As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel13 As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel14 As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel23 As ToolStripStatusLabel
    Friend WithEvents lblMsgNoRowEdit As Label
    Friend WithEvents Cln_IdPeriod As DataGridViewTextBoxColumn
    Friend WithEvents Cln_IdBranch As DataGridViewTextBoxColumn
    Friend WithEvents Cln_NamPeriod As DataGridViewTextBoxColumn
    Friend WithEvents Cln_NamBranch As DataGridViewTextBoxColumn
    Friend WithEvents Cln_NamGroup As DataGridViewTextBoxColumn
    Friend WithEvents Cln_IdOneGroup As DataGridViewTextBoxColumn
End Class
