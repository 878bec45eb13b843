Imports System.Data.SqlClient
Imports System.Transactions
''' <summary>
''' Checks before a document is deleted, and the deletion of the documents of capital (Sarmayeh),
''' property (Amval), income (Daramad) and charges. Their ledger rows are those the transfer to
''' the tax period copies (TransferSanadToTaxPeriod): Moein_People rows of [Type] = the
''' document's code and Number_Type = its id (13 people to people, 14 Amval, 15 Daramad,
''' 16 other charge, 17 factor charge, 21 Sarmayeh), and the Moein_Box and Moein_Bank rows the
''' document names. Its cheques are the Chk_Get_Pay rows of the same Type and Number_Type.
''' </summary>
Partial Public Module PublicFunction
    ''' <summary>The error of the last failed DelAmval, DelSarmayeh, DelDramad or DelSanadCharge (or Del_GetPaySanad).</summary>
    Public LastDeleteError As String = ""

#Region "Checks"
    ''' <summary>Number of exit records (ListExitFactor) that carry sale factor IdFactor.</summary>
    Public Function AreYouExitFactor(ByVal IdFactor As Long) As Long
        Try
            Return CLng(Scalar("SELECT COUNT(*) FROM ListExitFactor WHERE IdFactor=@IdFactor", "@IdFactor", IdFactor))
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "PublicFunction", "AreYouExitFactor")
            Return -1
        End Try
    End Function

    ''' <summary>The number of a sales-return factor made from sale factor IdFactor, or 0 when there is none.</summary>
    Public Function AreYouBackFactor(ByVal IdFactor As Long) As Long
        Try
            Dim o As Object = Scalar("SELECT TOP 1 IdFactor FROM ListFactorBackSell WHERE IdFacSell=@IdFactor ORDER BY IdFactor", "@IdFactor", IdFactor)
            Return If(o Is Nothing OrElse o Is DBNull.Value, 0, CLng(o))
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "PublicFunction", "AreYouBackFactor")
            Return -1
        End Try
    End Function

    ''' <summary>Number of charge documents (ListFactorCharge) recorded for purchase factor IdFactor.</summary>
    Public Function AreYouChargeFactor(ByVal IdFactor As Long) As Long
        Try
            Return CLng(Scalar("SELECT COUNT(*) FROM ListFactorCharge WHERE IdFactor=@IdFactor", "@IdFactor", IdFactor))
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "PublicFunction", "AreYouChargeFactor")
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' True when no cheque of document IdSanad of code Type has moved on: each is still of its
    ''' first kind and with its first document. False when one has, or when the check fails.
    ''' </summary>
    Private Function ChequesUnused(ByVal IdSanad As Long, ByVal Type As Integer, ByVal Caller As String) As Boolean
        Try
            Dim o As Object = Scalar("SELECT COUNT(*) FROM Chk_Get_Pay WHERE [Type]=@Type AND Number_Type=@Id AND (Kind<>Current_Kind OR ISNULL(Current_Type,[Type])<>[Type] OR ISNULL(Current_Number_Type,Number_Type)<>Number_Type)",
                                     "@Type", Type, "@Id", IdSanad)
            Return CInt(o) = 0
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "PublicFunction", Caller)
            Return False
        End Try
    End Function

    ''' <summary>True when the cheques of charge document IdSanad (16 other charge, 17 factor charge) are unused.</summary>
    Public Function AreYouDeleteCharge(ByVal IdSanad As Long, ByVal Type As Integer) As Boolean
        Return ChequesUnused(IdSanad, Type, "AreYouDeleteCharge")
    End Function

    ''' <summary>True when the cheques of document IdSanad of code Type (15 income) are unused.</summary>
    Public Function AreYouDeleteCheckFactor(ByVal IdSanad As Long, ByVal Type As Integer) As Boolean
        Return ChequesUnused(IdSanad, Type, "AreYouDeleteCheckFactor")
    End Function

    ''' <summary>True when the cheques of property document IdSanad are unused.</summary>
    Public Function AreYouDeleteCheckAmval(ByVal IdSanad As Long) As Boolean
        Return ChequesUnused(IdSanad, 14, "AreYouDeleteCheckAmval")
    End Function

    ''' <summary>True when the cheques of capital document IdSanad are unused.</summary>
    Public Function AreYouDeleteCheckSarmayeh(ByVal IdSanad As Long) As Boolean
        Return ChequesUnused(IdSanad, 21, "AreYouDeleteCheckSarmayeh")
    End Function
#End Region

