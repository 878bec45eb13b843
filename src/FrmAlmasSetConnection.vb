Imports System.Data.SqlClient
''' <summary>
''' Lets the user point the program at a SQL Server: enter address, login and password, list that
''' server's databases whose names start with MIS, test one, and save the settings. On load, saved
''' values come from SoftwareInterfaces rows through ConectionBank: type 7 holds address (IdZarin)
''' and database (IdAlmas), type 8 holds user (IdZarin) and password (IdAlmas). BtnConnectIp_Click
''' validates the fields, then SetCbDatabase checks the login and fills the combo, which enables
''' Test and Save. Save runs the test first if the Test button is still enabled, then
''' InsertAlmasConnrntion writes both rows and AlmasConnection is set before the form closes.
''' </summary>
Public Class FrmAlmasSetConnection

    ''' <summary>
    ''' This form assigns it only after a successful save, as a connection string with address,
    ''' user, password and a 20-second timeout but no Initial Catalog.
    ''' </summary>
    Public AlmasConnection As String = ""

    Private Sub FrmSetConnectionAlmas_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Both stay disabled even when saved settings load below; only SetCbDatabase enables them,
        ' after a fresh database list is fetched.
        BtnTestConnect.Enabled = False
        BtnSave.Enabled = False
        SelectAlmasConnection()
    End Sub


    ''' <summary>
    ''' Fills the fields from the saved type 7 and type 8 rows; any error is swallowed, leaving the
    ''' fields empty, and the shared connection is closed either way.
    ''' </summary>
    Private Sub SelectAlmasConnection()
        Try

            Dim rd As SqlDataReader = Nothing

            ' Opens the shared connection only if needed, but it is closed at the end regardless
            ' of its state on entry.
            If ConectionBank.State = ConnectionState.Open Then
            Else
                ConectionBank.Open()
            End If

            Using cmd As New SqlCommand("Select * from SoftwareInterfaces where type = 7", ConectionBank)

                rd = cmd.ExecuteReader
                ' Only the first matching row is read, so with several type 7 rows the first one
                ' returned wins.
                rd.Read()
                If rd.HasRows Then
                    TxtAddress.Text = rd("IdZarin")
                    CbDatabaase.SelectedItem = rd("IdAlmas")
                    CbDatabaase.Items.Add(rd("IdAlmas"))
                    CbDatabaase.SelectedIndex = 0
                End If

            End Using

            rd = Nothing

            Using cmd As New SqlCommand("Select * from SoftwareInterfaces where type = 8", ConectionBank)

                rd = cmd.ExecuteReader
                rd.Read()
                If rd.HasRows Then
                    TxtUser.Text = rd("IdZarin")
                    TxtPass.Text = rd("IdAlmas")
                End If

            End Using
            If ConectionBank.State = ConnectionState.Closed Then
            Else
                ConectionBank.Close()
            End If

        Catch ex As Exception
            If ConectionBank.State = ConnectionState.Closed Then
            Else
                ConectionBank.Close()
            End If
        End Try
    End Sub


    ''' <summary>
    ''' Returns "OK" if a connection to the chosen database opens, otherwise the exception message.
    ''' Example: address " srv " and database "MISDATA" give "Data Source=srv;Initial
    ''' Catalog=MISDATA;…". The password is used untrimmed.
    ''' </summary>
    Private Function TestConnectionAndDatabase() As String
        Dim Result = "OK"
        Try
            ' Connection Timeout=20 caps the wait for Open at 20 seconds before the failure
            ' message is returned.
            Dim Con_Str = "Data Source=" + TxtAddress.Text.Trim + ";Initial Catalog=" + CbDatabaase.Text.Trim + ";User ID=" + TxtUser.Text.Trim + ";Password=" + TxtPass.Text + ";Connection Timeout=20"
            Dim Con As New SqlConnection(Con_Str)
            If Con.State = ConnectionState.Open Then
            Else
                Con.Open()
            End If
            If Con.State = ConnectionState.Closed Then
            Else
                Con.Close()
            End If
        Catch ex As Exception
            Result = ex.Message.ToString
        End Try
        Return Result
    End Function

    ''' <summary>
    ''' Same check as TestConnectionAndDatabase but without Initial Catalog, so it only proves the
    ''' server is reachable and the login is accepted.
    ''' </summary>
    Private Function TestConnection() As String
        Dim Result = "OK"
        Try
            Dim Con_Str = "Data Source=" + TxtAddress.Text.Trim + ";User ID=" + TxtUser.Text.Trim + ";Password=" + TxtPass.Text + ";Connection Timeout=20"
            Dim Con As New SqlConnection(Con_Str)
            If Con.State = ConnectionState.Open Then
            Else
                Con.Open()
            End If
            If Con.State = ConnectionState.Closed Then
            Else
                Con.Close()
            End If
        Catch ex As Exception
            Result = ex.Message.ToString
        End Try
        Return Result
    End Function

    ''' <summary>
    ''' Con_Str comes from BtnConnectIp_Click. First a quick login check; on success the server's
    ''' database names starting with MIS fill the combo.
    ''' </summary>
    Private Sub SetCbDatabase(Con_Str As String)
        Try
            Dim test = TestConnection()
            ' BtnConnectIp_Click disabled the button before calling here, so every failure path
            ' restores its text and re-enables it.
            If test <> "OK" Then
                MessageBox.Show("ارتباط با سرور برقرار نشد , متن خطا (" + test + ")", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                BtnConnectIp.Text = "اتصال"
                BtnConnectIp.Enabled = True
            Else

                ' DoEvents lets the form repaint the "connecting" button text between the blocking
                ' connection steps on the UI thread.
                Application.DoEvents()

                Using Con As New SqlConnection(Con_Str)

                Application.DoEvents()

                Con.Open()

                Application.DoEvents()

                Using cmd As New SqlCommand("SELECT name FROM sysdatabases", Con)

                    Dim rd As SqlDataReader = Nothing

                    CbDatabaase.Items.Clear()

                    rd = cmd.ExecuteReader

                    If rd.HasRows Then

                        Do While rd.Read()

                            ' Names are upper-cased before the ordinal StartsWith, so "misData" is
                            ' added as "MISDATA" while "master" is skipped; combo entries are
                            ' always upper case.
                            If UCase(rd("name").ToString).StartsWith("MIS", StringComparison.Ordinal) Then
                                CbDatabaase.Items.Add(UCase(rd("name")))
                            End If
                        Loop
                        Con.Close()
                        ' ClearPool drops pooled connections for this string, so the next connect
                        ' opens a new physical connection instead of reusing one.
                        SqlClient.SqlConnection.ClearPool(Con)
                        Con.Dispose()

                        BtnConnectIp.Text = "متصل"
                        ' Test and Save are enabled only when at least one MIS database was found;
                        ' the first is preselected.
                        If CbDatabaase.Items.Count > 0 Then
                            CbDatabaase.SelectedIndex = 0
                            BtnTestConnect.Enabled = True
                            BtnSave.Enabled = True
                        End If

                    Else
                        Con.Close()
                        SqlClient.SqlConnection.ClearPool(Con)
                        Con.Dispose()
                        BtnConnectIp.Text = "اتصال"
                        BtnSave.Enabled = True
                    End If


                End Using
                End Using
            End If
        Catch ex As Exception
            BtnConnectIp.Text = "اتصال"
            BtnConnectIp.Enabled = True
            MessageBox.Show("ارتباط با سرور برقرار نشد , متن خطا (" + ex.Message.ToString + ")", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Checks address, database list, user, password and selection in that order; the first missing
    ''' one gets a message and focus, and the handler stops.
    ''' </summary>
    Private Sub BtnTestConnect_Click(sender As Object, e As EventArgs) Handles BtnTestConnect.Click
        If (String.IsNullOrEmpty(TxtAddress.Text.Trim)) Then
            MessageBox.Show("آدرس سرور را مشخص کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            TxtAddress.Focus()
            Return
        End If
        If (CbDatabaase.Items.Count = 0) Then
            MessageBox.Show("دوره مالی را مشخص کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            CbDatabaase.Focus()
            Return
        End If
        If (String.IsNullOrEmpty(TxtUser.Text.Trim)) Then
            MessageBox.Show("نام ورود را مشخص کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            TxtUser.Focus()
            Return
        End If
        If (String.IsNullOrEmpty(TxtPass.Text.Trim)) Then
            MessageBox.Show("کلمه عبور را مشخص کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            TxtPass.Focus()
            Return
        End If
        If (String.IsNullOrEmpty(CbDatabaase.SelectedItem.ToString)) Then
            MessageBox.Show("دوره مالی را مشخص کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            CbDatabaase.Focus()
            Return
        End If

        Dim Result = TestConnectionAndDatabase()

        If Result = "OK" Then
            MessageBox.Show("اتصال به دوره مالی " + CbDatabaase.Text + " در سرور الماس با موفقیت انجام شد", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' Disabling the Test button marks a passed test; BtnSave_Click reads this state to
            ' decide whether it may save.
            BtnTestConnect.Enabled = False
            Application.DoEvents()
        Else
            MessageBox.Show("ارتباط با سرور برقرار نشد , متن خطا (" + Result + ")", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    ''' <summary>
    ''' Requires address, user and password, checked in that order, before the button is disabled
    ''' and the database list is reloaded.
    ''' </summary>
    Private Sub BtnConnectIp_Click(sender As Object, e As EventArgs) Handles BtnConnectIp.Click
        If (String.IsNullOrEmpty(TxtAddress.Text.Trim)) Then
            MessageBox.Show("آدرس سرور را مشخص کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            TxtAddress.Focus()
        Else
            If (String.IsNullOrEmpty(TxtUser.Text.Trim)) Then
                MessageBox.Show("نام ورود را مشخص کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TxtUser.Focus()
            Else
                If (String.IsNullOrEmpty(TxtPass.Text.Trim)) Then
                    MessageBox.Show("کلمه عبور را مشخص کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    TxtPass.Focus()

                Else
                    BtnConnectIp.Text = "در حال اتصال..."
                    BtnConnectIp.Enabled = False
                    ' Same string TestConnection builds, except the password here is trimmed.
                    Dim Con_Str = "Data Source=" + TxtAddress.Text.Trim + ";User ID=" + TxtUser.Text.Trim + ";Password=" + TxtPass.Text.Trim + ";Connection Timeout=20"
                    CbDatabaase.Items.Clear()
                    SetCbDatabase(Con_Str)

                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Saves only after a passed test: if Test is still enabled the test runs now, and saving goes
    ''' ahead only if it disabled the button. Exceptions here are swallowed without a message.
    ''' </summary>
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        Try
            Application.DoEvents()
            If BtnTestConnect.Enabled = True Then
                BtnTestConnect_Click(Nothing, Nothing)
                Application.DoEvents()
                ' Still enabled means validation stopped or the connection failed; the test
                ' already showed its message, so just return.
                If BtnTestConnect.Enabled = True Then
                    Return
                End If
            End If

            Dim Result = InsertAlmasConnrntion()
            If Result = "OK" Then
                MessageBox.Show("اطلاعات اتصال به سرور الماس ذخیره شد", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Built without the database name; the chosen database is kept only in the saved
                ' type 7 row.
                AlmasConnection = "Data Source=" + TxtAddress.Text.Trim + ";User ID=" + TxtUser.Text.Trim + ";Password=" + TxtPass.Text.Trim + ";Connection Timeout=20"
                Me.Close()
            Else
                MessageBox.Show("بروز خطا در حین ذخیره اطلاعات , متن خطا (" + Result + ")", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Upserts two rows, type 7 (address, selected database) and type 8 (user, password): each is
    ''' updated if a row of that type exists, otherwise inserted. Returns "OK" or the exception
    ''' message, closing the shared connection on both paths.
    ''' </summary>
    Private Function InsertAlmasConnrntion() As String
        Try
            If ConectionBank.State = ConnectionState.Open Then
            Else
                ConectionBank.Open()
            End If

            Dim rd As SqlDataReader = Nothing
            Using cmd_FindIDInBank As New SqlCommand("Select * from SoftwareInterfaces where type = 7", ConectionBank)
                rd = cmd_FindIDInBank.ExecuteReader
                rd.Read()
                If rd.HasRows Then
                    Using cmd As New SqlCommand("Update SoftwareInterfaces set  IdZarin=@IdZarin , IdAlmas=@IdAlmas where type=7", ConectionBank)
                        ' Assigning Value after AddWithValue replaces the initial argument, so the
                        ' parameter ends up holding the address text.
                        cmd.Parameters.AddWithValue("@IdZarin", SqlDbType.NVarChar).Value = TxtAddress.Text.ToString
                        cmd.Parameters.AddWithValue("@IdAlmas", SqlDbType.NVarChar).Value = CbDatabaase.SelectedItem.ToString
                        cmd.ExecuteNonQuery()
                    End Using
                Else
                    Using cmd As New SqlCommand("insert into SoftwareInterfaces (IdZarin , IdAlmas , type )  Values (@IdZarin , @IdAlmas ,7)", ConectionBank)
                        cmd.Parameters.AddWithValue("@IdZarin", SqlDbType.NVarChar).Value = TxtAddress.Text.ToString
                        cmd.Parameters.AddWithValue("@IdAlmas", SqlDbType.NVarChar).Value = CbDatabaase.SelectedItem.ToString
                        cmd.ExecuteNonQuery()
                    End Using
                End If
            End Using

            rd = Nothing
            Using cmd_FindIDInBank As New SqlCommand("Select * from SoftwareInterfaces where type = 8", ConectionBank)
                rd = cmd_FindIDInBank.ExecuteReader
                rd.Read()
                If rd.HasRows Then
                    Using cmd As New SqlCommand("Update SoftwareInterfaces set  IdZarin=@IdZarin , IdAlmas=@IdAlmas where type=8", ConectionBank)
                        ' Unlike AlmasConnection, the user and password are stored untrimmed.
                        cmd.Parameters.AddWithValue("@IdZarin", SqlDbType.NVarChar).Value = TxtUser.Text.ToString
                        cmd.Parameters.AddWithValue("@IdAlmas", SqlDbType.NVarChar).Value = TxtPass.Text.ToString
                        cmd.ExecuteNonQuery()
                    End Using
                Else
                    Using cmd As New SqlCommand("insert into SoftwareInterfaces (IdZarin , IdAlmas , type )  Values (@IdZarin , @IdAlmas ,8)", ConectionBank)
                        cmd.Parameters.AddWithValue("@IdZarin", SqlDbType.NVarChar).Value = TxtUser.Text.ToString
                        cmd.Parameters.AddWithValue("@IdAlmas", SqlDbType.NVarChar).Value = TxtPass.Text.ToString
                        cmd.ExecuteNonQuery()
                    End Using
                End If
            End Using

            ' Closes the shared connection only if it is open; the catch below does the same
            ' before returning the error text.
            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If
            Return "OK"
        Catch ex As Exception
            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If
            Return ex.Message.ToString
        End Try

    End Function

End Class
