<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmShowDatabaseLog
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
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmShowDatabaseLog))
        Me.CmbStatus = New System.Windows.Forms.ComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnShow = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.DgvLog = New System.Windows.Forms.DataGridView()
        Me.ClnScriptVersion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnStatus = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnErrorMessage = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TxtShowVersion = New System.Windows.Forms.TextBox()
        Me.BtnUpdate = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.DgvLog, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CmbStatus
        '
        Me.CmbStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmbStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbStatus.Location = New System.Drawing.Point(495, 28)
        Me.CmbStatus.Name = "CmbStatus"
        Me.CmbStatus.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmbStatus.Size = New System.Drawing.Size(176, 29)
        Me.CmbStatus.TabIndex = 5
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.btnShow)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.CmbStatus)
        Me.GroupBox1.Location = New System.Drawing.Point(5, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox1.Size = New System.Drawing.Size(739, 77)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "فیلتر"
        '
        'btnShow
        '
        Me.btnShow.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btnShow.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnShow.Location = New System.Drawing.Point(7, 28)
        Me.btnShow.Name = "btnShow"
        Me.btnShow.Size = New System.Drawing.Size(94, 31)
        Me.btnShow.TabIndex = 95
        Me.btnShow.Text = "نمایش "
        Me.btnShow.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(676, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(49, 21)
        Me.Label1.TabIndex = 63
        Me.Label1.Text = "وضعیت:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.DgvLog)
        Me.GroupBox2.Location = New System.Drawing.Point(5, 80)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox2.Size = New System.Drawing.Size(739, 358)
        Me.GroupBox2.TabIndex = 96
        Me.GroupBox2.TabStop = False
        '
        'DgvLog
        '
        Me.DgvLog.AllowUserToAddRows = False
        Me.DgvLog.AllowUserToDeleteRows = False
        Me.DgvLog.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvLog.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.DgvLog.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvLog.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ClnScriptVersion, Me.ClnStatus, Me.ClnErrorMessage})
        Me.DgvLog.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DgvLog.Location = New System.Drawing.Point(3, 25)
        Me.DgvLog.MultiSelect = False
        Me.DgvLog.Name = "DgvLog"
        Me.DgvLog.ReadOnly = True
        Me.DgvLog.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DgvLog.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.DgvLog.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DgvLog.Size = New System.Drawing.Size(733, 330)
        Me.DgvLog.TabIndex = 8
        '
        'ClnScriptVersion
        '
        Me.ClnScriptVersion.DataPropertyName = "ScriptVersion"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ClnScriptVersion.DefaultCellStyle = DataGridViewCellStyle7
        Me.ClnScriptVersion.HeaderText = "کد اسکریپت"
        Me.ClnScriptVersion.Name = "ClnScriptVersion"
        Me.ClnScriptVersion.ReadOnly = True
        Me.ClnScriptVersion.Width = 95
        '
        'ClnStatus
        '
        Me.ClnStatus.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ClnStatus.DataPropertyName = "Status"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.ClnStatus.DefaultCellStyle = DataGridViewCellStyle8
        Me.ClnStatus.HeaderText = "وضعیت"
        Me.ClnStatus.Name = "ClnStatus"
        Me.ClnStatus.ReadOnly = True
        Me.ClnStatus.Width = 90
        '
        'ClnErrorMessage
        '
        Me.ClnErrorMessage.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ClnErrorMessage.DataPropertyName = "ErrorMessage"
        Me.ClnErrorMessage.HeaderText = "متن خطا"
        Me.ClnErrorMessage.Name = "ClnErrorMessage"
        Me.ClnErrorMessage.ReadOnly = True
        '
        'TxtShowVersion
        '
        Me.TxtShowVersion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtShowVersion.ForeColor = System.Drawing.Color.DarkRed
        Me.TxtShowVersion.Location = New System.Drawing.Point(105, 441)
        Me.TxtShowVersion.Name = "TxtShowVersion"
        Me.TxtShowVersion.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtShowVersion.Size = New System.Drawing.Size(636, 29)
        Me.TxtShowVersion.TabIndex = 97
        '
        'BtnUpdate
        '
        Me.BtnUpdate.BackColor = System.Drawing.SystemColors.ControlLight
        Me.BtnUpdate.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnUpdate.Location = New System.Drawing.Point(5, 440)
        Me.BtnUpdate.Name = "BtnUpdate"
        Me.BtnUpdate.Size = New System.Drawing.Size(94, 31)
        Me.BtnUpdate.TabIndex = 96
        Me.BtnUpdate.Text = "بروزرسانی"
        Me.BtnUpdate.UseVisualStyleBackColor = False
        '
        'FrmShowDatabaseLog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(751, 473)
        Me.Controls.Add(Me.BtnUpdate)
        Me.Controls.Add(Me.TxtShowVersion)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "FrmShowDatabaseLog"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " گزارش لاگ‌های سیستم"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.DgvLog, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CmbStatus As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents btnShow As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents DgvLog As System.Windows.Forms.DataGridView
    Friend WithEvents ClnScriptVersion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnStatus As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnErrorMessage As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TxtShowVersion As System.Windows.Forms.TextBox
    Public WithEvents BtnUpdate As System.Windows.Forms.Button
End Class
