' Counts pending product and category changes for the store sync form and records image id pairs.
' GetProductChange and GetCategoryChange each run one UNION ALL count query through
' PublicFunction.DataSource and read its rows by position. Each shows the counts in a group box
' caption, sets a progress total and raises the delete, insert or update flag for each nonzero
' count. GetCategoryChange first calls GetStoreCategoryR, which opens and closes the shared
' ConectionBank. UpdateLocalIdProduct opens ConectionBank if needed and leaves it open.
Imports System.Data.SqlClient
Partial Public Class FrmStoreProductSync
    Inherits System.Windows.Forms.Form

    Private Sub GetProductChange()
        Try
            Dim DtChange As New DataTable
            ' Rows come back in this order: row 0 counts deletions, row 1 counts new items and row
            ' 2 counts updates. Deletions are flagged products that still have an IdWp, plus
            ' variable products with an IdWp that no product references. New items are unflagged
            ' simple products and variable products with no IdWp. Updates count each variable
            ' product once, even when several products join to it.
            Using DaChange As New SqlDataAdapter("Select [Count] = Sum([Count])
FROM
(
Select [Count] = Count(Id) FROM StoreDefineProduct WHERE DeleteStat = 1 And IdWp Is Not NULL And IdVariable Is null
UNION ALL
Select [Count] = Count(Id) FROM StoreDefineVariableProduct WHERE IdWp Is Not NULL And id Not In (
Select IdVariable FROM StoreDefineProduct WHERE StoreDefineProduct.IdVariable Is Not NULL
)
) As DeleteProduct
UNION ALL
Select Sum([Count])
FROM
(
Select [Count] = Count(Id) FROM StoreDefineProduct WHERE DeleteStat = 0 And IdWp Is NULL And IdVariable Is NULL
UNION ALL
Select [Count] = Count(Id) FROM StoreDefineVariableProduct WHERE IdWp Is NULL
) As NewProduct
UNION ALL
Select [Count] = Count(DISTINCT StoreDefineVariableProduct.Id)
FROM StoreDefineVariableProduct INNER JOIN StoreDefineProduct On StoreDefineVariableProduct.Id = StoreDefineProduct.IdVariable
WHERE StoreDefineVariableProduct.IdWp Is Not NULL And StoreDefineVariableProduct.UpdateStat = 1", PublicFunction.DataSource)
                DaChange.Fill(DtChange)
            End Using
            ' The caption lists the new, delete and edit counts, taken from rows 1, 0 and 2.
            GrbProduct.Text = "بروزرسانی کالا: جدید(" & DtChange.Rows(1).Item("Count") & ")" & " - " & " - " & "حذف(" & DtChange.Rows(0).Item("Count") & ")" & " - " & " - " & "ویراش(" & DtChange.Rows(2).Item("Count") & ")"
            ProgresProduct = DtChange.Rows(0).Item("Count") + DtChange.Rows(1).Item("Count") + DtChange.Rows(0).Item("Count") + DtChange.Rows(2).Item("Count")

            ' When nothing changed, the progress total is kept at 1 instead of 0.
            If DtChange.Rows(0).Item("Count") = 0 And DtChange.Rows(1).Item("Count") = 0 And DtChange.Rows(2).Item("Count") = 0 Then
                ProgresProduct = 1


            End If

            ' Flags are only ever set to True here, never cleared. A failed query leaves them
            ' unchanged.
            If DtChange.Rows(0).Item("Count") > 0 Then DeleteProductStat = True
            If DtChange.Rows(1).Item("Count") > 0 Then InsertProductStat = True
            If DtChange.Rows(2).Item("Count") > 0 Then UpdateProductStat = True
            DtChange.Dispose()
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmStoreProductSync", "GetProductChange")
        End Try
    End Sub


    ''' <summary>
    ''' Inserts one StoreProductImageSync row per tuple, with Item1 as the local image id and Item2
    ''' as the remote one.
    ''' </summary>
    Private Function UpdateLocalIdProduct(ByVal list As List(Of Tuple(Of Integer, Integer))) As Boolean
        Try
            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()
            For Each item As Tuple(Of Integer, Integer) In list
                ' There is no transaction. If a later insert fails, the earlier rows stay written
                ' and the function returns False.
                Using updateCommand = New SqlCommand("Insert into [StoreProductImageSync] ([IdImage],[IdWpImage]) VALUES (@IdImage,@IdWpImage)", ConectionBank)
                    updateCommand.Parameters.AddWithValue("@IdImage", SqlDbType.BigInt).Value = item.Item1
                    updateCommand.Parameters.AddWithValue("@IdWpImage", SqlDbType.BigInt).Value = item.Item2
                    updateCommand.ExecuteNonQuery()
                End Using
            Next
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Rows by position: 0 counts sync entries whose local category is gone, 1 counts edited active
    ''' categories, 2 counts active categories not yet synced, and 3 counts all active categories.
    ''' </summary>
    Private Sub GetCategoryChange()
        Try
            Dim CatgeoryR As String = ""
            ' When StoreCategoryR has any rows, rows 1 to 3 only count the categories listed
            ' there. Row 0 is never filtered this way.
            If GetStoreCategoryR() > 0 Then CatgeoryR = " And id in (Select IdCategory From StoreCategoryR) "
            Dim StringNotUpdateCategory As String = ""
            ' The id = 0 condition is appended to every subquery, which normally reduces each
            ' count to zero.
            If BOL.StoreObjectProperties.NotUpdateCategory = True Then StringNotUpdateCategory = " And id = 0 "
            Dim DtChange As New DataTable
            Using DaChange As New SqlDataAdapter("SELECT [Count] = Count(Id) FROM StoreCategorySync WHERE IdCategory IS NULL " & StringNotUpdateCategory & " UNION ALL SELECT [Count] = Count(Id) FROM (
SELECT 
Id,[Name],Parent,
IdWp = (Select TOP 1 IdWp FROM StoreCategorySync WHERE StoreCategorySync.IdCategory = CatalogCategory.Id),
ParentWp = CASE WHEN CatalogCategory.Parent <> 0 THEN (Select TOP 1 IdWp FROM StoreCategorySync WHERE StoreCategorySync.IdCategory = CatalogCategory.Parent) ELSE 0 END 
FROM CatalogCategory
WHERE [UpdateStat] = 1 And ActiveCategory = 1 " & StringNotUpdateCategory & CatgeoryR & ") AS AllData UNION ALL
SELECT [Count] = Count(Id) FROM CatalogCategory WHERE Id NOT IN (SELECT IdCategory FROM StoreCategorySync WHERE IdCategory IS NOT NULL) And ActiveCategory = 1 " & StringNotUpdateCategory & CatgeoryR & " UNION ALL
SELECT [Count] = Count(Id) FROM (SELECT 
Id,[Name],Parent,
IdWp = (Select TOP 1 IdWp FROM StoreCategorySync WHERE StoreCategorySync.IdCategory = CatalogCategory.Id),
ParentWp = CASE WHEN CatalogCategory.Parent <> 0 THEN (Select TOP 1 IdWp FROM StoreCategorySync WHERE StoreCategorySync.IdCategory = CatalogCategory.Parent) ELSE 0 END 
FROM CatalogCategory Where ActiveCategory = 1 " & StringNotUpdateCategory & CatgeoryR & " ) AS AllData", PublicFunction.DataSource)
                DaChange.Fill(DtChange)
            End Using

            GrbCategory.Text = "بروزرسانی دسته بندی: جدید(" & DtChange.Rows(2).Item("Count").ToString & ") - ویرایش(" & DtChange.Rows(1).Item("Count").ToString & ") - حذف(" & DtChange.Rows(0).Item("Count").ToString & ")"
            ' The total adds all four rows, so it includes every active category as well as the
            ' changes.
            ProgresCategory = DtChange.Rows(0).Item("Count") + DtChange.Rows(1).Item("Count") + DtChange.Rows(2).Item("Count") + DtChange.Rows(3).Item("Count")

            If DtChange.Rows(0).Item("Count") = 0 And DtChange.Rows(1).Item("Count") = 0 And DtChange.Rows(2).Item("Count") = 0 Then
                ProgresCategory = 1

            End If
            ' Row 0 sets the delete flag, row 1 the update flag and row 2 the insert flag. This
            ' order differs from GetProductChange.
            If DtChange.Rows(0).Item("Count") > 0 Then DeleteCategoryStat = True
            If DtChange.Rows(1).Item("Count") > 0 Then UpdateCategoryStat = True
            If DtChange.Rows(2).Item("Count") > 0 Then InsertCategoryStat = True

            DtChange.Dispose()
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmStoreProductSync", "GetCategoryChange")
        End Try
    End Sub

    ''' <summary>
    ''' Returns the StoreCategoryR row count, or 0 on any error, in which case the category filter
    ''' is skipped.
    ''' </summary>
    Private Function GetStoreCategoryR() As Integer
        Dim CountData As Integer = 0
        Try
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            Using blc As New SqlCommand("Select count(id) From StoreCategoryR", ConectionBank)
                CountData = CInt(blc.ExecuteScalar())
            End Using

            ' The connection is closed both here and in Finally, so it ends closed on every path.
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            Return CountData
        Catch ex As Exception
            Return 0
        Finally
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
        End Try
    End Function
End Class
