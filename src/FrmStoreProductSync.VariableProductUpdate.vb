' Sends locally changed variable products to the online store in pages, then clears their change
' flags in the local database. UpdateVariableProduct reads the flagged variable products and their
' attribute values. It builds one batch-update entry per product, with one attribute per attribute
' name plus an optional unit attribute. It sends the list in slices of
' StoreObjectProperties.PackedSize through StoreObjectProperties._SyncProduct. After each answered
' slice, UpdateLocalProductBatch resets UpdateStat for the ids the store returned and the progress
' bar advances; a slice with no answer is resent and, after three resends, the run returns False.
Imports System.Data.SqlClient
Imports CYVOVO.BOL
Partial Public Class FrmStoreProductSync
    Inherits Form


    ''' <summary>
    ''' Returns True when nothing is pending or every page was answered, and False on an exception
    ''' or a page whose resends ran out.
    ''' </summary>
    Private Async Function UpdateVariableProduct() As Task(Of Boolean)

        Try
            Dim DtProduct As New DataTable
            ' The header reads unit settings from the first StoreSetting row and takes the first
            ' attribute with Show = 0 as the unit attribute, whose values with Order 0 and 1 give
            ' @Vahed1 and @Vahed2. The main select yields one row per variable product that has an
            ' IdWp, UpdateStat = 1 and at least one undeleted member. DK is 1 if any member item
            ' has DK = 1, and DK_JOZ is 2 if any has DK_JOZ > 1, else 1. When DefineVahed1 or
            ' DefineVahed2 is set, that unit name comes from Define_Vahed via the first member
            ' item's IdVahed instead.
            Using AdpProduct As New SqlDataAdapter("Declare @HasVahed bit; Set @HasVahed = isnull((Select TOP 1 Vahed FROM StoreSetting),0) Declare @DefineVahed1 bit; Set @DefineVahed1 = isnull((Select TOP 1 DefineVahed1 FROM StoreSetting),0) Declare @DefineVahed2 bit; Set @DefineVahed2 = isnull((Select TOP 1 DefineVahed2 FROM StoreSetting),0) Declare @Vahed Nvarchar(50); Set @Vahed = Isnull(( SELECT TOP 1 [Name] FROM StoreDefineAttribute WHERE [Show] = 0 ), '') Declare @Vahed1 Nvarchar(50); Set @Vahed1 =  Isnull(( SELECT TOP 1 [name] FROM StoreDefineAttributev WHERE IdAttribute IN (SELECT Id FROM StoreDefineAttribute WHERE [Show] = 0) AND [Order] = 0), '') Declare @Vahed2 Nvarchar(50); Set @Vahed2 =  Isnull(( SELECT TOP 1 [name] FROM StoreDefineAttributev WHERE IdAttribute IN (SELECT Id FROM StoreDefineAttribute WHERE [Show] = 0) AND [Order] = 1), ''); " &
                                                       "SELECT StoreDefineVariableProduct.Id ,StoreDefineVariableProduct.IdWp,Nam=Max(StoreDefineVariableProduct.[Name]) ,DescribKala =isnull( Max(StoreDefineVariableProduct.[Description]),'') ,ShortDescribKala =isnull( Max(StoreDefineVariableProduct.ShortDescription),''),DK = CASE WHEN ( SELECT Count(Id) FROM Define_Kala WHERE Define_Kala.Id IN ( SELECT Idkala FROM StoreDefineProduct WHERE StoreDefineProduct.IdVariable = StoreDefineVariableProduct.Id ) AND Define_Kala.DK = 1 ) > 0 THEN 1 ELSE 0 END ,DK_JOZ = CASE WHEN ( SELECT Count(Id) FROM Define_Kala WHERE Define_Kala.Id IN ( SELECT Idkala FROM StoreDefineProduct WHERE StoreDefineProduct.IdVariable = StoreDefineVariableProduct.Id ) AND Define_Kala.DK_JOZ > 1 ) > 0 THEN 2 ELSE 1 END ,HasVahed = @HasVahed ,Vahed = @Vahed ,Vahed1 = Case When @HasVahed = 1 Then Case When @DefineVahed1 = 1 Then (Select top 1 nam From Define_Vahed Where id=(Select top 1 IdVahed From Define_Kala Where Id =(SELECT top 1 Idkala FROM StoreDefineProduct WHERE StoreDefineProduct.IdVariable = StoreDefineVariableProduct.Id))) Else @Vahed1 End Else '' End ,Vahed2 = Case When @HasVahed = 1 Then Case When @DefineVahed2 = 1 Then (Select top 1 nam From Define_Vahed Where id=(Select top 1 IdVahed From Define_Kala Where Id =(SELECT top 1 Idkala FROM StoreDefineProduct WHERE StoreDefineProduct.IdVariable = StoreDefineVariableProduct.Id))) Else @Vahed2 End Else '' End ,StoreDefineVariableProduct.id AS IdVariable " &
                                                       "FROM StoreDefineProduct INNER JOIN StoreDefineVariableProduct ON StoreDefineVariableProduct.Id = StoreDefineProduct.IdVariable WHERE StoreDefineProduct.IdVariable IS NOT NULL AND StoreDefineVariableProduct.IdWp IS NOT NULL AND StoreDefineProduct.DeleteStat = 0 AND StoreDefineVariableProduct.UpdateStat = 1 GROUP BY StoreDefineVariableProduct.Id ,StoreDefineVariableProduct.IdWp", DataSource)

                AdpProduct.Fill(DtProduct)
            End Using

            ' No pending products counts as success, and the attribute query and the store call
            ' are skipped.
            If DtProduct.Rows.Count = 0 Then Return True


            Dim DtProductAttribute As New DataTable
            ' One row per distinct (variable product, attribute, value) triple for the same
            ' pending products, ordered so that an attribute's values sit together.
            Using AdpProductAttribute As New SqlDataAdapter("Select DISTINCT StoreDefineProduct.IdVariable ,StoreDefineAttribute.Id ,StoreDefineAttributev.Id AS IdV ,StoreDefineAttribute.[Name] ,StoreDefineAttributev.[Name] AS NameV FROM StoreDefineProduct INNER JOIN StoreDefineVariableProduct ON StoreDefineProduct.IdVariable = StoreDefineVariableProduct.Id INNER JOIN StoreProductAttribute ON StoreProductAttribute.IdKala = StoreDefineProduct.IdKala INNER JOIN StoreDefineAttributev ON StoreDefineAttributev.Id = StoreProductAttribute.IdAttributeV INNER JOIN StoreDefineAttribute ON StoreDefineAttribute.Id = StoreDefineAttributev.IdAttribute INNER JOIN Define_Kala ON Define_Kala.Id = StoreDefineProduct.IdKala WHERE  StoreDefineVariableProduct.IdWp is not null And StoreDefineVariableProduct.UpdateStat=1 AND StoreDefineProduct.DeleteStat = 0 ORDER BY StoreDefineProduct.IdVariable ,StoreDefineAttribute.Id ,StoreDefineAttributev.Id", DataSource)
                AdpProductAttribute.Fill(DtProductAttribute)
            End Using


            Dim PageNum As Integer = 0
            Dim moreitem As Boolean = True
            ' This is overwritten per page before use; it holds the size of the current slice.
            Dim ProductCount As Integer = StoreObjectProperties.PackedSize
            Dim Count As Integer = 0
            Dim ProductBatchUpdate As New StoreObjectProperties.ProductBatchUpdate
            Dim ProductBatchUpdates As New List(Of StoreObjectProperties.ProductBatchUpdate)
            Dim Attribute As New StoreObjectProperties.Attributes
            Dim Attributes As New List(Of StoreObjectProperties.Attributes)
            Dim Options As New List(Of String)
            For Each dr As DataRow In DtProduct.Rows
                ' The sku is the local Id with a leading "0". Price, stock and type are fixed
                ' values for every entry.
                ProductBatchUpdate = New StoreObjectProperties.ProductBatchUpdate With
                {
                 .id = dr("IdWp"),
                 .name = dr("Nam").ToString,
                 .sku = "0" & dr("Id").ToString,
                 .regular_price = "1",
                 .stock_quantity = 1,
                 .type = "variable"
                }
                ' Descriptions are sent only when description sync is switched on; otherwise those
                ' fields stay unset.
                If StoreObjectProperties.DescSync Then
                    ProductBatchUpdate.short_description = dr("ShortDescribKala")
                    ProductBatchUpdate.description = dr("DescribKala")
                End If

                ' This limits the view to the attribute rows of the current product, so the loop
                ' below sees only its attributes.
                DtProductAttribute.DefaultView.RowFilter = "IdVariable = " & dr("IdVariable")
                Attributes = New List(Of StoreObjectProperties.Attributes)
                For Each drA As DataRowView In DtProductAttribute.DefaultView
                    ' The view has one row per value, so an attribute name already added is
                    ' skipped to give one attribute per name.
                    If Attributes.Any(Function(x) x.name = drA("Name")) Then Continue For
                    Attribute = New StoreObjectProperties.Attributes With
                    {
                      .name = drA("Name"),
                      .variation = True,
                      .visible = True
                    }
                    Options = New List(Of String)
                    ' This scans the whole table, not the filtered view, for rows with the same
                    ' attribute Id and product, and collects each value name once.
                    For Each row As DataRow In DtProductAttribute.Rows
                        If row("Id") = drA("Id") And row("IdVariable") = drA("IdVariable") Then
                            If Not Options.Contains(row("NameV")) Then
                                Options.Add(row("NameV"))
                            End If
                        End If
                    Next
                    Attribute.options = Options
                    Attributes.Add(Attribute)
                    ProductBatchUpdate.attributes = Attributes
                Next

                ' A unit attribute is added only when some member item has DK set, some has DK_JOZ
                ' above 1, and units are enabled in settings.
                If CBool(dr("DK")) And dr("DK_Joz") > 1 And dr("HasVahed") Then
                    ' All three names must be non-empty; the SQL uses '' for a missing unit name
                    ' or a disabled one.
                    If dr("Vahed") <> "" And dr("Vahed1") <> "" And dr("Vahed2") <> "" Then
                        Attribute = New StoreObjectProperties.Attributes
                        Attributes = New List(Of StoreObjectProperties.Attributes)
                        Options = New List(Of String)
                        Attribute.name = dr("Vahed")
                        Attribute.variation = True
                        Attribute.visible = True
                        Options.Add(dr("Vahed1"))
                        Options.Add(dr("Vahed2"))
                        Attribute.options = Options
                        Attributes.Add(Attribute)

                        ' The unit attribute is appended after the product's regular attributes,
                        ' with the two unit names as its options.
                        ProductBatchUpdate.attributes.AddRange(Attributes)
                    End If
                End If

                ProductBatchUpdates.Add(ProductBatchUpdate)

            Next

            Dim Products As New StoreObjectProperties.ProductBatch

            Do While moreitem
                Count = 0
                ProductCount = StoreObjectProperties.PackedSize
                Products = New StoreObjectProperties.ProductBatch

                ' The last page may be partial. For example, with PackedSize 10, 23 entries and
                ' PageNum 2, 23 < 30, so ProductCount = 23 - 20 = 3.
                If ProductBatchUpdates.Count < (((PageNum * StoreObjectProperties.PackedSize) + StoreObjectProperties.PackedSize)) Then
                    ProductCount = ProductBatchUpdates.Count - (PageNum * StoreObjectProperties.PackedSize)
                End If

                ' GetRange(PageNum * PackedSize, ProductCount) takes that page's slice, e.g.
                ' entries 20 to 22 in the example above.
                Products.update = ProductBatchUpdates.GetRange(PageNum * StoreObjectProperties.PackedSize, ProductCount)

