' Deletes automatically generated vouchers (headers in ListsanadDouble, lines in ItemSanadDouble)
' and reads their state, all through the shared ConectionBank connection. The two delete routines
' enlist that connection in a CommittableTransaction, so their statements commit or roll back
' together, and the connection is closed on both paths before any error is rethrown. The two state
' functions fill their sanadtype IN list with parameters from AddSanadTypeParameters and return -1
' on failure. Every routine closes ConectionBank when it finishes.
Imports System.Transactions
Imports System.Data.SqlClient

Module ActionOnAutomaticSanad

    ''' <summary>
    ''' Runs three statements in order. First it deletes the lines of type-26 vouchers that share a
    ''' FollowUpId with the target voucher's lines. Then it deletes active type-26 headers that have
    ''' no lines left, which is not limited to this turning. Last it deletes the target vouchers'
    ''' lines and headers. The first two statements reach the type-26 vouchers only through the
    ''' target lines, so they must run before the third removes them.
    ''' </summary>
    Sub DelAutomaticSanad(ByVal DelIDTurning As Long, ByVal DelSanadType As Integer)
        Dim objTrans As New System.Transactions.CommittableTransaction()
        Try
            ' An open connection is closed first, so it is opened again before being enlisted in
            ' objTrans.
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            ConectionBank.EnlistTransaction(objTrans)
            Using qr As New SqlClient.SqlCommand("Delete ItemSanadDouble where IdListSanad in ( select IdListSanad from itemsanaddouble inner join ListsanadDouble on ItemSanadDouble.IdListSanad=ListsanadDouble.IdManualSanad where FollowUpId in (select FollowUpId from ItemSanadDouble inner join ListsanadDouble on ListsanadDouble.IdManualSanad=ItemSanadDouble.IdListSanad WHERE ListsanadDouble.Turning = " & DelIDTurning & " AND sanadtype = " & DelSanadType & ") and SanadType=26)", ConectionBank)
                qr.ExecuteNonQuery()
            End Using
            Using qr As New SqlClient.SqlCommand("DELETE ListsanadDouble WHERE Active=1 and IdManualSanad>0 and (( IdManualSanad NOT IN ( SELECT IdListSanad FROM itemsanaddouble where IdListSanad>0 ) AND SanadType = 26 ) OR ( IdManualSanad IN ( SELECT IdListSanad FROM itemsanaddouble INNER JOIN ListsanadDouble ON ItemSanadDouble.IdListSanad = ListsanadDouble.IdManualSanad WHERE FollowUpId IN ( SELECT FollowUpId FROM ItemSanadDouble INNER JOIN ListsanadDouble ON ListsanadDouble.IdManualSanad = ItemSanadDouble.IdListSanad WHERE Active=1 and IdListSanad>0 and ListsanadDouble.Turning = " & DelIDTurning & " AND sanadtype = " & DelSanadType & " ) AND SanadType = 26 ) ));", ConectionBank)
                qr.ExecuteNonQuery()
            End Using
            Using qr As New SqlClient.SqlCommand("Delete ItemSanadDouble where IdListSanad in (select Idmanualsanad from ListsanadDouble  where Turning=" & DelIDTurning & " and sanadtype=" & DelSanadType & " );delete ListsanadDouble where Turning=" & DelIDTurning & " and sanadtype=" & DelSanadType & ";", ConectionBank)
                qr.ExecuteNonQuery()
            End Using
            objTrans.Commit()
            objTrans.Dispose()
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
        Catch ex As Exception
            ' Rollback undoes whichever of the three statements already ran, and Throw passes the
            ' original exception on to the caller.
            objTrans.Rollback()
            objTrans.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Selects target vouchers by every get_pay_sanad id whose ColName column equals DelIDTurning,
    ''' not by a single turning.
    ''' </summary>
    Sub DelAutomaticSanadMultiGet(ByVal DelIDTurning As Long, ByVal DelSanadType As Integer, ByVal ColName As String)
        Dim objTrans As New System.Transactions.CommittableTransaction()
        Try
            ' Unlike DelAutomaticSanad, an already open connection is enlisted as it is, without
            ' being closed first.
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            ConectionBank.EnlistTransaction(objTrans)
            ' Wraps the column name in brackets and doubles any closing bracket, so "a]b" becomes
            ' "[a]]b]"; Nothing becomes "[]".
            Dim quotedColName As String = "[" & If(ColName, "").Replace("]", "]]") & "]"
            ' "in" takes the lines of every matching voucher, as a reference can have several.
            Using qr As New SqlClient.SqlCommand("Delete ItemSanadDouble where IdListSanad in (select Idmanualsanad from ListsanadDouble  where Turning in (select id from get_pay_sanad where " & quotedColName & "=" & DelIDTurning & ") and sanadtype=" & DelSanadType & ");delete ListsanadDouble where Turning in (select id from get_pay_sanad where " & quotedColName & "=" & DelIDTurning & ") and sanadtype=" & DelSanadType & ";", ConectionBank)
                qr.ExecuteNonQuery()
            End Using
            objTrans.Commit()
            objTrans.Dispose()
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
        Catch ex As Exception
            objTrans.Rollback()
            objTrans.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Counts matching vouchers with a non-null SanadState rather than returning a state. It
    ''' returns 0 when none match and -1 when the query fails. With no As clause, the result is an
    ''' Object.
    ''' </summary>
    Function GetStateSanadDoubleGetByRefrence(ByVal SelectedIDTurning As Long, ByVal selectedSanadType As String)
        Try
            Dim returnValue As Integer = 0
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            Using qr1 As New SqlClient.SqlCommand()
                qr1.Connection = ConectionBank
                qr1.CommandText = "Select count(SanadState)  from ListsanadDouble where Turning in (select id from Get_Pay_Sanad where idexitfactor=" & SelectedIDTurning & ") and sanadtype in(" & AddSanadTypeParameters(qr1, selectedSanadType) & ")"
                returnValue = qr1.ExecuteScalar
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            Return returnValue
        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' Returns the SanadState of the first active matching voucher. If no voucher matches,
    ''' ExecuteScalar gives Nothing, which converts to 0, the same result as a state of 0. A null
    ''' SanadState fails the Integer conversion, so the Catch block returns -1.
    ''' </summary>
    Function GetStateSanadDouble(ByVal SelectedIDTurning As Long, ByVal selectedSanadType As String)
        Try
            Dim returnValue As Integer = 0
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            Using qr1 As New SqlClient.SqlCommand()
                qr1.Connection = ConectionBank
                qr1.CommandText = "Select SanadState  from ListsanadDouble where Turning=" & SelectedIDTurning & " and sanadtype in(" & AddSanadTypeParameters(qr1, selectedSanadType) & ") AND ACTIVE=1"
                returnValue = qr1.ExecuteScalar
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            Return returnValue
        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            Return -1
        End Try
    End Function

    Private Function AddSanadTypeParameters(ByVal cmd As SqlClient.SqlCommand, ByVal sanadTypes As String) As String
        Dim names As New List(Of String)
        Dim items() As String = If(sanadTypes, "").Split(","c)
        For i As Integer = 0 To items.Length - 1
            Dim name As String = "@SanadType" & i
            cmd.Parameters.AddWithValue(name, items(i).Trim())
            names.Add(name)
        Next
        Return String.Join(",", names)
    End Function

End Module
