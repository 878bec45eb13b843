' Uploads local catalog categories and visitors to an online store, and runs a full sync sequence
' from a button. InsertCategory selects active categories that have no row in StoreCategorySync
' yet. It sends them through StoreObjectProperties._SyncCategory in slices of PackedSize.
' InsertLocalCategoryBatch then stores each returned remote id beside its local id, so later runs
' skip those categories. BtnSyncAll_Click awaits four sync steps in a fixed order, and the
' progress bars PrBCategory and PrBProduct are shared form state updated along the way.
Imports System.Data.SqlClient
Imports System.Threading.Tasks
Imports SibeSadrServer.SadrGroup.ir.TestService
Imports WordPressPCL
Imports WordPressPCL.Models
Imports WordPressPCL.Utility
Imports CYVOVO.BOL
Partial Public Class FrmStoreProductSync
    Inherits Form

    Async Function InsertCategory() As Task(Of Boolean)
        Try
            Dim Dtc As New DataTable
            'اول ساختن دسته بندی هاییکه هنوز آپلود نشده اند چه در حالت ایجاد و چه ویرایش
            Dim WhereSync As String = ""
            ' When StoreCategoryR has rows, only the categories listed there are considered.
            If GetStoreCategoryR() > 0 Then
                WhereSync = " And id in (Select IdCategory From StoreCategoryR) "
            End If
            Dim ChekParam As String = ""
            ' NotUpdateCategory limits the selection to the row with id 0.
            If StoreObjectProperties.NotUpdateCategory Then
                ChekParam = " And id = 0 "
            End If
            ' ParentIdWp is the parent's remote id from StoreCategorySync, or 0 when the parent
            ' has not been synced yet. The optional filters are appended to the SQL text.
            Using SqlAdp As New SqlDataAdapter("Select Id,[Name],[ParentIdWp]=isnull((Select Idwp From StoreCategorySync Where StoreCategorySync.IdCategory=CatalogCategory.Parent),0) From CatalogCategory Where Id not in (Select IdCategory From StoreCategorySync Where IdCategory is not null) And ActiveCategory = 1 " & ChekParam & WhereSync, DataSource)
                SqlAdp.Fill(Dtc)
            End Using
            ' Having nothing to upload counts as success.
            If Dtc.Rows.Count = 0 Then
                Return True
            End If
            Dim CountInput As Integer = 0
            Dim Continue1 As Boolean = True
            Dim packedSize = StoreObjectProperties.PackedSize ' تعداد موردی که در لحظه ارسال میشه
            Dim CountError As Integer = 0
            'بعدی هر موقع که خطا داشتند تا پایان برسه
            Dim CreateCat As New List(Of StoreObjectProperties.CategoryBatchCreate)
            Dim Item As New StoreObjectProperties.CategoryBatchCreate
            For Each row As DataRow In Dtc.Rows
                Item = New StoreObjectProperties.CategoryBatchCreate
                Item.id = row.Item("Id")
                Item.name = row.Item("Name").ToString
                Item.parent = row.Item("ParentIdWp")
                CreateCat.Add(Item)
            Next


            Dim CategoryPost As New StoreObjectProperties.CategoryBatch
            Dim PostResult As StoreObjectProperties.CategoryBatch
            While Continue1
                CountError = 0
                packedSize = StoreObjectProperties.PackedSize
                CategoryPost = New StoreObjectProperties.CategoryBatch
                ' Shortens the last slice. With PackedSize 10 and 23 items, the slices are 0–9,
                ' 10–19 and then 3 items from 20. With exactly 20 items, the third pass sends an
                ' empty slice of 0 items and then stops.
                If CreateCat.Count < (CountInput * (StoreObjectProperties.PackedSize)) + StoreObjectProperties.PackedSize Then
                    packedSize = (CreateCat.Count - (CountInput * (StoreObjectProperties.PackedSize)))
                End If
                CategoryPost.create = (CreateCat.GetRange(CountInput * (StoreObjectProperties.PackedSize), packedSize))
