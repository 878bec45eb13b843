<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NewFrmMain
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(NewFrmMain))
        Me.PanelList = New System.Windows.Forms.Panel()
        Me.BtnDragList = New System.Windows.Forms.Button()
        Me.BtnFinancialReport = New System.Windows.Forms.Button()
        Me.BtnPeopleReport = New System.Windows.Forms.Button()
        Me.BtnAccountingActivity = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.BtnDefine = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.LblLordabexTxt = New System.Windows.Forms.Label()
        Me.TxtBSearch = New System.Windows.Forms.TextBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CntxtMenuDefine = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.PanelList.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelList
        '
        Me.PanelList.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelList.BackColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.PanelList.Controls.Add(Me.BtnDragList)
        Me.PanelList.Controls.Add(Me.BtnFinancialReport)
        Me.PanelList.Controls.Add(Me.BtnPeopleReport)
        Me.PanelList.Controls.Add(Me.BtnAccountingActivity)
        Me.PanelList.Controls.Add(Me.Button2)
        Me.PanelList.Controls.Add(Me.BtnDefine)
        Me.PanelList.Location = New System.Drawing.Point(1093, 2)
        Me.PanelList.Name = "PanelList"
        Me.PanelList.Size = New System.Drawing.Size(199, 615)
        Me.PanelList.TabIndex = 0
        '
        'BtnDragList
        '
        Me.BtnDragList.FlatAppearance.BorderSize = 0
        Me.BtnDragList.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnDragList.Image = CType(resources.GetObject("BtnDragList.Image"), System.Drawing.Image)
        Me.BtnDragList.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnDragList.Location = New System.Drawing.Point(0, 50)
        Me.BtnDragList.Name = "BtnDragList"
        Me.BtnDragList.Size = New System.Drawing.Size(191, 29)
        Me.BtnDragList.TabIndex = 6
        Me.BtnDragList.UseVisualStyleBackColor = True
        '
        'BtnFinancialReport
        '
        Me.BtnFinancialReport.FlatAppearance.BorderSize = 0
        Me.BtnFinancialReport.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.BtnFinancialReport.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.BtnFinancialReport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnFinancialReport.Font = New System.Drawing.Font("B Traffic", 9.5!, System.Drawing.FontStyle.Bold)
        Me.BtnFinancialReport.ForeColor = System.Drawing.Color.Silver
        Me.BtnFinancialReport.Location = New System.Drawing.Point(0, 320)
        Me.BtnFinancialReport.Name = "BtnFinancialReport"
        Me.BtnFinancialReport.Size = New System.Drawing.Size(191, 45)
        Me.BtnFinancialReport.TabIndex = 5
        Me.BtnFinancialReport.Tag = "گزارشات مالی"
        Me.BtnFinancialReport.Text = "گزارشات مالی"
        Me.BtnFinancialReport.UseVisualStyleBackColor = True
        '
        'BtnPeopleReport
        '
        Me.BtnPeopleReport.FlatAppearance.BorderSize = 0
        Me.BtnPeopleReport.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.BtnPeopleReport.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.BtnPeopleReport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnPeopleReport.Font = New System.Drawing.Font("B Traffic", 9.5!, System.Drawing.FontStyle.Bold)
        Me.BtnPeopleReport.ForeColor = System.Drawing.Color.Silver
        Me.BtnPeopleReport.Location = New System.Drawing.Point(0, 269)
        Me.BtnPeopleReport.Name = "BtnPeopleReport"
        Me.BtnPeopleReport.Size = New System.Drawing.Size(191, 45)
        Me.BtnPeopleReport.TabIndex = 4
        Me.BtnPeopleReport.Tag = "گزارشات طرف حساب"
        Me.BtnPeopleReport.Text = "گزارشات طرف حساب"
        Me.BtnPeopleReport.UseVisualStyleBackColor = True
        '
        'BtnAccountingActivity
        '
        Me.BtnAccountingActivity.FlatAppearance.BorderSize = 0
        Me.BtnAccountingActivity.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.BtnAccountingActivity.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.BtnAccountingActivity.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnAccountingActivity.Font = New System.Drawing.Font("B Traffic", 9.5!, System.Drawing.FontStyle.Bold)
        Me.BtnAccountingActivity.ForeColor = System.Drawing.Color.Silver
        Me.BtnAccountingActivity.Image = CType(resources.GetObject("BtnAccountingActivity.Image"), System.Drawing.Image)
        Me.BtnAccountingActivity.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnAccountingActivity.Location = New System.Drawing.Point(0, 167)
        Me.BtnAccountingActivity.Name = "BtnAccountingActivity"
        Me.BtnAccountingActivity.Size = New System.Drawing.Size(192, 45)
        Me.BtnAccountingActivity.TabIndex = 2
        Me.BtnAccountingActivity.Tag = "عملیات حسابداری"
        Me.BtnAccountingActivity.Text = "عملیات حسابداری"
        Me.BtnAccountingActivity.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.FlatAppearance.BorderSize = 0
        Me.Button2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Button2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("B Traffic", 9.5!, System.Drawing.FontStyle.Bold)
        Me.Button2.ForeColor = System.Drawing.Color.Silver
        Me.Button2.Location = New System.Drawing.Point(0, 218)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(191, 45)
        Me.Button2.TabIndex = 3
        Me.Button2.Tag = "گزارشات انبار"
        Me.Button2.Text = "گزارشات انبار"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'BtnDefine
        '
        Me.BtnDefine.FlatAppearance.BorderSize = 0
        Me.BtnDefine.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.BtnDefine.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.BtnDefine.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnDefine.Font = New System.Drawing.Font("B Traffic", 9.5!, System.Drawing.FontStyle.Bold)
        Me.BtnDefine.ForeColor = System.Drawing.Color.Silver
        Me.BtnDefine.Image = CType(resources.GetObject("BtnDefine.Image"), System.Drawing.Image)
        Me.BtnDefine.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnDefine.Location = New System.Drawing.Point(0, 116)
        Me.BtnDefine.Name = "BtnDefine"
        Me.BtnDefine.Size = New System.Drawing.Size(191, 45)
        Me.BtnDefine.TabIndex = 1
        Me.BtnDefine.Tag = "تعاریف"
        Me.BtnDefine.Text = "تعاریف"
        Me.BtnDefine.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnDefine.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.Panel2.Controls.Add(Me.LblLordabexTxt)
        Me.Panel2.Controls.Add(Me.TxtBSearch)
        Me.Panel2.Location = New System.Drawing.Point(-3, 2)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1285, 615)
        Me.Panel2.TabIndex = 1
        '
        'LblLordabexTxt
        '
        Me.LblLordabexTxt.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LblLordabexTxt.AutoSize = True
        Me.LblLordabexTxt.Font = New System.Drawing.Font("B Traffic", 25.0!, System.Drawing.FontStyle.Bold)
        Me.LblLordabexTxt.ForeColor = System.Drawing.Color.Silver
        Me.LblLordabexTxt.Location = New System.Drawing.Point(573, 136)
        Me.LblLordabexTxt.Name = "LblLordabexTxt"
        Me.LblLordabexTxt.Size = New System.Drawing.Size(94, 61)
        Me.LblLordabexTxt.TabIndex = 2
        Me.LblLordabexTxt.Text = "زرین"
        '
        'TxtBSearch
        '
        Me.TxtBSearch.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TxtBSearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtBSearch.Font = New System.Drawing.Font("B Traffic", 15.0!, System.Drawing.FontStyle.Bold)
        Me.TxtBSearch.Location = New System.Drawing.Point(304, 223)
        Me.TxtBSearch.Multiline = True
        Me.TxtBSearch.Name = "TxtBSearch"
        Me.TxtBSearch.Size = New System.Drawing.Size(646, 41)
        Me.TxtBSearch.TabIndex = 0
        Me.TxtBSearch.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Location = New System.Drawing.Point(-3, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1288, 46)
        Me.Panel3.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(178, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(1128, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(147, 21)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "نرم افزار پخش مویرگی زرین"
        '
        'CntxtMenuDefine
        '
        Me.CntxtMenuDefine.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.CntxtMenuDefine.Name = "CntxtMenuDefine"
        Me.CntxtMenuDefine.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.CntxtMenuDefine.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CntxtMenuDefine.Size = New System.Drawing.Size(153, 26)
        '
        'NewFrmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1284, 615)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.PanelList)
        Me.Controls.Add(Me.Panel2)
        Me.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ForeColor = System.Drawing.Color.Gainsboro
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "NewFrmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.PanelList.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelList As System.Windows.Forms.Panel
    Friend WithEvents BtnAccountingActivity As System.Windows.Forms.Button
    Friend WithEvents BtnDefine As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents BtnPeopleReport As System.Windows.Forms.Button
    Friend WithEvents BtnFinancialReport As System.Windows.Forms.Button
    Friend WithEvents TxtBSearch As System.Windows.Forms.TextBox
    Friend WithEvents CntxtMenuDefine As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents LblLordabexTxt As Label
    Friend WithEvents BtnDragList As Button
End Class
