<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ListMaliat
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ListMaliat))
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.Cln_Name = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_MinAmount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_MaxAmount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Darsad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TxtPrimEndCost = New System.Windows.Forms.TextBox()
        Me.TxtPrimBig = New System.Windows.Forms.TextBox()
        Me.TxtPrimSmall = New System.Windows.Forms.TextBox()
        Me.BtnDel = New System.Windows.Forms.Button()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnSaveThisYear = New System.Windows.Forms.Button()
        Me.GroupBox2.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.DGV)
        Me.GroupBox2.Controls.Add(Me.TxtPrimEndCost)
        Me.GroupBox2.Controls.Add(Me.TxtPrimBig)
        Me.GroupBox2.Controls.Add(Me.TxtPrimSmall)
        Me.GroupBox2.Location = New System.Drawing.Point(7, 4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox2.Size = New System.Drawing.Size(469, 243)
        Me.GroupBox2.TabIndex = 39
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "لیست مالیات"
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_Name, Me.Cln_MinAmount, Me.Cln_MaxAmount, Me.Cln_Darsad, Me.Cln_Id})
        Me.DGV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV.Location = New System.Drawing.Point(3, 25)
        Me.DGV.MultiSelect = False
        Me.DGV.Name = "DGV"
        Me.DGV.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DGV.Size = New System.Drawing.Size(463, 215)
        Me.DGV.TabIndex = 4
        '
        'Cln_Name
        '
        Me.Cln_Name.DataPropertyName = "Name"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Cln_Name.DefaultCellStyle = DataGridViewCellStyle2
        Me.Cln_Name.HeaderText = "گروه مالیاتی"
        Me.Cln_Name.Name = "Cln_Name"
        Me.Cln_Name.ReadOnly = True
        Me.Cln_Name.Width = 80
        '
        'Cln_MinAmount
        '
        Me.Cln_MinAmount.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Cln_MinAmount.DataPropertyName = "MinAmount"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.Format = "N0"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.Cln_MinAmount.DefaultCellStyle = DataGridViewCellStyle3
        Me.Cln_MinAmount.HeaderText = "از مبلغ"
        Me.Cln_MinAmount.Name = "Cln_MinAmount"
        Me.Cln_MinAmount.Width = 130
        '
        'Cln_MaxAmount
        '
        Me.Cln_MaxAmount.DataPropertyName = "MaxAmount"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.Format = "N0"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.Cln_MaxAmount.DefaultCellStyle = DataGridViewCellStyle4
        Me.Cln_MaxAmount.HeaderText = "تا مبلغ"
        Me.Cln_MaxAmount.Name = "Cln_MaxAmount"
        Me.Cln_MaxAmount.Width = 130
        '
        'Cln_Darsad
        '
        Me.Cln_Darsad.DataPropertyName = "darsad"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Cln_Darsad.DefaultCellStyle = DataGridViewCellStyle5
        Me.Cln_Darsad.HeaderText = "درصد مالیات"
        Me.Cln_Darsad.Name = "Cln_Darsad"
        Me.Cln_Darsad.Width = 80
        '
        'Cln_Id
        '
        Me.Cln_Id.DataPropertyName = "Id"
        Me.Cln_Id.HeaderText = "Id"
        Me.Cln_Id.Name = "Cln_Id"
        Me.Cln_Id.Visible = False
        '
        'TxtPrimEndCost
        '
        Me.TxtPrimEndCost.Location = New System.Drawing.Point(253, 125)
        Me.TxtPrimEndCost.Name = "TxtPrimEndCost"
        Me.TxtPrimEndCost.Size = New System.Drawing.Size(100, 29)
        Me.TxtPrimEndCost.TabIndex = 9
        Me.TxtPrimEndCost.Visible = False
        '
        'TxtPrimBig
        '
        Me.TxtPrimBig.Location = New System.Drawing.Point(359, 125)
        Me.TxtPrimBig.Name = "TxtPrimBig"
        Me.TxtPrimBig.Size = New System.Drawing.Size(100, 29)
        Me.TxtPrimBig.TabIndex = 8
        Me.TxtPrimBig.Visible = False
        '
        'TxtPrimSmall
        '
        Me.TxtPrimSmall.Location = New System.Drawing.Point(148, 125)
        Me.TxtPrimSmall.Name = "TxtPrimSmall"
        Me.TxtPrimSmall.Size = New System.Drawing.Size(100, 29)
        Me.TxtPrimSmall.TabIndex = 7
        Me.TxtPrimSmall.Visible = False
        '
        'BtnDel
        '
        Me.BtnDel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnDel.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BtnDel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnDel.Location = New System.Drawing.Point(90, 250)
        Me.BtnDel.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnDel.Name = "BtnDel"
        Me.BtnDel.Size = New System.Drawing.Size(77, 30)
        Me.BtnDel.TabIndex = 5
        Me.BtnDel.Text = "انصراف"
        Me.BtnDel.UseVisualStyleBackColor = True
        '
        'BtnSave
        '
        Me.BtnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnSave.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BtnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSave.Location = New System.Drawing.Point(10, 250)
        Me.BtnSave.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(77, 30)
        Me.BtnSave.TabIndex = 6
        Me.BtnSave.Text = "ذخیره"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'BtnSaveThisYear
        '
        Me.BtnSaveThisYear.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnSaveThisYear.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BtnSaveThisYear.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSaveThisYear.Location = New System.Drawing.Point(170, 250)
        Me.BtnSaveThisYear.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnSaveThisYear.Name = "BtnSaveThisYear"
        Me.BtnSaveThisYear.Size = New System.Drawing.Size(117, 30)
        Me.BtnSaveThisYear.TabIndex = 40
        Me.BtnSaveThisYear.Text = "مقادیر مالیاتی امسال"
        Me.BtnSaveThisYear.UseVisualStyleBackColor = True
        '
        'ListMaliat
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(480, 283)
        Me.Controls.Add(Me.BtnSaveThisYear)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.BtnDel)
        Me.Controls.Add(Me.GroupBox2)
        Me.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.Name = "ListMaliat"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "جدول مالیاتی"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents DGV As DataGridView
    Public WithEvents TxtPrimEndCost As TextBox
    Public WithEvents TxtPrimBig As TextBox
    Public WithEvents TxtPrimSmall As TextBox
    Friend WithEvents BtnDel As Button
    Friend WithEvents BtnSave As Button
    Friend WithEvents Cln_Name As DataGridViewTextBoxColumn
    Friend WithEvents Cln_MinAmount As DataGridViewTextBoxColumn
    Friend WithEvents Cln_MaxAmount As DataGridViewTextBoxColumn
    Friend WithEvents Cln_Darsad As DataGridViewTextBoxColumn
    Friend WithEvents Cln_Id As DataGridViewTextBoxColumn
    Friend WithEvents BtnSaveThisYear As Button
End Class
