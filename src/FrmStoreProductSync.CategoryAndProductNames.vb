' Sends local category and product names to the remote store in batches. Products also carry
' descriptions, tags, a "dk" meta entry and an optional unit-based variation attribute. Each
' Update function reads rows with one SQL query and builds a full list of update objects. It then
' slices that list into packs of StoreObjectProperties.PackedSize and awaits the matching _Sync
' call for each pack, retrying a pack once before returning False. PrBCategory and PrBProduct
' advance by each sent pack's size. After each successful product pack, UpdateLocalProductBatch
' sets UpdateStat=1 locally for products that carried attributes.
Imports CYVOVO.BOL
Imports CYVOVO.BOL.StoreObjectProperties
Imports Newtonsoft.Json
Imports System.Net.Http
Imports WordPressPCL

Partial Public Class FrmStoreProductSync
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True when there is nothing to send or every pack was accepted. Returns False when a
    ''' pack fails twice or any exception is caught and logged through GetError.
    ''' </summary>
    Private Async Function UpdateCategoryName() As Task(Of Boolean)
        Try
            Dim Ds As New DataTable
            ' ParentWp is NULL when a category has a parent that has no IdWp in StoreCategorySync.
            ' Such categories are filtered out. Top-level categories (Parent = 0) get ParentWp = 0
            ' and are kept, but only if they have an IdWp of their own.
            Using Da As New SqlClient.SqlDataAdapter("Select [Name],[IdWp] From (Select Id,[Name],Parent ,IdWp= (Select Top 1 IdWp From StoreCategorySync Where StoreCategorySync.IdCategory=CatalogCategory.Id) ,ParentWp=Case When CatalogCategory.Parent <> 0 Then(Select Top 1 IdWp From StoreCategorySync Where StoreCategorySync.IdCategory=CatalogCategory.Parent ) Else 0 End From CatalogCategory) As AllData Where AllData.IdWp is not null And AllData.ParentWp is not null", PublicFunction.DataSource)
                Da.Fill(Ds)
            End Using
            ' Returns before the progress bar is touched, so its Maximum is never set to 0.
            If Ds.Rows.Count = 0 Then Return True
            Me.PrBCategory.Maximum = Ds.Rows.Count
            Me.PrBCategory.Value = 0
            Dim countPack As Integer = 0
            Dim blnDoJob As Boolean = True
            Dim intPackSize As Integer = StoreObjectProperties.PackedSize
            Dim countFault As Integer = 0
            Dim cntAll = New List(Of CategoryBatchUpdateName)
            Dim updateName = New CategoryBatchUpdateName

            For Each dv As DataRow In Ds.Rows
                updateName = New CategoryBatchUpdateName
                updateName.id = dv("IdWp")
                updateName.name = dv("Name").ToString()
                cntAll.Add(updateName)

            Next
            Dim ConData As New CategoryBatchName
            While blnDoJob

                countFault = 0
                ' Resets intPackSize to the full size each pass because the block below may shrink
                ' it for the last pack.
                intPackSize = StoreObjectProperties.PackedSize
                ConData = New CategoryBatchName
                ' Shortens only the final pack. With PackedSize 10 and 25 items, packs 0 and 1
                ' take 10 each. For pack 2, 25 < 30, so intPackSize becomes 25 - 20 = 5.
                If cntAll.Count < countPack * StoreObjectProperties.PackedSize + StoreObjectProperties.PackedSize Then
                    intPackSize = cntAll.Count - (countPack * StoreObjectProperties.PackedSize)
                End If
                ConData.update = cntAll.GetRange(countPack * StoreObjectProperties.PackedSize, intPackSize)


