''' <summary>
''' Lets the user pick Ostan entries, then cities under them, then parts under those cities, from
''' three Janus check-combos, and returns the picks through public fields. Each check-combo change
''' rebuilds a comma-separated ID string in strOstan, strCity or strpart and reloads the next
''' level's list with a parameterised IN query built by InList and AddInParams. The ChkCity and ChkP
''' checkboxes gate the lower levels: each refuses to turn on while the level above shows no
''' selection. BtnOk sets selectState before closing; any other close leaves it False, and
''' FormClosing then blanks all three strings.
''' </summary>
Public Class FrmSelectcity

    ''' <summary>
    ''' These fields are the form's result: they hold comma-separated Code values and are meaningful
    ''' only when selectState is True after the form closes.
    ''' </summary>
    Public strpart, strOstan, strCity As String
    Public selectState As Boolean = False

    Private Sub FrmSelectcity_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With Me
            .ChkComOstan.Enabled = True
            .ChkP.Enabled = True
            .ChkCity.Enabled = True

            ' strOstan and strCity are public, so values set before the form loads decide which
            ' parts are loaded into ChkComPart.
            Call Get_Part(strOstan, strCity)
            Call Get_Ostan()
        End With

    End Sub

    ''' <summary>
    ''' A Nothing or empty input gives an empty array, so InList and AddInParams both produce
    ''' nothing for it.
    ''' </summary>
    Private Function SplitIds(ByVal Ids As String) As String()
        If Ids Is Nothing OrElse Ids = "" Then Return New String() {}
        Return Ids.Split(","c)
    End Function

    Private Function InList(ByVal Prefix As String, ByVal Ids As String) As String
        Dim Names As New List(Of String)
        For i As Integer = 0 To SplitIds(Ids).Length - 1
            Names.Add("@" & Prefix & i)
        Next
        Return String.Join(",", Names)
    End Function

    ''' <summary>
    ''' Binds each split item, trimmed, to the placeholder InList produced at the same index.
    ''' Distinct prefixes such as "o" and "c" let two lists share one command without name clashes.
    ''' </summary>
    Private Sub AddInParams(ByVal Cmd As SqlClient.SqlCommand, ByVal Prefix As String, ByVal Ids As String)
        Dim Items() As String = SplitIds(Ids)
        For i As Integer = 0 To Items.Length - 1
            Cmd.Parameters.AddWithValue("@" & Prefix & i, Trim(Items(i)))
        Next
    End Sub

    Private Sub Get_Ostan()
        Try
            Dim DT As New DataTable
            Dim DA As New SqlClient.SqlDataAdapter
            With Me
                DA.Dispose()
                DA = New SqlClient.SqlDataAdapter("SELECT Code,NamO FROM Define_Ostan", DataSource)
                DA.Fill(DT)
                .ChkComOstan.DropDownDataSource = DT
            End With
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDaftarKol", "Get_Ostan")
            Me.Close()
        End Try
    End Sub

    Private Sub Get_Part(ByVal IdOstan As String, ByVal IdCity As String)
        Try

            Dim DT As New DataTable
            Dim DA As New SqlClient.SqlDataAdapter
            With Me

                DA.Dispose()
                ' Both IN lists come from the same strings passed to AddInParams below, so the SQL
                ' text and parameter names stay in step.
                DA = New SqlClient.SqlDataAdapter("SELECT Code,NamP FROM Define_Part WHERE IdOstan in(" & InList("o", IdOstan) & ") AND IdCity in(" & InList("c", IdCity) & ")", DataSource)
                AddInParams(DA.SelectCommand, "o", IdOstan)
                AddInParams(DA.SelectCommand, "c", IdCity)
                DA.Fill(DT)
                .ChkComPart.DropDownDataSource = DT


            End With
        Catch ex As Exception
        End Try

    End Sub

    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        Try
            With Me
                ' Set before Close so FormClosing sees True and keeps the chosen strings.
                selectState = True
                Me.Close()

            End With
        Catch ex As Exception
            Me.selectState = False

            Me.strOstan = ""
            Me.strCity = ""
            Me.strpart = ""

            Me.Close()
        End Try
    End Sub

    Private Sub BtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancel.Click
        With Me
            Me.selectState = False

            Me.strOstan = ""
            Me.strCity = ""
            Me.strpart = ""

            .Close()
        End With

    End Sub

    ''' <summary>
    ''' Every close path except BtnOk reaches here with selectState False, so the caller never sees
    ''' a stale partial selection.
    ''' </summary>
    Private Sub FrmSelectcity_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Me.selectState = False Then
            Me.strOstan = ""
            Me.strCity = ""
            Me.strpart = ""
        End If
    End Sub

    Private Sub ChkP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub


    Private Sub ChkCity_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub


    Private Sub CmbCity_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub CmbOstan_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub ChkComOstan_CheckedValuesChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkComOstan.CheckedValuesChanged
        strOstan = ""
        ' Clearing the Ostan selection also empties and unloads the city combo, because its list
        ' depends on the chosen Ostan codes.
        If ChkComOstan.TextLength = 0 Then
            ChkComCity.UncheckAll()
            ChkComCity.DropDownDataSource = Nothing
            strCity = ""
            Return
        End If
        For i As Integer = 0 To (ChkComOstan.CheckedValues.Count - 1)
            strOstan = ChkComOstan.CheckedValues(i).ToString & "," & strOstan
        Next
        strOstan = Mid(strOstan, 1, Len(strOstan) - 1)
        Call Get_City(strOstan)
    End Sub

    ''' <summary>
    ''' Fills the city check-combo with cities whose IdOstan is in the given comma-separated list.
    ''' On failure it logs and closes the form.
    ''' </summary>
    Private Sub Get_City(ByVal Id As String)
        Try


            Dim DT As New DataTable
            Dim DA As New SqlClient.SqlDataAdapter
            With Me
                DA.Dispose()
                DA = New SqlClient.SqlDataAdapter("SELECT Code,NamCi FROM Define_City WHERE IdOstan in(" & InList("o", Id) & ")", DataSource)
                AddInParams(DA.SelectCommand, "o", Id)
                DA.Fill(DT)
                .ChkComCity.DropDownDataSource = DT

            End With

        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDaftarKol", "Get_City")
            Me.Close()
        End Try

    End Sub

    Private Sub ChkCity_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkCity.CheckedChanged
        If ChkCity.Checked Then
            Try
                strpart = ""
                If ChkComOstan.TextLength = 0 Then
                    MessageBox.Show("هیچ استانی انتخاب نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                    ' Unchecking here raises this handler again and runs the Else branch, which
                    ' clears and disables the city combo.
                    ChkCity.Checked = False
                    ChkComOstan.Focus()
                    Return
                Else
                    ChkComCity.Enabled = ChkCity.Checked
                End If
                ' Reloads cities for the current Ostan string, then parts for the current Ostan
                ' and city strings, so both lists match strOstan.
                Call Get_City(strOstan)
                Call Get_Part(strOstan, strCity)

            Catch ex As Exception

            End Try

        Else
            ChkComCity.UncheckAll()
            ChkComCity.Enabled = ChkCity.Checked
            ChkComCity.DropDownDataSource = Nothing
        End If
    End Sub

    Private Sub ChkComCity_CheckedValuesChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkComCity.CheckedValuesChanged
        strCity = ""
        ' With nothing shown as checked, strCity stays empty and the part list is not reloaded.
        If ChkComCity.TextLength = 0 Then Return
        For i As Integer = 0 To (ChkComCity.CheckedValues.Count - 1)
            strCity = ChkComCity.CheckedValues(i).ToString & "," & strCity
        Next
        strCity = Mid(strCity, 1, Len(strCity) - 1)
        ' Part choices depend on both the Ostan and the city strings, so each city change reloads
        ' the parts.
        Call Get_Part(strOstan, strCity)
    End Sub

    Private Sub ChkP_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkP.CheckedChanged
        If ChkP.Checked = True Then
            If ChkComCity.TextLength = 0 Then
                MessageBox.Show("هیچ شهری انتخاب نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                ' Setting ChkP to False re-enters this handler and clears the part combo. Setting
                ' ChkCity to True triggers its own handler, which checks the Ostan selection and
                ' reloads cities.
                ChkP.Checked = False
                ChkCity.Checked = True
                ChkComCity.Focus()
                Return
            Else
                ChkComPart.Enabled = True
            End If
        Else
            ChkComPart.Enabled = False
            ChkComPart.UncheckAll()
            ChkComPart.DropDownDataSource = Nothing
        End If
    End Sub

    Private Sub ChkComPart_CheckedValuesChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkComPart.CheckedValuesChanged
        strpart = ""
        If ChkComPart.TextLength = 0 Then Return
        For i As Integer = 0 To (ChkComPart.CheckedValues.Count - 1)
            strpart = ChkComPart.CheckedValues(i).ToString & "," & strpart
        Next
        ' Same prepend-and-trim scheme as for cities: checked values 2 and 4 end up as "4,2".
        strpart = Mid(strpart, 1, Len(strpart) - 1)
        Call Get_Part(strOstan, strCity)
    End Sub

    Private Sub ChkComOstan_DropDownHide(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ComboDropDownHideEventArgs) Handles ChkComOstan.DropDownHide
        Try
            ' Setting TopMost on and straight off brings FrmMain forward after the dropdown
            ' closes. If no form named FrmMain is open, the resulting exception is swallowed.
            Application.OpenForms("FrmMain").TopMost = True
            Application.OpenForms("FrmMain").TopMost = False
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ChkComCity_DropDownHide(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ComboDropDownHideEventArgs) Handles ChkComCity.DropDownHide
        Try
            Application.OpenForms("FrmMain").TopMost = True
            Application.OpenForms("FrmMain").TopMost = False
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ChkComPart_DropDownHide(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ComboDropDownHideEventArgs) Handles ChkComPart.DropDownHide
        Try
            Application.OpenForms("FrmMain").TopMost = True
            Application.OpenForms("FrmMain").TopMost = False
        Catch ex As Exception

        End Try
    End Sub
End Class
