<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmShowTodayChk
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmShowTodayChk))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.RdSarResid = New System.Windows.Forms.RadioButton()
        Me.FarsiDate2 = New FarsiDate.FarsiDate()
        Me.RdoSodor = New System.Windows.Forms.RadioButton()
        Me.FarsiDate1 = New FarsiDate.FarsiDate()
        Me.ChkTaDate = New System.Windows.Forms.CheckBox()
        Me.ChkAzDate = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.RdoGet = New System.Windows.Forms.RadioButton()
        Me.RdoAll = New System.Windows.Forms.RadioButton()
        Me.RdoPay = New System.Windows.Forms.RadioButton()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.LblCountChek = New System.Windows.Forms.Label()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.ClnTypeChk = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_MoneyChk = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnPayDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Bank = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Shobeh = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_People = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_PrimitivePeopleName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnCurrent_Kind = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnGetDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnCurrentState = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.RdSarResid)
        Me.GroupBox1.Controls.Add(Me.FarsiDate2)
        Me.GroupBox1.Controls.Add(Me.RdoSodor)
        Me.GroupBox1.Controls.Add(Me.FarsiDate1)
        Me.GroupBox1.Controls.Add(Me.ChkTaDate)
        Me.GroupBox1.Controls.Add(Me.ChkAzDate)
        Me.GroupBox1.Location = New System.Drawing.Point(940, 142)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox1.Size = New System.Drawing.Size(153, 357)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "فیلتر تاریخ"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DarkRed
        Me.Label2.Location = New System.Drawing.Point(8, 329)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(138, 21)
        Me.Label2.TabIndex = 21
        Me.Label2.Text = "روی ردیف دبل کلیک کنید"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DarkRed
        Me.Label1.Location = New System.Drawing.Point(25, 300)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(106, 21)
        Me.Label1.TabIndex = 20
        Me.Label1.Text = "برای نمایش ریز چک"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'RdSarResid
        '
        Me.RdSarResid.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RdSarResid.AutoSize = True
        Me.RdSarResid.Location = New System.Drawing.Point(42, 72)
        Me.RdSarResid.Name = "RdSarResid"
        Me.RdSarResid.Size = New System.Drawing.Size(99, 25)
        Me.RdSarResid.TabIndex = 19
        Me.RdSarResid.Text = "زمان سر رسید"
        Me.RdSarResid.UseVisualStyleBackColor = True
        '
        'FarsiDate2
        '
        Me.FarsiDate2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FarsiDate2.Enabled = False
        Me.FarsiDate2.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FarsiDate2.Location = New System.Drawing.Point(20, 147)
        Me.FarsiDate2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FarsiDate2.Name = "FarsiDate2"
        Me.FarsiDate2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FarsiDate2.Size = New System.Drawing.Size(89, 29)
        Me.FarsiDate2.TabIndex = 6
        Me.FarsiDate2.ThisText = Nothing
        '
        'RdoSodor
        '
        Me.RdoSodor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RdoSodor.AutoSize = True
        Me.RdoSodor.Location = New System.Drawing.Point(57, 39)
        Me.RdoSodor.Name = "RdoSodor"
        Me.RdoSodor.Size = New System.Drawing.Size(83, 25)
        Me.RdoSodor.TabIndex = 18
        Me.RdoSodor.Text = "زمان صدور"
        Me.RdoSodor.UseVisualStyleBackColor = True
        '
        'FarsiDate1
        '
        Me.FarsiDate1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FarsiDate1.Enabled = False
        Me.FarsiDate1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FarsiDate1.Location = New System.Drawing.Point(20, 111)
        Me.FarsiDate1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FarsiDate1.Name = "FarsiDate1"
        Me.FarsiDate1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FarsiDate1.Size = New System.Drawing.Size(89, 29)
        Me.FarsiDate1.TabIndex = 7
        Me.FarsiDate1.ThisText = Nothing
        '
        'ChkTaDate
        '
        Me.ChkTaDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkTaDate.AutoSize = True
        Me.ChkTaDate.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ChkTaDate.Location = New System.Drawing.Point(113, 150)
        Me.ChkTaDate.Name = "ChkTaDate"
        Me.ChkTaDate.Size = New System.Drawing.Size(34, 23)
        Me.ChkTaDate.TabIndex = 9
        Me.ChkTaDate.Text = "تا"
        Me.ChkTaDate.UseVisualStyleBackColor = True
        '
        'ChkAzDate
        '
        Me.ChkAzDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkAzDate.AutoSize = True
        Me.ChkAzDate.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ChkAzDate.Location = New System.Drawing.Point(113, 114)
        Me.ChkAzDate.Name = "ChkAzDate"
        Me.ChkAzDate.Size = New System.Drawing.Size(35, 23)
        Me.ChkAzDate.TabIndex = 8
        Me.ChkAzDate.Text = "از"
        Me.ChkAzDate.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.RdoGet)
        Me.GroupBox2.Controls.Add(Me.RdoAll)
        Me.GroupBox2.Controls.Add(Me.RdoPay)
        Me.GroupBox2.Location = New System.Drawing.Point(940, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox2.Size = New System.Drawing.Size(153, 140)
        Me.GroupBox2.TabIndex = 20
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "نوع اسناد"
        '
        'RdoGet
        '
        Me.RdoGet.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RdoGet.AutoSize = True
        Me.RdoGet.Location = New System.Drawing.Point(75, 61)
        Me.RdoGet.Name = "RdoGet"
        Me.RdoGet.Size = New System.Drawing.Size(66, 25)
        Me.RdoGet.TabIndex = 22
        Me.RdoGet.TabStop = True
        Me.RdoGet.Text = "دریافتی"
        Me.RdoGet.UseVisualStyleBackColor = True
        '
        'RdoAll
        '
        Me.RdoAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RdoAll.AutoSize = True
        Me.RdoAll.Location = New System.Drawing.Point(93, 27)
        Me.RdoAll.Name = "RdoAll"
        Me.RdoAll.Size = New System.Drawing.Size(47, 25)
        Me.RdoAll.TabIndex = 21
        Me.RdoAll.TabStop = True
        Me.RdoAll.Text = "همه"
        Me.RdoAll.UseVisualStyleBackColor = True
        '
        'RdoPay
        '
        Me.RdoPay.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RdoPay.AutoSize = True
        Me.RdoPay.Location = New System.Drawing.Point(74, 98)
        Me.RdoPay.Name = "RdoPay"
        Me.RdoPay.Size = New System.Drawing.Size(66, 25)
        Me.RdoPay.TabIndex = 20
        Me.RdoPay.TabStop = True
        Me.RdoPay.Text = "پرداختی"
        Me.RdoPay.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.LblCountChek)
        Me.GroupBox4.Controls.Add(Me.DGV)
        Me.GroupBox4.Location = New System.Drawing.Point(6, 0)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox4.Size = New System.Drawing.Size(928, 499)
        Me.GroupBox4.TabIndex = 21
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "لیست چک"
        '
        'LblCountChek
        '
        Me.LblCountChek.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LblCountChek.AutoSize = True
        Me.LblCountChek.BackColor = System.Drawing.Color.Transparent
        Me.LblCountChek.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.LblCountChek.ForeColor = System.Drawing.Color.DarkRed
        Me.LblCountChek.Location = New System.Drawing.Point(19, 470)
        Me.LblCountChek.Name = "LblCountChek"
        Me.LblCountChek.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.LblCountChek.Size = New System.Drawing.Size(0, 19)
        Me.LblCountChek.TabIndex = 105
        Me.LblCountChek.Visible = False
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ClnTypeChk, Me.Cln_ID, Me.Cln_MoneyChk, Me.ClnPayDate, Me.Cln_Bank, Me.Cln_Shobeh, Me.Cln_People, Me.Cln_PrimitivePeopleName, Me.ClnCurrent_Kind, Me.ClnGetDate, Me.ClnCurrentState})
        Me.DGV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV.Location = New System.Drawing.Point(3, 25)
        Me.DGV.MultiSelect = False
        Me.DGV.Name = "DGV"
        Me.DGV.Size = New System.Drawing.Size(922, 471)
        Me.DGV.TabIndex = 1
        '
        'ClnTypeChk
        '
        Me.ClnTypeChk.DataPropertyName = "TypeChk"
        Me.ClnTypeChk.HeaderText = "نوع سند"
        Me.ClnTypeChk.Name = "ClnTypeChk"
        Me.ClnTypeChk.ReadOnly = True
        Me.ClnTypeChk.Width = 79
        '
        'Cln_ID
        '
        Me.Cln_ID.DataPropertyName = "Id"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Cln_ID.DefaultCellStyle = DataGridViewCellStyle4
        Me.Cln_ID.HeaderText = "سند"
        Me.Cln_ID.Name = "Cln_Id"
        Me.Cln_ID.ReadOnly = True
        Me.Cln_ID.Width = 80
        '
        'Cln_MoneyChk
        '
        Me.Cln_MoneyChk.DataPropertyName = "moneychk"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.Format = "N0"
        DataGridViewCellStyle5.NullValue = "0"
        Me.Cln_MoneyChk.DefaultCellStyle = DataGridViewCellStyle5
        Me.Cln_MoneyChk.HeaderText = "مبلغ چک"
        Me.Cln_MoneyChk.Name = "Cln_MoneyChk"
        Me.Cln_MoneyChk.ReadOnly = True
        Me.Cln_MoneyChk.Width = 110
        '
        'ClnPayDate
        '
        Me.ClnPayDate.DataPropertyName = "PayDate"
        Me.ClnPayDate.HeaderText = "سررسید"
        Me.ClnPayDate.Name = "ClnPayDate"
        Me.ClnPayDate.Width = 70
        '
        'Cln_Bank
        '
        Me.Cln_Bank.DataPropertyName = "n_bank"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Cln_Bank.DefaultCellStyle = DataGridViewCellStyle6
        Me.Cln_Bank.HeaderText = "بانک"
        Me.Cln_Bank.Name = "Cln_Bank"
        Me.Cln_Bank.ReadOnly = True
        Me.Cln_Bank.Width = 130
        '
        'Cln_Shobeh
        '
        Me.Cln_Shobeh.DataPropertyName = "shobeh"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Cln_Shobeh.DefaultCellStyle = DataGridViewCellStyle2
        Me.Cln_Shobeh.HeaderText = "شعبه"
        Me.Cln_Shobeh.Name = "Cln_Shobeh"
        Me.Cln_Shobeh.ReadOnly = True
        Me.Cln_Shobeh.Width = 130
        '
        'Cln_People
        '
        Me.Cln_People.DataPropertyName = "nam"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Cln_People.DefaultCellStyle = DataGridViewCellStyle3
        Me.Cln_People.HeaderText = "طرف حساب"
        Me.Cln_People.Name = "Cln_People"
        Me.Cln_People.ReadOnly = True
        Me.Cln_People.Width = 140
        '
        'Cln_PrimitivePeopleName
        '
        Me.Cln_PrimitivePeopleName.DataPropertyName = "PrimitivePeopleName"
        Me.Cln_PrimitivePeopleName.HeaderText = "مالک چک"
        Me.Cln_PrimitivePeopleName.Name = "Cln_PrimitivePeopleName"
        Me.Cln_PrimitivePeopleName.ReadOnly = True
        Me.Cln_PrimitivePeopleName.Width = 140
        '
        'ClnCurrent_Kind
        '
        Me.ClnCurrent_Kind.DataPropertyName = "Current_Kind"
        Me.ClnCurrent_Kind.HeaderText = "Current_Kind"
        Me.ClnCurrent_Kind.Name = "ClnCurrent_Kind"
        Me.ClnCurrent_Kind.ReadOnly = True
        Me.ClnCurrent_Kind.Visible = False
        '
        'ClnGetDate
        '
        Me.ClnGetDate.DataPropertyName = "GetDate"
        Me.ClnGetDate.HeaderText = "GetDate"
        Me.ClnGetDate.Name = "ClnGetDate"
        Me.ClnGetDate.Visible = False
        '
        'ClnCurrentState
        '
        Me.ClnCurrentState.DataPropertyName = "Current_State"
        Me.ClnCurrentState.HeaderText = "CurrentState"
        Me.ClnCurrentState.Name = "ClnCurrentState"
        Me.ClnCurrentState.Visible = False
        '
        'FrmShowTodayChk
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1098, 503)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "FrmShowTodayChk"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "چک های روز"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RdSarResid As System.Windows.Forms.RadioButton
    Friend WithEvents FarsiDate2 As FarsiDate.FarsiDate
    Friend WithEvents RdoSodor As System.Windows.Forms.RadioButton
    Friend WithEvents FarsiDate1 As FarsiDate.FarsiDate
    Friend WithEvents ChkTaDate As System.Windows.Forms.CheckBox
    Friend WithEvents ChkAzDate As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents RdoGet As System.Windows.Forms.RadioButton
    Friend WithEvents RdoAll As System.Windows.Forms.RadioButton
    Friend WithEvents RdoPay As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents LblCountChek As System.Windows.Forms.Label
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ClnTypeChk As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_MoneyChk As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnPayDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Bank As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Shobeh As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_People As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_PrimitivePeopleName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnCurrent_Kind As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnGetDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnCurrentState As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
