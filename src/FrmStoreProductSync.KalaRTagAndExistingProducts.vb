' Reads product-to-tag mappings and finds products that exist on only one side of the sync between
' the local StoreDefineProduct table and the remote store. Each function fills a DataTable through
' SqlDataAdapter on the form's DataSource connection and then passes ids to
' BOL.StoreObjectProperties helpers. Any exception is reported through GetError and returned as
' False.
Imports System.Data.SqlClient
Imports Newtonsoft.Json.Linq
Imports Newtonsoft.Json

Partial Public Class FrmStoreProductSync
    Inherits System.Windows.Forms.Form

#Region "MyRegion"
    Private Async Function GetKalaRTag() As Task(Of Boolean)
        Try
            ' Clearing first leaves the shared table with only this query's rows, not rows kept
            ' from an earlier call.
            BOL.StoreObjectProperties.DtKalaRTag.Clear()
            ' Only products whose tag has a non-null IdWpTag are returned, and a null IdVariable
            ' comes back as 0.
            Using sda = New SqlDataAdapter("Select StoreDefineProduct.IdKala ,StoreDefineProduct.IdWp ,isnull(StoreDefineProduct.IdVariable,0) As IdVariable ,StoreTagSync.IdWpTag From StoreDefineProduct INNER Join CatalogTagRKala On CatalogTagRKala.IdKala=StoreDefineProduct.IdKala INNER Join StoreTagSync On StoreTagSync.IdTag=CatalogTagRKala.IdTag Where StoreTagSync.IdWpTag is not null", DataSource)
                sda.Fill(BOL.StoreObjectProperties.DtKalaRTag)
            End Using
            Return True
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreProductSync", "GetKalaRTag")
            Return False
        End Try
    End Function


#End Region

#Region "Existes"
    Private Async Function DeleteExistesProductSite() As Task(Of Boolean)
        Try
            Dim dt As New DataTable
            ' IdKala is aliased as IdWp so the loop below reads it under that column name; rows
            ' are local products with no remote id yet.
            Using sda = New SqlDataAdapter("Select IdKala As IdWp From StoreDefineProduct where IdWp is null", DataSource)
                sda.Fill(dt)
            End Using
            ' False here means there was nothing to process, which is the same result an exception
            ' gives.
            If dt.Rows.Count = 0 Then
                Return False
            End If
            Dim lstProduct As New List(Of Integer)
            For Each r As DataRow In dt.Rows
                lstProduct.Add(r("IdWp"))
            Next
            Dim SyncF As Boolean = False
            ' Ids are sent one at a time, each awaited before the next, and SyncF holds only the
            ' last result.
            For Each Product In lstProduct
                SyncF = Await BOL.StoreObjectProperties._SyncProductForDelete1(Product)
            Next
            Return True
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreProductSync", "Button1_Click")
            Return False
        End Try
    End Function

    Private Async Function DeleteExistesProductLocal() As Task(Of Boolean)
        Try
            Dim dt As New DataTable
            Using sda = New SqlDataAdapter("Select IdWp From StoreDefineProduct where IdWp is not null", DataSource)
                sda.Fill(dt)
            End Using
            If dt.Rows.Count = 0 Then
                Return False
            End If
            ''Select Product List Sync
            Dim dtEn = dt.AsEnumerable
            Dim Lst = Await BOL.StoreObjectProperties.SyncGetProductList(100)
            Dim DL As New BOL.StoreObjectProperties.ProductBatchForDelete
            Dim DL2 As New BOL.StoreObjectProperties.ProductBatchForDelete

            Dim lstStoreDefineProduct As New List(Of Integer)
            For Each l In Lst
                ' A remote id with no matching local IdWp is queued; for example, remote ids 5 and
                ' 7 with local IdWp 5 queue only 7.
                If dtEn.Where(Function(x As DataRow) x("IdWp") = l.id).Count = 0 Then
                    lstStoreDefineProduct.Add(l.id)
                End If
            Next

            DL2.delete = lstStoreDefineProduct
            DL = New BOL.StoreObjectProperties.ProductBatchForDelete
            DL.delete = DL2.delete
            ' All queued ids go out together in a single batch call.
            Dim BatchProduct = Await BOL.StoreObjectProperties._SyncProductForDelete(DL)
            Dim Dataset1 = BatchProduct
            Return True
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreProductSync", "Button1_Click")
            Return False
        End Try
    End Function
#End Region


End Class
