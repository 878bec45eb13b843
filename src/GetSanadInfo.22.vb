Imports System.Data.SqlClient
Partial Friend Class GetSanadInfo

    ''' <summary>
    ''' Name (Nam) of the account whose Define_Coding refrence is Refrence, or "" when there is none.
    ''' Uses ConectionBank and leaves it open if it was open already.
    ''' </summary>
    Private Function GetRefName(ByVal Refrence As Long) As String
        Dim WasOpen As Boolean = (ConectionBank.State = ConnectionState.Open)
        Try
            If Not WasOpen Then ConectionBank.Open()
            Dim Name As Object
            Using cmd As New SqlCommand("SELECT Nam FROM Define_Coding WHERE refrence = @refrence", ConectionBank)
                cmd.Parameters.AddWithValue("@refrence", Refrence)
                Name = cmd.ExecuteScalar()
            End Using
            If Not WasOpen Then ConectionBank.Close()
            Return If(Name Is Nothing OrElse Name Is DBNull.Value, "", CStr(Name))
        Catch ex As Exception
            If Not WasOpen AndAlso ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "GetSanadInfo", "GetRefName")
            Return ""
        End Try
    End Function
End Class
