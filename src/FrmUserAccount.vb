Imports System.Data.SqlClient
Imports System.Security.Cryptography

Public Class FrmUserAccount

    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        Try
            ' The DES provider only supplies a decryptor built from the Security key and IV, and
            ' the stored password is decrypted and compared as plain text.
            Dim verify As New DESCryptoServiceProvider
            Dim objSecurity As New Security
            verify.IV = objSecurity.Kiv
            verify.Key = objSecurity.Kkey

            Dim DsLoadUserInfo As New DataSet
            Dim quri = "select Pas from Define_User where Id=@Id"
            Dim dataAdp As New SqlDataAdapter(quri, DataSource)
            dataAdp.SelectCommand.Parameters.AddWithValue("@Id", Id_User)
            dataAdp.Fill(DsLoadUserInfo, "Define_User")
            ' Rows(0) assumes Id_User matches a row; if none does, the index throws, and the Catch
            ' logs the error and closes the form.
            Dim pass = objSecurity.StringDecrypt(DsLoadUserInfo.Tables("Define_User").Rows(0)("Pas"), verify.CreateDecryptor)
            If txtPass.Text = pass Then
                ' InComFromFrmLock chooses the path: 0 sets Fnew to False and opens DefineUser,
                ' while any other value sets LockStateTruePass to 1 for the caller to read after
                ' closing.
                If InComFromFrmLock = 0 Then
                    Fnew = False
                    Using f As New DefineUser
                        f.ShowDialog()
                        ' Close runs only after ShowDialog returns, so this form stays open under
                        ' DefineUser until that dialog is dismissed.
                        Close()
                    End Using

                Else
                    LockStateTruePass = 1
                    Close()
                End If

            Else
                MessageBox.Show("رمز عبور وارد شده صحیح نیست", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch ex As Exception
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "FrmUserAccount", "btnOk_Click()")
            Me.Close()
        End Try
    End Sub

    Private Sub btnOk_KeyDown(sender As Object, e As KeyEventArgs) Handles btnOk.KeyDown
        getKey(e)
    End Sub

    Private Sub FrmUserAccount_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        getKey(e)
    End Sub

    ''' <summary>
    ''' Escape closes the form, and this check is called from the form's, the button's and the
    ''' password box's KeyDown handlers.
    ''' </summary>
    Private Sub getKey(e As KeyEventArgs)
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub txtPass_KeyDown(sender As Object, e As KeyEventArgs) Handles txtPass.KeyDown
        getKey(e)
    End Sub

    ''' <summary>
    ''' Activated fires each time the form regains focus, so the caret returns to the password box
    ''' every time.
    ''' </summary>
    Private Sub FrmUserAccount_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
        Me.txtPass.Focus()
    End Sub

    Private Sub FrmUserAccount_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub
End Class
