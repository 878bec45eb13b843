<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_main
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
        Me.Panel_header = New System.Windows.Forms.Panel()
        Me.LblTitle = New System.Windows.Forms.Label()
        Me.Panel_searchbar = New System.Windows.Forms.Panel()
        Me.Panel_search2 = New System.Windows.Forms.Panel()
        Me.txtSearch = New System.Windows.Forms.TextBox()
        Me.CmbSearch = New System.Windows.Forms.ComboBox()
        Me.Panel_sidebar = New System.Windows.Forms.Panel()
        Me.Panel_menu = New System.Windows.Forms.Panel()
        Me.Panel_sidebar_footer = New System.Windows.Forms.Panel()
        Me.BtnColor = New System.Windows.Forms.Button()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.Panel_footer = New System.Windows.Forms.Panel()
        Me.LblFooter = New System.Windows.Forms.Label()
        Me.Panel_content = New System.Windows.Forms.Panel()
        Me.PanelHome = New System.Windows.Forms.Panel()
        Me.FlowSearch = New System.Windows.Forms.FlowLayoutPanel()
        Me.LblSearch = New System.Windows.Forms.Label()
        Me.FlowRecent = New System.Windows.Forms.FlowLayoutPanel()
        Me.LblRecent = New System.Windows.Forms.Label()
        Me.FlowNew = New System.Windows.Forms.FlowLayoutPanel()
        Me.LblNew = New System.Windows.Forms.Label()
        Me.Panel_header.SuspendLayout()
        Me.Panel_searchbar.SuspendLayout()
        Me.Panel_search2.SuspendLayout()
        Me.Panel_sidebar.SuspendLayout()
        Me.Panel_sidebar_footer.SuspendLayout()
        Me.Panel_footer.SuspendLayout()
        Me.Panel_content.SuspendLayout()
        Me.PanelHome.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel_header
        '
        Me.Panel_header.BackColor = System.Drawing.Color.FromArgb(CType(CType(38, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(56, Byte), Integer))
        Me.Panel_header.Controls.Add(Me.LblTitle)
        Me.Panel_header.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel_header.Location = New System.Drawing.Point(0, 0)
        Me.Panel_header.Name = "Panel_header"
        Me.Panel_header.Size = New System.Drawing.Size(1200, 40)
        Me.Panel_header.TabIndex = 0
        '
        'LblTitle
        '
        Me.LblTitle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblTitle.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.LblTitle.ForeColor = System.Drawing.Color.White
        Me.LblTitle.Location = New System.Drawing.Point(0, 0)
        Me.LblTitle.Name = "LblTitle"
        Me.LblTitle.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.LblTitle.Size = New System.Drawing.Size(1200, 40)
        Me.LblTitle.TabIndex = 0
        Me.LblTitle.Text = "سیستم حسابداری"
        Me.LblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel_searchbar
        '
        Me.Panel_searchbar.BackColor = System.Drawing.Color.FromArgb(CType(CType(38, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(56, Byte), Integer))
        Me.Panel_searchbar.Controls.Add(Me.Panel_search2)
        Me.Panel_searchbar.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel_searchbar.Location = New System.Drawing.Point(0, 40)
        Me.Panel_searchbar.Name = "Panel_searchbar"
        Me.Panel_searchbar.Padding = New System.Windows.Forms.Padding(6)
        Me.Panel_searchbar.Size = New System.Drawing.Size(1200, 36)
        Me.Panel_searchbar.TabIndex = 1
        '
        'Panel_search2
        '
        Me.Panel_search2.BackColor = System.Drawing.Color.FromArgb(CType(CType(38, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(56, Byte), Integer))
        Me.Panel_search2.Controls.Add(Me.CmbSearch)
        Me.Panel_search2.Controls.Add(Me.txtSearch)
        Me.Panel_search2.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel_search2.Location = New System.Drawing.Point(694, 6)
        Me.Panel_search2.Name = "Panel_search2"
        Me.Panel_search2.Size = New System.Drawing.Size(500, 24)
        Me.Panel_search2.TabIndex = 0
        '
        'txtSearch
        '
        Me.txtSearch.BackColor = System.Drawing.Color.FromArgb(CType(CType(38, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(56, Byte), Integer))
        Me.txtSearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSearch.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtSearch.ForeColor = System.Drawing.Color.White
        Me.txtSearch.Location = New System.Drawing.Point(280, 0)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(220, 21)
        Me.txtSearch.TabIndex = 0
        '
        'CmbSearch
        '
        Me.CmbSearch.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CmbSearch.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbSearch.BackColor = System.Drawing.Color.FromArgb(CType(CType(38, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(56, Byte), Integer))
        Me.CmbSearch.Dock = System.Windows.Forms.DockStyle.Left
        Me.CmbSearch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbSearch.ForeColor = System.Drawing.Color.White
        Me.CmbSearch.Location = New System.Drawing.Point(0, 0)
        Me.CmbSearch.Name = "CmbSearch"
        Me.CmbSearch.Size = New System.Drawing.Size(260, 21)
        Me.CmbSearch.TabIndex = 1
        '
        'Panel_sidebar
        '
        Me.Panel_sidebar.BackColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(79, Byte), Integer))
        Me.Panel_sidebar.Controls.Add(Me.Panel_menu)
        Me.Panel_sidebar.Controls.Add(Me.Panel_sidebar_footer)
        Me.Panel_sidebar.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel_sidebar.Location = New System.Drawing.Point(980, 76)
        Me.Panel_sidebar.Name = "Panel_sidebar"
        Me.Panel_sidebar.Size = New System.Drawing.Size(220, 642)
        Me.Panel_sidebar.TabIndex = 2
        '
        'Panel_menu
        '
        Me.Panel_menu.AutoScroll = True
        Me.Panel_menu.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_menu.Location = New System.Drawing.Point(0, 0)
        Me.Panel_menu.Name = "Panel_menu"
        Me.Panel_menu.Size = New System.Drawing.Size(220, 562)
        Me.Panel_menu.TabIndex = 0
        '
        'Panel_sidebar_footer
        '
        Me.Panel_sidebar_footer.BackColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(79, Byte), Integer))
        Me.Panel_sidebar_footer.Controls.Add(Me.BtnColor)
        Me.Panel_sidebar_footer.Controls.Add(Me.BtnExit)
        Me.Panel_sidebar_footer.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel_sidebar_footer.Location = New System.Drawing.Point(0, 562)
        Me.Panel_sidebar_footer.Name = "Panel_sidebar_footer"
        Me.Panel_sidebar_footer.Size = New System.Drawing.Size(220, 80)
        Me.Panel_sidebar_footer.TabIndex = 1
        '
        'BtnColor
        '
        Me.BtnColor.Dock = System.Windows.Forms.DockStyle.Top
        Me.BtnColor.FlatAppearance.BorderSize = 0
        Me.BtnColor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnColor.ForeColor = System.Drawing.Color.White
        Me.BtnColor.Location = New System.Drawing.Point(0, 0)
        Me.BtnColor.Name = "BtnColor"
        Me.BtnColor.Size = New System.Drawing.Size(220, 40)
        Me.BtnColor.TabIndex = 0
        Me.BtnColor.Text = "رنگ بندی"
        '
        'BtnExit
        '
        Me.BtnExit.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BtnExit.FlatAppearance.BorderSize = 0
        Me.BtnExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnExit.ForeColor = System.Drawing.Color.White
        Me.BtnExit.Location = New System.Drawing.Point(0, 40)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(220, 40)
        Me.BtnExit.TabIndex = 1
        Me.BtnExit.Text = "خروج"
        '
        'Panel_footer
        '
        Me.Panel_footer.BackColor = System.Drawing.Color.FromArgb(CType(CType(38, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(56, Byte), Integer))
        Me.Panel_footer.Controls.Add(Me.LblFooter)
        Me.Panel_footer.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel_footer.Location = New System.Drawing.Point(0, 718)
        Me.Panel_footer.Name = "Panel_footer"
        Me.Panel_footer.Size = New System.Drawing.Size(1200, 22)
        Me.Panel_footer.TabIndex = 4
        '
        'LblFooter
        '
        Me.LblFooter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblFooter.ForeColor = System.Drawing.Color.White
        Me.LblFooter.Location = New System.Drawing.Point(0, 0)
        Me.LblFooter.Name = "LblFooter"
        Me.LblFooter.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.LblFooter.Size = New System.Drawing.Size(1200, 22)
        Me.LblFooter.TabIndex = 0
        Me.LblFooter.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel_content
        '
        Me.Panel_content.BackColor = System.Drawing.Color.White
        Me.Panel_content.Controls.Add(Me.PanelHome)
        Me.Panel_content.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_content.Location = New System.Drawing.Point(0, 76)
        Me.Panel_content.Name = "Panel_content"
        Me.Panel_content.Size = New System.Drawing.Size(980, 642)
        Me.Panel_content.TabIndex = 5
        '
        'PanelHome
        '
        Me.PanelHome.AutoScroll = True
        Me.PanelHome.Controls.Add(Me.FlowSearch)
        Me.PanelHome.Controls.Add(Me.LblSearch)
        Me.PanelHome.Controls.Add(Me.FlowRecent)
        Me.PanelHome.Controls.Add(Me.LblRecent)
        Me.PanelHome.Controls.Add(Me.FlowNew)
        Me.PanelHome.Controls.Add(Me.LblNew)
        Me.PanelHome.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelHome.Location = New System.Drawing.Point(0, 0)
        Me.PanelHome.Name = "PanelHome"
        Me.PanelHome.Padding = New System.Windows.Forms.Padding(10)
        Me.PanelHome.Size = New System.Drawing.Size(980, 642)
        Me.PanelHome.TabIndex = 0
        '
        'LblNew
        '
        Me.LblNew.Dock = System.Windows.Forms.DockStyle.Top
        Me.LblNew.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.LblNew.Name = "LblNew"
        Me.LblNew.Size = New System.Drawing.Size(960, 26)
        Me.LblNew.TabIndex = 0
        Me.LblNew.Text = "جدیدترین امکانات"
        Me.LblNew.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'FlowNew
        '
        Me.FlowNew.AutoSize = True
        Me.FlowNew.Dock = System.Windows.Forms.DockStyle.Top
        Me.FlowNew.Name = "FlowNew"
        Me.FlowNew.Size = New System.Drawing.Size(960, 10)
        Me.FlowNew.TabIndex = 1
        '
        'LblRecent
        '
        Me.LblRecent.Dock = System.Windows.Forms.DockStyle.Top
        Me.LblRecent.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.LblRecent.Name = "LblRecent"
        Me.LblRecent.Size = New System.Drawing.Size(960, 26)
        Me.LblRecent.TabIndex = 2
        Me.LblRecent.Text = "بازدیدهای اخیر"
        Me.LblRecent.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'FlowRecent
        '
        Me.FlowRecent.AutoSize = True
        Me.FlowRecent.Dock = System.Windows.Forms.DockStyle.Top
        Me.FlowRecent.Name = "FlowRecent"
        Me.FlowRecent.Size = New System.Drawing.Size(960, 10)
        Me.FlowRecent.TabIndex = 3
        '
        'LblSearch
        '
        Me.LblSearch.Dock = System.Windows.Forms.DockStyle.Top
        Me.LblSearch.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.LblSearch.Name = "LblSearch"
        Me.LblSearch.Size = New System.Drawing.Size(960, 26)
        Me.LblSearch.TabIndex = 4
        Me.LblSearch.Text = "نتیجه جستجو"
        Me.LblSearch.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblSearch.Visible = False
        '
        'FlowSearch
        '
        Me.FlowSearch.AutoSize = True
        Me.FlowSearch.Dock = System.Windows.Forms.DockStyle.Top
        Me.FlowSearch.Name = "FlowSearch"
        Me.FlowSearch.Size = New System.Drawing.Size(960, 10)
        Me.FlowSearch.TabIndex = 5
        '
        'Frm_main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(38, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(56, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1200, 740)
        Me.Controls.Add(Me.Panel_content)
        Me.Controls.Add(Me.Panel_sidebar)
        Me.Controls.Add(Me.Panel_searchbar)
        Me.Controls.Add(Me.Panel_header)
        Me.Controls.Add(Me.Panel_footer)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Name = "Frm_main"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "سیستم حسابداری"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel_header.ResumeLayout(False)
        Me.Panel_searchbar.ResumeLayout(False)
        Me.Panel_search2.ResumeLayout(False)
        Me.Panel_search2.PerformLayout()
        Me.Panel_sidebar.ResumeLayout(False)
        Me.Panel_sidebar_footer.ResumeLayout(False)
        Me.Panel_footer.ResumeLayout(False)
        Me.PanelHome.ResumeLayout(False)
        Me.PanelHome.PerformLayout()
        Me.Panel_content.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel_header As System.Windows.Forms.Panel
    Friend WithEvents LblTitle As System.Windows.Forms.Label
    Friend WithEvents Panel_searchbar As System.Windows.Forms.Panel
    Friend WithEvents Panel_search2 As System.Windows.Forms.Panel
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents CmbSearch As System.Windows.Forms.ComboBox
    Friend WithEvents Panel_sidebar As System.Windows.Forms.Panel
    Friend WithEvents Panel_menu As System.Windows.Forms.Panel
    Friend WithEvents Panel_sidebar_footer As System.Windows.Forms.Panel
    Friend WithEvents BtnColor As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents Panel_footer As System.Windows.Forms.Panel
    Friend WithEvents LblFooter As System.Windows.Forms.Label
    Friend WithEvents Panel_content As System.Windows.Forms.Panel
    Friend WithEvents PanelHome As System.Windows.Forms.Panel
    Friend WithEvents LblNew As System.Windows.Forms.Label
    Friend WithEvents FlowNew As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents LblRecent As System.Windows.Forms.Label
    Friend WithEvents FlowRecent As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents LblSearch As System.Windows.Forms.Label
    Friend WithEvents FlowSearch As System.Windows.Forms.FlowLayoutPanel
End Class