' A Nothing result jumps back here with the same batch. CountError is reset for each batch, so one
' batch gets four attempts before the method returns False.
LoopPost:
                PostResult = Await StoreObjectProperties._SyncCategory(CategoryPost)
                If PostResult IsNot Nothing Then
                    CountError = 0
                    ' If the local mapping fails, the upload stops, but batches already recorded
                    ' stay in StoreCategorySync.
                    Dim result1 = Await InsertLocalCategoryBatch(CategoryPost, PostResult)
                    If Not result1 Then Return False
                Else
                    If CountError < 3 Then
                        CountError += 1
                        GoTo LoopPost
                    Else
                        Return False
                    End If
                End If
                ' The bar only moves when it stays within Maximum, so a short last batch never
                ' overflows it.
                If (PrBCategory.Value + packedSize) <= PrBCategory.Maximum Then
                    PrBCategory.Value = (PrBCategory.Value + packedSize)
                End If
                ' Lets the form repaint between batches.
                Application.DoEvents()
                ' A slice shorter than PackedSize marks the final batch.
                If CreateCat.GetRange(CountInput * (StoreObjectProperties.PackedSize), packedSize).Count < StoreObjectProperties.PackedSize Then
                    Continue1 = False
                End If
                CountInput += 1
            End While
            Return True
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreProductSync", "InsertCategory")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Pairs the sent items and returned items by index, so the response must list created
    ''' categories in request order. For example, sent ids 5 and 7 with returned ids 120 and 0 give
    ''' "(5,120)"; the 0 is skipped.
    ''' </summary>
    Private Async Function InsertLocalCategoryBatch(BeforeSend As StoreObjectProperties.CategoryBatch, AfterSending As StoreObjectProperties.CategoryBatch) As Task(Of Boolean)
        Try
            Dim Val As String = ""
            For i = 0 To AfterSending.create.Count - 1
                If AfterSending.create(i).id > 0 Then
                    Val += ",(" & BeforeSend.create(i).id & "," & AfterSending.create(i).id & ")"
                End If

            Next
            ' Drops the leading comma. An empty list means nothing was created, and the method
            ' succeeds without opening the database.
            If Val <> "" Then
                Val = Val.Remove(0, 1)
            Else
                Return True
            End If
            ' The shared ConectionBank is opened only when needed and closed on both success and
            ' error.
            If ConectionBank.State <> ConnectionState.Open Then
                ConectionBank.Open()
            End If
            Using Cmd As New SqlCommand("insert into StoreCategorySync (IdCategory,IdWp) Values" & Val, ConectionBank)
                Cmd.ExecuteNonQuery()
            End Using
            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If

            Return True
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreProductSync", "InsertLocalCategoryBatch")
            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Disabling both buttons prevents overlapping runs. The Boolean results are ignored, so every
    ''' step runs even after an earlier one fails.
    ''' </summary>
    Private Async Sub BtnSyncAll_Click(sender As Object, e As EventArgs) Handles BtnSyncAll.Click 'sync all product
        Try
            BtnSync.Enabled = False
            BtnSyncAll.Enabled = False
            PrBCategory.Value = 0
            Dim ResulAddCat = Await UpdateCategoryName()
            ' The bars are forced to full after each group of steps, whatever the steps reported.
            PrBCategory.Value = PrBCategory.Maximum
            PrBProduct.Value = 0
            Dim Result = Await GetKalaRTag()
            Dim ResultPrName = Await UpdateProductName()
            Dim ResultVisitor = Await SyncVisitor()
            PrBProduct.Value = PrBProduct.Maximum
            BtnSync.Enabled = True
            BtnSyncAll.Enabled = True
        Catch ex As Exception
            ' Re-enables the buttons so the form stays usable after an exception.
            BtnSync.Enabled = True
            BtnSyncAll.Enabled = True
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreProductSync", "BtnSyncAll_Click")
        End Try
    End Sub
    Private Async Function SyncVisitor() As Task(Of Boolean)
        Try
            Dim dt As New DataTable

            ' Selects visitors whose DefaultVisitor is null and whose Activ is 0. An empty result
            ' returns True without calling the store.
            Using sqlAdp As New SqlDataAdapter("select id,Nam from define_visitor where DefaultVisitor is null and Activ = 0", DataSource)
                sqlAdp.Fill(dt)
            End Using
            If dt.Rows.Count = 0 Then
                Return True
            End If
            Dim listVisitor As New List(Of StoreObjectProperties.VisitorItem)
            For Each row As DataRow In dt.Rows
                listVisitor.Add(New StoreObjectProperties.VisitorItem With {
                    .id = CInt(row("Id")),
                    .name = CStr(row("Nam"))
                    })


            Next
            ' The whole list is sent in one call. Success here only means that no exception was
            ' thrown.
            Await StoreObjectProperties.SyncVisitors(listVisitor)
            Return True
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreProductSync", "SyncVisitor")
            Return False
        End Try
    End Function


End Class
