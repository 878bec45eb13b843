' Pushes product-to-category links to the remote store in batches and records which products were
' sent. UpdateCategorProductR reads each product's categories, including every ancestor category,
' and skips products already listed in StoreProductCategoryRSync. It builds one entry per remote
' product id and sends slices of PackedSize through _SyncProductCategoryR. After each accepted
' slice, InsertLocalBatchProductCategory stores the returned products locally so later runs leave
' them out. Either method logs through GetError and returns False on failure.
Imports System.Data.SqlClient
Imports CYVOVO.BOL.StoreObjectProperties

Partial Public Class FrmStoreProductSync
    Inherits Form

    Private Async Function UpdateCategorProductR() As Task(Of Boolean)
        Try
            Dim dt As New DataTable
            ' The recursive part joins each row to its parent category, so a product gets a row
            ' for its own category and for every category above it. The remote product id comes
            ' from StoreDefineProduct.IdWp for simple products, or from the linked variable
            ' product's IdWP otherwise. When NotUpdateCategory is set, the extra condition keeps
            ' only rows with category id 0.
            Using da As New SqlDataAdapter("WITH AllParent ( IdCategory ,Parent ,Idkala ) AS ( SELECT CatalogCategory.Id AS IdCategory ,CatalogCategory.Parent ,CatalogKalaCategoryR.Idkala FROM CatalogKalaCategoryR ,CatalogCategory WHERE CatalogKalaCategoryR.IdCategory = CatalogCategory.Id UNION ALL SELECT CatalogCategory.Id AS IdCategory ,CatalogCategory.Parent ,AllParent.Idkala FROM AllParent ,CatalogCategory WHERE AllParent.Parent = CatalogCategory.Id ) SELECT DISTINCT AllParent.IdCategory ,Parent ,AllParent.Idkala ,StoreCategorySync.IdWp ,IdWpProduct = CASE WHEN StoreDefineProduct.IdWp IS NULL THEN StoreDefineVariableProduct.IdWP ELSE StoreDefineProduct.IdWp END FROM AllParent INNER JOIN StoreCategorySync ON AllParent.IdCategory = StoreCategorySync.IdCategory INNER JOIN StoreDefineProduct ON StoreDefineProduct.IdKala = AllParent.Idkala LEFT JOIN StoreDefineVariableProduct ON StoreDefineVariableProduct.Id = StoreDefineProduct.IdVariable WHERE (( StoreDefineProduct.IdWp IS NOT NULL AND StoreDefineProduct.IdVariable IS NULL ) OR ( StoreDefineProduct.IdWp IS NULL AND StoreDefineVariableProduct.IdWP IS NOT NULL )) AND StoreCategorySync.IdWp IS NOT NULL AND StoreDefineProduct.IdKala NOT IN ( SELECT IdKala FROM StoreProductCategoryRSync) And isnull(StoreDefineProduct.DeleteStat,0) = 0 " & If(NotUpdateCategory, " And AllParent.IdCategory=0", ""), DataSource)
                da.Fill(dt)
            End Using

            If dt.Rows.Count = 0 Then
                Return True
            End If


            Dim Index = 0
            Dim While_Condition = True
            Dim PackedSend = PackedSize
            Dim while_index = 0

            Dim Categor As New Categories
            Dim ListCategor As New List(Of Categories)

            Dim ProductCategory As New ProductBatchUpdateProductCtagoryR
            Dim BuildProductCategory As New List(Of ProductBatchUpdateProductCtagoryR)

            Dim dt_product = New DataTable()
            ' Distinct product pairs, so each product is visited once no matter how many
            ' categories it has.
            dt_product = dt.DefaultView.ToTable(True, "Idkala", "IdWpProduct")

            For Each Item As DataRowView In dt_product.DefaultView
                Categor = New Categories
                ListCategor = New List(Of Categories)
                ProductCategory = New ProductBatchUpdateProductCtagoryR

                ' Narrows dt's view to this product's rows, so the inner loop adds one Categories
                ' entry per remote category id.
                dt.DefaultView.RowFilter = "IdKala=" & Item("IdKala")
                ProductCategory.id = Item("IdWpProduct")
                For Each item_sub As DataRowView In dt.DefaultView
                    Categor = New Categories
                    Categor.id = item_sub("IdWp")
                    ListCategor.Add(Categor)
                Next

                ProductCategory.categories = ListCategor
                BuildProductCategory.Add(ProductCategory)

            Next

            ' Several local products can share one remote id, such as variants of one variable
            ' product. Only the first entry per id is kept.
            Dim ProductBatchUpdateProductCtagoryRList = BuildProductCategory.GroupBy(Function(x) x.id).[Select](Function(x) x.First()).ToList()

            Dim BeforSend As New ProductBatchProductCategoryR
            While While_Condition
                while_index = 0
                PackedSend = PackedSize
                BeforSend = New ProductBatchProductCategoryR

                ' Trims the last slice. For example, with 25 entries and PackedSize 10, Index 2
                ' gives 30 > 25, so PackedSend is 5 and the range is (20, 5).
                If ProductBatchUpdateProductCtagoryRList.Count < (Index * PackedSize + PackedSize) Then
                    PackedSend = ProductBatchUpdateProductCtagoryRList.Count - (Index * PackedSize)
                End If


                BeforSend.update = ProductBatchUpdateProductCtagoryRList.GetRange(Index * PackedSize, PackedSend)

