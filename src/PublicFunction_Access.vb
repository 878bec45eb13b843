Imports System.Data.SqlClient
Imports System.Security.Cryptography
''' <summary>
''' The logged-in user's rights on a form. User_Access holds one row per user (Id) with columns
''' F1, F2, ... each a Security-encrypted string of "0"/"1" flags read by position: 0 open, 1 new,
''' 2 edit, 3 delete, and further flags per form.
''' </summary>
Partial Public Module PublicFunction
    ''' <summary>The rights string of the form the caller asked for last (Get_Access_Form).</summary>
    Public Access_Form As String = ""

    ''' <summary>
    ''' The user's rights on form column FormCode (for example "F317"): "-1" for the user ADMIN, who
    ''' has every right; "" when no rights are set for the user; otherwise the decrypted flags.
    ''' </summary>
    Public Function Get_Access_Form(ByVal FormCode As String) As String
        If UCase(NamUser) = "ADMIN" Then Return "-1"
        ' The code names a column, so it may only be F followed by digits.
        If String.IsNullOrEmpty(FormCode) OrElse Not FormCode.ToUpper.StartsWith("F") OrElse Not CheckDigitWithOutpoint(FormCode.Substring(1)) Then Return ""
        Try
            Dim o As Object
            Using cn As New SqlConnection(DataSource)
                Using cmd As New SqlCommand("SELECT TOP 1 [" & FormCode & "] FROM User_Access WHERE Id=@Id", cn)
                    cmd.Parameters.AddWithValue("@Id", Id_User)
                    cn.Open()
                    o = cmd.ExecuteScalar()
                End Using
            End Using
            If o Is Nothing OrElse o Is DBNull.Value Then Return ""
            Dim des As New DESCryptoServiceProvider
            Dim sec As New Security
            des.IV = sec.Kiv
            des.Key = sec.Kkey
            Return sec.StringDecrypt(CType(o, Byte()), des.CreateDecryptor)
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "PublicFunction", "Get_Access_Form")
            Return ""
        End Try
    End Function
End Module
