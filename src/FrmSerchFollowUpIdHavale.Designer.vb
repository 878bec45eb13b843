<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSerchFollowUpIdHavale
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
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmSerchFollowUpIdHavale))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TxtFollowupId = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BtnShow = New System.Windows.Forms.Button()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.Cln_Id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_typeName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_NameBank = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_FollowUpIdHavale = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_IdBankHavaleh = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Type = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TxtFollowupId)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Location = New System.Drawing.Point(5, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox1.Size = New System.Drawing.Size(485, 73)
        Me.GroupBox1.TabIndex = 7
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "جست و جو بر اساس شماره پیگیری"
        '
        'TxtFollowupId
        '
        Me.TxtFollowupId.BackColor = System.Drawing.SystemColors.Window
        Me.TxtFollowupId.Location = New System.Drawing.Point(27, 32)
        Me.TxtFollowupId.MaxLength = 20
        Me.TxtFollowupId.Name = "TxtFollowupId"
        Me.TxtFollowupId.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtFollowupId.ShortcutsEnabled = False
        Me.TxtFollowupId.Size = New System.Drawing.Size(348, 29)
        Me.TxtFollowupId.TabIndex = 10
        Me.TxtFollowupId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(381, 35)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(75, 21)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "شماره پیگیری"
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.BtnShow)
        Me.GroupBox3.Controls.Add(Me.DGV)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 77)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox3.Size = New System.Drawing.Size(485, 437)
        Me.GroupBox3.TabIndex = 76
        Me.GroupBox3.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.LavenderBlush
        Me.Label1.ForeColor = System.Drawing.Color.DarkRed
        Me.Label1.Location = New System.Drawing.Point(218, 407)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(127, 21)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "دابل کلیک = نمایش سند"
        '
        'BtnShow
        '
        Me.BtnShow.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnShow.Location = New System.Drawing.Point(383, 403)
        Me.BtnShow.Name = "BtnShow"
        Me.BtnShow.Size = New System.Drawing.Size(98, 30)
        Me.BtnShow.TabIndex = 1
        Me.BtnShow.Text = "نمایش سند"
        Me.BtnShow.UseVisualStyleBackColor = True
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle34.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle34.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        DataGridViewCellStyle34.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle34.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle34.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle34.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle34
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_Id, Me.Cln_typeName, Me.Cln_NameBank, Me.Cln_FollowUpIdHavale, Me.Cln_IdBankHavaleh, Me.Cln_Type})
        Me.DGV.Location = New System.Drawing.Point(5, 19)
        Me.DGV.MultiSelect = False
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        Me.DGV.Size = New System.Drawing.Size(475, 381)
        Me.DGV.TabIndex = 0
        '
        'Cln_Id
        '
        Me.Cln_Id.DataPropertyName = "Id"
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle35.NullValue = "0"
        Me.Cln_Id.DefaultCellStyle = DataGridViewCellStyle35
        Me.Cln_Id.HeaderText = "سند"
        Me.Cln_Id.Name = "Cln_Id"
        Me.Cln_Id.ReadOnly = True
        Me.Cln_Id.Width = 60
        '
        'Cln_typeName
        '
        Me.Cln_typeName.DataPropertyName = "typeName"
        Me.Cln_typeName.HeaderText = "نوع سند "
        Me.Cln_typeName.Name = "Cln_typeName"
        Me.Cln_typeName.ReadOnly = True
        Me.Cln_typeName.Width = 133
        '
        'Cln_NameBank
        '
        Me.Cln_NameBank.DataPropertyName = "NameBank"
        DataGridViewCellStyle36.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Cln_NameBank.DefaultCellStyle = DataGridViewCellStyle36
        Me.Cln_NameBank.HeaderText = "نام بانک"
        Me.Cln_NameBank.Name = "Cln_NameBank"
        Me.Cln_NameBank.ReadOnly = True
        Me.Cln_NameBank.Width = 117
        '
        'Cln_FollowUpIdHavale
        '
        Me.Cln_FollowUpIdHavale.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Cln_FollowUpIdHavale.DataPropertyName = "FollowUpIdHavale"
        DataGridViewCellStyle37.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Cln_FollowUpIdHavale.DefaultCellStyle = DataGridViewCellStyle37
        Me.Cln_FollowUpIdHavale.FillWeight = 189.4737!
        Me.Cln_FollowUpIdHavale.HeaderText = "کد پیگیری "
        Me.Cln_FollowUpIdHavale.Name = "Cln_FollowUpIdHavale"
        Me.Cln_FollowUpIdHavale.ReadOnly = True
        '
        'Cln_IdBankHavaleh
        '
        Me.Cln_IdBankHavaleh.DataPropertyName = "IdBankHavaleh"
        Me.Cln_IdBankHavaleh.HeaderText = "کد بانک"
        Me.Cln_IdBankHavaleh.Name = "Cln_IdBankHavaleh"
        Me.Cln_IdBankHavaleh.ReadOnly = True
        Me.Cln_IdBankHavaleh.Visible = False
        Me.Cln_IdBankHavaleh.Width = 60
        '
        'Cln_Type
        '
        Me.Cln_Type.DataPropertyName = "TypeP"
        Me.Cln_Type.HeaderText = "Type"
        Me.Cln_Type.Name = "cln_Type"
        Me.Cln_Type.ReadOnly = True
        Me.Cln_Type.Visible = False
        '
        'FrmSerchFollowUpIdHavale
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(494, 521)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.Name = "FrmSerchFollowUpIdHavale"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "جستجو سند بر اساس شماره پیگیری"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TxtFollowupId As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents BtnShow As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Cln_Id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_typeName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_NameBank As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_FollowUpIdHavale As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_IdBankHavaleh As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Type As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
