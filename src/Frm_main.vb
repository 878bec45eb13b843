''' <summary>
''' The new-design main window (SettingProgram.NewDesign), opened by LoginForm. It builds itself from the
''' menu data (DatabaseAction.GetMenu/GetTab/GetItemlist/GetNewItem/GetTRecentVisit) with the builders of
''' CreateObject, hosts Frm_MainTabs in Panel_content as a child form, opens forms through
''' Frm_MainTabs.ShowFormByName and takes its colours from the user's theme (Dialog_colorPicker.SetTheme).
''' </summary>
Public Class Frm_main
    ''' <summary>
    ''' Filled by FillSearch from GetItemlist and kept for the session, so txtSearch_TextChanged
    ''' filters this table in memory without a new query on each keystroke.
    ''' </summary>
    Dim DtItemList As New DataTable
    ''' <summary>
    ''' Rebuilt on each FillSearch call and bound to CmbSearch. Its Id column holds the combined
    ''' value that OpenSearchItem splits.
    ''' </summary>
    Dim DtCmbSearch As New DataTable

    Private Sub Frm_main_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LblTitle.Text = "سیستم حسابداری" & " - " & Nam_Account & " - " & Nam_Period
        LblFooter.Text = "کاربر: " & NamUser & "    تاریخ: " & GetDate(0)
        ' The key's IV and Key are set here, before any CreateObject builder below is called.
        CreateObject.key.IV = CreateObject.Sec.Kiv
        CreateObject.key.Key = CreateObject.Sec.Kkey
        ' The colours of the designer stay until the user's theme is read.
        colorDark = Panel_header.BackColor
        ' colorLight and colorSecondary both start from the sidebar colour, so without a theme row
        ' the menu buttons use the designer's sidebar colour.
        colorLight = Panel_sidebar.BackColor
        colorSecondary = Panel_sidebar.BackColor
        ' ThemeRead stays False when the theme has no row or the lookup throws, so SetTheme at the
        ' end of Load only runs for a theme that was actually read.
        Dim ThemeRead As Boolean = False
        Try
            Dim dtTheme As DataTable = DatabaseAction.GetTheme(ColorId, False)
            If dtTheme.Rows.Count > 0 Then
                ' The stored colours carry no leading '#', so it is added before FromHtml parses
                ' them; for example a stored "1F2937" becomes "#1F2937".
                colorDark = System.Drawing.ColorTranslator.FromHtml("#" & dtTheme.Rows(0)("ColorDark"))
                colorLight = System.Drawing.ColorTranslator.FromHtml("#" & dtTheme.Rows(0)("ColorLight"))
                colorSecondary = System.Drawing.ColorTranslator.FromHtml("#" & dtTheme.Rows(0)("ColorSecondary"))
                ThemeRead = True
            End If
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "Frm_main", "Frm_main_Load")
        End Try
        Try
            ' A form must stop being top-level before it can be added to another control's
            ' Controls collection; WinForms throws otherwise.
            Frm_MainTabs.TopLevel = False
            Frm_MainTabs.Dock = DockStyle.Fill
            ' Kept hidden until a menu button with tabs is clicked; the dashboard shows first.
            Frm_MainTabs.Visible = False
            Panel_content.Controls.Add(Frm_MainTabs)
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "Frm_main", "Frm_main_Load")
        End Try
        Try
            Dim dtMenu As DataTable = DatabaseAction.GetMenu()
            ' Buttons are stacked 40 px apart, so the third menu row is placed at Y = 80.
            Dim Y As Integer = 0
            For Each dr As DataRow In dtMenu.Rows
                Panel_menu.Controls.Add(CreateObject.CreateMenu(CInt(dr("Id")), CStr(dr("Name")), CStr(dr("FormName")), CStr(dr("Icon")), 0, Y, colorSecondary))
                Y += 40
            Next
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "Frm_main", "Frm_main_Load")
        End Try
        ' FillSearch runs before ShowHome so DtItemList is loaded before the user can type in
        ' txtSearch.
        FillSearch()
        ShowHome()
        If ThemeRead Then Dialog_colorPicker.SetTheme()
    End Sub

    ''' <summary>Side-menu button (CreateObject.CreateMenu): Tag = ZarinMenu.Id, Name = ZarinMenu.FormName.</summary>
    Public Sub MenuButton_Click(sender As Object, e As EventArgs)
        Try
            ' sender is late-bound, and its Tag holds the menu Id set by CreateMenu.
            Dim dt As DataTable = DatabaseAction.GetTab(CInt(sender.Tag))
            ' A menu with no tabs falls back to the dashboard instead of showing an empty tab
            ' control.
            If dt.Rows.Count = 0 Then
                ShowHome()
                Exit Sub
            End If
            ' Clearing first keeps the previous menu's tabs from staying next to the new ones.
            Frm_MainTabs.TabControl_Main.TabPages.Clear()
            For Each dr As DataRow In dt.Rows
                ' The menu button's Name is passed with every tab, so all tabs of one menu share
                ' the same form name.
                Frm_MainTabs.TabControl_Main.TabPages.Add(CreateObject.CreateTab(CInt(dr("Id")), CStr(sender.Name), CStr(dr("Name")), dr("Tab_Active"), dr("Menu_Active")))
            Next
            PanelHome.Visible = False
            Frm_MainTabs.Visible = True
            Frm_MainTabs.BringToFront()
            Frm_MainTabs.TabControl_Main.SelectedIndex = 0
            ' Setting SelectedIndex to 0 may not raise SelectedIndexChanged when the index is
            ' already 0, so the handler is called directly to fill the first tab.
            Frm_MainTabs.TabControl_Main_SelectedIndexChanged(Frm_MainTabs.TabControl_Main, EventArgs.Empty)
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "Frm_main", "MenuButton_Click")
        End Try
    End Sub

    ''' <summary>The dashboard: the newest items and the user's recent visits.</summary>
    Private Sub ShowHome()
        Frm_MainTabs.Visible = False
        PanelHome.Visible = True
        PanelHome.BringToFront()
        Try
            ' Clearing before refilling keeps repeated ShowHome calls from stacking duplicate
            ' cards.
            FlowNew.Controls.Clear()
            For Each dr As DataRow In DatabaseAction.GetNewItem(CInt(Id_User)).Rows
                FlowNew.Controls.Add(CreateObject.CreateItemNew(CInt(dr("Id")), CStr(dr("FormName")), CStr(dr("Name")), CStr(dr("Icon")), dr("Item_Active"), 0, 0, CStr(dr("TabName")), dr("Tab_Active")))
            Next
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "Frm_main", "ShowHome")
        End Try
        ' A separate Try lets recent visits still load when the newest-items query fails.
        Try
            FlowRecent.Controls.Clear()
            For Each dr As DataRow In DatabaseAction.GetTRecentVisit(CInt(Id_User)).Rows
                FlowRecent.Controls.Add(CreateObject.CreateItemRecentVisit(CInt(dr("Id")), CStr(dr("FormName")), CStr(dr("Name")), dr("Item_Active"), CStr(dr("Icon")), 0, 0, CStr(dr("TabName")), dr("Tab_Active")))
            Next
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "Frm_main", "ShowHome")
        End Try
    End Sub

    ''' <summary>CmbSearch lists every item the user may open (CreateObject.CreateItemComboSearch).</summary>
    Private Sub FillSearch()
        Try
            DtCmbSearch = New DataTable
            DtCmbSearch.Columns.Add("Id", GetType(String))
            DtCmbSearch.Columns.Add("Name", GetType(String))
            DtItemList = DatabaseAction.GetItemlist()
            For Each dr As DataRow In DtItemList.Rows
                Dim DrItem As DataRow = CreateObject.CreateItemComboSearch(DtCmbSearch, CInt(dr("Id")), CStr(dr("FormName")), CStr(dr("Name")), dr("Item_Active"), CStr(dr("Tabname")), dr("Tab_Active"))
                ' CreateItemComboSearch may return Nothing for an item. Only a returned row is
                ' added, and that row must match DtCmbSearch's columns.
                If DrItem IsNot Nothing Then DtCmbSearch.Rows.Add(DrItem)
            Next
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "Frm_main", "FillSearch")
        End Try
        ' The binding sits outside the Try, so the combo is bound even when loading fails
        ' part-way, holding only the rows added so far.
        CmbSearch.DataSource = DtCmbSearch
        CmbSearch.DisplayMember = "Name"
        CmbSearch.ValueMember = "Id"
        ' With no preselected item, the guard in OpenSearchItem ignores the combo until the user
        ' picks one.
        CmbSearch.SelectedIndex = -1
    End Sub

    ''' <summary>Opens the item CmbSearch holds ("IdItem*FormName").</summary>
    Private Sub OpenSearchItem()
        Try
            If CmbSearch.SelectedIndex < 0 OrElse CmbSearch.SelectedValue Is Nothing Then Exit Sub
            ' A value such as "12*Frm_x" gives Parts(0) = "12", which is saved as the visit, and
            ' Parts(1) = "Frm_x", the form to open.
            Dim Parts() As String = CStr(CmbSearch.SelectedValue).Split("*"c)
            ' The visit is saved before the form opens, so it is recorded even if opening fails.
            DatabaseAction.SaveRecentVisit(CInt(Parts(0)), CInt(Id_User))
            Frm_MainTabs.ShowFormByName(Parts(1))
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "Frm_main", "OpenSearchItem")
        End Try
    End Sub

    Private Sub CmbSearch_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CmbSearch.SelectionChangeCommitted
        OpenSearchItem()
    End Sub

    Private Sub CmbSearch_KeyDown(sender As Object, e As KeyEventArgs) Handles CmbSearch.KeyDown
        If e.KeyCode = Keys.Enter Then OpenSearchItem()
    End Sub

    ''' <summary>txtSearch shows the items whose caption holds the text (CreateObject.CreateItemSearch).</summary>
    Private Sub txtSearch_TextChanged(sender As Object, e As EventArgs) Handles txtSearch.TextChanged
        Try
            FlowSearch.Controls.Clear()
            Dim Text As String = txtSearch.Text.Trim
            ' LblSearch only shows while there is text to search for.
            LblSearch.Visible = Text <> ""
            If Text = "" Then Exit Sub
            ' Results live on the dashboard, so it is brought forward if a tab view is showing.
            If Not PanelHome.Visible Then ShowHome()
            For Each dr As DataRow In DtItemList.Rows
                ' Contains is a case-sensitive substring match on the caption.
                If CStr(dr("Name")).Contains(Text) Then
                    FlowSearch.Controls.Add(CreateObject.CreateItemSearch(CInt(dr("Id")), CStr(dr("FormName")), CStr(dr("Name")), dr("Item_Active"), CStr(dr("Icon")), 0, 0, CStr(dr("Tabname")), dr("Tab_Active")))
                End If
            Next
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "Frm_main", "txtSearch_TextChanged")
        End Try
    End Sub

    ''' <summary>Dialog_colorPicker with one CreateColorItem per active theme; it closes itself after six seconds.</summary>
    Private Sub BtnColor_Click(sender As Object, e As EventArgs) Handles BtnColor.Click
        Try
            ' The colorPicker flag blocks opening a second picker while one is already showing.
            If colorPicker Then Exit Sub
            Dim dt As DataTable = DatabaseAction.GetTheme()
            Dialog_colorPicker.Controls.Clear()
            ' Swatches run right to left in 40 px steps; with a client width of 300, they sit at X
            ' = 260, 220, 180 and so on.
            Dim X As Integer = Dialog_colorPicker.ClientSize.Width - 40
            For Each dr As DataRow In dt.Rows
                Dialog_colorPicker.Controls.Add(CreateObject.CreateColorItem(CInt(dr("Id")), CStr(dr("ColorDark")), X, 7))
                X -= 40
            Next
            colorPicker = True
            Dialog_colorPicker.StartPosition = FormStartPosition.Manual
            ' A Y offset of minus the dialog height places the picker directly above the button.
            Dialog_colorPicker.Location = BtnColor.PointToScreen(New Point(0, -Dialog_colorPicker.Height))
            Dialog_colorPicker.Show(Me)
        Catch ex As Exception
            ' The flag is reset on failure so the button can open the picker again.
            colorPicker = False
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "Frm_main", "BtnColor_Click")
        End Try
    End Sub

    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub Frm_main_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Closing this window ends the whole application, not only this form.
        Application.Exit()
    End Sub
End Class
