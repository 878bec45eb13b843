Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports System.Text

Partial Class FrmGenerateQrBarCode_visitor
    ''' <summary>
    ''' The decrypted password of the person the QR code is for; type_user as in Frm_Mobile_setting_IMEI:
    ''' 0 visitor (Define_Visitor.pas), 1 distributor (Define_Reciver.PassDistributer), 2 user (define_user.Pas),
    ''' 3 driver (Define_Driver.passdriver). Empty when none is set.
    ''' </summary>
    Private Function Getpassword_user(ByVal Id As Long, ByVal Type As Long) As String
        Try
            Dim Query As String
            Select Case Type
                Case 0 : Query = "select pas from Define_Visitor where id = @Id"
                Case 1 : Query = "select PassDistributer from Define_Reciver where id = @Id"
                Case 2 : Query = "select Pas from define_user where Id = @Id"
                Case 3 : Query = "select passdriver from Define_Driver where id = @Id"
                Case Else : Return ""
            End Select
            Dim Pass As Object
            Using Cn As New SqlConnection(DataSource)
                Using Com As New SqlCommand(Query, Cn)
                    Com.Parameters.AddWithValue("@Id", Id)
                    Cn.Open()
                    Pass = Com.ExecuteScalar
                End Using
            End Using
            If Pass Is Nothing OrElse Pass Is DBNull.Value Then Return ""
            Dim DES As New DESCryptoServiceProvider
            Dim SEC As New Security
            DES.IV = SEC.Kiv
            DES.Key = SEC.Kkey
            Return SEC.StringDecrypt(Pass, DES.CreateDecryptor)
        Catch ex As Exception
            GetError(ex.Message, "FrmGenerateQrBarCode_visitor", "Getpassword_user")
            Return ""
        End Try
    End Function

    ''' <summary>A new random QR code value (letters and digits); it also names the saved image files.</summary>
    Private Function generateRandomString() As String
        Dim builder As New StringBuilder
        Dim Chars As String = "ABCDEFGHIJKLMNOPQRSTUVWXYZabcdefghijklmnopqrstuvwxyz0123456789"
        Using Random As New RNGCryptoServiceProvider()
            Dim buffer(0) As Byte
            For i As Integer = 0 To 19
                Do
                    Random.GetBytes(buffer)
                Loop While buffer(0) >= 248
                builder.Append(Chars(buffer(0) Mod Chars.Length))
            Next i
        End Using
        Return builder.ToString()
    End Function
End Class
