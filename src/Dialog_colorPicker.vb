''' <summary>
''' Applies a colour theme chosen from this dialog's swatch panels and closes the dialog six seconds
''' after it loads. A click looks up the theme whose id is in the clicked control's Tag, stores its
''' three colours and id in fields, outlines the chosen panel, repaints the main form, and saves the
''' choice for Id_User. The repaint sets the main form's panels first, then walks its control tree
''' so buttons and tagged pictures follow the new colours.
''' </summary>
Public Class Dialog_colorPicker

    Public Sub Coloritem_Click(sender As Object, e As EventArgs)

        ' If no row comes back, the colour fields keep their earlier values, but the outline,
        ' repaint and save still run.
        Dim dt As DataTable = DatabaseAction.GetTheme(sender.tag, False)
        If dt.Rows.Count > 0 Then
            colorDark = System.Drawing.ColorTranslator.FromHtml("#" & dt.Rows(0)("ColorDark"))
            colorLight = System.Drawing.ColorTranslator.FromHtml("#" & dt.Rows(0)("ColorLight"))
            colorSecondary = System.Drawing.ColorTranslator.FromHtml("#" & dt.Rows(0)("ColorSecondary"))
            ColorId = CInt(dt.Rows(0)("Id"))
        End If

        ' Only panels directly on this dialog are checked, not nested ones.
        For Each ctrl In Me.Controls

            If ctrl.GetType = GetType(Panel) Then
                Dim pnl As Panel = ctrl
                If pnl.Tag = sender.tag Then
                    pnl.BorderStyle = BorderStyle.Fixed3D
                Else
                    pnl.BorderStyle = BorderStyle.FixedSingle
                End If
            End If

        Next

        SetTheme()

        DatabaseAction.UpdateUserColor(Id_User, sender.tag)


    End Sub
    Public Sub SetTheme()
        Frm_main.BackColor = colorDark
        Frm_main.Panel_header.BackColor = colorDark
        Frm_main.Panel_footer.BackColor = colorDark
        Frm_main.Panel_sidebar.BackColor = colorLight
        Frm_main.Panel_sidebar_footer.BackColor = colorLight
        Frm_main.Panel_searchbar.BackColor = colorDark
        Frm_main.CmbSearch.BackColor = colorDark
        Frm_main.txtSearch.BackColor = colorDark
        Frm_main.Panel_search2.BackColor = colorDark

        Me.BackColor = colorDark

        FindControlRecursive(Frm_main)
    End Sub

    Private Sub FindControlRecursive(ByVal Control1 As Control)

        For Each Myctl In Control1.Controls

            If Myctl.GetType = GetType(Button) Then
                Dim btn As Button = Myctl
                ' Buttons copy their parent's BackColor, so the parent panels must be painted
                ' before this walk runs.
                btn.BackColor = Control1.BackColor
                btn.FlatAppearance.MouseOverBackColor = colorSecondary
                btn.FlatAppearance.MouseDownBackColor = colorSecondary
            ElseIf Myctl.GetType = GetType(PictureBox) Then
                Dim pic As PictureBox = Myctl
                If pic.Name = "NewPicBox" Then
                    ' Resource name is the Tag plus the theme id, for example Tag "home" and id 3
                    ' give "home3".
                    pic.BackgroundImage = My.Resources.ResourceManager.GetObject(pic.Tag & ColorId)

                End If
            Else
                FindControlRecursive(Myctl)
            End If
        Next

    End Sub
    Private Delegate Sub CloseFormCallback()
    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        MyBase.OnLoad(e)

        ' One-shot timer, because AutoReset is False, so the dialog closes once, 6000 ms after
        ' loading.
        Dim oTimer As New System.Timers.Timer
        oTimer.Interval = 6000
        oTimer.AutoReset = False
        oTimer.Enabled = True
        oTimer.Start()

        AddHandler oTimer.Elapsed, AddressOf OnTimedEvent

    End Sub

    Private Sub CloseForm()

        ' Elapsed can run off the UI thread, so the close is passed back through Invoke.
        If Me.InvokeRequired Then
            Dim d As New CloseFormCallback(AddressOf CloseForm)
            Me.Invoke(d, Nothing)
        Else

            colorPicker = False
            Me.Close()

        End If

    End Sub


    Private Sub OnTimedEvent(sender As Object, e As System.Timers.ElapsedEventArgs)
        CloseForm()
    End Sub
End Class