resendLoop:

                ' The label sits before the send, so a failed send repeats with the same Products.
                ' The first try plus three resends makes at most four calls per page.
                Dim ResultProduct As StoreObjectProperties.ProductBatch = Await StoreObjectProperties._SyncProduct(Products)

                If ResultProduct IsNot Nothing Then
                    Count = 0
                    ' The local flags are cleared only for products the store sent back, not for
                    ' everything in Products.
                    Await UpdateLocalProductBatch(Products, ResultProduct)


                    ' The bar grows by the page size only while that stays within Maximum;
                    ' otherwise the page leaves it as it is.
                    If PrBProduct.Value + ProductCount <= PrBProduct.Maximum Then
                        PrBProduct.Value += ProductCount
                    End If

                    ' This lets the form repaint and handle input between pages, since the loop
                    ' runs on the UI thread.
                    Application.DoEvents()

                Else

                    ' Count is reset at the top of each page, so each page gets its own three
                    ' resends.
                    If Count < 3 Then
                        Count += 1
                        GoTo resendLoop
                    End If
                    Return False
                End If
                ' The loop ends after the first page that holds fewer than PackedSize products,
                ' or after the page that holds the last product.
                If (PageNum + 1) * StoreObjectProperties.PackedSize >= ProductBatchUpdates.Count Then
                    moreitem = False
                End If

                PageNum += 1

            Loop


            Return True

        Catch ex As Exception
            ' The message and stack trace are logged under this form and method name, and the
            ' caller then gets False.
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreProductSync", "UpdateVariableProduct")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns True when the update ran or there was nothing to update, and False if the database
    ''' step threw.
    ''' </summary>
    Private Async Function UpdateLocalProductBatch(ByVal BeforeSend As StoreObjectProperties.ProductBatch, AfterSending As StoreObjectProperties.ProductBatch) As Task(Of Boolean)

        Try
            Dim strlist As String = ""

            ' Ids of zero or less are skipped. For example, returned ids 15, 0 and 22 give
            ' ",15,22", and the leading comma is removed below.
            For i As Integer = 0 To AfterSending.update.Count - 1
                If AfterSending.update(i).id > 0 Then
                    strlist += "," & AfterSending.update(i).id
                End If
            Next


            If strlist <> "" Then
                ' The shared connection is opened only if needed and closed again after the
                ' update, on success or failure.
                If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()

                ' Clearing UpdateStat stops these products from being picked up by the next run's
                ' pending-products query.
                Using cmd As New SqlCommand("Update StoreDefineVariableProduct Set UpdateStat=0 Where IdWp in(" & strlist.Remove(0, 1) & ")", ConectionBank)
                    cmd.ExecuteNonQuery()
                End Using

                If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            End If

            Return True

        Catch ex As Exception
            ' This closes the shared connection so a failed update does not leave it open.
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            Return False
        End Try


    End Function



End Class
