<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ConvertStatePreFactorBuy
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ConvertStatePreFactorBuy))
        Me.LbLName = New System.Windows.Forms.Label()
        Me.Lbl_Delivery = New System.Windows.Forms.Label()
        Me.LblTell2 = New System.Windows.Forms.Label()
        Me.BtnOk = New System.Windows.Forms.Button()
        Me.Btncancel = New System.Windows.Forms.Button()
        Me.RdoResidTamin = New System.Windows.Forms.RadioButton()
        Me.RdoKharid = New System.Windows.Forms.RadioButton()
        Me.LState = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxtDisc = New System.Windows.Forms.TextBox()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.GroupBox1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'LbLName
        '
        Me.LbLName.AutoSize = True
        Me.LbLName.Location = New System.Drawing.Point(251, 120)
        Me.LbLName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LbLName.Name = "LbLName"
        Me.LbLName.Size = New System.Drawing.Size(0, 21)
        Me.LbLName.TabIndex = 106
        Me.LbLName.Visible = False
        '
        'Lbl_Delivery
        '
        Me.Lbl_Delivery.AutoSize = True
        Me.Lbl_Delivery.Location = New System.Drawing.Point(310, 74)
        Me.Lbl_Delivery.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Lbl_Delivery.Name = "Lbl_Delivery"
        Me.Lbl_Delivery.Size = New System.Drawing.Size(0, 21)
        Me.Lbl_Delivery.TabIndex = 105
        Me.Lbl_Delivery.Visible = False
        '
        'LblTell2
        '
        Me.LblTell2.AutoSize = True
        Me.LblTell2.Location = New System.Drawing.Point(326, 90)
        Me.LblTell2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblTell2.Name = "LblTell2"
        Me.LblTell2.Size = New System.Drawing.Size(0, 21)
        Me.LblTell2.TabIndex = 107
        Me.LblTell2.Visible = False
        '
        'BtnOk
        '
        Me.BtnOk.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BtnOk.Location = New System.Drawing.Point(115, 115)
        Me.BtnOk.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(88, 30)
        Me.BtnOk.TabIndex = 100
        Me.BtnOk.Text = "تاييد"
        Me.BtnOk.UseVisualStyleBackColor = True
        '
        'Btncancel
        '
        Me.Btncancel.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Btncancel.Location = New System.Drawing.Point(17, 115)
        Me.Btncancel.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Btncancel.Name = "Btncancel"
        Me.Btncancel.Size = New System.Drawing.Size(90, 30)
        Me.Btncancel.TabIndex = 101
        Me.Btncancel.Text = "انصراف"
        Me.Btncancel.UseVisualStyleBackColor = True
        '
        'RdoResidTamin
        '
        Me.RdoResidTamin.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RdoResidTamin.AutoSize = True
        Me.RdoResidTamin.Location = New System.Drawing.Point(95, 28)
        Me.RdoResidTamin.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.RdoResidTamin.Name = "RdoResidTamin"
        Me.RdoResidTamin.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RdoResidTamin.Size = New System.Drawing.Size(81, 25)
        Me.RdoResidTamin.TabIndex = 2
        Me.RdoResidTamin.Text = "رسیدتامین"
        Me.RdoResidTamin.UseVisualStyleBackColor = True
        '
        'RdoKharid
        '
        Me.RdoKharid.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RdoKharid.AutoSize = True
        Me.RdoKharid.Checked = True
        Me.RdoKharid.Location = New System.Drawing.Point(229, 28)
        Me.RdoKharid.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.RdoKharid.Name = "RdoKharid"
        Me.RdoKharid.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RdoKharid.Size = New System.Drawing.Size(86, 25)
        Me.RdoKharid.TabIndex = 1
        Me.RdoKharid.TabStop = True
        Me.RdoKharid.Text = "فاکتور خرید"
        Me.RdoKharid.UseVisualStyleBackColor = True
        '
        'LState
        '
        Me.LState.AutoSize = True
        Me.LState.Location = New System.Drawing.Point(310, 29)
        Me.LState.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LState.Name = "LState"
        Me.LState.Size = New System.Drawing.Size(0, 21)
        Me.LState.TabIndex = 102
        Me.LState.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.TxtDisc)
        Me.GroupBox1.Controls.Add(Me.RdoResidTamin)
        Me.GroupBox1.Controls.Add(Me.RdoKharid)
        Me.GroupBox1.Location = New System.Drawing.Point(4, 1)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox1.Size = New System.Drawing.Size(386, 107)
        Me.GroupBox1.TabIndex = 99
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "تغيير وضعيت"
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(322, 69)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(57, 21)
        Me.Label5.TabIndex = 20
        Me.Label5.Text = "توضیحات"
        '
        'TxtDisc
        '
        Me.TxtDisc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtDisc.BackColor = System.Drawing.SystemColors.Window
        Me.TxtDisc.Location = New System.Drawing.Point(8, 65)
        Me.TxtDisc.MaxLength = 1000
        Me.TxtDisc.Name = "TxtDisc"
        Me.TxtDisc.Size = New System.Drawing.Size(306, 29)
        Me.TxtDisc.TabIndex = 19
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.Transparent
        Me.StatusStrip1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 153)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.ManagerRenderMode
        Me.StatusStrip1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StatusStrip1.Size = New System.Drawing.Size(395, 29)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 108
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel1.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel1.ForeColor = System.Drawing.Color.DarkRed
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(389, 24)
        Me.ToolStripStatusLabel1.Text = "امکان تفکیک پیش فاکتور خرید  به چند پیش فاکتور برای حالت رسید تامین امکان پذیر ن" & _
            "یست"
        '
        'ConvertStatePreFactorBuy
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(395, 182)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.LbLName)
        Me.Controls.Add(Me.Lbl_Delivery)
        Me.Controls.Add(Me.LblTell2)
        Me.Controls.Add(Me.BtnOk)
        Me.Controls.Add(Me.Btncancel)
        Me.Controls.Add(Me.LState)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "ConvertStatePreFactorBuy"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "تبدیل پیش فاکتور خرید"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents LbLName As System.Windows.Forms.Label
    Friend WithEvents Lbl_Delivery As System.Windows.Forms.Label
    Friend WithEvents LblTell2 As System.Windows.Forms.Label
    Friend WithEvents BtnOk As System.Windows.Forms.Button
    Friend WithEvents Btncancel As System.Windows.Forms.Button
    Friend WithEvents RdoResidTamin As System.Windows.Forms.RadioButton
    Friend WithEvents RdoKharid As System.Windows.Forms.RadioButton
    Friend WithEvents LState As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtDisc As System.Windows.Forms.TextBox
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
End Class
