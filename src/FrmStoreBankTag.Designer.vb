<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmStoreBankTag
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmStoreBankTag))
        Me.GrBoxGetCount = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxtDecDarsad = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.GrBoxGetCount.SuspendLayout()
        Me.SuspendLayout()
        '
        'GrBoxGetCount
        '
        Me.GrBoxGetCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrBoxGetCount.BackColor = System.Drawing.Color.White
        Me.GrBoxGetCount.Controls.Add(Me.TextBox1)
        Me.GrBoxGetCount.Controls.Add(Me.TxtDecDarsad)
        Me.GrBoxGetCount.Controls.Add(Me.Label5)
        Me.GrBoxGetCount.Controls.Add(Me.Label3)
        Me.GrBoxGetCount.Controls.Add(Me.Label1)
        Me.GrBoxGetCount.Controls.Add(Me.Label20)
        Me.GrBoxGetCount.Location = New System.Drawing.Point(4, -5)
        Me.GrBoxGetCount.Name = "GrBoxGetCount"
        Me.GrBoxGetCount.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GrBoxGetCount.Size = New System.Drawing.Size(348, 153)
        Me.GrBoxGetCount.TabIndex = 120
        Me.GrBoxGetCount.TabStop = False
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(283, 114)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(58, 21)
        Me.Label1.TabIndex = 118
        Me.Label1.Text = "زرین پال :"
        '
        'Label20
        '
        Me.Label20.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(18, 16)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(328, 42)
        Me.Label20.TabIndex = 117
        Me.Label20.Text = "شناسه بانک برچسبی یکتاست که همراه سفارش ذخیره می شود." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "در لیست زیر شناسه چند دروا" & _
    "زه پرداخت پرکاربرد ذکر شده است:"
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(5, 57)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(340, 21)
        Me.Label3.TabIndex = 120
        Me.Label3.Text = "-------------------------------------------------------"
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(280, 84)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(60, 21)
        Me.Label5.TabIndex = 121
        Me.Label5.Text = "بانک ملی :"
        '
        'TxtDecDarsad
        '
        Me.TxtDecDarsad.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtDecDarsad.ForeColor = System.Drawing.Color.Maroon
        Me.TxtDecDarsad.Location = New System.Drawing.Point(131, 79)
        Me.TxtDecDarsad.MaxLength = 5
        Me.TxtDecDarsad.Name = "TxtDecDarsad"
        Me.TxtDecDarsad.ReadOnly = True
        Me.TxtDecDarsad.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtDecDarsad.ShortcutsEnabled = False
        Me.TxtDecDarsad.Size = New System.Drawing.Size(145, 29)
        Me.TxtDecDarsad.TabIndex = 123
        Me.TxtDecDarsad.Text = "WC_BankMelli_New"
        Me.TxtDecDarsad.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBox1.ForeColor = System.Drawing.Color.Maroon
        Me.TextBox1.Location = New System.Drawing.Point(131, 111)
        Me.TextBox1.MaxLength = 5
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox1.ShortcutsEnabled = False
        Me.TextBox1.Size = New System.Drawing.Size(145, 29)
        Me.TextBox1.TabIndex = 124
        Me.TextBox1.Text = "WC_ZPal"
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'FrmStoreBankTag
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(355, 153)
        Me.Controls.Add(Me.GrBoxGetCount)
        Me.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmStoreBankTag"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "شناسه بانک"
        Me.GrBoxGetCount.ResumeLayout(False)
        Me.GrBoxGetCount.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GrBoxGetCount As System.Windows.Forms.GroupBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtDecDarsad As System.Windows.Forms.TextBox
End Class
