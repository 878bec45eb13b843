Imports System.Data.SqlClient
Imports System.Transactions

Partial Public Class FrmMultiGetMoney
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Percentage of automatic cash discount for a receipt row of person IdPeople paid Days days
    ''' after the goods left, when the user may not set the cash discount (AllowChangeCashDiscount
    ''' off). MonForLimit returns the amount that counts toward the discount limit: the cash part
    ''' plus the cheque part. No automatic cash-discount rule is kept in this program's data (no
    ''' table or setting holds one), so no automatic discount applies and 0 is returned; the row's
    ''' discount cell then stays open for the user.
    ''' </summary>
    Private Function MonForLimitAutomaticDiscount(ByRef MonForLimit As Decimal, ByVal Cash As Decimal, ByVal Cheque As Decimal, ByVal IdPeople As Object, ByVal Days As Object) As Decimal
        MonForLimit = Cash + Cheque
        Return 0D
    End Function

    ''' <summary>
    ''' Locks (Disable True) or opens the discount amount and percent cells of row RowIndex. A locked
    ''' cell is grey and its tooltip names the discount that set it (Reason).
    ''' </summary>
    Private Sub disableDiscountCell(ByVal Disable As Boolean, ByVal RowIndex As Integer, ByVal Reason As String)
        Try
            For Each Cln As String In {"Cln_MonDiscount", "Cln_DarsadDiscount"}
                DGV(Cln, RowIndex).ReadOnly = Disable
                DGV(Cln, RowIndex).Style.BackColor = If(Disable, Color.Gainsboro, Color.Empty)
                DGV(Cln, RowIndex).ToolTipText = If(Disable, Reason, "")
            Next
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmMultiGetMoney", "disableDiscountCell")
        End Try
    End Sub

    ''' <summary>
    ''' Rewrites the havaleh_Id rows of receipt IdSanadRelation (Type_R 12) after Editpay has
    ''' committed. With Edit the old rows are deleted first (their Moein_Bank rows were already
    ''' deleted by Editpay). A single transfer (SingleHavaleh) keeps its bank row on Get_Pay_Sanad, so
    ''' no row is added; otherwise one row per List_HavaleArray transfer is added, each pointing at
    ''' its new Moein_Bank row and at the person's ledger row IdMoeinPeople. Returns False after a
    ''' rollback.
    ''' </summary>
    Private Function InsertORupdateTable_Havaleh_Id(ByVal IdSanadRelation As Long, ByVal Type_R As Integer, ByVal IdMoeinPeople As Long, ByVal Edit As Boolean, ByVal SingleHavaleh As Boolean) As Boolean
        Dim Tr As New CommittableTransaction
        Try
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            ConectionBank.EnlistTransaction(Tr)
            If Edit Then
                Using Cmd As New SqlCommand("DELETE FROM havaleh_Id WHERE IdsanadRelation=@IdsanadRelation AND Type_R=@Type_R", ConectionBank)
                    Cmd.Parameters.AddWithValue("@IdsanadRelation", IdSanadRelation)
                    Cmd.Parameters.AddWithValue("@Type_R", Type_R)
                    Cmd.ExecuteNonQuery()
                End Using
            End If
            If Not SingleHavaleh Then
                Using Cmd As New SqlCommand("INSERT INTO havaleh_Id (Idbank,MonHavaleh,FollowUpId,HavalehDesc,IdMoeinBank,IdMoeinPeople,IdsanadRelation,Type_R,Idpos) VALUES(@Idbank,@MonHavaleh,@FollowUpId,@HavalehDesc,@IdMoeinBank,@IdMoeinPeople,@IdsanadRelation,@Type_R,@Idpos)", ConectionBank)
                    For i As Integer = 0 To List_HavaleArray.Length - 1
                        Cmd.Parameters.AddWithValue("@Idbank", List_HavaleArray(i).Idbank)
                        Cmd.Parameters.AddWithValue("@MonHavaleh", List_HavaleArray(i).MonHavaleh)
                        Cmd.Parameters.AddWithValue("@FollowUpId", If(List_HavaleArray(i).FollowUpId, ""))
                        Cmd.Parameters.AddWithValue("@HavalehDesc", If(List_HavaleArray(i).HavalehDesc, ""))
                        Cmd.Parameters.AddWithValue("@IdMoeinBank", List_HavaleArray(i).IdMoeinBank)
                        Cmd.Parameters.AddWithValue("@IdMoeinPeople", If(IdMoeinPeople = 0, CObj(DBNull.Value), IdMoeinPeople))
                        Cmd.Parameters.AddWithValue("@IdsanadRelation", IdSanadRelation)
                        Cmd.Parameters.AddWithValue("@Type_R", Type_R)
                        Cmd.Parameters.AddWithValue("@Idpos", If(Val(Convert.ToString(List_HavaleArray(i).Idpos)) = 0, CObj(DBNull.Value), List_HavaleArray(i).Idpos))
                        Cmd.ExecuteNonQuery()
                        Cmd.Parameters.Clear()
                    Next
                End Using
            End If
            Tr.Commit()
            Tr.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            Return True
        Catch ex As Exception
            Tr.Rollback()
            Tr.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmMultiGetMoney", "InsertORupdateTable_Havaleh_Id")
            Return False
        End Try
    End Function

End Class
