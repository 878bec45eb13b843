' Drives the filter panel of this form. Checkbox handlers enable or reset their inputs: the region
' lists, the document-number range, the date range and the id range. The region lists are filled
' from the Define_Ostan, Define_City and Define_Part tables. The handlers share three comma-joined
' code strings, strOstan, strCity and strpart. Each checked-values handler rebuilds one of them,
' and Get_City and Get_Part read strOstan and strCity to build parameterized IN filters, so a
' region list is only as current as the last rebuild. Load checks the access code, logs the entry
' and sets the default state.
Imports System.Data.SqlClient
Imports System.Transactions

Partial Public Class FrmPilotTaraz
    Inherits System.Windows.Forms.Form

#Region " Fields "

#End Region

#Region " Functions "
    Private Function BuildInList(ByVal Cmd As SqlCommand, ByVal Prefix As String, ByVal Values As String) As String
        Dim Names As New List(Of String)
        If Not String.IsNullOrEmpty(Values) Then
            Dim Parts() As String = Values.Split(","c)
            For i As Integer = 0 To Parts.Length - 1
                Dim ParamName As String = "@" & Prefix & i.ToString()
                Cmd.Parameters.AddWithValue(ParamName, Parts(i).Trim())
                Names.Add(ParamName)
            Next i
        End If
        Return String.Join(",", Names)
    End Function
#End Region

