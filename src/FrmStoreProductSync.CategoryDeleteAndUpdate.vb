' Removes store categories that no longer have a local category and pushes renamed or moved local
' categories to the store, in fixed-size batches. DeleteCategory and UpdateCategory each read
' their work list from the database, cut it into slices of StoreObjectProperties.PackedSize, and
' send each slice through a StoreObjectProperties sync call. The returned batch is passed to
' DeleteLocalCategoryBatch or UpdateLocalCategoryBatch, which change local rows only for ids the
' store sent back. Both paths share the ConectionBank connection, the PrBCategory progress bar and
' GetError for failures, and stop at the first batch that cannot be finished.
Imports System.Data.SqlClient
Imports System.ServiceProcess
Imports Newtonsoft.Json
Imports System.Net.Http
Imports System.Net.Http.Headers

Partial Public Class FrmStoreProductSync
    Inherits Form

    Private Async Function DeleteCategory() As Task(Of Boolean)

        Try

            Dim TbAllDataForPart As New DataTable
            ' Picks sync rows whose local category is gone (IdCategory null). When
            ' NotUpdateCategory is set, the extra "id=0" filter narrows the result, so usually
            ' nothing is deleted.
            Using SqlDataReader_SqlComd As New SqlDataAdapter("Select idWp From StoreCategorySync Where IdCategory is null " + If(BOL.StoreObjectProperties.NotUpdateCategory = True, " And id=0", ""), DataSource)
                SqlDataReader_SqlComd.Fill(TbAllDataForPart)
            End Using

            ' An empty work list counts as success, so the caller can go on to the next step.
            If TbAllDataForPart.Rows.Count = 0 Then Return True

            Dim ImpotationCount As Integer = 0
            Dim CanContinue As Boolean = True
            Dim PacketSize As Integer = Bol.StoreObjectProperties.PackedSize
            Dim tryNumber As Integer = 0

            Dim catBatchDelete As New BOL.StoreObjectProperties.CategoryBatchForDelete
            Dim list As New List(Of Integer)
            For Each r As DataRow In TbAllDataForPart.Rows
                list.Add(r("IdWp"))
            Next

            catBatchDelete.delete = list
            Dim catbatchDeleteClass As New BOL.StoreObjectProperties.CategoryBatchForDelete

            Do While CanContinue

                tryNumber = 0
                PacketSize = Bol.StoreObjectProperties.PackedSize
                catbatchDeleteClass = New BOL.StoreObjectProperties.CategoryBatchForDelete
                ' Shortens the final slice to what is left. With PackedSize 50 and 120 ids, the
                ' third pass has 120 < 150, so PacketSize becomes 120 - 100 = 20.
                If catBatchDelete.delete.Count < ImpotationCount * BOL.StoreObjectProperties.PackedSize + BOL.StoreObjectProperties.PackedSize Then PacketSize = catBatchDelete.delete.Count - ImpotationCount * BOL.StoreObjectProperties.PackedSize

                ' The slice starts at ImpotationCount * PackedSize. This gives offsets 0, 50 and
                ' 100 in the 120-id example, so no id is sent twice.
                catbatchDeleteClass.delete = catBatchDelete.delete.GetRange(ImpotationCount * BOL.StoreObjectProperties.PackedSize, PacketSize)

