' Stand-in for the Kavenegar SMS client library (Kavenegar.KavenegarApi).
' FrmKavenegar only creates it to see that the library is present; no SMS is sent from here.
Namespace Kavenegar
    Public Class KavenegarApi
        Private ReadOnly _apiKey As String

        Public Sub New(ByVal apikey As String)
            _apiKey = apikey
        End Sub
    End Class
End Namespace
