Imports System.Data.SqlClient
Imports System.Security.Cryptography
''' <summary>
''' The logged-in user's account (Define_User): user name and password. FrmUserAccount opens it after the
''' current password is checked; the password is stored encrypted with Security, as FrmUserAccount reads it.
''' New users are not made here, so the licensed number of users is not touched.
''' </summary>
Public Class DefineUser

    ''' <summary>
    ''' Shows the current name of the logged-in user (Id_User), and if no row matches the box stays
    ''' empty. The password boxes are never filled, so a password must be typed on every save.
    ''' </summary>
    Private Sub DefineUser_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Using Da As New SqlDataAdapter("SELECT Nam FROM Define_User WHERE Id = @Id", DataSource)
                Da.SelectCommand.Parameters.AddWithValue("@Id", Id_User)
                Dim Dt As New DataTable
                Da.Fill(Dt)
                If Dt.Rows.Count > 0 Then TxtNam.Text = Dt.Rows(0)("Nam").ToString
            End Using
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "DefineUser", "DefineUser_Load")
        End Try
    End Sub

    ''' <summary>Saves the name and the new password; both password boxes must match and the name be free.</summary>
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        Try
            If TxtNam.Text.Trim = "" Then
                MessageBox.Show("نام کاربری را وارد کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                TxtNam.Focus()
                Exit Sub
            End If
            ' Passwords are compared untrimmed, unlike the name. An empty password gets the same
            ' message as a mismatch, so every save writes a password.
            If TxtPass.Text = "" Or TxtPass.Text <> TxtPass2.Text Then
                MessageBox.Show("رمز عبور و تکرار آن یکسان نیست", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                TxtPass.Focus()
                Exit Sub
            End If
            ' The shared connection is opened only if needed and stays open for both commands.
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            ' Id <> @Id leaves out the user's own row, so saving with an unchanged name passes
            ' this check.
            Using Cmd As New SqlCommand("SELECT COUNT(Id) FROM Define_User WHERE Nam = @Nam AND Id <> @Id", ConectionBank)
                Cmd.Parameters.AddWithValue("@Nam", TxtNam.Text.Trim)
                Cmd.Parameters.AddWithValue("@Id", Id_User)
                If CInt(Cmd.ExecuteScalar()) > 0 Then
                    MessageBox.Show("این نام کاربری قبلا تعریف شده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
            End Using
            ' A new DES provider takes its Key and IV from Security, and the stored password can
            ' only be decrypted with that same pair.
            Dim Des As New DESCryptoServiceProvider
            Dim ObjSecurity As New Security
            Des.IV = ObjSecurity.Kiv
            Des.Key = ObjSecurity.Kkey
            Using Cmd As New SqlCommand("UPDATE Define_User SET Nam = @Nam ,Pas = @Pas WHERE Id = @Id", ConectionBank)
                Cmd.Parameters.AddWithValue("@Nam", TxtNam.Text.Trim)
                ' The encrypted password is sent with an explicit VarBinary type.
                Cmd.Parameters.Add("@Pas", SqlDbType.VarBinary).Value = ObjSecurity.StringEncrypt(TxtPass.Text, Des.CreateEncryptor)
                Cmd.Parameters.AddWithValue("@Id", Id_User)
                Cmd.ExecuteNonQuery()
            End Using
            MessageBox.Show("اطلاعات کاربری ذخیره شد", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' The form closes only after the update succeeds; a failed check or an error leaves it
            ' open with the typed values.
            Me.Close()
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "DefineUser", "BtnSave_Click")
        End Try
    End Sub

    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' F5 saves and Escape closes, just as the buttons do.
    ''' </summary>
    Private Sub DefineUser_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F5 Then
            BtnSave_Click(Nothing, Nothing)
        End If
    End Sub
End Class