#Region "Factors"
    ''' <summary>
    ''' Factor kinds by their state numbers (GetNameSanad_Farsi, GetTableNameFactor): the purchase,
    ''' consignment purchase and receipt go to ListFactorBuy, the sale, consignment sale and
    ''' pre-factor of sale to ListFactorSell.
    ''' </summary>
    Public Enum Halat_factor
        sabtFactorKharid = 0
        FactorBackBuy = 1
        takmil_Kharid = 2
        FactorSell = 3
        FactorBackSell = 4
        factorNaghd_Foroosh = 5
        factorDamage = 6
        preFactorSell = 7
        FactorService = 8
        preFactorBuyToFactor = 9
        preFactorBuy = 10
        preFactorBackSell = 11
    End Enum

    ''' <summary>The Persian name of factor kind State (Del_Factor's states; 9, 10, 11 are the receipt and the purchase and return pre-factors).</summary>
    Public Function GetTypeFactor(ByVal State As Integer) As String
        Select Case State
            Case Halat_factor.preFactorBuyToFactor : Return GetNameSanad_Farsi(29)
            Case Halat_factor.preFactorBuy : Return GetNameSanad_Farsi(27)
            Case Halat_factor.preFactorBackSell : Return GetNameSanad_Farsi(28)
            Case Else : Return GetNameSanad_Farsi(State)
        End Select
    End Function

    ''' <summary>
    ''' The goods of factor IdFactor of kind State, one "name: KOL count - JOZ count" a line, kept
    ''' with the trace of its deletion. "" when the kind has no goods table or on error.
    ''' </summary>
    Public Function ListKalaFactor(ByVal State As Integer, ByVal IdFactor As Long) As String
        Try
            Dim ListTable As String = GetTableNameFactor(State, "LIST")
            If ListTable = "" Then Return ""
            Dim KalaTable As String = "Kala" & ListTable.Substring(4)
            Dim dt As New DataTable
            Using da As New SqlDataAdapter("SELECT Define_Kala.Nam ,K.KolCount ,K.JozCount FROM " & KalaTable & " K INNER JOIN Define_Kala ON Define_Kala.Id = K.IdKala WHERE K.IdFactor=@IdFactor", DataSource)
                da.SelectCommand.Parameters.AddWithValue("@IdFactor", IdFactor)
                da.Fill(dt)
            End Using
            Dim s As New System.Text.StringBuilder
            For Each r As DataRow In dt.Rows
                s.AppendLine(CStr(r("Nam")) & ": " & CStr(If(r("KolCount"), 0)) & " - " & CStr(If(r("JozCount"), 0)))
            Next
            Return s.ToString
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' True when factor IdFactor of kind State still has an active accounting document. It runs
    ''' on ConectionBank inside the caller's open transaction.
    ''' </summary>
    Public Function IsFactorSanad(ByVal IdFactor As Long, ByVal State As Integer) As Boolean
        Using cmd As New SqlCommand("SELECT COUNT(*) FROM ListsanadDouble WHERE SanadType=@State AND Turning=@IdFactor AND Active=1", ConectionBank)
            cmd.Parameters.AddWithValue("@State", State)
            cmd.Parameters.AddWithValue("@IdFactor", IdFactor)
            Return CInt(cmd.ExecuteScalar()) > 0
        End Using
    End Function

    ''' <summary>Makes the accounting documents of deleted factor IdFactor inactive, inside the caller's transaction.</summary>
    Public Sub UpdateSanadFactor(ByVal IdFactor As Long, ByVal State As Integer)
        Using cmd As New SqlCommand("UPDATE ListsanadDouble SET Active=0 WHERE SanadType=@State AND Turning=@IdFactor AND Active=1", ConectionBank)
            cmd.Parameters.AddWithValue("@State", State)
            cmd.Parameters.AddWithValue("@IdFactor", IdFactor)
            cmd.ExecuteNonQuery()
        End Using
    End Sub
#End Region

#Region "Deletion"
    ''' <summary>
    ''' Deletes document IdSanad of table Table and code Code, in one transaction: its cheques,
    ''' its lines (LinesTable by IdSanad, when given), its row, its Moein_People rows and the
    ''' Moein_Box and Moein_Bank rows it names, and its bank transfers (havaleh_Id of Type_R Code).
    ''' </summary>
    Private Function DeleteDocument(ByVal IdSanad As Long, ByVal Table As String, ByVal LinesTable As String, ByVal Code As Integer, ByVal Title As String, ByVal Caller As String) As Boolean
        LastDeleteError = ""
        If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
        Dim Tr As New CommittableTransaction
        Try
            ConectionBank.Open()
            ConectionBank.EnlistTransaction(Tr)
            Dim IdBox As Object = Nothing, IdBank As Object = Nothing
            Using cmd As New SqlCommand("SELECT IdBoxMoein ,IdBankMoein FROM " & Table & " WHERE Id=@Id", ConectionBank)
                cmd.Parameters.AddWithValue("@Id", IdSanad)
                Using rd As SqlDataReader = cmd.ExecuteReader()
                    If rd.Read() Then
                        IdBox = rd("IdBoxMoein")
                        IdBank = rd("IdBankMoein")
                    End If
                End Using
            End Using
            Using cmd As New SqlCommand("DELETE FROM ChkReturn WHERE IdChk IN (SELECT Id FROM Chk_Get_Pay WHERE [Type]=@Code AND Number_Type=@Id);" &
                                        "DELETE FROM Chk_State WHERE Id IN (SELECT Id FROM Chk_Get_Pay WHERE [Type]=@Code AND Number_Type=@Id);" &
                                        "DELETE FROM Chk_Id WHERE Id IN (SELECT Id FROM Chk_Get_Pay WHERE [Type]=@Code AND Number_Type=@Id);" &
                                        "DELETE FROM Sanad_ChangeChk WHERE IdChk IN (SELECT Id FROM Chk_Get_Pay WHERE [Type]=@Code AND Number_Type=@Id);" &
                                        "DELETE FROM Chk_Get_Pay WHERE [Type]=@Code AND Number_Type=@Id;" &
                                        If(LinesTable <> "", "DELETE FROM " & LinesTable & " WHERE IdSanad=@Id;", "") &
                                        "DELETE FROM " & Table & " WHERE Id=@Id;" &
                                        "DELETE FROM Moein_People WHERE [Type]=@Code AND Number_Type=@Id;" &
                                        "DELETE FROM Moein_Box WHERE Id=@IdBox;DELETE FROM Moein_Bank WHERE Id=@IdBank;" &
                                        "DELETE FROM Moein_Bank WHERE Id IN (SELECT IdMoeinBank FROM havaleh_Id WHERE IdsanadRelation=@Id AND Type_R=@Code);" &
                                        "DELETE FROM havaleh_Id WHERE IdsanadRelation=@Id AND Type_R=@Code;", ConectionBank)
                cmd.Parameters.AddWithValue("@Id", IdSanad)
                cmd.Parameters.AddWithValue("@Code", Code)
                cmd.Parameters.AddWithValue("@IdBox", If(IdBox, DBNull.Value))
                cmd.Parameters.AddWithValue("@IdBank", If(IdBank, DBNull.Value))
                cmd.ExecuteNonQuery()
            End Using
            Tr.Commit()
            Tr.Dispose()
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            TraceUser(Id_User, GetDate(0), Date.Now.ToLongTimeString, Title, "حذف", "حذف سند " & Title & " شماره :" & IdSanad, "")
            Return True
        Catch ex As Exception
            Try
                Tr.Rollback()
            Catch
            End Try
            Tr.Dispose()
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            LastDeleteError = ex.Message
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "PublicFunction", Caller)
            Return False
        End Try
    End Function

    ''' <summary>Deletes property document IdSanad (Get_Pay_Amval).</summary>
    Public Function DelAmval(ByVal IdSanad As Long) As Boolean
        Return DeleteDocument(IdSanad, "Get_Pay_Amval", "", 14, "اموال", "DelAmval")
    End Function

    ''' <summary>Deletes capital document IdSanad (Get_Pay_Sarmayeh).</summary>
    Public Function DelSarmayeh(ByVal IdSanad As Long) As Boolean
        Return DeleteDocument(IdSanad, "Get_Pay_Sarmayeh", "", 21, "سرمایه", "DelSarmayeh")
    End Function

    ''' <summary>Deletes income document IdSanad (Get_Daramad) of code Type (15).</summary>
    Public Function DelDramad(ByVal IdSanad As Long, ByVal Type As Integer) As Boolean
        Return DeleteDocument(IdSanad, "Get_Daramad", "", Type, "درآمد", "DelDramad")
    End Function

    ''' <summary>Deletes charge document IdSanad: Type 16 an other charge (ListOtherCharge), 17 a factor charge (ListFactorCharge).</summary>
    Public Function DelSanadCharge(ByVal IdSanad As Long, ByVal Type As Integer) As Boolean
        If Type = 17 Then Return DeleteDocument(IdSanad, "ListFactorCharge", "KalaFactorCharge", 17, "هزینه فاکتور خرید", "DelSanadCharge")
        Return DeleteDocument(IdSanad, "ListOtherCharge", "KalaOtherCharge", 16, "هزینه متفرقه", "DelSanadCharge")
    End Function
#End Region
End Module
