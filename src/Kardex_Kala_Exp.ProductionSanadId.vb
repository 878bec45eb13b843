Imports System.Data.SqlClient
Partial Public Class Kardex_Kala_Exp

    ''' <summary>
    ''' The production document (Translate_ProductionAnbar_Sanad.Id) a Tranlate_Anbar row of
    ''' FrmNewTranslateProduction belongs to: the row's ProductionId, 0 when the row has none.
    ''' </summary>
    Private Function GetIdsanadProduction(ByVal AutoId As Long) As Long
        Try
            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()
            Dim Id As Object
            Using cmd As New SqlCommand("SELECT ISNULL(ProductionId,0) FROM Tranlate_Anbar WHERE Id=@Id", ConectionBank)
                cmd.Parameters.AddWithValue("@Id", AutoId)
                Id = cmd.ExecuteScalar
            End Using
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            Return If(Id Is Nothing, 0, CLng(Id))
        Catch ex As Exception
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "Kardex_Kala_Exp", "GetIdsanadProduction")
            Return 0
        End Try
    End Function

End Class
