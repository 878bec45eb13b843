<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmPrimarysanadList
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmPrimarysanadList))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CmbTafsil = New System.Windows.Forms.ComboBox()
        Me.CmbMoein = New System.Windows.Forms.ComboBox()
        Me.CmbKol = New System.Windows.Forms.ComboBox()
        Me.CmbGroup = New System.Windows.Forms.ComboBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.DGVPrimaryList = New System.Windows.Forms.DataGridView()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.FarsiDate2 = New FarsiDate.FarsiDate()
        Me.ChkTaDate = New System.Windows.Forms.CheckBox()
        Me.FarsiDate1 = New FarsiDate.FarsiDate()
        Me.ChkAzDate = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.ChkGroup = New System.Windows.Forms.CheckBox()
        Me.ChkKol = New System.Windows.Forms.CheckBox()
        Me.ChkMoein = New System.Windows.Forms.CheckBox()
        Me.ChkTafsil = New System.Windows.Forms.CheckBox()
        Me.Cln_Refrence = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Date = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Nam = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Part = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Idgroup = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Idkol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Idmoein = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_IdTafsil = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ChkTime = New System.Windows.Forms.CheckBox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.DGVPrimaryList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.ChkTafsil)
        Me.GroupBox1.Controls.Add(Me.ChkMoein)
        Me.GroupBox1.Controls.Add(Me.ChkKol)
        Me.GroupBox1.Controls.Add(Me.ChkGroup)
        Me.GroupBox1.Controls.Add(Me.ComboBox1)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.GroupBox5)
        Me.GroupBox1.Controls.Add(Me.CmbTafsil)
        Me.GroupBox1.Controls.Add(Me.CmbMoein)
        Me.GroupBox1.Controls.Add(Me.CmbKol)
        Me.GroupBox1.Controls.Add(Me.CmbGroup)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 0)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox1.Size = New System.Drawing.Size(665, 131)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = " "
        '
        'CmbTafsil
        '
        Me.CmbTafsil.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmbTafsil.FormattingEnabled = True
        Me.CmbTafsil.Location = New System.Drawing.Point(196, 57)
        Me.CmbTafsil.Name = "CmbTafsil"
        Me.CmbTafsil.Size = New System.Drawing.Size(149, 29)
        Me.CmbTafsil.TabIndex = 3
        '
        'CmbMoein
        '
        Me.CmbMoein.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmbMoein.FormattingEnabled = True
        Me.CmbMoein.Location = New System.Drawing.Point(423, 57)
        Me.CmbMoein.Name = "CmbMoein"
        Me.CmbMoein.Size = New System.Drawing.Size(159, 29)
        Me.CmbMoein.TabIndex = 2
        '
        'CmbKol
        '
        Me.CmbKol.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmbKol.FormattingEnabled = True
        Me.CmbKol.Location = New System.Drawing.Point(196, 19)
        Me.CmbKol.Name = "CmbKol"
        Me.CmbKol.Size = New System.Drawing.Size(149, 29)
        Me.CmbKol.TabIndex = 1
        '
        'CmbGroup
        '
        Me.CmbGroup.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmbGroup.FormattingEnabled = True
        Me.CmbGroup.Location = New System.Drawing.Point(423, 19)
        Me.CmbGroup.Name = "CmbGroup"
        Me.CmbGroup.Size = New System.Drawing.Size(159, 29)
        Me.CmbGroup.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.DGVPrimaryList)
        Me.GroupBox2.Location = New System.Drawing.Point(13, 130)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(665, 508)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        '
        'DGVPrimaryList
        '
        Me.DGVPrimaryList.AllowDrop = True
        Me.DGVPrimaryList.AllowUserToOrderColumns = True
        Me.DGVPrimaryList.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVPrimaryList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVPrimaryList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_Refrence, Me.Cln_Date, Me.Cln_Nam, Me.Cln_Part, Me.Cln_Idgroup, Me.Cln_Idkol, Me.Cln_Idmoein, Me.Cln_IdTafsil})
        Me.DGVPrimaryList.Location = New System.Drawing.Point(6, 22)
        Me.DGVPrimaryList.Name = "DGVPrimaryList"
        Me.DGVPrimaryList.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DGVPrimaryList.Size = New System.Drawing.Size(653, 474)
        Me.DGVPrimaryList.TabIndex = 0
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.ChkTime)
        Me.GroupBox5.Controls.Add(Me.FarsiDate2)
        Me.GroupBox5.Controls.Add(Me.ChkTaDate)
        Me.GroupBox5.Controls.Add(Me.FarsiDate1)
        Me.GroupBox5.Controls.Add(Me.ChkAzDate)
        Me.GroupBox5.Location = New System.Drawing.Point(7, 12)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox5.Size = New System.Drawing.Size(183, 111)
        Me.GroupBox5.TabIndex = 58
        Me.GroupBox5.TabStop = False
        '
        'FarsiDate2
        '
        Me.FarsiDate2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FarsiDate2.Enabled = False
        Me.FarsiDate2.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FarsiDate2.Location = New System.Drawing.Point(10, 66)
        Me.FarsiDate2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FarsiDate2.Name = "FarsiDate2"
        Me.FarsiDate2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FarsiDate2.Size = New System.Drawing.Size(127, 29)
        Me.FarsiDate2.TabIndex = 30
        Me.FarsiDate2.ThisText = Nothing
        '
        'ChkTaDate
        '
        Me.ChkTaDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkTaDate.AutoSize = True
        Me.ChkTaDate.Enabled = False
        Me.ChkTaDate.Location = New System.Drawing.Point(138, 66)
        Me.ChkTaDate.Name = "ChkTaDate"
        Me.ChkTaDate.Size = New System.Drawing.Size(36, 25)
        Me.ChkTaDate.TabIndex = 33
        Me.ChkTaDate.Text = "تا"
        Me.ChkTaDate.UseVisualStyleBackColor = True
        '
        'FarsiDate1
        '
        Me.FarsiDate1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FarsiDate1.Enabled = False
        Me.FarsiDate1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FarsiDate1.Location = New System.Drawing.Point(10, 27)
        Me.FarsiDate1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FarsiDate1.Name = "FarsiDate1"
        Me.FarsiDate1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FarsiDate1.Size = New System.Drawing.Size(127, 29)
        Me.FarsiDate1.TabIndex = 31
        Me.FarsiDate1.ThisText = Nothing
        '
        'ChkAzDate
        '
        Me.ChkAzDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkAzDate.AutoSize = True
        Me.ChkAzDate.Enabled = False
        Me.ChkAzDate.Location = New System.Drawing.Point(137, 28)
        Me.ChkAzDate.Name = "ChkAzDate"
        Me.ChkAzDate.Size = New System.Drawing.Size(37, 25)
        Me.ChkAzDate.TabIndex = 32
        Me.ChkAzDate.Text = "از"
        Me.ChkAzDate.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(589, 98)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(74, 21)
        Me.Label1.TabIndex = 59
        Me.Label1.Text = "بخش مربوطه"
        '
        'ComboBox1
        '
        Me.ComboBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"تعریف بانک", "تعریف صندوق", "تعریف طرف حساب", "تعریف و موجودی اولیه کالا", "تعریف اموال", "تعریف سرمایه"})
        Me.ComboBox1.Location = New System.Drawing.Point(423, 95)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(159, 29)
        Me.ComboBox1.TabIndex = 60
        '
        'ChkGroup
        '
        Me.ChkGroup.AutoSize = True
        Me.ChkGroup.Location = New System.Drawing.Point(607, 21)
        Me.ChkGroup.Name = "ChkGroup"
        Me.ChkGroup.Size = New System.Drawing.Size(52, 25)
        Me.ChkGroup.TabIndex = 61
        Me.ChkGroup.Text = "گروه"
        Me.ChkGroup.UseVisualStyleBackColor = True
        '
        'ChkKol
        '
        Me.ChkKol.AutoSize = True
        Me.ChkKol.Location = New System.Drawing.Point(368, 21)
        Me.ChkKol.Name = "ChkKol"
        Me.ChkKol.Size = New System.Drawing.Size(43, 25)
        Me.ChkKol.TabIndex = 62
        Me.ChkKol.Text = "کل"
        Me.ChkKol.UseVisualStyleBackColor = True
        '
        'ChkMoein
        '
        Me.ChkMoein.AutoSize = True
        Me.ChkMoein.Location = New System.Drawing.Point(606, 59)
        Me.ChkMoein.Name = "ChkMoein"
        Me.ChkMoein.Size = New System.Drawing.Size(53, 25)
        Me.ChkMoein.TabIndex = 63
        Me.ChkMoein.Text = "معین"
        Me.ChkMoein.UseVisualStyleBackColor = True
        '
        'ChkTafsil
        '
        Me.ChkTafsil.AutoSize = True
        Me.ChkTafsil.Location = New System.Drawing.Point(351, 59)
        Me.ChkTafsil.Name = "ChkTafsil"
        Me.ChkTafsil.Size = New System.Drawing.Size(60, 25)
        Me.ChkTafsil.TabIndex = 64
        Me.ChkTafsil.Text = "تفصیل"
        Me.ChkTafsil.UseVisualStyleBackColor = True
        '
        'Cln_Refrence
        '
        Me.Cln_Refrence.DataPropertyName = "refrence"
        Me.Cln_Refrence.HeaderText = "کد مرجع"
        Me.Cln_Refrence.Name = "Cln_Refrence"
        '
        'Cln_Date
        '
        Me.Cln_Date.DataPropertyName = "d_date"
        Me.Cln_Date.HeaderText = "تاریخ"
        Me.Cln_Date.Name = "Cln_Date"
        Me.Cln_Date.Width = 80
        '
        'Cln_Nam
        '
        Me.Cln_Nam.DataPropertyName = "Nam"
        Me.Cln_Nam.HeaderText = "شرح"
        Me.Cln_Nam.Name = "Cln_Nam"
        Me.Cln_Nam.Width = 260
        '
        'Cln_Part
        '
        Me.Cln_Part.DataPropertyName = "Part"
        Me.Cln_Part.HeaderText = "بخش مربوطه"
        Me.Cln_Part.Name = "Cln_Part"
        Me.Cln_Part.Width = 170
        '
        'Cln_Idgroup
        '
        Me.Cln_Idgroup.HeaderText = "گروه"
        Me.Cln_Idgroup.Name = "Cln_Idgroup"
        Me.Cln_Idgroup.Visible = False
        '
        'Cln_Idkol
        '
        Me.Cln_Idkol.HeaderText = "کل"
        Me.Cln_Idkol.Name = "Cln_Idkol"
        Me.Cln_Idkol.Visible = False
        '
        'Cln_Idmoein
        '
        Me.Cln_Idmoein.HeaderText = "معین"
        Me.Cln_Idmoein.Name = "Cln_Idmoein"
        Me.Cln_Idmoein.Visible = False
        '
        'Cln_IdTafsil
        '
        Me.Cln_IdTafsil.HeaderText = "تفصیل"
        Me.Cln_IdTafsil.Name = "Cln_IdTafsil"
        Me.Cln_IdTafsil.Visible = False
        '
        'ChkTime
        '
        Me.ChkTime.AutoSize = True
        Me.ChkTime.Location = New System.Drawing.Point(70, 0)
        Me.ChkTime.Name = "ChkTime"
        Me.ChkTime.Size = New System.Drawing.Size(107, 25)
        Me.ChkTime.TabIndex = 65
        Me.ChkTime.Text = "محدودیت تاریخ"
        Me.ChkTime.UseVisualStyleBackColor = True
        '
        'FrmPrimarysanadList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(691, 650)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "FrmPrimarysanadList"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "لیست اسناد اول دوره"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.DGVPrimaryList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents DGVPrimaryList As System.Windows.Forms.DataGridView
    Friend WithEvents CmbTafsil As System.Windows.Forms.ComboBox
    Friend WithEvents CmbMoein As System.Windows.Forms.ComboBox
    Friend WithEvents CmbKol As System.Windows.Forms.ComboBox
    Friend WithEvents CmbGroup As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents FarsiDate2 As FarsiDate.FarsiDate
    Friend WithEvents ChkTaDate As System.Windows.Forms.CheckBox
    Friend WithEvents FarsiDate1 As FarsiDate.FarsiDate
    Friend WithEvents ChkAzDate As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ChkKol As System.Windows.Forms.CheckBox
    Friend WithEvents ChkGroup As System.Windows.Forms.CheckBox
    Friend WithEvents ChkTafsil As System.Windows.Forms.CheckBox
    Friend WithEvents ChkMoein As System.Windows.Forms.CheckBox
    Friend WithEvents Cln_Refrence As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Date As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Nam As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Part As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Idgroup As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Idkol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Idmoein As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_IdTafsil As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ChkTime As System.Windows.Forms.CheckBox
End Class
