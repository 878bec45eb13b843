' Keeps the local store tables in step with a remote product service after create and delete
' batches. InsertLocalProductBatch writes the remote ids returned for created products back onto
' local rows, matching each sent item to its result by position. DeleteProduct collects the remote
' ids of local rows due for removal and sends them in slices of PackedSize. It passes each answer
' to DeleteLocalProductBatch, which removes the matching local rows inside one transaction. All
' database writes share the ConectionBank connection, which each step opens when needed and closes
' afterwards.
Imports System.Data.SqlClient
Imports System.Transactions
Imports System.Runtime.CompilerServices
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.Button
Imports CYVOVO.BOL.StoreObjectProperties
Imports System.Threading.Thread

Partial Public Class FrmStoreProductSync
    Inherits System.Windows.Forms.Form

#Region "Delete"
    ''' <summary>
    ''' Returns True when both update batches ran or there was nothing to write, and False on any
    ''' exception. BeforeSend.create and AfterSending.create must line up index by index, since item
    ''' i of the result is matched to item i of the request.
    ''' </summary>
    Private Async Function InsertLocalProductBatch(ByVal BeforeSend As ProductBatch, ByVal AfterSending As ProductBatch) As Task(Of Boolean)
        Try
            Dim Qup As String = ""
            Dim QUpV As String = ""
            Dim QupParams As New List(Of SqlParameter)
            For i As Integer = 0 To AfterSending.create.Count - 1
                ' A non-positive id leaves that item unlinked locally.
                If AfterSending.create(i).id > 0 Then
                    ' A sku starting with "0" marks a variable product and the rest is its local
                    ' Id, so sku "042" updates StoreDefineVariableProduct row 42 and flags
                    ' products whose IdVariable is 42. An empty sku throws here and the method
                    ' returns False.
                    If BeforeSend.create(i).sku.Substring(0, 1) = "0" Then
                        QUpV &= ";Update StoreDefineVariableProduct Set IdWp = " & AfterSending.create(i).id & " Where Id =" & CLng(BeforeSend.create(i).sku.Remove(0, 1)) & ";Update StoreDefineProduct Set UpdateStat=1 Where IdVariable = " & CLng(BeforeSend.create(i).sku.Remove(0, 1))
                    Else
                        ' Simple products are matched on IdKala through a named parameter per
                        ' index. UpdateStat is set only when the created item carries attributes.
                        Qup &= ";Update StoreDefineProduct Set IdWp = " & AfterSending.create(i).id & If(AfterSending.create(i).attributes.Count > 0, " ,UpdateStat=1 ", "") & " Where IdKala =@Sku" & i
                        QupParams.Add(New SqlParameter("@Sku" & i, BeforeSend.create(i).sku))
                    End If
                End If
            Next
            If Qup <> "" Then
                ' Every statement was prefixed with ";", so only the first separator is dropped.
                Qup = Qup.Remove(0, 1)
                If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
                Using cmd As New SqlCommand(Qup, ConectionBank)
                    cmd.Parameters.AddRange(QupParams.ToArray())
                    cmd.ExecuteNonQuery()
                End Using
                If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            End If
            ' Variable-product statements run as a separate command after the simple-product
            ' batch.
            If QUpV <> "" Then
                QUpV = QUpV.Remove(0, 1)
                If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
                Using cmd As New SqlCommand(QUpV, ConectionBank)
                    cmd.ExecuteNonQuery()
                End Using
                If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            End If
            Return True
        Catch ex As Exception
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            Return False
        End Try
    End Function

    Private Async Function DeleteProduct() As Task(Of Boolean)
        Try
            Dim dt As New DataTable()
            ' Picks products flagged for deletion that have a remote id, plus variable products
            ' with a remote id that no product row references any more.
            Using da As New SqlDataAdapter("SELECT StoreDefineProduct.idWp FROM StoreDefineProduct WHERE DeleteStat = 1 AND IdWp IS NOT NULL UNION ALL Select StoreDefineVariableProduct.IdWp From StoreDefineVariableProduct Where StoreDefineVariableProduct.IdWp is not null And StoreDefineVariableProduct.Id Not in (Select IdVariable From StoreDefineProduct Where StoreDefineProduct.IdVariable is not null)", DataSource)
                da.Fill(dt)
            End Using
            If dt.Rows.Count = 0 Then Return True
            ' index counts the slices sent, size is the length of the current slice, and l counts
            ' the retries of the current slice.
            Dim index = 0, stf As Boolean = True, size As Integer = PackedSize, l As Integer = 0
            Dim LMessage As New ProductBatchForDelete, LMessageForDelet As New ProductBatchForDelete, MessageResult As ProductBatch
            Dim uids As New List(Of Integer)
            For Each dr As DataRow In dt.Rows
                uids.Add(dr.Item("IdWp"))
            Next
            LMessageForDelet.delete = uids
            While stf
                l = 0
                size = PackedSize
                LMessage = New ProductBatchForDelete
                ' The last slice may be short. With 25 ids and PackedSize 10, index 2 gives 25 <
                ' 30, so size becomes 25 - 20 = 5.
                If LMessageForDelet.delete.Count < ((index * PackedSize) + PackedSize) Then size = LMessageForDelet.delete.Count - (index * PackedSize)
                LMessage.delete = LMessageForDelet.delete.GetRange(index * PackedSize, size)
reTry:
                ' A Nothing result is retried up to three more times, so a slice is tried four
                ' times before the method returns False.
                MessageResult = Await _SyncProductForDelete(LMessage)
                If MessageResult IsNot Nothing Then
                    l = 0
                    If Not (Await DeleteLocalProductBatch(MessageResult)) Then Return False
                    ' The progress bar advances by the slice length but is left unchanged when
                    ' that would pass its Maximum.
                    If Not ((PrBProduct.Value + size) > PrBProduct.Maximum) Then PrBProduct.Value = PrBProduct.Value + size
                    ' Lets the form repaint between slices.
                    Application.DoEvents()
                Else
                    If l < 3 Then
                        l = l + 1
                        GoTo reTry
                    Else
                        Return False
                    End If
                End If

                ' The slice that reaches the end of the list is the last slice.
                If LMessageForDelet.delete.Count <= ((index * PackedSize) + size) Then stf = False
                index = index + 1
            End While
            Return True
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreProductSync", "DeleteProduct")
        End Try
    End Function

    ''' <summary>
    ''' Removes the local rows tied to the remote ids the service reported as deleted. Ids of zero
    ''' or less are ignored, and an empty list returns True without touching the database.
    ''' </summary>
    Private Async Function DeleteLocalProductBatch(ByVal AfterSending As ProductBatch) As Task(Of Boolean)
        Try
            Dim Qupv As String = ""
            For i As Integer = 0 To AfterSending.delete.Count - 1
                If AfterSending.delete(i).id > 0 Then
                    Qupv &= "," & AfterSending.delete(i).id
                End If
            Next
            If Qupv <> "" Then
                Qupv = Qupv.Remove(0, 1)
            Else
                Return True
            End If
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            ' All statements share this transaction, so a failure before Commit leaves nothing
            ' committed, and the catch closes the connection.
            Dim tr As SqlTransaction = ConectionBank.BeginTransaction()
            'Delete Category
            Using cmd As New SqlCommand("Delete StoreProductCategoryRSync Where Idkala in (Select Idkala From StoreDefineProduct Where IdWp in (" & Qupv & ") Union All Select Idkala From StoreProductUnit Where IdWp in (" & Qupv & "))", ConectionBank, tr)
                cmd.ExecuteNonQuery()
            End Using
            'Delete unit
            Using cmd As New SqlCommand("Delete StoreProductUnit WHERE Idkala in ( SELECT IdKala FROM StoreDefineProduct WHERE IdVariable IN ( SELECT Id FROM StoreDefineVariableProduct WHERE Idwp IN (" & Qupv & ") ) Union All SELECT IdKala FROM StoreDefineProduct WHERE IdWp IN (" & Qupv & "))", ConectionBank, tr)
                cmd.ExecuteNonQuery()
            End Using
            'delete Image
            Using cmd As New SqlCommand("Update StoreProductImageSync Set IdImage = NULL WHERE IdImage in ( SELECT CatalogKalaImage.Id FROM StoreDefineProduct INNER JOIN CatalogKalaImage ON CatalogKalaImage.IdKala = StoreDefineProduct.IdKala WHERE StoreDefineProduct.IdWp in (" & Qupv & ") union All SELECT CatalogKalaImage.Id FROM StoreProductUnit INNER JOIN CatalogKalaImage ON CatalogKalaImage.IdKala = StoreProductUnit.IdKala WHERE StoreProductUnit.IdWp in (" & Qupv & ") )", ConectionBank, tr)
                cmd.ExecuteNonQuery()
            End Using
            'Delete Bank
            Using cmd As New SqlCommand("Delete StoreDefineProduct Where IdWp in (" & Qupv & ");", ConectionBank, tr)
                cmd.ExecuteNonQuery()
            End Using

            ' Products whose IdKala belongs to a unit carrying one of the ids are found through
            ' StoreProductUnit, so this must run before those units are removed in the next
            ' command.
            Using cmd As New SqlCommand("Delete StoreDefineProduct Where Idkala in (Select Idkala From StoreProductUnit Where IdWp in (" & Qupv & "));", ConectionBank, tr)
                cmd.ExecuteNonQuery()
            End Using

            Using cmd As New SqlCommand("Delete StoreProductUnit WHERE IdWp in (" & Qupv & ");" & _
                ";Delete StoreDefineVariableProduct Where IdWp in (" & Qupv & ");", ConectionBank, tr)
                cmd.ExecuteNonQuery()
            End Using
            tr.Commit()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            Return True
        Catch ex As Exception
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            Return False
        End Try
    End Function

#End Region



End Class