start:

                ' The start label lets a failed send resend this same slice without rebuilding it.
                Dim AfterSending = Await _SyncProductCategoryR(BeforSend)

                If AfterSending IsNot Nothing Then
                    while_index = 0

                    If Not Await InsertLocalBatchProductCategory(BeforSend, AfterSending) Then
                        Return False
                    End If

                    ' Keeps the progress value from going past Maximum.
                    If PrbCategoryProductR.Value + PackedSend <= PrbCategoryProductR.Maximum Then
                        PrbCategoryProductR.Value += PackedSend
                    End If
                    Application.DoEvents()


                Else
                    ' while_index is not reset by the GoTo, so a slice is tried at most four times
                    ' before the whole run returns False.
                    If while_index < 3 Then
                        while_index += 1
                        GoTo start
                    Else
                        Return False
                    End If
                End If

                ' A slice shorter than PackedSize means the list is used up, so the loop ends
                ' after it.
                If ProductBatchUpdateProductCtagoryRList.GetRange(Index * PackedSize, PackedSend).Count < PackedSize Then
                    While_Condition = False
                End If

                Index += 1
            End While

            Return True

        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmStoreProductSync", "UpdateCategorProductR")

            Return False
        End Try

    End Function

    ''' <summary>
    ''' Receives the sent batch and the remote response, and marks the acknowledged products as
    ''' synced. Returns True when nothing was acknowledged.
    ''' </summary>
    Private Async Function InsertLocalBatchProductCategory(BeforeSend As ProductBatchProductCategoryR, AfterSending As ProductBatchProductCategoryR) As Task(Of Boolean)

        Try

            Dim var As String = ""
            ' Builds a comma-separated list of the positive ids the remote side returned. For
            ' example, ids 5, 0, 7 give ",5,7".
            For i As Integer = 0 To AfterSending.update.Count - 1
                If AfterSending.update.Item(i).id > 0 Then
                    var = var & "," & AfterSending.update.Item(i).id
                End If
            Next

            If var <> "" Then
                ' Drops the leading comma, so ",5,7" becomes "5,7".
                var = var.Remove(0, 1)
            Else
                Return True
            End If

            ' The shared connection is opened only if it is closed, and it is closed again on both
            ' the success path and the error path.
            If ConectionBank.State = ConnectionState.Open Then
            Else
                ConectionBank.Open()
            End If


            ' Inserts simple products whose IdWp matches, plus variants whose variable product's
            ' IdWp matches. These are the rows that the NOT IN filter in UpdateCategorProductR
            ' excludes.
            Using com As New SqlCommand("insert into StoreProductCategoryRSync(IdKala)" & " Select IdKala From StoreDefineProduct Where StoreDefineProduct.IdWp in (" & var & ")" & " Union All " & " Select IdKala From StoreDefineProduct Where IdVariable in (Select Id From StoreDefineVariableProduct Where IdWp in (" & var & "))", ConectionBank)
                com.ExecuteNonQuery()
            End Using

            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If

            Return True

        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmStoreProductSync", "InsertLocalBatchProductCategory")
            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If
            Return False
        End Try
    End Function

End Class
