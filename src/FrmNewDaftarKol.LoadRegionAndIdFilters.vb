' Manages the region and id-range filters of a ledger report form, and its key and access
' handling. Province, city and part lists are read from the database into ordinary combo boxes and
' into multi-select checked combos, which share each loaded table. The ids chosen in the checked
' combos are joined into comma-separated strings. AddInParameters turns such a string into
' separate SQL parameters for an IN clause. Checkbox handlers switch groups of controls on and
' off, and unchecking a box clears the controls and data that depend on it.
Imports System.Data.SqlClient
Partial Public Class FrmNewDaftarKol
    Inherits System.Windows.Forms.Form

    Friend WithEvents ChkUser As System.Windows.Forms.CheckBox
    Friend WithEvents TxtGroup As System.Windows.Forms.TextBox
    Friend WithEvents ChkGroup As System.Windows.Forms.CheckBox
    Friend WithEvents TxtIdGroup As System.Windows.Forms.TextBox
    Friend WithEvents TxtId2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtId1 As System.Windows.Forms.TextBox
    Friend WithEvents ChkTaId As System.Windows.Forms.CheckBox
    Friend WithEvents ChkAzId As System.Windows.Forms.CheckBox
    Friend WithEvents ChkId As System.Windows.Forms.CheckBox
    Friend WithEvents ChkDouble As System.Windows.Forms.CheckBox
    Friend WithEvents CmbGroup As System.Windows.Forms.ComboBox
    Friend WithEvents FarsiDate2 As FarsiDate.FarsiDate
    ''' <summary>
    ''' The checked combos give multi-select CheckedValues for the filters; each one is bound to the
    ''' same DataTable as the matching CmbOstan, CmbCity or CmbPart.
    ''' </summary>
    Friend WithEvents ChkComOstan As Janus.Windows.GridEX.EditControls.CheckedComboBox
    Friend WithEvents ChkComCity As Janus.Windows.GridEX.EditControls.CheckedComboBox
    Friend WithEvents ChkComPart As Janus.Windows.GridEX.EditControls.CheckedComboBox
    Friend WithEvents ChkP As System.Windows.Forms.CheckBox
    Friend WithEvents ChkCity As System.Windows.Forms.CheckBox
    Friend WithEvents ChkPart As System.Windows.Forms.CheckBox
    Friend WithEvents CmbPart As System.Windows.Forms.ComboBox
    Friend WithEvents CmbCity As System.Windows.Forms.ComboBox
    Friend WithEvents CmbOstan As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' Comma-separated id lists used as query input: strOstan and strCity feed Get_Part and
    ''' Get_City, and strpart is reset when a city filter starts.
    ''' </summary>
    Dim strpart As String
    Dim strOstan As String
    Dim strCity As String
    ''' <summary>
    ''' Shared by the form's KeyDown handler. Esc closes the form, F1 opens the report's topic in
    ''' Help.chm beside the executable, and F2 acts as the save button only while that button is
    ''' enabled.
    ''' </summary>
    Private Sub GetKey(ByVal e As System.Windows.Forms.KeyEventArgs)
        If (e.KeyCode = Keys.Escape) Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F1 Then
            Help.ShowHelp(Me, Application.StartupPath & "\Help.chm", HelpNavigator.Topic, "Rep_MoeinKol.htm")
        ElseIf e.KeyCode = Keys.F2 Then 'save
            If BtnSave.Enabled Then
                BtnSave_Click(Nothing, Nothing)
            End If
        End If
    End Sub
    Private Sub FrmNewDaftarKol_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        GetKey(e)
    End Sub

    Private Sub ChkPart_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkPart.CheckedChanged
        ' Turning the part filter on enables the province side and loads its lists. Turning it off
        ' unchecks ChkCity and ChkP, which runs their own handlers, then unbinds every region list
        ' so old rows cannot stay selected.
        If ChkPart.Checked Then
            CmbOstan.Enabled = True
            CmbCity.Enabled = True
            CmbPart.Enabled = True
            ChkComOstan.Enabled = True
            ChkP.Enabled = True
            ChkCity.Enabled = True
            ' Get_Ostan runs after Get_Part and binds the province table to CmbOstan.
            Get_Part(strOstan, strCity)
            Get_Ostan()
            CmbOstan.Focus()
        Else
            ChkComCity.UncheckAll()
            CmbOstan.Enabled = False
            ChkComOstan.Enabled = False
            ChkCity.Checked = False
            ChkP.Checked = False
            CmbCity.Enabled = False
            CmbPart.Enabled = False
            ChkCity.Enabled = False
            ChkP.Enabled = False
            ChkComCity.DropDownDataSource = Nothing
            ChkComOstan.DropDownDataSource = Nothing
            ChkComPart.DropDownDataSource = Nothing
            ChkComOstan.Clear()
            CmbOstan.DataSource = Nothing
            CmbCity.DataSource = Nothing
            CmbPart.DataSource = Nothing
        End If
    End Sub

    Private Function AddInParameters(ByVal command As SqlClient.SqlCommand, ByVal prefix As String, ByVal values As String) As String
        Dim names As New List(Of String)
        For Each value As String In (values & "").Split(","c)
            Dim name As String = "@" & prefix & names.Count
            command.Parameters.AddWithValue(name, value.Trim())
            names.Add(name)
        Next
        Return String.Join(",", names)
    End Function

    Private Sub Get_Ostan()
        Try
            Dim table As DataTable = New DataTable
            Dim dataAdapter As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter
            If (dataAdapter Is Nothing) = False Then
                dataAdapter.Dispose()
            End If
            ' Both CmbOstan and ChkComOstan get the same table, so their rows match. If loading
            ' fails, the error is logged and the form is closed.
            dataAdapter = New SqlClient.SqlDataAdapter("SELECT Code,NamO FROM Define_Ostan", DataSource)
            dataAdapter.Fill(table)
            CmbOstan.DataSource = table
            ChkComOstan.DropDownDataSource = table
            Exit Sub
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDaftarKol", "Get_Ostan")
            Me.Close()
            Exit Sub
        End Try
    End Sub

    Private Sub Get_City(ByVal Id As String)
        Try
            Dim table As DataTable = New DataTable
            Dim dataAdapter As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter
            If (dataAdapter Is Nothing) = False Then
                dataAdapter.Dispose()
            End If
            dataAdapter = New SqlClient.SqlDataAdapter("", DataSource)
            ' The province ids are sent as parameters instead of being pasted into the SQL text;
            ' the adapter is built first so its SelectCommand exists to hold them.
            dataAdapter.SelectCommand.CommandText = "SELECT Code,NamCi FROM Define_City WHERE IdOstan in(" & AddInParameters(dataAdapter.SelectCommand, "IdOstan", Id) & ")"
            dataAdapter.Fill(table)
            CmbCity.DataSource = table
            ChkComCity.DropDownDataSource = table
            Exit Sub
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDaftarKol", "Get_City")
            Me.Close()
            Exit Sub
        End Try
    End Sub

    Private Sub Get_Part(ByVal IdOstan As String, ByVal IdCity As String)
        Try
            Dim table As DataTable = New DataTable
            Dim dataAdapter As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter
            If (dataAdapter Is Nothing) = False Then
                dataAdapter.Dispose()
            End If
            dataAdapter = New SqlClient.SqlDataAdapter("", DataSource)
            ' Both lists share one command, and the prefixes IdOstan and IdCity keep their
            ' parameter names apart. A part row matches only when its province and its city are
            ' both in the given lists.
            dataAdapter.SelectCommand.CommandText = "SELECT Code,NamP FROM Define_Part WHERE IdOstan in(" & AddInParameters(dataAdapter.SelectCommand, "IdOstan", IdOstan) & ") AND IdCity in(" & AddInParameters(dataAdapter.SelectCommand, "IdCity", IdCity) & ")"
            dataAdapter.Fill(table)
            CmbPart.DataSource = table
            ChkComPart.DropDownDataSource = table
            Exit Sub
        Catch ex As Exception
            ' Unlike Get_Ostan and Get_City, a failure here is only logged and the form stays
            ' open.
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDaftarKol", "Get_Part")
            Exit Sub
        End Try
    End Sub

    Private Sub CmbOstan_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbOstan.KeyDown
        ' Any key opens the drop-down, and Enter moves on to the city list, so the keyboard path
        ' is province, then city, then part, then save.
        If Not CmbOstan.DroppedDown Then
            CmbOstan.DroppedDown = True
        End If
        If e.KeyCode = Keys.Enter Then
            CmbCity.Focus()
        End If
    End Sub

    Private Sub CmbOstan_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbOstan.SelectedIndexChanged
        Try
            ' City and part lists are unbound before reloading so no part stays listed for a
            ' province that is no longer selected. Exceptions are discarded here, and Get_City
            ' logs its own.
            CmbCity.DataSource = Nothing
            CmbPart.DataSource = Nothing
            Get_City(strOstan)
            Exit Sub
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub

    Private Sub CmbCity_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCity.KeyDown
        If Not CmbCity.DroppedDown Then
            CmbCity.DroppedDown = True
        End If
        If e.KeyCode = Keys.Enter Then
            CmbPart.Focus()
        End If
    End Sub

    Private Sub CmbCity_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbCity.SelectedIndexChanged
        Try
            CmbPart.DataSource = Nothing
            ' The parts query is driven by the checked combos, not by this combo's selection.
            ' Their checked values are joined with commas into the form AddInParameters splits.
            Get_Part(String.Join(",", ChkComOstan.CheckedValues), String.Join(",", ChkComCity.CheckedValues))
            Exit Sub
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub

    Private Sub CmbPart_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbPart.KeyDown
        If Not CmbPart.DroppedDown Then
            CmbPart.DroppedDown = True
        End If
        If e.KeyCode = Keys.Enter Then
            ' Enter on the last region list moves focus to the save button.
            BtnSave.Focus()
        End If
    End Sub

    Private Sub ChkId_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkId.CheckedChanged
        ' Checking ChkAzId and ChkTaId here runs their handlers, which enable and zero the two
        ' boxes and move focus. The final TxtId1.Focus leaves the cursor on the lower bound.
        ' Unchecking does the reverse and resets both bounds to "0".
        If ChkId.Checked Then
            ChkAzId.Enabled = True
            ChkTaId.Enabled = True
            TxtId1.Text = "0"
            TxtId2.Text = "0"
            ChkAzId.Checked = True
            ChkTaId.Checked = True
            TxtId1.Focus()
        Else
            ChkAzId.Checked = False
            ChkTaId.Checked = False
            ChkAzId.Enabled = False
            ChkTaId.Enabled = False
            TxtId1.Enabled = False
            TxtId2.Enabled = False
            TxtId1.Text = "0"
            TxtId2.Text = "0"
        End If
    End Sub

    Private Sub TxtId1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtId1.KeyDown
        If e.KeyCode = Keys.Enter Then
            TxtId2.Focus()
        End If
    End Sub

    Private Sub TxtId1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtId1.KeyPress
        ' Only characters that Char.IsNumber accepts, which includes non-Latin digits, reach the
        ' box, plus Backspace and Tab. Other keys are swallowed by setting Handled.
        If Char.IsNumber(e.KeyChar) = False Then
            e.Handled = True
        End If
        If e.KeyChar = vbBack Then
            e.Handled = False
        End If
        If e.KeyChar = vbTab Then
            e.Handled = False
        End If
    End Sub

    Private Sub TxtId2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtId2.KeyPress
        If Char.IsNumber(e.KeyChar) = False Then
            e.Handled = True
        End If
        If e.KeyChar = vbBack Then
            e.Handled = False
        End If
        If e.KeyChar = vbTab Then
            e.Handled = False
        End If
    End Sub

    Private Sub ChkAzId_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkAzId.CheckedChanged
        ' Each range bound is zeroed whenever its checkbox changes. When it is enabled, the text
        ' is selected so the first digit typed replaces the 0.
        If ChkAzId.Checked Then
            TxtId1.Text = "0"
            TxtId1.Enabled = True
            TxtId1.Focus()
            TxtId1.SelectAll()
        Else
            TxtId1.Text = "0"
            TxtId1.Enabled = False
        End If
    End Sub

    Private Sub ChkTaId_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkTaId.CheckedChanged
        If ChkTaId.Checked Then
            TxtId2.Text = "0"
            TxtId2.Enabled = True
            TxtId2.Focus()
            TxtId2.SelectAll()
        Else
            TxtId2.Text = "0"
            TxtId2.Enabled = False
        End If
    End Sub

    Private Sub FrmNewDaftarKol_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The form stays hidden while access is checked. Access code "-1" logs entry and jumps
        ' straight to label 10. An empty code, or one whose first character is 0, shows a warning
        ' and closes the form before it is shown.
        Me.Hide()
        Access_Form = Get_Access_Form("F179")

        If Access_Form = "-1" Then
            TraceUser(Id_User, GetDate(0), DateTime.Now.ToLongTimeString, "گزارش دفاتر", "ورود", "", "")
            GoTo 10
        End If
        If (String.IsNullOrEmpty(Access_Form)) Then
            MessageBox.Show("حق دسترسی برای شما تعیین نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Close()
            Exit Sub
        ElseIf (CDbl(Access_Form.Substring(0, 1)) = 0) Then
            MessageBox.Show("حق دسترسی به این بخش برای شما مسدود شده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Close()
            Exit Sub
        End If

        TraceUser(Id_User, GetDate(0), DateTime.Now.ToLongTimeString, "گزارش دفاتر", "ورود", "", "")
10:     Me.Show()
        ' Defaults are set once the form is visible. The chained Get_*_s calls fill group, kol,
        ' moein and tafsil in that order, and each list takes the ones loaded before it.
        CmbSarFasl.SelectedValue = 0
        CmbSarFasl.Text = CmbSarFasl.Items(0)
        GetMaXIdSanad()

        TxtAzSanad.Enabled = False
        TxtTaSanad.Enabled = False

        Get_Group_s(CmbGroup)
        Get_Kol_s(CmbKol, CmbGroup)
        Get_moein_s(CmbMoein, CmbKol, CmbGroup)
        Get_Tafsil_s(CmbTafsil, CmbMoein, CmbKol, CmbGroup)

        ChkMahdodiatsanad.Checked = False
        ChkDouble.Checked = False

        ChkGroupCoding.Enabled = False
        ChkKolCoding.Enabled = False
        ChkMoeinCoding.Enabled = False
        FarsiDateaz.ThisText = GetDate(0)
        FarsiDateta.ThisText = GetDate(0)
        FarsiDate2.Enabled = False
        FarsiDate2.ThisText = GetDate(0)
        ChkComOstan.Enabled = False
        ChkComCity.Enabled = False
        ChkComPart.Enabled = False
        ChkP.Enabled = False
        ChkCity.Enabled = False
        UseRelation()
    End Sub

    Private Sub UseRelation()
        Try
            ' Opens the shared connection only when it is not already open. Later, "If
            ' ConectionBank.State" treats any state other than Closed (0) as true, so the
            ' connection is closed again both after success and on error.
            If ConectionBank.State = ConnectionState.Open = False Then ConectionBank.Open()
            Using CheckRel = New SqlClient.SqlCommand("SELECT COUNT(IdUser) FROM Define_UserR WHERE IdUser =@IdUser", ConectionBank)
                CheckRel.Parameters.AddWithValue("@IdUser", Id_User)
                ' ChkUser is disabled when the current user has at least one row in Define_UserR.
                If CheckRel.ExecuteScalar > 0 Then
                    ChkUser.Enabled = False
                End If
            End Using

            If ConectionBank.State Then ConectionBank.Close()
            Exit Sub
        Catch ex As Exception
            If ConectionBank.State Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDaftarKol", "UseRelation")
            Exit Sub
        End Try
    End Sub

    Private Sub GetMaXIdSanad()
        Try
            Dim Id As String = ""
            If ConectionBank.State = ConnectionState.Open = False Then ConectionBank.Open()
            Using com = New System.Data.SqlClient.SqlCommand("select max(IdManualSanad) as Id from ListsanadDouble", ConectionBank)
                ' Convert.ToString turns the MAX result into text for the upper voucher bound, and
                ' a NULL from an empty table becomes an empty string.
                Id = Convert.ToString(com.ExecuteScalar())
            End Using

            If ConectionBank.State Then ConectionBank.Close()
            TxtTaSanad.Text = Id
            Exit Sub
        Catch ex As Exception
            If ConectionBank.State Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDaftarKol", "GetMaXIdSanad")
            Exit Sub
        End Try
    End Sub

    Private Sub ChkGroup_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkGroup.CheckedChanged
        ' Turning the group filter off clears the name and its hidden id together, so no stale id
        ' is left behind.
        If ChkGroup.Checked Then
            TxtGroup.Enabled = True
            TxtGroup.Focus()
        Else
            TxtGroup.Enabled = False
            TxtGroup.Text = ""
            TxtIdGroup.Text = ""
        End If
    End Sub

    Private Sub TxtGroup_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtGroup.KeyDown
        If e.KeyCode = Keys.Enter Then BtnSave.Focus()
    End Sub

    Private Sub TxtGroup_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtGroup.KeyPress
        ' Enter is left to the KeyDown handler. Any other key opens the Group_List picker with
        ' that character as its first search text, and Handled keeps the character out of
        ' TxtGroup.
        If e.KeyChar = Chr(Keys.Return) Then
            Exit Sub
        End If
        Dim NewFrm As Group_List = New Group_List
        NewFrm.TxtSearch.Text = e.KeyChar
        NewFrm.BtnNewP.Enabled = True
        NewFrm.ShowDialog()
        NewFrm.Dispose()
        e.Handled = True
        TxtGroup.Focus()
        ' After the picker closes, the shared Tmp_Namkala and IdKala values decide the result: a
        ' non-empty name fills both boxes, otherwise both are cleared.
        If Tmp_Namkala <> "" Then
            TxtGroup.Text = Tmp_Namkala
            TxtIdGroup.Text = IdKala
        Else
            TxtGroup.Text = ""
            TxtIdGroup.Text = ""
        End If
    End Sub

    Private Sub ChkCity_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkCity.CheckedChanged
        If ChkCity.Checked Then
            Try
                strpart = ""
                ' A city filter needs at least one province in ChkComOstan. Resetting
                ' ChkCity.Checked re-enters this handler through the Else branch, which clears the
                ' city combo.
                If ChkComOstan.TextLength = 0 Then
                    MessageBox.Show("هیچ استانی انتخاب نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ChkCity.Checked = False
                    ChkComOstan.Focus()
                    Exit Sub
                End If
                ChkComCity.Enabled = ChkCity.Checked
                ' Cities are loaded for every checked province, joined with commas for
                ' AddInParameters.
                Get_City(String.Join(",", ChkComOstan.CheckedValues))
            Catch ex As Exception
            End Try
        Else
            ChkComCity.UncheckAll()
            ChkComCity.Enabled = ChkCity.Checked
            ChkComCity.DropDownDataSource = Nothing
        End If
    End Sub

    Private Sub ChkOne_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkOne.CheckedChanged
    End Sub

    Private Sub ChkManual_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkManual.CheckedChanged
    End Sub

End Class