#Region " EVENTS "

    ''' <summary>
    ''' Escape closes the form. F1 opens the Rep_MoeinKol.htm topic in Help.chm beside the
    ''' executable. F2 runs the save handler, but only while BtnSave is enabled, so F2 cannot bypass
    ''' a disabled button.
    ''' </summary>
    Private Sub GetKey(ByVal e As KeyEventArgs)
        If e.KeyCode = Keys.Escape Then Me.Close()
        If e.KeyCode = Keys.F1 Then
            Help.ShowHelp(Me, Application.StartupPath & "\Help.chm", HelpNavigator.Topic, "Rep_MoeinKol.htm")
        End If
        If e.KeyCode = Keys.F2 Then
            If BtnSave.Enabled = True Then BtnSave_Click(Nothing, Nothing)
        End If
    End Sub


    Private Sub FrmPilotTaraz_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        GetKey(e)
    End Sub

    ''' <summary>
    ''' Checking loads the Part list from the current strOstan and strCity, then loads the Ostan
    ''' list, and enables the region controls. Unchecking unbinds all three combos and both checked
    ''' lists and clears the city ticks. The next check therefore always reloads from the database.
    ''' </summary>
    Private Sub ChkPart_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkPart.CheckedChanged

        If ChkPart.Checked = True Then
            CmbOstan.Enabled = True
            CmbCity.Enabled = True
            CmbPart.Enabled = True
            ChkComOstan.Enabled = True
            ChkP.Enabled = True
            ChkCity.Enabled = True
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


    ''' <summary>
    ''' Binds one DataTable to both CmbOstan and ChkComOstan, so both show the same rows. A load
    ''' failure is logged and closes the whole form, unlike Get_Part, which ignores its errors.
    ''' </summary>
    Private Sub Get_Ostan()
        Try
            Dim Doc As New DataTable
            Dim Dap As New SqlDataAdapter
            If Not Dap Is Nothing Then
                Dap.Dispose()
            End If
            Dap = New SqlDataAdapter("SELECT Code,NamO FROM Define_Ostan", PublicFunction.DataSource)
            Dap.Fill(Doc)
            CmbOstan.DataSource = Doc
            ChkComOstan.DropDownDataSource = Doc
        Catch ex As Exception
            PublicFunction.GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDaftarKol", "Get_Ostan")
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Id is a comma-separated list of Ostan codes. The adapter's SelectCommand exists with empty
    ''' text, so BuildInList can attach its parameters to that same command before the text is set.
    ''' The query and its values then travel together when Fill runs.
    ''' </summary>
    Private Sub Get_City(ByVal Id As String)
        Try
            Dim Doc As New DataTable
            Dim Dap As New SqlDataAdapter
            If Not Dap Is Nothing Then
                Dap.Dispose()
            End If
            Dap = New SqlDataAdapter("", PublicFunction.DataSource)
            Dap.SelectCommand.CommandText = "SELECT Code,NamCi FROM Define_City WHERE IdOstan in(" & BuildInList(Dap.SelectCommand, "o", Id) & ")"
            Dap.Fill(Doc)
            CmbCity.DataSource = Doc
            ChkComCity.DropDownDataSource = Doc
        Catch ex As Exception
            PublicFunction.GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDaftarKol", "Get_City")
            Me.Close()
        End Try
    End Sub

    Private Sub Get_Part(ByVal IdOstan As String, ByVal IdCity As String)
        Try
            Dim Doc As New DataTable
            Dim Dap As New SqlDataAdapter
            If Not Dap Is Nothing Then
                Dap.Dispose()
            End If
            Dap = New SqlDataAdapter("", PublicFunction.DataSource)
            Dap.SelectCommand.CommandText = "SELECT Code,NamP FROM Define_Part WHERE IdOstan in(" & BuildInList(Dap.SelectCommand, "o", IdOstan) & ") AND IdCity in(" & BuildInList(Dap.SelectCommand, "c", IdCity) & ")"
            Dap.Fill(Doc)
            CmbPart.DataSource = Doc
            ChkComPart.DropDownDataSource = Doc
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Any key opens the drop-down. Enter moves on to CmbCity, continuing the Ostan, City, Part,
    ''' BtnSave keyboard chain.
    ''' </summary>
    Private Sub CmbOstan_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbOstan.KeyDown
        If CmbOstan.DroppedDown = False Then CmbOstan.DroppedDown = True
        If e.KeyCode = Keys.Enter Then
            CmbCity.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Clears City and Part before reloading. The reload uses strOstan, the ticked values in
    ''' ChkComOstan, not this combo's selected item. No query runs while nothing is ticked.
    ''' </summary>
    Private Sub CmbOstan_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbOstan.SelectedIndexChanged
        Try
            CmbCity.DataSource = Nothing
            CmbPart.DataSource = Nothing
            If strOstan <> "" Then Get_City(strOstan)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CmbCity_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCity.KeyDown
        If CmbCity.DroppedDown = False Then CmbCity.DroppedDown = True
        If e.KeyCode = Keys.Enter Then
            CmbPart.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Rebinds Part using the shared strOstan and strCity strings rather than CmbCity's own
    ''' selection.
    ''' </summary>
    Private Sub CmbCity_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbCity.SelectedIndexChanged
        Try
            CmbPart.DataSource = Nothing
            Get_Part(strOstan, strCity)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CmbPart_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbPart.KeyDown
        If CmbPart.DroppedDown = False Then CmbPart.DroppedDown = True
        If e.KeyCode = Keys.Enter Then
            BtnSave.Focus()
        End If
    End Sub


    ''' <summary>
    ''' Checking sets both texts to "0" and checks ChkAzId and ChkTaId. Their handlers then enable
    ''' the matching text boxes. Unchecking disables everything and resets both texts to "0".
    ''' </summary>
    Private Sub ChkId_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkId.CheckedChanged
        If ChkId.Checked = True Then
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

    ''' <summary>
    ''' Accepts only numeric characters, backspace and tab. The order matters: the first test blocks
    ''' every non-number, and the later tests re-allow backspace and tab. Char.IsNumber also accepts
    ''' non-ASCII Unicode digits.
    ''' </summary>
    Private Sub TxtId1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtId1.KeyPress
        If Not Char.IsNumber(e.KeyChar) Then
            e.Handled = True
        End If
        If e.KeyChar = Chr(Keys.Back) Then
            e.Handled = False
        End If

        If e.KeyChar = Chr(Keys.Tab) Then
            e.Handled = False
        End If
    End Sub

    Private Sub TxtId2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtId2.KeyPress
        If Not Char.IsNumber(e.KeyChar) Then
            e.Handled = True
        End If
        If e.KeyChar = Chr(Keys.Back) Then
            e.Handled = False
        End If

        If e.KeyChar = Chr(Keys.Tab) Then
            e.Handled = False
        End If
    End Sub

    ''' <summary>
    ''' The text is reset to "0" in both states. SelectAll on enable makes the first typed digit
    ''' replace that 0.
    ''' </summary>
    Private Sub ChkAzId_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkAzId.CheckedChanged
        If ChkAzId.Checked = True Then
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
        If ChkTaId.Checked = True Then
            TxtId2.Text = "0"
            TxtId2.Enabled = True
            TxtId2.Focus()
            TxtId2.SelectAll()
        Else
            TxtId2.Text = "0"
            TxtId2.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The form stays hidden while the "F180" access code is checked. "-1" skips the checks. An
    ''' empty code closes the form with a message, and so does a code whose first character equals
    ''' 0. Every path that reaches TraceUser logs the entry, then the form is shown and defaults are
    ''' set.
    ''' </summary>
    Private Sub FrmPilotTaraz_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Hide()

        Access_Form = PublicFunction.Get_Access_Form("F180")
        If Access_Form <> "-1" Then
            If String.IsNullOrEmpty(Access_Form) = True Then
                MessageBox.Show("حق دسترسی برای شما تعیین نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Close()
                Exit Sub
            End If
            If Access_Form.Substring(0, 1) = 0 Then
                MessageBox.Show("حق دسترسی به این بخش برای شما مسدود شده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Close()
                Exit Sub
            End If
            TraceUser(Id_User, PublicFunction.GetDate(0), Date.Now.ToLongTimeString, "تراز آزماشی", "ورود", "", "")
        Else
            TraceUser(Id_User, PublicFunction.GetDate(0), Date.Now.ToLongTimeString, "تراز آزماشی", "ورود", "", "")
        End If
        Me.Show()


        ' Starts with the first CmbSarFasl item, and GetMaXIdSanad fills the upper document bound
        ' with the current maximum.
        CmbSarFasl.SelectedValue = 0
        CmbSarFasl.Text = CmbSarFasl.Items(0)

        GetMaXIdSanad()

        TxtAzSanad.Enabled = False
        TxtTaSanad.Enabled = False
        ChkMahdodiatsanad.Checked = False

        FarsiDateaz.ThisText = PublicFunction.GetDate(0)
        FarsiDateta.ThisText = PublicFunction.GetDate(0)
        FarsiDate2.Enabled = False
        FarsiDate2.ThisText = PublicFunction.GetDate(0)
        ChkComOstan.Enabled = False
        ChkComCity.Enabled = False
        ChkComPart.Enabled = False
        ChkP.Enabled = False
        ChkCity.Enabled = False
    End Sub

    ''' <summary>
    ''' Opens the shared ConectionBank only when it is not already open, and closes it afterwards,
    ''' including on error. isnull makes the result "0" when ListsanadDouble has no rows. Errors are
    ''' logged, but the form stays open.
    ''' </summary>
    Private Sub GetMaXIdSanad()
        Try
            Dim Maxid As String = ""

            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            Using CmdLoadId As New SqlClient.SqlCommand("select isnull(max(IdManualSanad),0) as Id from ListsanadDouble", ConectionBank)
                Maxid = CmdLoadId.ExecuteScalar
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()

            TxtTaSanad.Text = Maxid
        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            PublicFunction.GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDaftarKol", "GetMaXIdSanad")
        End Try
    End Sub

    ''' <summary>
    ''' Needs at least one ticked Ostan. Otherwise it warns, unchecks itself and returns; that
    ''' uncheck re-enters this handler through the Else branch, which clears the city list. On
    ''' success it resets strpart and reloads both City and Part from the shared strings.
    ''' </summary>
    Private Sub ChkCity_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkCity.CheckedChanged

        If ChkCity.Checked = True Then
            Try
                strpart = ""
                If ChkComOstan.TextLength = 0 Then
                    MessageBox.Show("هیچ استانی انتخاب نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ChkCity.Checked = False
                    ChkComOstan.Focus()
                    Exit Sub
                End If
                ChkComCity.Enabled = ChkCity.Checked
                Get_City(strOstan)
                Get_Part(strOstan, strCity)
            Catch ex As Exception

            End Try
        Else
            ChkComCity.UncheckAll()
            ChkComCity.Enabled = ChkCity.Checked
            ChkComCity.DropDownDataSource = Nothing

        End If
    End Sub

    ''' <summary>
    ''' Re-enabling always resets FarsiDate2 to today's date, so a previously chosen date is lost.
    ''' </summary>
    Private Sub ChkTime_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkTime.CheckedChanged
        If ChkTime.Checked = True Then
            FarsiDate2.Enabled = True
            FarsiDate2.ThisText = PublicFunction.GetDate(0)
        Else
            FarsiDate2.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds strpart by prepending each ticked value followed by a comma, then drops the last
    ''' character. For ticked values 4 and 9 the string goes "4," then "9,4," and ends as "9,4".
    ''' Get_Part then reloads using strOstan and strCity, not strpart.
    ''' </summary>
    Private Sub ChkComPart_CheckedValuesChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkComPart.CheckedValuesChanged
        strpart = ""
        If ChkComPart.TextLength = 0 Then Exit Sub
        For i As Integer = 0 To ChkComPart.CheckedValues.Count - 1
            strpart = (ChkComPart.CheckedValues(i)).ToString & "," & strpart

        Next i
        strpart = Mid(strpart, 1, Len(strpart) - 1)
        Get_Part(strOstan, strCity)
    End Sub

    ''' <summary>
    ''' Same rebuild pattern for strCity. An empty control leaves strCity as "" and returns before
    ''' any query. Otherwise the Part list is refreshed for the new cities.
    ''' </summary>
    Private Sub ChkComCity_CheckedValuesChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkComCity.CheckedValuesChanged
        strCity = ""
        If ChkComCity.TextLength = 0 Then Exit Sub
        For i As Integer = 0 To ChkComCity.CheckedValues.Count - 1
            strCity = (ChkComCity.CheckedValues(i)).ToString & "," & strCity

        Next i
        strCity = Mid(strCity, 1, Len(strCity) - 1)
        Get_Part(strOstan, strCity)
    End Sub

    ''' <summary>
    ''' Rebuilds strOstan in reverse tick order and reloads only the City list. The Part list
    ''' refreshes when the city ticks change.
    ''' </summary>
    Private Sub ChkComOstan_CheckedValuesChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkComOstan.CheckedValuesChanged
        strOstan = ""
        If ChkComOstan.TextLength = 0 Then Exit Sub
        For i As Integer = 0 To ChkComOstan.CheckedValues.Count - 1
            strOstan = (ChkComOstan.CheckedValues(i)).ToString & "," & strOstan
        Next i
        strOstan = Mid(strOstan, 1, Len(strOstan) - 1)
        Get_City(strOstan)
    End Sub

    ''' <summary>
    ''' Needs at least one ticked city. Otherwise it unchecks itself and checks ChkCity, whose
    ''' handler may in turn warn about a missing Ostan. Unchecking clears the part ticks and unbinds
    ''' the list.
    ''' </summary>
    Private Sub ChkP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkP.CheckedChanged
        If ChkP.Checked = True Then
            If ChkComCity.TextLength = 0 Then
                MessageBox.Show("هیچ شهری انتخاب نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ChkP.Checked = False
                ChkCity.Checked = True
                ChkComCity.Focus()
                Exit Sub
            End If
            ChkComPart.Enabled = True
        Else
            ChkComPart.Enabled = False
            ChkComPart.UncheckAll()
            ChkComPart.DropDownDataSource = Nothing
        End If
    End Sub

    Private Sub GroupBox11_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Same digit, backspace and tab filter as the id boxes.
    ''' </summary>
    Private Sub TxtAzSanad_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtAzSanad.KeyPress
        If Not Char.IsNumber(e.KeyChar) Then
            e.Handled = True
        End If
        If e.KeyChar = Chr(Keys.Back) Then
            e.Handled = False
        End If

        If e.KeyChar = Chr(Keys.Tab) Then
            e.Handled = False
        End If
    End Sub

    Private Sub TxtTaSanad_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtTaSanad.KeyPress
        If Not Char.IsNumber(e.KeyChar) Then
            e.Handled = True
        End If
        If e.KeyChar = Chr(Keys.Back) Then
            e.Handled = False
        End If

        If e.KeyChar = Chr(Keys.Tab) Then
            e.Handled = False
        End If
    End Sub

    ''' <summary>
    ''' Checking enables only the month list and the two range checks. The date pickers follow
    ''' ChkAzDate and ChkTaDate. Unchecking disables the pickers directly and also unchecks both
    ''' range checks.
    ''' </summary>
    Private Sub ChkDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkDate.CheckedChanged
        If ChkDate.Checked = True Then
            CmboListMon.Enabled = True
            ChkAzDate.Enabled = True
            ChkTaDate.Enabled = True
        Else
            CmboListMon.Enabled = False
            FarsiDateta.Enabled = False
            FarsiDateaz.Enabled = False
            ChkAzDate.Checked = False
            ChkTaDate.Checked = False
            ChkAzDate.Enabled = False
            ChkTaDate.Enabled = False
        End If
    End Sub

    Private Sub ChkTaDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkTaDate.CheckedChanged
        If ChkTaDate.Checked = True Then
            FarsiDateta.Enabled = True
        Else
            FarsiDateta.Enabled = False
        End If
    End Sub

    Private Sub ChkAzDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkAzDate.CheckedChanged
        If ChkAzDate.Checked = True Then
            FarsiDateaz.Enabled = True
        Else
            FarsiDateaz.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Unchecking disables both number boxes directly but leaves ChkAzSanad and ChkTaSanad ticked.
    ''' After re-checking, a box is enabled again only when its own check is toggled.
    ''' </summary>
    Private Sub ChkMahdodiatsanad_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkMahdodiatsanad.CheckedChanged
        If ChkMahdodiatsanad.Checked = True Then
            ChkAzSanad.Enabled = True
            ChkTaSanad.Enabled = True
        Else
            ChkAzSanad.Enabled = False
            ChkTaSanad.Enabled = False
            TxtAzSanad.Enabled = False
            TxtTaSanad.Enabled = False
        End If
    End Sub

    Private Sub ChkAzSanad_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkAzSanad.CheckedChanged
        If ChkAzSanad.Checked = True Then
            TxtAzSanad.Enabled = True
        Else
            TxtAzSanad.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Each check re-reads the current maximum, so the upper bound reflects documents added since
    ''' load.
    ''' </summary>
    Private Sub ChkTaSanad_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkTaSanad.CheckedChanged
        If ChkTaSanad.Checked = True Then
            TxtTaSanad.Enabled = True
            GetMaXIdSanad()
        Else
            TxtTaSanad.Enabled = False
        End If
    End Sub

#End Region

    Private Sub RBtTaraz6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBtTaraz6.CheckedChanged

    End Sub

    ''' <summary>
    ''' Choosing a month ticks both date checks and fills the range from GetStartDateMonth and
    ''' GetEndDateMonth for the selected index. Any error is ignored, so the pickers may keep their
    ''' old dates.
    ''' </summary>
    Private Sub CmboListMon_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmboListMon.SelectedIndexChanged
        Try
            ChkAzDate.Checked = True
            ChkTaDate.Checked = True
            FarsiDateaz.Enabled = True
            FarsiDateta.Enabled = True
            FarsiDateaz.ThisText = GetStartDateMonth(CmboListMon.SelectedIndex)
            FarsiDateta.ThisText = GetEndDateMonth(CmboListMon.SelectedIndex)
        Catch ex As Exception
        End Try

    End Sub

    Private Sub FarsiDateaz_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles FarsiDateaz.Load

    End Sub
End Class
