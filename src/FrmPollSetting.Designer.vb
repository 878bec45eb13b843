<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmPollSetting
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmPollSetting))
        Me.TxtPublicUrl = New System.Windows.Forms.TextBox()
        Me.TxtPriviteUrl = New System.Windows.Forms.TextBox()
        Me.GrBoxPoll = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ChKPool = New System.Windows.Forms.CheckBox()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnNewPolling = New System.Windows.Forms.Button()
        Me.GrBoxPoll.SuspendLayout()
        Me.SuspendLayout()
        '
        'TxtPublicUrl
        '
        Me.TxtPublicUrl.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtPublicUrl.BackColor = System.Drawing.Color.White
        Me.TxtPublicUrl.Location = New System.Drawing.Point(9, 39)
        Me.TxtPublicUrl.Name = "TxtPublicUrl"
        Me.TxtPublicUrl.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtPublicUrl.Size = New System.Drawing.Size(336, 29)
        Me.TxtPublicUrl.TabIndex = 76
        Me.TxtPublicUrl.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtPriviteUrl
        '
        Me.TxtPriviteUrl.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtPriviteUrl.BackColor = System.Drawing.Color.White
        Me.TxtPriviteUrl.Location = New System.Drawing.Point(9, 96)
        Me.TxtPriviteUrl.Name = "TxtPriviteUrl"
        Me.TxtPriviteUrl.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtPriviteUrl.Size = New System.Drawing.Size(336, 29)
        Me.TxtPriviteUrl.TabIndex = 77
        Me.TxtPriviteUrl.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GrBoxPoll
        '
        Me.GrBoxPoll.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrBoxPoll.Controls.Add(Me.Label1)
        Me.GrBoxPoll.Controls.Add(Me.Label4)
        Me.GrBoxPoll.Controls.Add(Me.TxtPublicUrl)
        Me.GrBoxPoll.Controls.Add(Me.TxtPriviteUrl)
        Me.GrBoxPoll.Enabled = False
        Me.GrBoxPoll.Location = New System.Drawing.Point(3, 31)
        Me.GrBoxPoll.Name = "GrBoxPoll"
        Me.GrBoxPoll.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GrBoxPoll.Size = New System.Drawing.Size(447, 160)
        Me.GrBoxPoll.TabIndex = 98
        Me.GrBoxPoll.TabStop = False
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(347, 101)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(95, 21)
        Me.Label1.TabIndex = 79
        Me.Label1.Text = "بر اساس مشتری :"
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.White
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(370, 44)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label4.Size = New System.Drawing.Size(47, 21)
        Me.Label4.TabIndex = 78
        Me.Label4.Text = "عمومی :"
        '
        'ChKPool
        '
        Me.ChKPool.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChKPool.AutoSize = True
        Me.ChKPool.Location = New System.Drawing.Point(275, 9)
        Me.ChKPool.Name = "ChKPool"
        Me.ChKPool.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChKPool.Size = New System.Drawing.Size(164, 25)
        Me.ChKPool.TabIndex = 99
        Me.ChKPool.Text = "فعال سازی نمایش نظرسنجی"
        Me.ChKPool.UseVisualStyleBackColor = True
        '
        'BtnExit
        '
        Me.BtnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnExit.BackColor = System.Drawing.Color.DarkRed
        Me.BtnExit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.BtnExit.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnExit.ForeColor = System.Drawing.Color.White
        Me.BtnExit.Location = New System.Drawing.Point(9, 197)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(92, 34)
        Me.BtnExit.TabIndex = 99
        Me.BtnExit.Text = "انصراف"
        Me.BtnExit.UseVisualStyleBackColor = False
        '
        'BtnSave
        '
        Me.BtnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSave.BackColor = System.Drawing.Color.DarkRed
        Me.BtnSave.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.BtnSave.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnSave.ForeColor = System.Drawing.Color.White
        Me.BtnSave.Location = New System.Drawing.Point(105, 197)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(92, 34)
        Me.BtnSave.TabIndex = 100
        Me.BtnSave.Text = "ذخیره"
        Me.BtnSave.UseVisualStyleBackColor = False
        '
        'BtnNewPolling
        '
        Me.BtnNewPolling.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnNewPolling.BackColor = System.Drawing.Color.DarkRed
        Me.BtnNewPolling.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.BtnNewPolling.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnNewPolling.ForeColor = System.Drawing.Color.White
        Me.BtnNewPolling.Location = New System.Drawing.Point(350, 197)
        Me.BtnNewPolling.Name = "BtnNewPolling"
        Me.BtnNewPolling.Size = New System.Drawing.Size(96, 34)
        Me.BtnNewPolling.TabIndex = 101
        Me.BtnNewPolling.Text = "ساخت نظرسنجی"
        Me.BtnNewPolling.UseVisualStyleBackColor = False
        '
        'FrmPollSetting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(454, 238)
        Me.Controls.Add(Me.BtnNewPolling)
        Me.Controls.Add(Me.ChKPool)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.GrBoxPoll)
        Me.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.Name = "FrmPollSetting"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "تنظیمات نظرسنجی"
        Me.GrBoxPoll.ResumeLayout(False)
        Me.GrBoxPoll.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TxtPublicUrl As System.Windows.Forms.TextBox
    Friend WithEvents TxtPriviteUrl As System.Windows.Forms.TextBox
    Friend WithEvents GrBoxPoll As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ChKPool As System.Windows.Forms.CheckBox
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents BtnNewPolling As System.Windows.Forms.Button
End Class
