Imports System.Data.SqlClient

Partial Class FrmShowItemWithoutRefrence

    ''' <summary>
    ''' Returns the main group (IdOne) of sub-item Id in Define_Sarmayeh, Define_Amval,
    ''' Define_Charge or Define_Daramad, or 0 when the row is not found.
    ''' </summary>
    Private Function ReturnIdOne(ByVal Id As Long, ByVal TableName As String) As Long
        Try
            Dim Dt As New DataTable
            Using Da As New SqlDataAdapter("SELECT IdOne FROM " & TableName & " WHERE Id = @Id", DataSource)
                Da.SelectCommand.Parameters.AddWithValue("@Id", Id)
                Da.Fill(Dt)
            End Using
            If Dt.Rows.Count > 0 AndAlso Dt.Rows(0)("IdOne") IsNot DBNull.Value Then Return CLng(Dt.Rows(0)("IdOne"))
            Return 0
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmShowItemWithoutRefrence", "ReturnIdOne")
            Return 0
        End Try
    End Function
End Class
