Imports Microsoft.VisualBasic.ApplicationServices
Imports System.Windows.Forms
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System
Imports System.Data.DataTable

Module Main

    Public Sub Main()
        ll()
    End Sub

    Public Sub ll()
        Application.EnableVisualStyles()
        ' This must run before any window is created or it throws, so it stays ahead of the login
        ' form.
        Application.SetCompatibleTextRenderingDefault(False)
        Application.SetUnhandledExceptionMode(UnhandledExceptionMode.ThrowException)

        AddHandler AppDomain.CurrentDomain.AssemblyResolve, AddressOf MyResolveEventHandler

        ' Add the event handler for handling UI thread exceptions to the event. 
        AddHandler Application.ThreadException, AddressOf MyThreadExceptionEventHandler

        ' Add the event handler for handling non-UI thread exceptions to the event. 
        AddHandler AppDomain.CurrentDomain.UnhandledException, AddressOf MyUnhandledExceptionEventHandler

        Application.Run(New LoginForm)

    End Sub


#Region " Crystal Reports "
    Private Function MyResolveEventHandler(ByVal sender As Object, ByVal args As System.ResolveEventArgs) As System.Reflection.Assembly

        If args.Name.ToUpper.Contains("CRYSTAL") Then
            MessageBox.Show("Please install latest version of Crystal Reports and run program again", "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Application.Exit()
        End If

        ' Runs for every assembly the runtime cannot find (also the optional satellite resource
        ' assemblies of the current culture); returning Nothing lets that load fail.
        Return Nothing
    End Function
#End Region

#Region "EXCEPTIONELERMENT"
    Private Function MyThreadExceptionEventHandler(ByVal sender As Object, ByVal args As System.Threading.ThreadExceptionEventArgs) As Boolean
        MessageBox.Show(args.Exception.Message & vbCrLf + vbCrLf & args.Exception.StackTrace)

        Application.Exit()
    End Function

    Private Function MyUnhandledExceptionEventHandler(ByVal sender As Object, ByVal args As System.UnhandledExceptionEventArgs) As Boolean
        ' ExceptionObject need not be an Exception, so ToString is used rather than Message.
        MessageBox.Show(args.ExceptionObject.ToString)

        Application.Exit()
    End Function
#End Region

End Module
