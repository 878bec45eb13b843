' Stand-in for the LauncherNetwork licence lock (a network licence and seat server that is not
' available here). It always refuses: Run never gives the answer the login accepts, and NtCounter
' grants no seat.
Namespace LauncherNetwork
    Public Class LauncherNetworkControl
        Implements IDisposable

        Public Function Run(ByVal address As String) As String
            Return ""
        End Function

        Public Function NtCounter(ByVal address As String) As Integer
            Return 0
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class
End Namespace
