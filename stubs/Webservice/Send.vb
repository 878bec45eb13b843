' Stand-in for the MeliPayamak SOAP proxy class Webservice.Send (a web reference of the original project).
' FrmMeliPayamak only creates it to see that the proxy is present; no SMS is sent from here.
Namespace Webservice
    Public Class Send
    End Class
End Namespace
