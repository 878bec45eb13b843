<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmChequeTimeline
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

    Friend WithEvents pnlHeader As System.Windows.Forms.Panel
    Friend WithEvents lblTitleMain As System.Windows.Forms.Label
    Friend WithEvents lblNumChk As System.Windows.Forms.Label
    Friend WithEvents lblMoneyChk As System.Windows.Forms.Label
    Friend WithEvents lblBank As System.Windows.Forms.Label
    Friend WithEvents lblDueDate As System.Windows.Forms.Label
    Friend WithEvents pnlTimelineContainer As System.Windows.Forms.Panel
    Friend WithEvents FlpTimeline As FlowLayoutPanel
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
 Private Sub InitializeComponent()
        Me.pnlHeader = New System.Windows.Forms.Panel()
        Me.lblTitleMain = New System.Windows.Forms.Label()
        Me.lblNumChk = New System.Windows.Forms.Label()
        Me.lblMoneyChk = New System.Windows.Forms.Label()
        Me.lblBank = New System.Windows.Forms.Label()
        Me.lblDueDate = New System.Windows.Forms.Label()
        Me.pnlTimelineContainer = New System.Windows.Forms.Panel()
        Me.FlpTimeline = New System.Windows.Forms.FlowLayoutPanel()
        Me.pnlHeader.SuspendLayout()
        Me.pnlTimelineContainer.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlHeader
        '
        Me.pnlHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.pnlHeader.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlHeader.Controls.Add(Me.lblTitleMain)
        Me.pnlHeader.Controls.Add(Me.lblNumChk)
        Me.pnlHeader.Controls.Add(Me.lblMoneyChk)
        Me.pnlHeader.Controls.Add(Me.lblBank)
        Me.pnlHeader.Controls.Add(Me.lblDueDate)
        Me.pnlHeader.Location = New System.Drawing.Point(12, 12)
        Me.pnlHeader.Name = "pnlHeader"
        Me.pnlHeader.Size = New System.Drawing.Size(660, 110)
        Me.pnlHeader.TabIndex = 0
        '
        'lblTitleMain
        '
        Me.lblTitleMain.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.lblTitleMain.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.lblTitleMain.Location = New System.Drawing.Point(401, 10)
        Me.lblTitleMain.Name = "lblTitleMain"
        Me.lblTitleMain.Size = New System.Drawing.Size(245, 25)
        Me.lblTitleMain.TabIndex = 0
        Me.lblTitleMain.Text = "پروفایل و سوابق تراکنش چک"
        '
        'lblNumChk
        '
        Me.lblNumChk.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lblNumChk.Location = New System.Drawing.Point(400, 45)
        Me.lblNumChk.Name = "lblNumChk"
        Me.lblNumChk.Size = New System.Drawing.Size(245, 20)
        Me.lblNumChk.TabIndex = 1
        Me.lblNumChk.Text = "شماره چک: در حال بارگذاری..."
        '
        'lblMoneyChk
        '
        Me.lblMoneyChk.Font = New System.Drawing.Font("Tahoma", 9.5!, System.Drawing.FontStyle.Bold)
        Me.lblMoneyChk.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblMoneyChk.Location = New System.Drawing.Point(400, 75)
        Me.lblMoneyChk.Name = "lblMoneyChk"
        Me.lblMoneyChk.Size = New System.Drawing.Size(245, 20)
        Me.lblMoneyChk.TabIndex = 2
        Me.lblMoneyChk.Text = "مبلغ چک: ۰ ریال"
        '
        'lblBank
        '
        Me.lblBank.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lblBank.Location = New System.Drawing.Point(20, 45)
        Me.lblBank.Name = "lblBank"
        Me.lblBank.Size = New System.Drawing.Size(350, 20)
        Me.lblBank.TabIndex = 3
        Me.lblBank.Text = "بانک صادرکننده: در حال بارگذاری..."
        '
        'lblDueDate
        '
        Me.lblDueDate.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lblDueDate.Location = New System.Drawing.Point(20, 75)
        Me.lblDueDate.Name = "lblDueDate"
        Me.lblDueDate.Size = New System.Drawing.Size(350, 20)
        Me.lblDueDate.TabIndex = 4
        Me.lblDueDate.Text = "تاریخ سررسید: در حال بارگذاری..."
        '
        'pnlTimelineContainer
        '
        Me.pnlTimelineContainer.BackColor = System.Drawing.Color.White
        Me.pnlTimelineContainer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlTimelineContainer.Controls.Add(Me.FlpTimeline)
        Me.pnlTimelineContainer.Location = New System.Drawing.Point(12, 135)
        Me.pnlTimelineContainer.Name = "pnlTimelineContainer"
        Me.pnlTimelineContainer.Size = New System.Drawing.Size(660, 414)
        Me.pnlTimelineContainer.TabIndex = 1
        '
        'FlpTimeline
        '
        Me.FlpTimeline.AutoScroll = True
        Me.FlpTimeline.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlpTimeline.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlpTimeline.Location = New System.Drawing.Point(0, 0)
        Me.FlpTimeline.Name = "FlpTimeline"
        Me.FlpTimeline.Padding = New System.Windows.Forms.Padding(10)
        Me.FlpTimeline.Size = New System.Drawing.Size(658, 412)
        Me.FlpTimeline.TabIndex = 0
        Me.FlpTimeline.WrapContents = False
        '
        'FrmChequeTimeline
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(684, 561)
        Me.Controls.Add(Me.pnlTimelineContainer)
        Me.Controls.Add(Me.pnlHeader)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "FrmChequeTimeline"
        Me.RightToLeftLayout = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "پروفایل و سوابق چک"
        Me.pnlHeader.ResumeLayout(False)
        Me.pnlTimelineContainer.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
