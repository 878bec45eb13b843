<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmWhatsappSetting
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmWhatsappSetting))
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolEdit = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel8 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtDelay = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtDesc = New System.Windows.Forms.TextBox()
        Me.ChkSendCompanyName = New System.Windows.Forms.CheckBox()
        Me.ChkSendPeopleName = New System.Windows.Forms.CheckBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.txtToken = New System.Windows.Forms.TextBox()
        Me.lblInstanceID = New System.Windows.Forms.Label()
        Me.txtInstanceId = New System.Windows.Forms.TextBox()
        Me.ChkUseUltraMsg = New System.Windows.Forms.CheckBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.BtnDell = New System.Windows.Forms.Button()
        Me.lblmsgAskToSave = New System.Windows.Forms.Label()
        Me.StatusStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.Transparent
        Me.StatusStrip1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolEdit, Me.ToolStripStatusLabel8})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 417)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.ManagerRenderMode
        Me.StatusStrip1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StatusStrip1.Size = New System.Drawing.Size(572, 30)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 65
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel1.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(57, 25)
        Me.ToolStripStatusLabel1.Text = "F1 راهنما"
        '
        'ToolEdit
        '
        Me.ToolEdit.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolEdit.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolEdit.Name = "ToolEdit"
        Me.ToolEdit.Size = New System.Drawing.Size(61, 25)
        Me.ToolEdit.Text = "F2 ذخیره"
        '
        'ToolStripStatusLabel8
        '
        Me.ToolStripStatusLabel8.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel8.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel8.Name = "ToolStripStatusLabel8"
        Me.ToolStripStatusLabel8.Size = New System.Drawing.Size(70, 25)
        Me.ToolStripStatusLabel8.Text = "ESC خروج"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtDelay)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtDesc)
        Me.GroupBox1.Controls.Add(Me.ChkSendCompanyName)
        Me.GroupBox1.Controls.Add(Me.ChkSendPeopleName)
        Me.GroupBox1.Controls.Add(Me.Label57)
        Me.GroupBox1.Controls.Add(Me.txtToken)
        Me.GroupBox1.Controls.Add(Me.lblInstanceID)
        Me.GroupBox1.Controls.Add(Me.txtInstanceId)
        Me.GroupBox1.Controls.Add(Me.ChkUseUltraMsg)
        Me.GroupBox1.Font = New System.Drawing.Font("B Traffic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(6, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox1.Size = New System.Drawing.Size(561, 378)
        Me.GroupBox1.TabIndex = 68
        Me.GroupBox1.TabStop = False
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label3.Location = New System.Drawing.Point(143, 224)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 21)
        Me.Label3.TabIndex = 115
        Me.Label3.Text = "ms"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label2.Location = New System.Drawing.Point(308, 222)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(226, 21)
        Me.Label2.TabIndex = 114
        Me.Label2.Text = "مدت زمان بین ارسال پیام ها به صورت متوالی"
        '
        'txtDelay
        '
        Me.txtDelay.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDelay.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtDelay.Location = New System.Drawing.Point(14, 217)
        Me.txtDelay.Name = "txtDelay"
        Me.txtDelay.Size = New System.Drawing.Size(126, 29)
        Me.txtDelay.TabIndex = 113
        Me.txtDelay.Text = "20000"
        Me.txtDelay.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(399, 103)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(125, 21)
        Me.Label1.TabIndex = 112
        Me.Label1.Text = "توضیحات دلخواه اضافی "
        '
        'txtDesc
        '
        Me.txtDesc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDesc.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtDesc.Location = New System.Drawing.Point(14, 132)
        Me.txtDesc.MaxLength = 200
        Me.txtDesc.Multiline = True
        Me.txtDesc.Name = "txtDesc"
        Me.txtDesc.Size = New System.Drawing.Size(532, 80)
        Me.txtDesc.TabIndex = 111
        Me.txtDesc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ChkSendCompanyName
        '
        Me.ChkSendCompanyName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkSendCompanyName.AutoSize = True
        Me.ChkSendCompanyName.Checked = True
        Me.ChkSendCompanyName.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkSendCompanyName.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ChkSendCompanyName.Location = New System.Drawing.Point(321, 27)
        Me.ChkSendCompanyName.Name = "ChkSendCompanyName"
        Me.ChkSendCompanyName.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkSendCompanyName.Size = New System.Drawing.Size(230, 25)
        Me.ChkSendCompanyName.TabIndex = 110
        Me.ChkSendCompanyName.Text = "ارسال مشخصات شرکت در توضیحات پیام"
        Me.ChkSendCompanyName.UseVisualStyleBackColor = True
        '
        'ChkSendPeopleName
        '
        Me.ChkSendPeopleName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkSendPeopleName.AutoSize = True
        Me.ChkSendPeopleName.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ChkSendPeopleName.Location = New System.Drawing.Point(328, 59)
        Me.ChkSendPeopleName.Name = "ChkSendPeopleName"
        Me.ChkSendPeopleName.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkSendPeopleName.Size = New System.Drawing.Size(223, 25)
        Me.ChkSendPeopleName.TabIndex = 109
        Me.ChkSendPeopleName.Text = "ارسال نام طرف حساب در توضیحات پیام"
        Me.ChkSendPeopleName.UseVisualStyleBackColor = True
        '
        'Label57
        '
        Me.Label57.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label57.Location = New System.Drawing.Point(58, 332)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(49, 21)
        Me.Label57.TabIndex = 108
        Me.Label57.Text = "Token"
        '
        'txtToken
        '
        Me.txtToken.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtToken.Enabled = False
        Me.txtToken.Font = New System.Drawing.Font("B Traffic", 10.0!, System.Drawing.FontStyle.Bold)
        Me.txtToken.Location = New System.Drawing.Point(113, 327)
        Me.txtToken.Name = "txtToken"
        Me.txtToken.Size = New System.Drawing.Size(351, 31)
        Me.txtToken.TabIndex = 107
        Me.txtToken.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblInstanceID
        '
        Me.lblInstanceID.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblInstanceID.AutoSize = True
        Me.lblInstanceID.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblInstanceID.Location = New System.Drawing.Point(26, 300)
        Me.lblInstanceID.Name = "lblInstanceID"
        Me.lblInstanceID.Size = New System.Drawing.Size(81, 21)
        Me.lblInstanceID.TabIndex = 106
        Me.lblInstanceID.Text = "Instance ID"
        '
        'txtInstanceId
        '
        Me.txtInstanceId.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtInstanceId.Enabled = False
        Me.txtInstanceId.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtInstanceId.Location = New System.Drawing.Point(113, 292)
        Me.txtInstanceId.Name = "txtInstanceId"
        Me.txtInstanceId.Size = New System.Drawing.Size(351, 29)
        Me.txtInstanceId.TabIndex = 105
        Me.txtInstanceId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ChkUseUltraMsg
        '
        Me.ChkUseUltraMsg.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkUseUltraMsg.AutoSize = True
        Me.ChkUseUltraMsg.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ChkUseUltraMsg.Location = New System.Drawing.Point(305, 257)
        Me.ChkUseUltraMsg.Name = "ChkUseUltraMsg"
        Me.ChkUseUltraMsg.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkUseUltraMsg.Size = New System.Drawing.Size(229, 25)
        Me.ChkUseUltraMsg.TabIndex = 104
        Me.ChkUseUltraMsg.Text = "فعال سازی استفاده از ای پی آی UltrMsg"
        Me.ChkUseUltraMsg.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Button1.Location = New System.Drawing.Point(474, 386)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(85, 29)
        Me.Button1.TabIndex = 90
        Me.Button1.Text = "ذخیره"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'BtnDell
        '
        Me.BtnDell.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnDell.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnDell.Location = New System.Drawing.Point(373, 386)
        Me.BtnDell.Name = "BtnDell"
        Me.BtnDell.Size = New System.Drawing.Size(97, 29)
        Me.BtnDell.TabIndex = 88
        Me.BtnDell.Text = "لغو"
        Me.BtnDell.UseVisualStyleBackColor = True
        '
        'lblmsgAskToSave
        '
        Me.lblmsgAskToSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblmsgAskToSave.AutoSize = True
        Me.lblmsgAskToSave.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblmsgAskToSave.Location = New System.Drawing.Point(171, 391)
        Me.lblmsgAskToSave.Name = "lblmsgAskToSave"
        Me.lblmsgAskToSave.Size = New System.Drawing.Size(166, 21)
        Me.lblmsgAskToSave.TabIndex = 116
        Me.lblmsgAskToSave.Text = "از ذخیره اطلاعات اطمینان دارید؟"
        Me.lblmsgAskToSave.Visible = False
        '
        'FrmWhatsappSetting
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(572, 447)
        Me.Controls.Add(Me.lblmsgAskToSave)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.BtnDell)
        Me.Controls.Add(Me.Button1)
        Me.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "FrmWhatsappSetting"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "تنظیمات واتساپ"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As ToolStripStatusLabel
    Friend WithEvents ToolEdit As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel8 As ToolStripStatusLabel
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents BtnDell As Button
    Friend WithEvents Button1 As Button
    Friend WithEvents Label57 As Label
    Friend WithEvents txtToken As TextBox
    Friend WithEvents lblInstanceID As Label
    Friend WithEvents txtInstanceId As TextBox
    Friend WithEvents ChkUseUltraMsg As CheckBox
    Friend WithEvents ChkSendCompanyName As CheckBox
    Friend WithEvents ChkSendPeopleName As CheckBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents txtDelay As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents txtDesc As TextBox
    Friend WithEvents lblmsgAskToSave As Label
End Class
