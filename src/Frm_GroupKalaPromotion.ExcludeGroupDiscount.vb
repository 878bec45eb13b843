Partial Class Frm_GroupKalaPromotion
    ''' <summary>
    ''' True when the product is already in ExcludeGKP (kept out of the group discounts).
    ''' </summary>
    Private Function ExcluseGroupDiscount(ByVal idkala As Long) As Boolean
        Try

            ' The shared ConectionBank is opened here only when closed, and both exits close it,
            ' so a caller that had it open finds it closed afterwards.
            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()
            Dim Count As Integer
            Using command As New SqlClient.SqlCommand("SELECT COUNT(*) FROM ExcludeGKP WHERE Id_kala=@idkala", ConectionBank)
                ' The .Value assignment replaces the SqlDbType passed to AddWithValue, so the
                ' query is matched against idkala.
                command.Parameters.AddWithValue("@idkala", SqlDbType.BigInt).Value = idkala
                Count = CInt(command.ExecuteScalar())
            End Using

            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            ' Any number of matching rows, duplicates included, gives True.
            Return Count > 0
        Catch ex As Exception
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "Frm_GroupKalaPromotion", "ExcluseGroupDiscount")
            ' An error is reported and treated as "not excluded".
            Return False
        End Try
    End Function
End Class
