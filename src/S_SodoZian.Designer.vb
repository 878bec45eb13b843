<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class S_SodoZian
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(S_SodoZian))
        Me.TxtIdkala = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.ChkDate = New System.Windows.Forms.CheckBox()
        Me.FarsiDate2 = New FarsiDate.FarsiDate()
        Me.ChkTaDate = New System.Windows.Forms.CheckBox()
        Me.FarsiDate1 = New FarsiDate.FarsiDate()
        Me.ChkAzDate = New System.Windows.Forms.CheckBox()
        Me.BtnShow = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lllll = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtEndCostSellKala = New System.Windows.Forms.TextBox()
        Me.TxtKalaCostForSell = New System.Windows.Forms.TextBox()
        Me.TxtNetSales = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtC = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxtNetPrimary = New System.Windows.Forms.TextBox()
        Me.TxtNetBuy = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
        '
        'TxtIdkala
        '
        Me.TxtIdkala.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtIdkala.BackColor = System.Drawing.SystemColors.Window
        Me.TxtIdkala.Location = New System.Drawing.Point(285, 27)
        Me.TxtIdkala.MaxLength = 20
        Me.TxtIdkala.Name = "TxtIdkala"
        Me.TxtIdkala.ShortcutsEnabled = False
        Me.TxtIdkala.Size = New System.Drawing.Size(93, 27)
        Me.TxtIdkala.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(384, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 19)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "کد کالا"
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.ChkDate)
        Me.GroupBox5.Controls.Add(Me.FarsiDate2)
        Me.GroupBox5.Controls.Add(Me.ChkTaDate)
        Me.GroupBox5.Controls.Add(Me.FarsiDate1)
        Me.GroupBox5.Controls.Add(Me.ChkAzDate)
        Me.GroupBox5.Location = New System.Drawing.Point(76, 12)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox5.Size = New System.Drawing.Size(183, 98)
        Me.GroupBox5.TabIndex = 58
        Me.GroupBox5.TabStop = False
        '
        'ChkDate
        '
        Me.ChkDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkDate.AutoSize = True
        Me.ChkDate.Location = New System.Drawing.Point(74, 0)
        Me.ChkDate.Name = "ChkDate"
        Me.ChkDate.Size = New System.Drawing.Size(100, 23)
        Me.ChkDate.TabIndex = 59
        Me.ChkDate.Text = "محدودیت زمانی"
        Me.ChkDate.UseVisualStyleBackColor = True
        '
        'FarsiDate2
        '
        Me.FarsiDate2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FarsiDate2.Enabled = False
        Me.FarsiDate2.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FarsiDate2.Location = New System.Drawing.Point(10, 56)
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
        Me.ChkTaDate.Location = New System.Drawing.Point(140, 57)
        Me.ChkTaDate.Name = "ChkTaDate"
        Me.ChkTaDate.Size = New System.Drawing.Size(34, 23)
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
        Me.ChkAzDate.Location = New System.Drawing.Point(139, 28)
        Me.ChkAzDate.Name = "ChkAzDate"
        Me.ChkAzDate.Size = New System.Drawing.Size(35, 23)
        Me.ChkAzDate.TabIndex = 32
        Me.ChkAzDate.Text = "از"
        Me.ChkAzDate.UseVisualStyleBackColor = True
        '
        'BtnShow
        '
        Me.BtnShow.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnShow.Location = New System.Drawing.Point(285, 78)
        Me.BtnShow.Name = "BtnShow"
        Me.BtnShow.Size = New System.Drawing.Size(85, 32)
        Me.BtnShow.TabIndex = 59
        Me.BtnShow.Text = "محاسبه"
        Me.BtnShow.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(320, 356)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 19)
        Me.Label2.TabIndex = 60
        Me.Label2.Text = "موجودی آخر دوره"
        '
        'lllll
        '
        Me.lllll.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lllll.AutoSize = True
        Me.lllll.Location = New System.Drawing.Point(319, 402)
        Me.lllll.Name = "lllll"
        Me.lllll.Size = New System.Drawing.Size(84, 19)
        Me.lllll.TabIndex = 61
        Me.lllll.Text = "سود و زیان ناویژه"
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(323, 203)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 19)
        Me.Label4.TabIndex = 62
        Me.Label4.Text = "فروش خالص"
        '
        'TxtEndCostSellKala
        '
        Me.TxtEndCostSellKala.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtEndCostSellKala.BackColor = System.Drawing.SystemColors.Window
        Me.TxtEndCostSellKala.Location = New System.Drawing.Point(216, 353)
        Me.TxtEndCostSellKala.MaxLength = 20
        Me.TxtEndCostSellKala.Name = "TxtEndCostSellKala"
        Me.TxtEndCostSellKala.ShortcutsEnabled = False
        Me.TxtEndCostSellKala.Size = New System.Drawing.Size(93, 27)
        Me.TxtEndCostSellKala.TabIndex = 63
        '
        'TxtKalaCostForSell
        '
        Me.TxtKalaCostForSell.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtKalaCostForSell.BackColor = System.Drawing.SystemColors.Window
        Me.TxtKalaCostForSell.Location = New System.Drawing.Point(215, 309)
        Me.TxtKalaCostForSell.MaxLength = 20
        Me.TxtKalaCostForSell.Name = "TxtKalaCostForSell"
        Me.TxtKalaCostForSell.ShortcutsEnabled = False
        Me.TxtKalaCostForSell.Size = New System.Drawing.Size(93, 27)
        Me.TxtKalaCostForSell.TabIndex = 64
        '
        'TxtNetSales
        '
        Me.TxtNetSales.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtNetSales.BackColor = System.Drawing.SystemColors.Window
        Me.TxtNetSales.Location = New System.Drawing.Point(46, 200)
        Me.TxtNetSales.MaxLength = 20
        Me.TxtNetSales.Name = "TxtNetSales"
        Me.TxtNetSales.ShortcutsEnabled = False
        Me.TxtNetSales.Size = New System.Drawing.Size(93, 27)
        Me.TxtNetSales.TabIndex = 65
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(320, 312)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(154, 19)
        Me.Label3.TabIndex = 66
        Me.Label3.Text = "بهای تمام شده کالای آماده فروش"
        '
        'TxtC
        '
        Me.TxtC.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtC.BackColor = System.Drawing.SystemColors.Window
        Me.TxtC.Location = New System.Drawing.Point(46, 402)
        Me.TxtC.MaxLength = 20
        Me.TxtC.Name = "TxtC"
        Me.TxtC.ShortcutsEnabled = False
        Me.TxtC.Size = New System.Drawing.Size(93, 27)
        Me.TxtC.TabIndex = 67
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(319, 241)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(85, 19)
        Me.Label5.TabIndex = 68
        Me.Label5.Text = "موجودی اول دوره"
        '
        'TxtNetPrimary
        '
        Me.TxtNetPrimary.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtNetPrimary.BackColor = System.Drawing.SystemColors.Window
        Me.TxtNetPrimary.Location = New System.Drawing.Point(215, 238)
        Me.TxtNetPrimary.MaxLength = 20
        Me.TxtNetPrimary.Name = "TxtNetPrimary"
        Me.TxtNetPrimary.ShortcutsEnabled = False
        Me.TxtNetPrimary.Size = New System.Drawing.Size(93, 27)
        Me.TxtNetPrimary.TabIndex = 69
        '
        'TxtNetBuy
        '
        Me.TxtNetBuy.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtNetBuy.BackColor = System.Drawing.SystemColors.Window
        Me.TxtNetBuy.Location = New System.Drawing.Point(215, 274)
        Me.TxtNetBuy.MaxLength = 20
        Me.TxtNetBuy.Name = "TxtNetBuy"
        Me.TxtNetBuy.ShortcutsEnabled = False
        Me.TxtNetBuy.Size = New System.Drawing.Size(93, 27)
        Me.TxtNetBuy.TabIndex = 71
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(320, 277)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(58, 19)
        Me.Label6.TabIndex = 70
        Me.Label6.Text = "خرید خالص"
        '
        'S_SodoZian
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(470, 581)
        Me.Controls.Add(Me.TxtNetBuy)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TxtNetPrimary)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TxtC)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TxtNetSales)
        Me.Controls.Add(Me.TxtKalaCostForSell)
        Me.Controls.Add(Me.TxtEndCostSellKala)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lllll)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.BtnShow)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TxtIdkala)
        Me.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "S_SodoZian"
        Me.Text = "صورت سود و زیان"
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TxtIdkala As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents ChkDate As System.Windows.Forms.CheckBox
    Friend WithEvents FarsiDate2 As FarsiDate.FarsiDate
    Friend WithEvents ChkTaDate As System.Windows.Forms.CheckBox
    Friend WithEvents FarsiDate1 As FarsiDate.FarsiDate
    Friend WithEvents ChkAzDate As System.Windows.Forms.CheckBox
    Friend WithEvents BtnShow As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lllll As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtEndCostSellKala As System.Windows.Forms.TextBox
    Friend WithEvents TxtKalaCostForSell As System.Windows.Forms.TextBox
    Friend WithEvents TxtNetSales As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtC As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtNetPrimary As System.Windows.Forms.TextBox
    Friend WithEvents TxtNetBuy As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
End Class