Send:
                ' A Nothing reply counts as a failed send. The label above this line lets a retry
                ' resend the same slice without rebuilding it.
                Dim back As BOL.StoreObjectProperties.CategoryBatch = Await BOL.StoreObjectProperties._SyncCategoryForDelete(catbatchDeleteClass)

                If back IsNot Nothing Then
                    tryNumber = 0

                    ' Local rows change only after the store confirms the batch. A local failure
                    ' stops the whole run, and earlier batches stay committed.
                    If Not (Await DeleteLocalCategoryBatch(back)) Then Return False
                    ' The bar grows only while it stays within Maximum, so a count larger than the
                    ' bar's range cannot raise an out-of-range error.
                    If PrBCategory.Value + PacketSize <= PrBCategory.Maximum Then PrBCategory.Value += PacketSize
                    ' Lets the form repaint and handle input between batches.
                    Application.DoEvents()

                Else
                    ' The jump to Send skips the reset of tryNumber at the loop head. The count
                    ' therefore builds up, and each slice gets one send plus up to three retries.
                    If tryNumber < 3 Then
                        tryNumber += 1
                        GoTo Send
                    End If

                    ' After four failed attempts the run ends. Later slices are not sent.
                    Return False
                End If
                ' The loop ends after the batch that holds the last id.
                If (ImpotationCount + 1) * BOL.StoreObjectProperties.PackedSize >= catBatchDelete.delete.Count Then CanContinue = False

                ImpotationCount += 1

            Loop
            Return True

        Catch ex As Exception
            GetError(ex.Message + vbNewLine + vbNewLine + ex.StackTrace, "FrmStoreProductSync", "DeleteCategory")
            Return False
        End Try


    End Function

    Private Async Function DeleteLocalCategoryBatch(ByVal AfterSending As BOL.StoreObjectProperties.CategoryBatch) As Task(Of Boolean)

        Try

            Dim sqlCmdstr As String = ""
            ' Builds a comma list from the returned ids. Ids of zero or below are skipped, so
            ' entries the store did not accept are left locally.
            For j As Integer = 0 To AfterSending.delete.Count - 1
                If AfterSending.delete(j).id > 0 Then
                    sqlCmdstr = sqlCmdstr + "," & AfterSending.delete(j).id
                End If
            Next

            ' Drops the leading comma. For ids 5 and 9 the string goes from ",5,9" to "5,9".
            If sqlCmdstr <> "" Then sqlCmdstr = sqlCmdstr.Remove(0, 1)
            ' If the store confirmed no id, nothing is touched and the batch still counts as done.
            If sqlCmdstr = "" Then Return True
            If ConectionBank.State <> ConnectionState.Open Then
                ConectionBank.Open()
            End If


            ' Clears image links before the sync rows go. The subquery finds the images through
            ' StoreCategorySync, so running the delete first would leave it matching nothing.
            Using sqlCmdInsertIntoResponseOrder As New SqlCommand("Update StoreCategoryImageSync Set IdImage = null Where IdImage in (select CatalogCategoryImage.Id From StoreCategorySync inner join CatalogCategoryImage On StoreCategorySync.IdCategory = CatalogCategoryImage.IdCategory where StoreCategorySync.IdWp in (" & sqlCmdstr & "))", ConectionBank)


                sqlCmdInsertIntoResponseOrder.ExecuteNonQuery()
            End Using


            ' Removes the mapping rows of the confirmed store ids, so the next run of
            ' DeleteCategory will not select them again.
            Using sqlCmdInsertIntoResponseOrder As New SqlCommand("Delete StoreCategorySync Where IdWp in (" & sqlCmdstr & ")", ConectionBank)


                sqlCmdInsertIntoResponseOrder.ExecuteNonQuery()
            End Using
            ' The connection is closed after every batch and opened again by the next one.
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            Return True


        Catch ex As Exception
            ' Failures here are passed to GetError. The caller gets False.
            GetError(ex.Message + vbNewLine + vbNewLine + ex.StackTrace, "FrmStoreProductSync", "DeleteLocalCategoryBatch")
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            Return False
        End Try

    End Function


    Private Async Function UpdateCategory(UpdateAll As Boolean) As Task(Of Boolean)

        Try
            Dim where As String = ""
            ' When StoreCategoryR has entries, only the categories listed there are sent.
            If GetStoreCategoryR() > 0 Then
                where = " And id in (Select IdCategory From StoreCategoryR) "
            End If
            Dim where2 As String = ""
            ' Same narrowing flag as in DeleteCategory.
            If BOL.StoreObjectProperties.NotUpdateCategory = True Then
                where2 = " And id = 0 "
            End If

            Dim TbAllDataForPart As New DataTable
            ' IdWp is the store id of the category. ParentWp is the store id of its parent, or 0
            ' for a root (Parent = 0). Categories with no mapping, or whose parent has no mapping,
            ' give NULL and are dropped. Without UpdateAll, only rows flagged UpdateStat=1 are
            ' read.
            Using SqlDataReader_SqlComd As New SqlDataAdapter("Select Id,[Name],Parent,IdWp,ParentWp From (Select Id,[Name],Parent " +
                                                ",IdWp= (Select Top 1 IdWp From StoreCategorySync Where StoreCategorySync.IdCategory=CatalogCategory.Id) " +
                                                ",ParentWp=Case When CatalogCategory.Parent <> 0 Then(Select Top 1 IdWp From StoreCategorySync Where StoreCategorySync.IdCategory=CatalogCategory.Parent ) Else 0 End From CatalogCategory Where ActiveCategory = 1 " + If(UpdateAll, "", " And [UpdateStat]=1 ") +
                                                " ) As AllData Where AllData.IdWp is not null And AllData.ParentWp is not null " + where2 + where, DataSource)
                SqlDataReader_SqlComd.Fill(TbAllDataForPart)
            End Using
            If TbAllDataForPart.Rows.Count = 0 Then Return True

            Dim ImpotationCount As Integer = 0
            Dim CanContinue As Boolean = True
            Dim PacketSize As Integer = Bol.StoreObjectProperties.PackedSize
            Dim tryNumber As Integer = 0

            Dim catForUpdate As New List(Of Bol.StoreObjectProperties.CategoryBatchUpdate)
            Dim catbatchUpdate As New Bol.StoreObjectProperties.CategoryBatchUpdate

            ' Each row becomes one update entry keyed by store ids, so the store sees the parent
            ' in its own numbering.
            For Each r As DataRow In TbAllDataForPart.Rows
                catbatchUpdate = New Bol.StoreObjectProperties.CategoryBatchUpdate
                catbatchUpdate.id = r("IdWp")
                catbatchUpdate.name = r("Name").ToString
                catbatchUpdate.parent = r("ParentWp")
                catForUpdate.Add(catbatchUpdate)

            Next

            Dim catbatchUpdateClass As New Bol.StoreObjectProperties.CategoryBatch

            Do While CanContinue
                tryNumber = 0
                PacketSize = Bol.StoreObjectProperties.PackedSize
                catbatchUpdateClass = New Bol.StoreObjectProperties.CategoryBatch
                ' The slice size follows the same rule as in DeleteCategory.
                If catForUpdate.Count < ImpotationCount * BOL.StoreObjectProperties.PackedSize + BOL.StoreObjectProperties.PackedSize Then PacketSize = catForUpdate.Count - ImpotationCount * BOL.StoreObjectProperties.PackedSize

                catbatchUpdateClass.update = catForUpdate.GetRange(ImpotationCount * BOL.StoreObjectProperties.PackedSize, PacketSize)

