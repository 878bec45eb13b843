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
        Me.BtnColor = New System.Windows.Forms.Button()
        Me.Panel_searchbar = New System.Windows.Forms.Panel()
        Me.Panel_search2 = New System.Windows.Forms.Panel()
        Me.txtSearch = New System.Windows.Forms.TextBox()
        Me.CmbSearch = New System.Windows.Forms.ComboBox()
        Me.Panel_sidebar = New System.Windows.Forms.Panel()
        Me.Panel_sidebar_footer = New System.Windows.Forms.Panel()
        Me.Panel_footer = New System.Windows.Forms.Panel()
        Me.Panel_content = New System.Windows.Forms.Panel()
        Me.Panel_header.SuspendLayout()
        Me.Panel_searchbar.SuspendLayout()
        Me.Panel_search2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel_header
        '
        Me.Panel_header.BackColor = System.Drawing.Color.FromArgb(CType(CType(38, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(56, Byte), Integer))
        Me.Panel_header.Controls.Add(Me.LblTitle)
        Me.Panel_header.Controls.Add(Me.BtnColor)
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
        Me.LblTitle.Size = New System.Drawing.Size(1160, 40)
        Me.LblTitle.TabIndex = 0
        Me.LblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BtnColor
        '
        Me.BtnColor.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnColor.FlatAppearance.BorderSize = 0
        Me.BtnColor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnColor.ForeColor = System.Drawing.Color.White
        Me.BtnColor.Location = New System.Drawing.Point(1160, 0)
        Me.BtnColor.Name = "BtnColor"
        Me.BtnColor.Size = New System.Drawing.Size(90, 40)
        Me.BtnColor.TabIndex = 1
        Me.BtnColor.Text = "رنگ بندی"
        '
        'Panel_searchbar
        '
        Me.Panel_searchbar.BackColor = System.Drawing.Color.FromArgb(CType(CType(38, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(56, Byte), Integer))
        Me.Panel_searchbar.Controls.Add(Me.Panel_search2)
        Me.Panel_searchbar.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel_searchbar.Location = New System.Drawing.Point(0, 40)
        Me.Panel_searchbar.Name = "Panel_searchbar"
        Me.Panel_searchbar.Padding = New System.Windows.Forms.Padding(6)
        Me.Panel_searchbar.Size = New System.Drawing.Size(1200, 38)
        Me.Panel_searchbar.TabIndex = 1
        '
        'Panel_search2
        '
        Me.Panel_search2.BackColor = System.Drawing.Color.FromArgb(CType(CType(38, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(56, Byte), Integer))
        Me.Panel_search2.Controls.Add(Me.txtSearch)
        Me.Panel_search2.Controls.Add(Me.CmbSearch)
        Me.Panel_search2.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel_search2.Location = New System.Drawing.Point(794, 6)
        Me.Panel_search2.Name = "Panel_search2"
        Me.Panel_search2.Size = New System.Drawing.Size(400, 26)
        Me.Panel_search2.TabIndex = 0
        '
        'txtSearch
        '
        Me.txtSearch.BackColor = System.Drawing.Color.FromArgb(CType(CType(38, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(56, Byte), Integer))
        Me.txtSearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSearch.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtSearch.ForeColor = System.Drawing.Color.White
        Me.txtSearch.Location = New System.Drawing.Point(220, 0)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(180, 21)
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
        Me.CmbSearch.Size = New System.Drawing.Size(214, 21)
        Me.CmbSearch.TabIndex = 1
        '
        'Panel_sidebar
        '
        Me.Panel_sidebar.AutoScroll = True
        Me.Panel_sidebar.BackColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(79, Byte), Integer))
        Me.Panel_sidebar.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel_sidebar.Location = New System.Drawing.Point(980, 78)
        Me.Panel_sidebar.Name = "Panel_sidebar"
        Me.Panel_sidebar.Size = New System.Drawing.Size(220, 552)
        Me.Panel_sidebar.TabIndex = 2
        '
        'Panel_sidebar_footer
        '
        Me.Panel_sidebar_footer.BackColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(79, Byte), Integer))
        Me.Panel_sidebar_footer.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel_sidebar_footer.Location = New System.Drawing.Point(0, 630)
        Me.Panel_sidebar_footer.Name = "Panel_sidebar_footer"
        Me.Panel_sidebar_footer.Size = New System.Drawing.Size(1200, 90)
        Me.Panel_sidebar_footer.TabIndex = 3
        '
        'Panel_footer
        '
        Me.Panel_footer.BackColor = System.Drawing.Color.FromArgb(CType(CType(38, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(56, Byte), Integer))
        Me.Panel_footer.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel_footer.Location = New System.Drawing.Point(0, 720)
        Me.Panel_footer.Name = "Panel_footer"
        Me.Panel_footer.Size = New System.Drawing.Size(1200, 20)
        Me.Panel_footer.TabIndex = 4
        '
        'Panel_content
        '
        Me.Panel_content.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel_content.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_content.Location = New System.Drawing.Point(0, 78)
        Me.Panel_content.Name = "Panel_content"
        Me.Panel_content.Size = New System.Drawing.Size(980, 552)
        Me.Panel_content.TabIndex = 5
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
        Me.Controls.Add(Me.Panel_sidebar_footer)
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
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel_header As System.Windows.Forms.Panel
    Friend WithEvents LblTitle As System.Windows.Forms.Label
    Friend WithEvents BtnColor As System.Windows.Forms.Button
    Friend WithEvents Panel_searchbar As System.Windows.Forms.Panel
    Friend WithEvents Panel_search2 As System.Windows.Forms.Panel
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents CmbSearch As System.Windows.Forms.ComboBox
    Friend WithEvents Panel_sidebar As System.Windows.Forms.Panel
    Friend WithEvents Panel_sidebar_footer As System.Windows.Forms.Panel
    Friend WithEvents Panel_footer As System.Windows.Forms.Panel
    Friend WithEvents Panel_content As System.Windows.Forms.Panel
End Class
