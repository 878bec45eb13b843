Partial Public Class FrmNewDaftarKol
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Ticking only unlocks the month combo and the from and to checkboxes. The date boxes stay
    ''' disabled until ChkAzDate, ChkTaDate or a month choice enables them. GetQuery ignores every
    ''' date control while this box is unticked.
    ''' </summary>
    Private Sub ChkDate_CheckedChanged(ByVal sender As System.Object, _
                                       ByVal e As System.EventArgs) Handles ChkDate.CheckedChanged
        If ChkDate.Checked Then
            CmboListMon.Enabled = True
            ChkAzDate.Enabled = True
            ChkTaDate.Enabled = True
        Else
            CmboListMon.Enabled = False
            ' The date boxes are disabled directly because setting False on a checkbox that is
            ' already unticked raises no CheckedChanged event, so their own handlers would not run
            ' in that case.
            FarsiDateta.Enabled = False
            FarsiDateaz.Enabled = False
            ' Unticking runs ChkAzDate and ChkTaDate's own handlers, so no date box stays ticked
            ' while the date filter is off.
            ChkAzDate.Checked = False
            ChkTaDate.Checked = False
            ' These are disabled after the unticking above, so neither date box can be ticked
            ' again until ChkDate is ticked.
            ChkAzDate.Enabled = False
            ChkTaDate.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' FarsiDateta follows this checkbox alone and ChkDate is not read here. While ChkDate is off,
    ''' its handler keeps this checkbox disabled.
    ''' </summary>
    Private Sub ChkTaDate_CheckedChanged(ByVal sender As System.Object, _
                                         ByVal e As System.EventArgs) Handles ChkTaDate.CheckedChanged
        If ChkTaDate.Checked Then
            FarsiDateta.Enabled = True
        Else
            FarsiDateta.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as ChkTaDate, for the from-date box FarsiDateaz. GetQuery also uses that box as
    ''' the cut for prior balances in the six- and eight-column layouts.
    ''' </summary>
    Private Sub ChkAzDate_CheckedChanged(ByVal sender As System.Object, _
                                         ByVal e As System.EventArgs) Handles ChkAzDate.CheckedChanged
        If ChkAzDate.Checked Then
            FarsiDateaz.Enabled = True
        Else
            FarsiDateaz.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Turning the voucher-number filter on restores each text box from its own checkbox. The
    ''' checkboxes keep their ticks while the filter is off, so a chosen range survives an off-on
    ''' toggle.
    ''' </summary>
    Private Sub ChkMahdodiatsanad_CheckedChanged(ByVal sender As System.Object, _
                                                 ByVal e As System.EventArgs) Handles ChkMahdodiatsanad.CheckedChanged
        If ChkMahdodiatsanad.Checked Then
            ChkAzSanad.Enabled = True
            ChkTaSanad.Enabled = True
            TxtAzSanad.Enabled = ChkAzSanad.Checked
            TxtTaSanad.Enabled = ChkTaSanad.Checked
        Else
            ' Voucher text boxes are disabled here directly, because ChkAzSanad and ChkTaSanad are
            ' only disabled, not unticked.
            ChkAzSanad.Enabled = False
            ChkTaSanad.Enabled = False
            TxtAzSanad.Enabled = False
            TxtTaSanad.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' This handler does not read ChkMahdodiatsanad. While that filter is off, this checkbox is
    ''' disabled and the parent handler keeps TxtAzSanad disabled.
    ''' </summary>
    Private Sub ChkAzSanad_CheckedChanged(ByVal sender As System.Object, _
                                          ByVal e As System.EventArgs) Handles ChkAzSanad.CheckedChanged
        If ChkAzSanad.Checked Then
            TxtAzSanad.Enabled = True
        Else
            TxtAzSanad.Enabled = False
        End If
    End Sub

    Private Sub ChkTaSanad_CheckedChanged(ByVal sender As System.Object, _
                                          ByVal e As System.EventArgs) Handles ChkTaSanad.CheckedChanged
        If ChkTaSanad.Checked Then
            TxtTaSanad.Enabled = True
            ' GetMaXIdSanad runs only when the box is ticked, after TxtTaSanad has been enabled.
            ' ChkAzSanad has no matching call.
            GetMaXIdSanad()
        Else
            TxtTaSanad.Enabled = False
        End If
    End Sub

    Private Sub RBtTaraz6_CheckedChanged(ByVal sender As System.Object, _
                                         ByVal e As System.EventArgs) Handles RBtTaraz6.CheckedChanged

    End Sub

    Private Sub CmboListMon_SelectedIndexChanged(ByVal sender As System.Object, _
                                                 ByVal e As System.EventArgs) Handles CmboListMon.SelectedIndexChanged
        ' Ticking both date boxes also runs their handlers, so a chosen month always turns into a
        ' from-to range. Any failure is swallowed and leaves the dates as they were.
        Try
            ChkAzDate.Checked = True
            ChkTaDate.Checked = True
            ' These are enabled directly as well, because a box that was already ticked raises no
            ' event from the Checked assignments above.
            FarsiDateaz.Enabled = True
            FarsiDateta.Enabled = True
            ' Start and end dates come from the month's position in CmboListMon, so its item order
            ' must match what PublicFunction expects.
            FarsiDateaz.ThisText = PublicFunction.GetStartDateMonth(CmboListMon.SelectedIndex)
            FarsiDateta.ThisText = PublicFunction.GetEndDateMonth(CmboListMon.SelectedIndex)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub CmbTafsil_SelectedValueChanged(ByVal sender As System.Object, _
                                               ByVal e As System.EventArgs) Handles CmbTafsil.SelectedValueChanged
        Try
            ' TxtTafsilId is only filled while CmbTafsil holds a numeric value.
            If IsNumeric(CmbTafsil.SelectedValue) Then
                ' SelectedValue is an Object and is written into the text box as it is. A
                ' non-numeric value leaves the previous id in TxtTafsilId unchanged.
                TxtTafsilId.Text = CmbTafsil.SelectedValue
            End If
        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' Ticking this filter needs both ChkGroupCoding and ChkKolCoding ticked. Otherwise the box is
    ''' unticked at once, which raises this event again and runs the Else branch below.
    ''' </summary>
    Private Sub ChkTafsil_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkTafsil.CheckedChanged
        If ChkTafsil.Checked Then
            If Not ChkGroupCoding.Checked Then
                ' Leaves TxtTafsilId and CmbTafsil disabled through the re-raised event.
                ChkTafsil.Checked = False
            ElseIf Not ChkKolCoding.Checked Then
                ChkTafsil.Checked = False
            Else
                ' Reached only when the group and kol filters are both on.
                TxtTafsilId.Enabled = True
                CmbTafsil.Enabled = True
            End If
        Else
            TxtTafsilId.Enabled = False
            CmbTafsil.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Unticking the group cascades down. Clearing ChkKolCoding runs its handler, which also clears
    ''' ChkMoeinCoding and disables the kol controls.
    ''' </summary>
    Private Sub ChkGroupCoding_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkGroupCoding.CheckedChanged
        If ChkGroupCoding.Checked = True Then
            TxtIdGroupDouble.Enabled = True
            CmbGroup.Enabled = True
        Else
            TxtIdGroupDouble.Enabled = False
            CmbGroup.Enabled = False
            ChkKolCoding.Checked = False
            ' If the kol handler has already cleared this box, this assignment changes nothing and
            ' raises no event.
            ChkMoeinCoding.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' A tick without the group filter is undone at once. The re-raised event then runs the Else
    ''' branch, which also clears ChkMoeinCoding and keeps the kol controls disabled.
    ''' </summary>
    Private Sub ChkKolCoding_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkKolCoding.CheckedChanged
        If ChkKolCoding.Checked = True Then
            If ChkGroupCoding.Checked = False Then
                ChkKolCoding.Checked = False
            Else
                TxtIdkol.Enabled = True
                CmbKol.Enabled = True
            End If
        Else
            ChkMoeinCoding.Checked = False
            TxtIdkol.Enabled = False
            CmbKol.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Needs both ChkGroupCoding and ChkKolCoding. A rejected tick is set back to False, which
    ''' re-raises this event so the Else branch keeps the moein controls disabled.
    ''' </summary>
    Private Sub ChkMoeinCoding_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkMoeinCoding.CheckedChanged
        If ChkMoeinCoding.Checked = True Then
            If ChkGroupCoding.Checked = False Then
                ChkMoeinCoding.Checked = False
            Else
                If ChkKolCoding.Checked = False Then
                    ChkMoeinCoding.Checked = False
                Else
                    TxtIdmoein.Enabled = True
                    CmbMoein.Enabled = True
                End If
            End If
        Else
            TxtIdmoein.Enabled = False
            CmbMoein.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Unlike the moein combo handler, this one has no Try, so an exception from Get_moein_s leaves
    ''' this handler. The combos are passed in the order moein, kol, group.
    ''' </summary>
    Private Sub CmbKol_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbKol.SelectedValueChanged
        If IsNumeric(CmbKol.SelectedValue) Then
            TxtIdkol.Text = CmbKol.SelectedValue
            Get_moein_s(CmbMoein, CmbKol, CmbGroup)
        End If
    End Sub

    Private Sub CmbMoein_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbMoein.SelectedValueChanged
        Try
            If IsNumeric(CmbMoein.SelectedValue) Then
                TxtIdmoein.Text = CmbMoein.SelectedValue
                ' Get_Tafsil_s gets the tafsil, moein, kol and group combos in that order. If it
                ' throws, the Catch swallows the exception and TxtIdmoein has already been
                ' updated.
                Get_Tafsil_s(CmbTafsil, CmbMoein, CmbKol, CmbGroup)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Keys are filtered in order: anything not numeric is blocked, then backspace (Chr(8)) and tab
    ''' are let through again. Char.IsNumber accepts any Unicode numeric character, not only 0 to 9,
    ''' and GetQuery reads this box with Val.
    ''' </summary>
    Private Sub TxtAzSanad_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtAzSanad.KeyPress
        If Not Char.IsNumber(e.KeyChar) Then
            e.Handled = True
        End If
        If e.KeyChar = Chr(8) Then
            e.Handled = False
        End If
        If e.KeyChar = vbTab Then
            e.Handled = False
        End If
    End Sub

    ''' <summary>
    ''' Same key filter as TxtAzSanad_KeyPress.
    ''' </summary>
    Private Sub TxtTaSanad_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtTaSanad.KeyPress
        If Not Char.IsNumber(e.KeyChar) Then
            e.Handled = True
        End If
        If e.KeyChar = Chr(8) Then
            e.Handled = False
        End If
        If e.KeyChar = vbTab Then
            e.Handled = False
        End If
    End Sub

    ''' <summary>
    ''' Both boxes are cleared on every toggle, so a visitor picked earlier never survives switching
    ''' the filter off and on. Focus moves to TxtVisitor so the next typed key opens the picker.
    ''' </summary>
    Private Sub ChkVisitor_CheckedChanged(sender As Object, e As EventArgs) Handles ChkVisitor.CheckedChanged
        TxtVisitor.Text = ""
        TxtIdVisitor.Text = ""
        If ChkVisitor.Checked Then
            TxtVisitor.Enabled = True
            TxtVisitor.Focus()
        Else
            TxtVisitor.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Delete raises KeyDown but no KeyPress, so this handler is the way to clear the selection
    ''' without opening the picker.
    ''' </summary>
    Private Sub TxtVisitor_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtVisitor.KeyDown
        If e.KeyCode = Keys.Delete Then
            TxtVisitor.Text = ""
            TxtIdVisitor.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Every character key except Enter, backspace included, opens Visitor_List modally with the
    ''' typed character as its search text. Setting Handled discards that character. After the
    ''' dialog closes, both boxes are filled from Tmp_Namkala and IdKala, or both are cleared when
    ''' Tmp_Namkala is empty.
    ''' </summary>
    Private Sub TxtVisitor_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TxtVisitor.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then Exit Sub
        Using frm As New Visitor_List
            frm.TxtSearch.Text = e.KeyChar
            ' The Using block disposes the dialog as soon as ShowDialog returns, before the
            ' results are read below.
            frm.ShowDialog()
        End Using
        e.Handled = True
        TxtVisitor.Focus()
        If Tmp_Namkala <> "" Then
            TxtVisitor.Text = Tmp_Namkala
            TxtIdVisitor.Text = IdKala
        Else
            TxtVisitor.Text = ""
            TxtIdVisitor.Text = ""
        End If
    End Sub
End Class
