<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCalcCostMethod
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmCalcCostMethod))
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtLevel5Percent = New System.Windows.Forms.TextBox()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.ChkCostlevel5 = New System.Windows.Forms.CheckBox()
        Me.txtLevel4Percent = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.ChkCostlevel4 = New System.Windows.Forms.CheckBox()
        Me.txtEndPercent = New System.Windows.Forms.TextBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.txtBigPercent = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.txtSmallPercent = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.ChkCostEnd = New System.Windows.Forms.CheckBox()
        Me.ChkCostBig = New System.Windows.Forms.CheckBox()
        Me.ChkCostSmall = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CmbCost = New System.Windows.Forms.ComboBox()
        Me.RdoColumnEffective = New System.Windows.Forms.RadioButton()
        Me.RdoColumnCost = New System.Windows.Forms.RadioButton()
        Me.RdoBuyCost = New System.Windows.Forms.RadioButton()
        Me.RdoEndCost = New System.Windows.Forms.RadioButton()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.RdoIncreaseUp = New System.Windows.Forms.RadioButton()
        Me.RdoDecreaseUp = New System.Windows.Forms.RadioButton()
        Me.RdoIncreaseDown = New System.Windows.Forms.RadioButton()
        Me.RdoDecreaseDown = New System.Windows.Forms.RadioButton()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.txtLevel5Percent)
        Me.GroupBox3.Controls.Add(Me.TextBox7)
        Me.GroupBox3.Controls.Add(Me.ChkCostlevel5)
        Me.GroupBox3.Controls.Add(Me.txtLevel4Percent)
        Me.GroupBox3.Controls.Add(Me.TextBox4)
        Me.GroupBox3.Controls.Add(Me.ChkCostlevel4)
        Me.GroupBox3.Controls.Add(Me.txtEndPercent)
        Me.GroupBox3.Controls.Add(Me.TextBox5)
        Me.GroupBox3.Controls.Add(Me.txtBigPercent)
        Me.GroupBox3.Controls.Add(Me.TextBox3)
        Me.GroupBox3.Controls.Add(Me.txtSmallPercent)
        Me.GroupBox3.Controls.Add(Me.TextBox1)
        Me.GroupBox3.Controls.Add(Me.ChkCostEnd)
        Me.GroupBox3.Controls.Add(Me.ChkCostBig)
        Me.GroupBox3.Controls.Add(Me.ChkCostSmall)
        Me.GroupBox3.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(6, 3)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.GroupBox3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox3.Size = New System.Drawing.Size(323, 186)
        Me.GroupBox3.TabIndex = 36
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "تعیین درصد"
        '
        'txtLevel5Percent
        '
        Me.txtLevel5Percent.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLevel5Percent.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLevel5Percent.Enabled = False
        Me.txtLevel5Percent.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtLevel5Percent.Location = New System.Drawing.Point(42, 152)
        Me.txtLevel5Percent.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtLevel5Percent.MaxLength = 5
        Me.txtLevel5Percent.Name = "txtLevel5Percent"
        Me.txtLevel5Percent.Size = New System.Drawing.Size(158, 29)
        Me.txtLevel5Percent.TabIndex = 39
        Me.txtLevel5Percent.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox7
        '
        Me.TextBox7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox7.Font = New System.Drawing.Font("B Traffic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBox7.ForeColor = System.Drawing.Color.Red
        Me.TextBox7.Location = New System.Drawing.Point(9, 152)
        Me.TextBox7.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.TextBox7.MaxLength = 3
        Me.TextBox7.Multiline = True
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.ReadOnly = True
        Me.TextBox7.Size = New System.Drawing.Size(34, 29)
        Me.TextBox7.TabIndex = 40
        Me.TextBox7.Text = "%"
        Me.TextBox7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ChkCostlevel5
        '
        Me.ChkCostlevel5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkCostlevel5.AutoSize = True
        Me.ChkCostlevel5.Location = New System.Drawing.Point(239, 154)
        Me.ChkCostlevel5.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.ChkCostlevel5.Name = "ChkCostlevel5"
        Me.ChkCostlevel5.Size = New System.Drawing.Size(64, 25)
        Me.ChkCostlevel5.TabIndex = 38
        Me.ChkCostlevel5.Text = "سطح 5"
        Me.ChkCostlevel5.UseVisualStyleBackColor = True
        '
        'txtLevel4Percent
        '
        Me.txtLevel4Percent.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLevel4Percent.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLevel4Percent.Enabled = False
        Me.txtLevel4Percent.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtLevel4Percent.Location = New System.Drawing.Point(42, 120)
        Me.txtLevel4Percent.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtLevel4Percent.MaxLength = 5
        Me.txtLevel4Percent.Name = "txtLevel4Percent"
        Me.txtLevel4Percent.Size = New System.Drawing.Size(158, 29)
        Me.txtLevel4Percent.TabIndex = 36
        Me.txtLevel4Percent.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox4
        '
        Me.TextBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox4.Font = New System.Drawing.Font("B Traffic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBox4.ForeColor = System.Drawing.Color.Red
        Me.TextBox4.Location = New System.Drawing.Point(9, 120)
        Me.TextBox4.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.TextBox4.MaxLength = 3
        Me.TextBox4.Multiline = True
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.ReadOnly = True
        Me.TextBox4.Size = New System.Drawing.Size(34, 29)
        Me.TextBox4.TabIndex = 37
        Me.TextBox4.Text = "%"
        Me.TextBox4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ChkCostlevel4
        '
        Me.ChkCostlevel4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkCostlevel4.AutoSize = True
        Me.ChkCostlevel4.Location = New System.Drawing.Point(241, 122)
        Me.ChkCostlevel4.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.ChkCostlevel4.Name = "ChkCostlevel4"
        Me.ChkCostlevel4.Size = New System.Drawing.Size(62, 25)
        Me.ChkCostlevel4.TabIndex = 35
        Me.ChkCostlevel4.Text = "سطح 4"
        Me.ChkCostlevel4.UseVisualStyleBackColor = True
        '
        'txtEndPercent
        '
        Me.txtEndPercent.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtEndPercent.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEndPercent.Enabled = False
        Me.txtEndPercent.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtEndPercent.Location = New System.Drawing.Point(43, 88)
        Me.txtEndPercent.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtEndPercent.MaxLength = 5
        Me.txtEndPercent.Name = "txtEndPercent"
        Me.txtEndPercent.Size = New System.Drawing.Size(158, 29)
        Me.txtEndPercent.TabIndex = 5
        Me.txtEndPercent.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox5
        '
        Me.TextBox5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox5.Font = New System.Drawing.Font("B Traffic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBox5.ForeColor = System.Drawing.Color.Red
        Me.TextBox5.Location = New System.Drawing.Point(10, 88)
        Me.TextBox5.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.TextBox5.MaxLength = 3
        Me.TextBox5.Multiline = True
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.ReadOnly = True
        Me.TextBox5.Size = New System.Drawing.Size(34, 29)
        Me.TextBox5.TabIndex = 34
        Me.TextBox5.Text = "%"
        Me.TextBox5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtBigPercent
        '
        Me.txtBigPercent.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBigPercent.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBigPercent.Enabled = False
        Me.txtBigPercent.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtBigPercent.Location = New System.Drawing.Point(43, 55)
        Me.txtBigPercent.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtBigPercent.MaxLength = 5
        Me.txtBigPercent.Name = "txtBigPercent"
        Me.txtBigPercent.Size = New System.Drawing.Size(158, 29)
        Me.txtBigPercent.TabIndex = 3
        Me.txtBigPercent.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox3
        '
        Me.TextBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox3.Font = New System.Drawing.Font("B Traffic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBox3.ForeColor = System.Drawing.Color.Red
        Me.TextBox3.Location = New System.Drawing.Point(10, 55)
        Me.TextBox3.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.TextBox3.MaxLength = 3
        Me.TextBox3.Multiline = True
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.ReadOnly = True
        Me.TextBox3.Size = New System.Drawing.Size(34, 29)
        Me.TextBox3.TabIndex = 32
        Me.TextBox3.Text = "%"
        Me.TextBox3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtSmallPercent
        '
        Me.txtSmallPercent.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSmallPercent.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSmallPercent.Enabled = False
        Me.txtSmallPercent.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtSmallPercent.Location = New System.Drawing.Point(43, 22)
        Me.txtSmallPercent.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtSmallPercent.MaxLength = 5
        Me.txtSmallPercent.Name = "txtSmallPercent"
        Me.txtSmallPercent.Size = New System.Drawing.Size(158, 29)
        Me.txtSmallPercent.TabIndex = 1
        Me.txtSmallPercent.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox1
        '
        Me.TextBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1.Font = New System.Drawing.Font("B Traffic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBox1.ForeColor = System.Drawing.Color.Red
        Me.TextBox1.Location = New System.Drawing.Point(10, 22)
        Me.TextBox1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.TextBox1.MaxLength = 3
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(34, 29)
        Me.TextBox1.TabIndex = 30
        Me.TextBox1.Text = "%"
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ChkCostEnd
        '
        Me.ChkCostEnd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkCostEnd.AutoSize = True
        Me.ChkCostEnd.Location = New System.Drawing.Point(210, 90)
        Me.ChkCostEnd.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.ChkCostEnd.Name = "ChkCostEnd"
        Me.ChkCostEnd.Size = New System.Drawing.Size(94, 25)
        Me.ChkCostEnd.TabIndex = 4
        Me.ChkCostEnd.Text = "مصرف کننده"
        Me.ChkCostEnd.UseVisualStyleBackColor = True
        '
        'ChkCostBig
        '
        Me.ChkCostBig.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkCostBig.AutoSize = True
        Me.ChkCostBig.Location = New System.Drawing.Point(218, 57)
        Me.ChkCostBig.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.ChkCostBig.Name = "ChkCostBig"
        Me.ChkCostBig.Size = New System.Drawing.Size(86, 25)
        Me.ChkCostBig.TabIndex = 2
        Me.ChkCostBig.Text = "قیمت عمده"
        Me.ChkCostBig.UseVisualStyleBackColor = True
        '
        'ChkCostSmall
        '
        Me.ChkCostSmall.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkCostSmall.AutoSize = True
        Me.ChkCostSmall.Location = New System.Drawing.Point(218, 24)
        Me.ChkCostSmall.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.ChkCostSmall.Name = "ChkCostSmall"
        Me.ChkCostSmall.Size = New System.Drawing.Size(86, 25)
        Me.ChkCostSmall.TabIndex = 0
        Me.ChkCostSmall.Text = "قیمت خرده"
        Me.ChkCostSmall.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.CmbCost)
        Me.GroupBox1.Controls.Add(Me.RdoColumnEffective)
        Me.GroupBox1.Controls.Add(Me.RdoColumnCost)
        Me.GroupBox1.Controls.Add(Me.RdoBuyCost)
        Me.GroupBox1.Controls.Add(Me.RdoEndCost)
        Me.GroupBox1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(6, 191)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox1.Size = New System.Drawing.Size(323, 155)
        Me.GroupBox1.TabIndex = 37
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "اعمال محاسبات"
        '
        'CmbCost
        '
        Me.CmbCost.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCost.FormattingEnabled = True
        Me.CmbCost.Items.AddRange(New Object() {"خرده ", "عمده", "مصرف کننده ", "سطح 4", "سطح 5"})
        Me.CmbCost.Location = New System.Drawing.Point(7, 120)
        Me.CmbCost.Name = "CmbCost"
        Me.CmbCost.Size = New System.Drawing.Size(185, 29)
        Me.CmbCost.TabIndex = 10
        '
        'RdoColumnEffective
        '
        Me.RdoColumnEffective.AutoSize = True
        Me.RdoColumnEffective.Location = New System.Drawing.Point(199, 122)
        Me.RdoColumnEffective.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.RdoColumnEffective.Name = "RdoColumnEffective"
        Me.RdoColumnEffective.Size = New System.Drawing.Size(111, 25)
        Me.RdoColumnEffective.TabIndex = 9
        Me.RdoColumnEffective.Text = "بر پایه ستون موثر"
        Me.RdoColumnEffective.UseVisualStyleBackColor = True
        '
        'RdoColumnCost
        '
        Me.RdoColumnCost.AutoSize = True
        Me.RdoColumnCost.Location = New System.Drawing.Point(137, 90)
        Me.RdoColumnCost.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.RdoColumnCost.Name = "RdoColumnCost"
        Me.RdoColumnCost.Size = New System.Drawing.Size(174, 25)
        Me.RdoColumnCost.TabIndex = 8
        Me.RdoColumnCost.Text = "بر پایه ستون های قیمت گذاری"
        Me.RdoColumnCost.UseVisualStyleBackColor = True
        '
        'RdoBuyCost
        '
        Me.RdoBuyCost.AutoSize = True
        Me.RdoBuyCost.Checked = True
        Me.RdoBuyCost.Location = New System.Drawing.Point(175, 28)
        Me.RdoBuyCost.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.RdoBuyCost.Name = "RdoBuyCost"
        Me.RdoBuyCost.Size = New System.Drawing.Size(136, 25)
        Me.RdoBuyCost.TabIndex = 6
        Me.RdoBuyCost.TabStop = True
        Me.RdoBuyCost.Text = "بر پایه قیمت خرید کالا"
        Me.RdoBuyCost.UseVisualStyleBackColor = True
        '
        'RdoEndCost
        '
        Me.RdoEndCost.AutoSize = True
        Me.RdoEndCost.Location = New System.Drawing.Point(154, 60)
        Me.RdoEndCost.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.RdoEndCost.Name = "RdoEndCost"
        Me.RdoEndCost.Size = New System.Drawing.Size(157, 25)
        Me.RdoEndCost.TabIndex = 7
        Me.RdoEndCost.Text = "بر پایه قیمت تمام شده کالا"
        Me.RdoEndCost.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.Location = New System.Drawing.Point(12, 419)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4, 2, 4, 2)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(129, 30)
        Me.Button1.TabIndex = 11
        Me.Button1.Text = "محاسبه قیمت"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'RdoIncreaseUp
        '
        Me.RdoIncreaseUp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.RdoIncreaseUp.AutoSize = True
        Me.RdoIncreaseUp.Checked = True
        Me.RdoIncreaseUp.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.RdoIncreaseUp.Location = New System.Drawing.Point(182, 358)
        Me.RdoIncreaseUp.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.RdoIncreaseUp.Name = "RdoIncreaseUp"
        Me.RdoIncreaseUp.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RdoIncreaseUp.Size = New System.Drawing.Size(137, 23)
        Me.RdoIncreaseUp.TabIndex = 9
        Me.RdoIncreaseUp.Text = "افزایش - رند کردن به بالا"
        Me.RdoIncreaseUp.UseVisualStyleBackColor = True
        '
        'RdoDecreaseUp
        '
        Me.RdoDecreaseUp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.RdoDecreaseUp.AutoSize = True
        Me.RdoDecreaseUp.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.RdoDecreaseUp.Location = New System.Drawing.Point(185, 387)
        Me.RdoDecreaseUp.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.RdoDecreaseUp.Name = "RdoDecreaseUp"
        Me.RdoDecreaseUp.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RdoDecreaseUp.Size = New System.Drawing.Size(134, 23)
        Me.RdoDecreaseUp.TabIndex = 10
        Me.RdoDecreaseUp.Text = "کاهش - رند کردن به بالا"
        Me.RdoDecreaseUp.UseVisualStyleBackColor = True
        '
        'RdoIncreaseDown
        '
        Me.RdoIncreaseDown.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.RdoIncreaseDown.AutoSize = True
        Me.RdoIncreaseDown.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.RdoIncreaseDown.Location = New System.Drawing.Point(13, 358)
        Me.RdoIncreaseDown.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.RdoIncreaseDown.Name = "RdoIncreaseDown"
        Me.RdoIncreaseDown.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RdoIncreaseDown.Size = New System.Drawing.Size(146, 23)
        Me.RdoIncreaseDown.TabIndex = 38
        Me.RdoIncreaseDown.Text = "افزایش - رند کردن به پایین"
        Me.RdoIncreaseDown.UseVisualStyleBackColor = True
        '
        'RdoDecreaseDown
        '
        Me.RdoDecreaseDown.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.RdoDecreaseDown.AutoSize = True
        Me.RdoDecreaseDown.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.RdoDecreaseDown.Location = New System.Drawing.Point(17, 387)
        Me.RdoDecreaseDown.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.RdoDecreaseDown.Name = "RdoDecreaseDown"
        Me.RdoDecreaseDown.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RdoDecreaseDown.Size = New System.Drawing.Size(143, 23)
        Me.RdoDecreaseDown.TabIndex = 39
        Me.RdoDecreaseDown.Text = "کاهش - رند کردن به پایین"
        Me.RdoDecreaseDown.UseVisualStyleBackColor = True
        '
        'FrmCalcCostMethod
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(335, 457)
        Me.Controls.Add(Me.RdoDecreaseDown)
        Me.Controls.Add(Me.RdoIncreaseDown)
        Me.Controls.Add(Me.RdoIncreaseUp)
        Me.Controls.Add(Me.RdoDecreaseUp)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.Name = "FrmCalcCostMethod"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "متد محاسبه قیمت"
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents txtSmallPercent As TextBox
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents ChkCostEnd As CheckBox
    Friend WithEvents ChkCostBig As CheckBox
    Friend WithEvents ChkCostSmall As CheckBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents RdoBuyCost As RadioButton
    Friend WithEvents RdoEndCost As RadioButton
    Friend WithEvents Button1 As Button
    Friend WithEvents RdoIncreaseUp As RadioButton
    Friend WithEvents RdoDecreaseUp As RadioButton
    Friend WithEvents txtEndPercent As TextBox
    Friend WithEvents TextBox5 As TextBox
    Friend WithEvents txtBigPercent As TextBox
    Friend WithEvents TextBox3 As TextBox
    Friend WithEvents RdoColumnCost As RadioButton
    Friend WithEvents RdoColumnEffective As RadioButton
    Friend WithEvents CmbCost As ComboBox
    Friend WithEvents txtLevel5Percent As TextBox
    Friend WithEvents TextBox7 As TextBox
    Friend WithEvents ChkCostlevel5 As CheckBox
    Friend WithEvents txtLevel4Percent As TextBox
    Friend WithEvents TextBox4 As TextBox
    Friend WithEvents ChkCostlevel4 As CheckBox
    Friend WithEvents RdoIncreaseDown As RadioButton
    Friend WithEvents RdoDecreaseDown As RadioButton
End Class
