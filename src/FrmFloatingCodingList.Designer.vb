<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmFloatingCodingList
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmFloatingCodingList))
        Me.GBox = New System.Windows.Forms.GroupBox()
        Me.CmbTwo = New System.Windows.Forms.ComboBox()
        Me.ChkTwo = New System.Windows.Forms.CheckBox()
        Me.ChkOne = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextSearch = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.Cln_Id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_NameOne = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_NameTwo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_TafsilCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_TafsilName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_IdOne = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_IdTwo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TxtIdOne = New System.Windows.Forms.TextBox()
        Me.TxtRefrence = New System.Windows.Forms.TextBox()
        Me.BtnSelect = New System.Windows.Forms.Button()
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.CmbOne = New System.Windows.Forms.ComboBox()
        Me.GBox.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GBox
        '
        Me.GBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GBox.Controls.Add(Me.CmbOne)
        Me.GBox.Controls.Add(Me.CmbTwo)
        Me.GBox.Controls.Add(Me.ChkTwo)
        Me.GBox.Controls.Add(Me.ChkOne)
        Me.GBox.Controls.Add(Me.Label1)
        Me.GBox.Controls.Add(Me.TextSearch)
        Me.GBox.Location = New System.Drawing.Point(12, 1)
        Me.GBox.Name = "GBox"
        Me.GBox.Size = New System.Drawing.Size(579, 98)
        Me.GBox.TabIndex = 0
        Me.GBox.TabStop = False
        '
        'CmbTwo
        '
        Me.CmbTwo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmbTwo.Enabled = False
        Me.CmbTwo.FormattingEnabled = True
        Me.CmbTwo.Location = New System.Drawing.Point(39, 26)
        Me.CmbTwo.Name = "CmbTwo"
        Me.CmbTwo.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmbTwo.Size = New System.Drawing.Size(135, 29)
        Me.CmbTwo.TabIndex = 5
        '
        'ChkTwo
        '
        Me.ChkTwo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkTwo.AutoSize = True
        Me.ChkTwo.Location = New System.Drawing.Point(189, 28)
        Me.ChkTwo.Name = "ChkTwo"
        Me.ChkTwo.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkTwo.Size = New System.Drawing.Size(93, 25)
        Me.ChkTwo.TabIndex = 3
        Me.ChkTwo.Text = "شناور سطح ۲"
        Me.ChkTwo.UseVisualStyleBackColor = True
        '
        'ChkOne
        '
        Me.ChkOne.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkOne.AutoSize = True
        Me.ChkOne.Location = New System.Drawing.Point(465, 28)
        Me.ChkOne.Name = "ChkOne"
        Me.ChkOne.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkOne.Size = New System.Drawing.Size(91, 25)
        Me.ChkOne.TabIndex = 2
        Me.ChkOne.Text = "شناور سطح ۱"
        Me.ChkOne.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(512, 64)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(44, 21)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "جستجو"
        '
        'TextSearch
        '
        Me.TextSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextSearch.Location = New System.Drawing.Point(39, 61)
        Me.TextSearch.Name = "TextSearch"
        Me.TextSearch.Size = New System.Drawing.Size(420, 29)
        Me.TextSearch.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.DGV1)
        Me.GroupBox1.Controls.Add(Me.TxtIdOne)
        Me.GroupBox1.Controls.Add(Me.TxtRefrence)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 105)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(579, 483)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'DGV1
        '
        Me.DGV1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_Id, Me.Cln_NameOne, Me.Cln_NameTwo, Me.Cln_TafsilCode, Me.Cln_TafsilName, Me.Cln_IdOne, Me.Cln_IdTwo})
        Me.DGV1.Location = New System.Drawing.Point(6, 21)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DGV1.Size = New System.Drawing.Size(567, 456)
        Me.DGV1.TabIndex = 0
        '
        'Cln_Id
        '
        Me.Cln_Id.DataPropertyName = "Id"
        Me.Cln_Id.HeaderText = "Id"
        Me.Cln_Id.Name = "Cln_Id"
        Me.Cln_Id.Visible = False
        '
        'Cln_NameOne
        '
        Me.Cln_NameOne.DataPropertyName = "NameOne"
        Me.Cln_NameOne.HeaderText = "شناور سطح ۱"
        Me.Cln_NameOne.Name = "Cln_NameOne"
        Me.Cln_NameOne.Width = 120
        '
        'Cln_NameTwo
        '
        Me.Cln_NameTwo.DataPropertyName = "NameTwo"
        Me.Cln_NameTwo.HeaderText = "شناور سطح ۲"
        Me.Cln_NameTwo.Name = "Cln_NameTwo"
        Me.Cln_NameTwo.Width = 120
        '
        'Cln_TafsilCode
        '
        Me.Cln_TafsilCode.DataPropertyName = "Refrence"
        Me.Cln_TafsilCode.HeaderText = "کدینگ"
        Me.Cln_TafsilCode.Name = "Cln_TafsilCode"
        Me.Cln_TafsilCode.Width = 120
        '
        'Cln_TafsilName
        '
        Me.Cln_TafsilName.DataPropertyName = "Name"
        Me.Cln_TafsilName.HeaderText = "تفصیل"
        Me.Cln_TafsilName.Name = "Cln_TafsilName"
        Me.Cln_TafsilName.Width = 164
        '
        'Cln_IdOne
        '
        Me.Cln_IdOne.DataPropertyName = "IdOne"
        Me.Cln_IdOne.HeaderText = "IdOne"
        Me.Cln_IdOne.Name = "Cln_IdOne"
        Me.Cln_IdOne.Visible = False
        '
        'Cln_IdTwo
        '
        Me.Cln_IdTwo.DataPropertyName = "IdTwo"
        Me.Cln_IdTwo.HeaderText = "IdTwo"
        Me.Cln_IdTwo.Name = "Cln_IdTwo"
        Me.Cln_IdTwo.Visible = False
        '
        'TxtIdOne
        '
        Me.TxtIdOne.Location = New System.Drawing.Point(173, 173)
        Me.TxtIdOne.Name = "TxtIdOne"
        Me.TxtIdOne.Size = New System.Drawing.Size(100, 29)
        Me.TxtIdOne.TabIndex = 1
        Me.TxtIdOne.Visible = False
        '
        'TxtRefrence
        '
        Me.TxtRefrence.Location = New System.Drawing.Point(210, 173)
        Me.TxtRefrence.Name = "TxtRefrence"
        Me.TxtRefrence.Size = New System.Drawing.Size(100, 29)
        Me.TxtRefrence.TabIndex = 2
        Me.TxtRefrence.Visible = False
        '
        'BtnSelect
        '
        Me.BtnSelect.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSelect.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSelect.Location = New System.Drawing.Point(512, 594)
        Me.BtnSelect.Name = "BtnSelect"
        Me.BtnSelect.Size = New System.Drawing.Size(85, 30)
        Me.BtnSelect.TabIndex = 15
        Me.BtnSelect.Text = "انتخاب"
        Me.BtnSelect.UseVisualStyleBackColor = True
        '
        'BtnCancel
        '
        Me.BtnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnCancel.Location = New System.Drawing.Point(421, 595)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(85, 30)
        Me.BtnCancel.TabIndex = 16
        Me.BtnCancel.Text = "لغو"
        Me.BtnCancel.UseVisualStyleBackColor = True
        '
        'CmbOne
        '
        Me.CmbOne.FormattingEnabled = True
        Me.CmbOne.Location = New System.Drawing.Point(301, 24)
        Me.CmbOne.Name = "CmbOne"
        Me.CmbOne.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmbOne.Size = New System.Drawing.Size(158, 29)
        Me.CmbOne.TabIndex = 6
        '
        'FrmFloatingCodingList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(603, 633)
        Me.Controls.Add(Me.BtnCancel)
        Me.Controls.Add(Me.BtnSelect)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GBox)
        Me.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "FrmFloatingCodingList"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " انتخاب کدینگ های شناور"
        Me.GBox.ResumeLayout(False)
        Me.GBox.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GBox As GroupBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents BtnSelect As Button
    Friend WithEvents BtnCancel As Button
    Friend WithEvents DGV1 As DataGridView
    Friend WithEvents CmbTwo As ComboBox
    Friend WithEvents ChkTwo As CheckBox
    Friend WithEvents Label1 As Label
    Friend WithEvents TextSearch As TextBox
    Friend WithEvents Cln_Id As DataGridViewTextBoxColumn
    Friend WithEvents Cln_NameOne As DataGridViewTextBoxColumn
    Friend WithEvents Cln_NameTwo As DataGridViewTextBoxColumn
    Friend WithEvents Cln_TafsilCode As DataGridViewTextBoxColumn
    Friend WithEvents Cln_TafsilName As DataGridViewTextBoxColumn
    Friend WithEvents Cln_IdOne As DataGridViewTextBoxColumn
    Friend WithEvents Cln_IdTwo As DataGridViewTextBoxColumn
    Public WithEvents TxtIdOne As TextBox
    Public WithEvents TxtRefrence As TextBox
    Public WithEvents ChkOne As CheckBox
    Friend WithEvents CmbOne As ComboBox
End Class
