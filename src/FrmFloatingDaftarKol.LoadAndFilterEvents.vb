' Sets up and drives the filter panel of a report form that reads accounting documents through
' SqlClient. On load, the form stays hidden while an access string and a document count are
' checked. It then fills the center list, the cascading group, kol, moein and tafsil combos, and
' the default document-number and date bounds. Each coding level has a checkbox, an id text box
' and a combo; the checkbox handlers only let a lower level be checked when the levels above it
' are, and the text box and combo handlers keep each pair in sync. Date and document-range
' checkboxes enable their inputs, and picking a month fills both date bounds.
Imports System.Data.SqlClient

Partial Public Class FrmFloatingDaftarKol
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared shortcut handling for the form's KeyDown event: Escape closes the form, F1 opens a
    ''' fixed topic in Help.chm beside the executable, and F2 acts as a save shortcut.
    ''' </summary>
    Private Sub GetKey(ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F1 Then
            Help.ShowHelp(Me, Application.StartupPath + "\Help.chm", HelpNavigator.Topic, "Rep_MoeinKol.htm")
        ElseIf e.KeyCode = Keys.F2 Then
            ' F2 runs the save handler only while the button is enabled, passing Nothing as both
            ' sender and event args.
            If Me.BtnSave.Enabled = True Then
                BtnSave_Click(Nothing, Nothing)
            End If
        End If
    End Sub
    '*******************************************************************************************************************
    Private Sub GetGroup()
        Try
            ' Clearing the dataset before refilling stops a repeat call from appending duplicate
            ' rows to the table the combo is bound to.
            DsG.Clear()
            ' The previous adapter is disposed before a new one replaces it in the shared field.
            If Not DtaG Is Nothing Then
                DtaG.Dispose()
            End If
            DtaG = New SqlDataAdapter("select code,Name from Define_FloatingGroupName", DataSource)
            DtaG.Fill(DsG, "Define_Group_P")
            ' DataSource is assigned before the display and value members, so the combo shows the
            ' Name column and its SelectedValue returns code.
            CmbCenter.DataSource = DsG.Tables("Define_Group_P")
            CmbCenter.DisplayMember = "Name"
            CmbCenter.ValueMember = "code"
        Catch ex As Exception
            ' A failed load is logged and the whole form closes, because the center filter cannot
            ' be offered without its list.
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "People_List", "GetGroup")
            Me.Close()
        End Try
    End Sub
    '*******************************************************************************************************************
    Private Sub FrmFloatingDaftarKol_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        GetKey(e)
    End Sub

    Private Sub FrmFloatingDaftarKol_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The form is hidden during the access and data checks, so it does not appear briefly
        ' before a possible Close.
        Me.Hide()
        Access_Form = Get_Access_Form("F179")
        ' An access string of "-1" skips the permission checks entirely. Any other value must be
        ' non-empty, and its first character must not be 0, or the form closes before anything is
        ' loaded.
        If Access_Form <> "-1" Then
            If String.IsNullOrEmpty(Access_Form) Then
                MessageBox.Show("حق دسترسی برای شما تعیین نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Close()
                Return
            Else
                If Access_Form.Substring(0, 1) = 0 Then
                    MessageBox.Show("حق دسترسی به این بخش برای شما مسدود شده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.Close()
                    Return
                Else
                    ' Entry is logged through TraceUser only after the permission check passes;
                    ' the "-1" branch below logs it unconditionally.
                    TraceUser(Id_User, GetDate(0), Date.Now.ToLongTimeString, "گزارش دفاتر", "ورود", "", "")
                End If
            End If
        Else
            TraceUser(Id_User, GetDate(0), Date.Now.ToLongTimeString, "گزارش دفاتر", "ورود", "", "")
        End If
        ' When CountSanad returns zero the form closes without loading any lists, so none of the
        ' setup below runs.
        If CountSanad() = 0 Then
            MessageBox.Show("سندی جهت نمایش وجود ندارد", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Close()
        Else
            Me.Show()
            ' The center combo starts disabled and is enabled only through ChkFloatingCenter.
            Me.CmbCenter.Enabled = False
            GetGroup()
            CmbSarFasl.SelectedValue = 0
            ' Index 0 is read directly, so CmbSarFasl must already hold at least one item when the
            ' form loads.
            CmbSarFasl.Text = CmbSarFasl.Items(0)
            GetMaXIdSanad()
            TxtAzSanad.Enabled = False
            TxtTaSanad.Enabled = False
            ' The fill order matters: each Get_*_s call receives the parent combos, so kol needs
            ' group loaded first, moein needs kol, and tafsil needs moein.
            Get_Group_s(CmbGroup)
            Get_Kol_s(CmbKol, CmbGroup)
            Get_moein_s(CmbMoein, CmbKol, CmbGroup)
            Get_Tafsil_S_Floating(CmbTafsil, CmbMoein, CmbKol, CmbGroup)
            ' Setting these checkboxes to False fires their handlers, which disable and reset the
            ' dependent coding controls.
            ChkMahdodiatsanad.Checked = False
            ChkDouble.Checked = False
            ChkGroupCoding.Enabled = False
            ChkKolCoding.Enabled = False
            ChkMoeinCoding.Enabled = False
            FarsiDateaz.ThisText = GetDate(0)
            FarsiDateta.ThisText = GetDate(0)
        End If
    End Sub

    ''' <summary>
    ''' Puts the highest IdManualSanad from ListsanadDouble into TxtTaSanad as the default upper
    ''' bound of the document range.
    ''' </summary>
    Private Sub GetMaXIdSanad()
        Try
            Dim Str As String = ""
            ' The shared connection is opened only if it is not already open, and it is closed
            ' again after the query.
            If ConectionBank.State <> ConnectionState.Open Then
                ConectionBank.Open()
            End If
            Using Cmd1 As New SqlCommand("select max(IdManualSanad) as Id from ListsanadDouble", ConectionBank)
                ' With no rows, MAX returns NULL and Convert.ToString yields an empty string, so
                ' the text box is left blank rather than raising an error.
                Str = Convert.ToString(Cmd1.ExecuteScalar)
            End Using
            ' State is used as a number here: any state other than Closed (zero) counts as true,
            ' so the connection is closed whenever it is not already closed.
            If ConectionBank.State Then
                ConectionBank.Close()
            End If
            TxtTaSanad.Text = Str
        Catch ex As Exception
            If ConectionBank.State Then
                ConectionBank.Close()
            End If
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "FrmDaftarKol", "GetMaXIdSanad")
        End Try
    End Sub

    Private Sub ChkDouble_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkDouble.CheckedChanged
        ' Checking ChkDouble only enables the coding checkboxes; their inputs stay disabled until
        ' each level's own checkbox is ticked.
        If ChkDouble.Checked Then
            ChkGroupCoding.Enabled = True
            ChkKolCoding.Enabled = True
            ChkMoeinCoding.Enabled = True
            ChkTafsil.Enabled = True
        Else
            TxtIdGroupDouble.Enabled = False
            TxtIdkol.Enabled = False
            TxtIdmoein.Enabled = False
            CmbGroup.Enabled = False
            CmbKol.Enabled = False
            CmbMoein.Enabled = False
            ChkGroupCoding.Enabled = False
            ' Unchecking group first runs its handler, which clears kol and moein. Setting kol to
            ' True on the next line is then reverted by the kol handler, because group is
            ' unchecked, and that handler disables the kol inputs.
            ChkGroupCoding.Checked = False
            ChkKolCoding.Checked = True
            ChkKolCoding.Enabled = False
            ChkMoeinCoding.Enabled = False
            ChkMoeinCoding.Checked = False
            ChkTafsil.Enabled = False
        End If
    End Sub

    Private Sub CmbGroup_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbGroup.SelectedValueChanged
        ' SelectedValue can be a DataRowView or Nothing while the combo is rebinding, so only
        ' numeric values are copied and used to reload the child level.
        If IsNumeric(CmbGroup.SelectedValue) Then
            TxtIdGroupDouble.Text = CmbGroup.SelectedValue
            Get_Kol_s(CmbKol, CmbGroup)
        End If
    End Sub

    Private Sub CmbKol_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbKol.SelectedValueChanged
        If IsNumeric(CmbKol.SelectedValue) Then
            TxtIdkol.Text = CmbKol.SelectedValue
            Get_moein_s(CmbMoein, CmbKol, CmbGroup)
        End If
    End Sub

    Private Sub CmbMoein_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbMoein.SelectedValueChanged
        ' Any error from reloading the tafsil list is silently ignored.
        Try
            If IsNumeric(CmbMoein.SelectedValue) Then
                TxtIdmoein.Text = CmbMoein.SelectedValue
                Get_Tafsil_S_Floating(CmbTafsil, CmbMoein, CmbKol, CmbGroup)
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub TxtIdGroupDouble_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtIdGroupDouble.TextChanged
        ' Typing an id selects the matching combo row, which writes the same text back.
        ' TextChanged does not fire again for an identical value, so the two handlers do not loop.
        CmbGroup.SelectedValue = TxtIdGroupDouble.Text
    End Sub

    Private Sub TxtIdkol_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtIdkol.TextChanged
        CmbKol.SelectedValue = TxtIdkol.Text
    End Sub

    Private Sub TxtIdmoein_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtIdmoein.TextChanged
        CmbMoein.SelectedValue = TxtIdmoein.Text
    End Sub

    Private Sub ChkGroupCoding_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkGroupCoding.CheckedChanged
        If ChkGroupCoding.Checked = True Then
            TxtIdGroupDouble.Enabled = True
            CmbGroup.Enabled = True
        Else
            TxtIdGroupDouble.Enabled = False
            CmbGroup.Enabled = False
            ' Clearing group also clears the levels below it, and their handlers disable those
            ' inputs in turn.
            ChkKolCoding.Checked = False
            ChkMoeinCoding.Checked = False
        End If
    End Sub

    Private Sub ChkKolCoding_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkKolCoding.CheckedChanged
        If ChkKolCoding.Checked = True Then
            ' Kol can only stay checked while group is checked; otherwise the handler unchecks it
            ' again, and that re-entry takes the Else branch.
            If ChkGroupCoding.Checked = False Then
                ChkKolCoding.Checked = False
            Else
                TxtIdkol.Enabled = True
                CmbKol.Enabled = True
            End If
        Else
            ' Unchecking kol also unchecks moein, so moein never stays checked without kol.
            ChkMoeinCoding.Checked = False
            TxtIdkol.Enabled = False
            CmbKol.Enabled = False
        End If
    End Sub

    Private Sub ChkMoeinCoding_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkMoeinCoding.CheckedChanged
        If ChkMoeinCoding.Checked = True Then
            ' Moein requires both group and kol to be checked; if either is missing, the check is
            ' undone.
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

    Private Sub GroupBox11_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox11.Enter

    End Sub

    Private Sub TxtAzSanad_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtAzSanad.KeyPress
        ' Only characters that Char.IsNumber accepts, plus backspace (Chr(8)) and tab, reach the
        ' text box. Char.IsNumber also accepts non-ASCII digits.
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

    Private Sub TxtTaSanad_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtTaSanad.KeyPress
        ' Same digit-only filter as TxtAzSanad.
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

    Private Sub ChkDate_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkDate.CheckedChanged
        If ChkDate.Checked = True Then
            CmboListMon.Enabled = True
            ChkAzDate.Enabled = True
            ChkTaDate.Enabled = True
        Else
            ' Turning the date filter off disables both date pickers and unchecks the from and to
            ' boxes, so no stale bound stays active.
            CmboListMon.Enabled = False
            FarsiDateta.Enabled = False
            FarsiDateaz.Enabled = False
            ChkAzDate.Checked = False
            ChkTaDate.Checked = False
            ChkAzDate.Enabled = False
            ChkTaDate.Enabled = False
        End If
    End Sub

    Private Sub ChkTaDate_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkTaDate.CheckedChanged
        If ChkTaDate.Checked = True Then
            FarsiDateta.Enabled = True

        Else
            FarsiDateta.Enabled = False
        End If
    End Sub

    Private Sub ChkAzDate_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkAzDate.CheckedChanged
        If ChkAzDate.Checked = True Then
            FarsiDateaz.Enabled = True
        Else
            FarsiDateaz.Enabled = False
        End If
    End Sub

    Private Sub ChkMahdodiatsanad_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkMahdodiatsanad.CheckedChanged
        If ChkMahdodiatsanad.Checked Then
            ChkAzSanad.Enabled = True
            ChkTaSanad.Enabled = True
            ' Re-enabling the range keeps each text box in step with its own checkbox instead of
            ' enabling both.
            TxtAzSanad.Enabled = ChkAzSanad.Checked
            TxtTaSanad.Enabled = ChkTaSanad.Checked
        Else
            ChkAzSanad.Enabled = False
            ChkTaSanad.Enabled = False
            TxtAzSanad.Enabled = False
            TxtTaSanad.Enabled = False
        End If
    End Sub

    Private Sub ChkAzSanad_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkAzSanad.CheckedChanged
        If ChkAzSanad.Checked Then
            TxtAzSanad.Enabled = True
        Else
            TxtAzSanad.Enabled = False
        End If
    End Sub

    Private Sub ChkTaSanad_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkTaSanad.CheckedChanged
        If ChkTaSanad.Checked Then
            TxtTaSanad.Enabled = True
            ' Ticking the upper bound refreshes it from the current maximum IdManualSanad,
            ' replacing anything typed earlier.
            GetMaXIdSanad()
        Else
            TxtTaSanad.Enabled = False
        End If
    End Sub

    Private Sub RBtTaraz6_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RBtTaraz6.CheckedChanged

    End Sub

    Private Sub CmboListMon_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmboListMon.SelectedIndexChanged
        Try
            ' Choosing a month turns on both date bounds and fills them from the selected month
            ' index. Any error is swallowed, leaving the earlier dates in place.
            ChkAzDate.Checked = True
            ChkTaDate.Checked = True
            FarsiDateaz.Enabled = True
            FarsiDateta.Enabled = True
            FarsiDateaz.ThisText = GetStartDateMonth(CmboListMon.SelectedIndex)
            FarsiDateta.ThisText = GetEndDateMonth(CmboListMon.SelectedIndex)
        Catch ex As Exception

        End Try

    End Sub

    Private Sub CmbTafsil_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbTafsil.SelectedValueChanged
        Try
            ' Only a numeric SelectedValue is copied into the tafsil id box, for the same
            ' rebinding reason as the other combos.
            If IsNumeric(CmbTafsil.SelectedValue) Then
                TxtTafsilId.Text = CmbTafsil.SelectedValue
            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub ChkTafsil_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkTafsil.CheckedChanged
        If ChkTafsil.Checked = True Then
            ' Tafsil requires group and kol to be checked, but not moein; otherwise the check is
            ' undone.
            If ChkGroupCoding.Checked = False Then
                ChkTafsil.Checked = False
            Else
                If ChkKolCoding.Checked = False Then
                    ChkTafsil.Checked = False
                Else
                    TxtTafsilId.Enabled = True
                    CmbTafsil.Enabled = True
                End If
            End If
        Else
            TxtTafsilId.Enabled = False
            CmbTafsil.Enabled = False
        End If
    End Sub

    Private Sub ChkFloatingCenter_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkFloatingCenter.CheckedChanged
        If ChkFloatingCenter.Checked = True Then
            CmbCenter.Enabled = True
        Else
            CmbCenter.Enabled = False
        End If
    End Sub

    Private Sub TxtTafsilId_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTafsilId.TextChanged
        Try
            ' An id with no matching row, or any other error from setting SelectedValue, is
            ' silently ignored.
            CmbTafsil.SelectedValue = TxtTafsilId.Text
        Catch ex As Exception

        End Try

    End Sub
End Class