' The retry jumps back here and resends the same ConData without rebuilding it.
DoSend:
                ' A Nothing result is the only failure signal checked here.
                Dim Result = Await StoreObjectProperties._SyncCategoryName(ConData)

                If Not Result Is Nothing Then
                    countFault = 0
                    ' Keeps Value from exceeding Maximum, which the ProgressBar would reject with
                    ' an exception.
                    If Not PrBCategory.Value + intPackSize > PrBCategory.Maximum Then
                        PrBCategory.Value = PrBCategory.Value + intPackSize
                    End If
                    ' Lets the form repaint the progress bar between packs.
                    Application.DoEvents()
                Else

                    ' countFault is reset at the start of every pack, so each pack gets exactly
                    ' one retry before the whole sync returns False.
                    If countFault < 1 Then
                        countFault += 1
                        GoTo DoSend
                    Else
                        Return False
                    End If
                End If
                ' The loop stops after a pack shorter than PackedSize. With 20 items and size 10,
                ' packs 0 and 1 are full. Pack 2 is then built from GetRange(20, 0) with zero
                ' items and sent, and the loop ends because 0 < 10.
                If cntAll.GetRange(countPack * StoreObjectProperties.PackedSize, intPackSize).Count < StoreObjectProperties.PackedSize Then blnDoJob = False
                countPack += 1
            End While

            Return True

        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreProductSync", "UpdateCategoryName")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Follows the same pack, retry and progress pattern as UpdateCategoryName. It adds
    ''' product-specific fields and a local status update after each accepted pack.
    ''' </summary>
    Private Async Function UpdateProductName() As Task(Of Boolean)
        Try
            Dim Ds As New DataTable
            ' Reads the StoreSetting flags once. The unit attribute is the StoreDefineAttribute
            ' row with Show = 0, and its values with Order 0 and 1 supply Vahed1 and Vahed2. When
            ' a DefineVahed flag is set, that slot instead uses the product's own Define_Vahed
            ' name. Only non-deleted products that already have an IdWp are returned.
            Using Da As New SqlClient.SqlDataAdapter("DECLARE @HasVahed BIT;
SET @HasVahed = isnull(( SELECT TOP 1
                                Vahed
                         FROM   StoreSetting
                       ), 0);


DECLARE @DefineVahed1 BIT;
SET @DefineVahed1 = isnull(( SELECT TOP 1
                                        DefineVahed1
                             FROM       StoreSetting
                           ), 0);
DECLARE @DefineVahed2 BIT;
SET @DefineVahed2 = isnull(( SELECT TOP 1
                                        DefineVahed2
                             FROM       StoreSetting
                           ), 0);
    
DECLARE @Vahed NVARCHAR(50);
SET @Vahed = Isnull(( SELECT TOP 1
                                [Name]
                      FROM      StoreDefineAttribute
                      WHERE     [Show] = 0
                    ), '');

DECLARE @Vahed1 NVARCHAR(50);
SET @Vahed1 = Isnull(( SELECT TOP 1
                                [name]
                       FROM     StoreDefineAttributeV
                       WHERE    IdAttribute IN (
                                SELECT  Id
                                FROM    StoreDefineAttribute
                                WHERE   [Show] = 0 )
                                AND [Order] = 0
                     ), '')

DECLARE @Vahed2 NVARCHAR(50);
SET @Vahed2 = Isnull(( SELECT TOP 1
                                [name]
                       FROM     StoreDefineAttributeV
                       WHERE    IdAttribute IN (
                                SELECT  Id
                                FROM    StoreDefineAttribute
                                WHERE   [Show] = 0 )
                                AND [Order] = 1
                     ), '');

    
SELECT  StoreDefineProduct.IdWp
       ,Define_kala.Nam
       ,StoreDefineProduct.IdKala
	   ,PublishStat
       ,DescribKala = Isnull(Define_kala.DescribKala, '')
       ,ShortDescribKala = Isnull(Define_kala.ShortDesc, '')
	   ,DK
	   ,DK_Joz
	   ,HasVahed = @HasVahed
	   ,Vahed = CASE WHEN  @HasVahed = 0 THEN '' ELSE @Vahed END
       ,Vahed1 = CASE WHEN @HasVahed = 1 AND Dk = 1 AND DK_JOZ > 1 THEN CASE WHEN @DefineVahed1 = 1 THEN (SELECT TOP 1 nam FROM Define_Vahed WHERE id=Define_kala.IdVahed)ELSE @Vahed1 END ELSE '' END
       ,Vahed2 = CASE WHEN @HasVahed = 1 AND Dk = 1 AND DK_JOZ > 1 THEN CASE WHEN @DefineVahed2 = 1 THEN (SELECT TOP 1 nam FROM Define_Vahed WHERE id=Define_kala.IdVahed)ELSE @Vahed2 END ELSE '' END
       ,HasTag = isnull(CatalogTagRKala.Id, 0)
       ,TotalSale = isnull(StoreProductTotalSale.Id,0)
FROM    StoreDefineProduct
        INNER JOIN Define_kala ON Define_kala.Id = StoreDefineProduct.IdKala
        LEFT JOIN (SELECT IdKala, Id = MIN(Id) FROM CatalogTagRKala GROUP BY IdKala) AS CatalogTagRKala ON CatalogTagRKala.IdKala = Define_kala.Id
        LEFT JOIN StoreProductTotalSale ON StoreProductTotalSale.IdKala = StoreDefineProduct.IdKala
WHERE   DeleteStat = 0
        AND IdWp IS NOT NULL
"    , PublicFunction.DataSource)
                ' Unit columns come back as empty strings, not NULL, unless HasVahed = 1, DK = 1
                ' and DK_Joz > 1. The checks below rely on this.
                Da.Fill(Ds)
            End Using
            If Ds.Rows.Count = 0 Then Return True
            Me.PrBProduct.Maximum = Ds.Rows.Count
            Me.PrBProduct.Value = 0
            Dim countPack As Integer = 0
            Dim blnDoJob As Boolean = True
            Dim intPackSize As Integer = StoreObjectProperties.PackedSize
            Dim countFault As Integer = 0
            Dim cntAll = New List(Of ProductBatchUpdateName)
            Dim crUpdate = New ProductBatchUpdateName
            Dim crAtt = New Attributes
            Dim crAttL = New List(Of Attributes)
            Dim crMetaL = New List(Of String)
            Dim crAttDefault = New Defaultattributes
            Dim crAttDefaultL As New List(Of Defaultattributes)
            Dim meta = New Metadata
            For Each crRw As DataRow In Ds.Rows
                crUpdate = New ProductBatchUpdateName
                crUpdate.id = crRw("IdWp")
                crUpdate.name = crRw("Nam").ToString()
                ' Descriptions are sent only when DescSync is enabled; otherwise those fields are
                ' left unset.
                If StoreObjectProperties.DescSync Then
                    crUpdate.description = crRw("DescribKala")
                    crUpdate.short_description = crRw("ShortDescribKala")
                End If
                ' HasTag is the smallest tag Id or 0, so tags are fetched only for products with
                ' at least one tag. The lookup's task is waited on synchronously through Result.
                If crRw("HasTag") <> 0 Then crUpdate.tags = StoreObjectProperties.GetTagForkala(crRw("IdKala"), 0).Result
                meta = New Metadata
                meta.key = "dk"
                ' A DK_Joz of 0 is sent as 1. For example, 12 stays 12 and 0 becomes 1.
                meta.value = If(crRw("DK_Joz") = 0, 1, crRw("DK_Joz"))
                crUpdate.meta_data.Add(meta)
                ' Adds a variation attribute only for products with DK set, DK_Joz above 1, units
                ' enabled, and no StoreProductTotalSale row (TotalSale = 0).
                If CBool(CBool(crRw("DK")) And crRw("DK_Joz") > 1) And CBool(crRw("HasVahed")) And crRw("TotalSale") = 0 Then
                    ' All three unit names must be non-empty. Otherwise the product is sent
                    ' without attributes and is not marked by UpdateLocalProductBatch.
                    If crRw("Vahed") <> "" And crRw("Vahed1") <> "" And crRw("Vahed2") <> "" Then
                        ' Fresh lists are created per product so no two update objects share the
                        ' same attribute or option list.
                        crAtt = New Attributes
                        crAttL = New List(Of Attributes)
                        crMetaL = New List(Of String)
                        crAttDefault = New Defaultattributes
                        crAttDefaultL = New List(Of Defaultattributes)
                        ' One attribute named after the unit, with options Vahed1 and Vahed2. The
                        ' second option is made the default.
                        crAtt.name = crRw("Vahed")
                        crAtt.variation = True
                        crAtt.visible = True
                        crMetaL.Add(crRw("Vahed1"))
                        crMetaL.Add(crRw("Vahed2"))
                        crAtt.options = crMetaL
                        crAttL.Add(crAtt)
                        crUpdate.attributes = crAttL
                        crAttDefault.name = crRw("Vahed")
                        crAttDefault.option = crRw("Vahed2")
                        crAttDefaultL.Add(crAttDefault)
                        crUpdate.default_attributes = crAttDefaultL
                    End If

                End If

                cntAll.Add(crUpdate)
            Next

            Dim UpName = New ProductBatchName
            While blnDoJob

                countFault = 0
                intPackSize = StoreObjectProperties.PackedSize
                UpName = New ProductBatchName
                If cntAll.Count < countPack * StoreObjectProperties.PackedSize + StoreObjectProperties.PackedSize Then
                    intPackSize = cntAll.Count - (countPack * StoreObjectProperties.PackedSize)
                End If
                UpName.update = cntAll.GetRange(countPack * StoreObjectProperties.PackedSize, intPackSize)


DoSend:
                Dim Result = Await StoreObjectProperties._SyncProductName(UpName)

                If Not Result Is Nothing Then
                    countFault = 0
                    ' Runs only after the store accepted the pack. Its Boolean result is not
                    ' checked, so a failed local update does not stop the sync.
                    Await UpdateLocalProductBatch(UpName)
                    If Not PrBProduct.Value + intPackSize > PrBProduct.Maximum Then
                        PrBProduct.Value = PrBProduct.Value + intPackSize
                    End If
                    Application.DoEvents()
                Else

                    If countFault < 1 Then
                        countFault += 1
                        GoTo DoSend
                    Else
                        Return False
                    End If
                End If
                ' Uses the same stop rule as the category loop, including the zero-item final pack
                ' when the count is an exact multiple of PackedSize.
                If cntAll.GetRange(countPack * StoreObjectProperties.PackedSize, intPackSize).Count < StoreObjectProperties.PackedSize Then blnDoJob = False
                countPack += 1
            End While

            Return True

        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreProductSync", "UpdateProductName")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Builds one command text from the sent pack and runs it on the shared ConectionBank
    ''' connection. Returns True when there is nothing to mark.
    ''' </summary>
    Private Async Function UpdateLocalProductBatch(ByVal AfterSending As ProductBatchName) As Task(Of Boolean)
        Try


            Dim Skl As String = ""
            For i As Integer = 0 To AfterSending.update.Count - 1
                ' Only items with a positive store id and a non-empty attribute list are marked.
                If AfterSending.update(i).id > 0 Then
                    If Not AfterSending.update(i).attributes Is Nothing Then
                        If AfterSending.update(i).attributes.Count > 0 Then
                            ' Each statement is prefixed with ";". The first one is stripped
                            ' below, so for example ids 5 and 9 give "Update ... =5;Update ...
                            ' =9".
                            Skl &= ";Update StoreDefineProduct Set UpdateStat=1  Where IdWp =" & AfterSending.update(i).id
                        End If
                    End If
                End If

            Next


            If Skl <> "" Then Skl = Skl.Remove(0, 1) Else Return True
            ' Opens the shared connection only when needed and closes it afterwards, including in
            ' the Catch block. The Catch returns False without logging the error.
            If Not ConectionBank.State = ConnectionState.Open Then ConectionBank.Open()
            Using CmdState = New SqlClient.SqlCommand(Skl, PublicFunction.ConectionBank)
                CmdState.ExecuteNonQuery()
            End Using
            If ConectionBank.State = System.Data.ConnectionState.Open Then ConectionBank.Close()
            Return True
        Catch ex As Exception
            If ConectionBank.State = System.Data.ConnectionState.Open Then ConectionBank.Close()
            Return False
        End Try
    End Function

End Class