Send:
                Dim back As Bol.StoreObjectProperties.CategoryBatch = Await Bol.StoreObjectProperties._SyncCategory(catbatchUpdateClass)

                If back IsNot Nothing Then
                    tryNumber = 0

                    ' UpdateStat is cleared only for categories the store sent back, so any others
                    ' are picked up again by the next run that is not UpdateAll.
                    If Not (Await UpdateLocalCategoryBatch(back)) Then Return False
                    If PrBCategory.Value + PacketSize <= PrBCategory.Maximum Then PrBCategory.Value += PacketSize
                    Application.DoEvents()


                Else
                    If tryNumber < 3 Then
                        tryNumber += 1
                        GoTo Send
                    End If

                    Return False
                End If

                ' Ends the loop once the slices cover the list. With 120 items and PackedSize 50,
                ' (2+1)*50 = 150 >= 120 ends it after the third pass.
                If (ImpotationCount + 1) * BOL.StoreObjectProperties.PackedSize >= catForUpdate.Count Then CanContinue = False
                ImpotationCount += 1
            Loop


            Return True

        Catch ex As Exception
            GetError(ex.Message + vbNewLine + vbNewLine + ex.StackTrace, "FrmStoreProductSync", "UpdateCategory")

            Return False
        End Try

    End Function

    Private Async Function UpdateLocalCategoryBatch(ByVal AfterSending As BOL.StoreObjectProperties.CategoryBatch) As Task(Of Boolean)

        Try

            Dim sqlCmdstr As String = ""
            ' Only positive ids from the reply count as confirmed, as in DeleteLocalCategoryBatch.
            For j As Integer = 0 To AfterSending.update.Count - 1
                If AfterSending.update(j).id > 0 Then
                    sqlCmdstr = sqlCmdstr + "," & AfterSending.update(j).id
                End If
            Next

            If sqlCmdstr <> "" Then sqlCmdstr = sqlCmdstr.Remove(0, 1)
            ' A reply with no confirmed id leaves every flag set and still reports success.
            If sqlCmdstr = "" Then Return True
            If ConectionBank.State <> ConnectionState.Open Then
                ConectionBank.Open()
            End If

            ' Maps the store ids back to local categories through StoreCategorySync and clears
            ' their change flag.
            Using sqlCmdInsertIntoResponseOrder As New SqlCommand("Update CatalogCategory Set UpdateStat=0 Where Id in (Select IdCategory From StoreCategorySync Where IdWp in (" & sqlCmdstr & "))", ConectionBank)

                sqlCmdInsertIntoResponseOrder.ExecuteNonQuery()
            End Using

            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            Return True


        Catch ex As Exception
            GetError(ex.Message + vbNewLine + vbNewLine + ex.StackTrace, "FrmStoreProductSync", "UpdateLocalCategoryBatch")
            ' Closes the shared connection on failure too, so the next batch or step can open it
            ' again.
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            Return False
        End Try

    End Function


End Class
