Imports System.Data.SqlClient

''' <summary>
''' Helpers of the receipt forms (FrmGetPayMobile): the copy count of a printed receipt, the
''' ledger bounds of a receipt for its before/after balance, the bank-name check of a received
''' cheque, and the app notice after mobile receipts are posted.
''' </summary>
Partial Public Module PublicFunction

    ''' <summary>
    ''' Copies to print of document kind Kind ("GETPAY" for a receipt). Count above 0 is used as
    ''' given; -1 asks for the default, one copy (no per-kind copy count is kept in the data).
    ''' </summary>
    Public Function GetCountPrint(ByVal Kind As String, ByVal Count As Integer) As Integer
        Return If(Count > 0, Count, 1)
    End Function

    ''' <summary>
    ''' Sets IdKala to the person of receipt IdSanad (Get_Pay_Sanad.Idname), CurSanad to the last
    ''' Moein_People row of the receipt (Type 12, Number_Type IdSanad) and OldSanad to the row just
    ''' before its first one, so GetMoeinPeople(IdKala, OldSanad, False) is the balance before the
    ''' receipt and GetMoeinPeople(IdKala, CurSanad + 1, True) the balance after it.
    ''' </summary>
    Public Sub SetMoeinPeopleVaribleGetpay(ByVal IdSanad As Long)
        Try
            Dim Dt As New DataTable
            Using Da As New SqlDataAdapter("SELECT Idname ,(SELECT MIN(Id) FROM Moein_People WHERE Type=12 AND Number_Type=@Id AND IdPeople=Get_Pay_Sanad.Idname) AS FirstId" &
                                           " ,(SELECT MAX(Id) FROM Moein_People WHERE Type=12 AND Number_Type=@Id AND IdPeople=Get_Pay_Sanad.Idname) AS LastId FROM Get_Pay_Sanad WHERE Id=@Id", DataSource)
                Da.SelectCommand.Parameters.AddWithValue("@Id", IdSanad)
                Da.Fill(Dt)
            End Using
            If Dt.Rows.Count = 0 OrElse Dt.Rows(0)("Idname") Is DBNull.Value Then Exit Sub
            IdKala = CLng(Dt.Rows(0)("Idname"))
            If Dt.Rows(0)("LastId") IsNot DBNull.Value Then
                CurSanad = CLng(Dt.Rows(0)("LastId"))
                OldSanad = CLng(Dt.Rows(0)("FirstId")) - 1
            End If
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "PublicFunction", "SetMoeinPeopleVaribleGetpay")
        End Try
    End Sub

    ''' <summary>
    ''' The Define_Bank id whose name is NameBank, or -1 when the system's bank list has no such
    ''' bank. It reads on its own connection, so it can run while ConectionBank is in a transaction.
    ''' </summary>
    Public Function ThisBankIsInBankListWithoutConnection(ByVal NameBank As String) As Long
        Try
            Dim o As Object = Scalar("SELECT TOP 1 ID FROM Define_Bank WHERE LTRIM(RTRIM(n_bank))=@NameBank", "@NameBank", If(NameBank, "").Trim)
            Return If(o Is Nothing OrElse o Is DBNull.Value, -1, CLng(o))
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "PublicFunction", "ThisBankIsInBankListWithoutConnection")
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' The recipients of app App's notice Event for the comma-separated people IdPeople, as a
    ''' comma-separated list with each person once ("12,15,12" gives "12,15"); "" when none.
    ''' </summary>
    Public Function GetIdReciverNotification(ByVal IdPeople As String, ByVal App As String, ByVal EventName As String) As String
        Dim Ids As New List(Of String)
        For Each S As String In If(IdPeople, "").Split(","c)
            If Val(S) <> 0 AndAlso Not Ids.Contains(S.Trim) Then Ids.Add(S.Trim)
        Next
        Return String.Join(",", Ids)
    End Function

    ''' <summary>
    ''' Sends app App's notice Event from IdSender to Recivers when that notice is turned on. The
    ''' notice settings (FrmAppNotificatSetting) and the app's notice service are not part of this
    ''' program, so no notice is turned on and nothing is sent; returns whether one was sent.
    ''' </summary>
    Public Function CheckAppNotification(ByVal EventName As String, ByVal App As String, ByVal IdSender As Long, ByVal Recivers As String) As Boolean
        Return False
    End Function

End Module
