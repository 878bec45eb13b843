Imports System.Data.SqlClient

Namespace BOL


Partial Public Class StoreObjectProperties


    ''' <summary>
    ''' Writes the store's response for one batch back into the local tables. Returns True only when
    ''' every step ran without an exception. Each entry of AfterSending.create and
    ''' AfterSending.update is matched to BeforeSend by index, so the i-th result must belong to the
    ''' i-th item sent. The method has no Await, so it runs to completion on the calling thread
    ''' before the task is returned.
    ''' </summary>
    Private Shared Async Function InsertLocalBatchPricAndCount2(Variable As Boolean, Id As String, BeforeSend As ProductVariationPropertiesBatch, AfterSending As ProductVariationPropertiesBatchResult, Deleted As Boolean) As Task(Of Boolean)
    ' There is no transaction. Each block commits on its own, so a failure in a later block leaves
    ' earlier inserts, updates and deletes in place, and the method then returns False.
    Try
            ' Values collects ",(...)" row tuples for one multi-row insert, Batch_Execute_Value
            ' collects ";Update ..." statements, and Execute_Value collects ",id" items. Each
            ' begins with its separator, which Remove(0, 1) strips just before use.
            Dim Values As String = ""
            ' List_Product_Id_Simple and List_Product_Id_SimpleUpdate hold local product ids taken
            ' from skus. List_Product_Id_SimpleDelete holds store ids (IdWp).
            Dim List_Product_Id_Simple As New List(Of Integer)
            ' In the variable branch this is filled from update skus that contain a "/". In the
            ' simple branch it gets every update item with a positive id. It works against
            ' List_Product_Id_Simple in both directions: ids in it are kept out of the
            ' UpdateStat-only reset after the insert. In turn it drives the recalculation once the
            ' ids found in List_Product_Id_Simple are removed from it.
            Dim List_Product_Id_SimpleUpdate As New List(Of Integer)
            ' Only the variable branch fills or reads this list. Its ids are joined with "," into
            ' the IN (...) lists of the removal block. A store id reported twice appears twice in
            ' IN and still matches the same rows.
            Dim List_Product_Id_SimpleDelete As New List(Of Integer)
            ' Only plain skus in the variable branch's create list fill this. All queued
            ' statements travel in one command text, so SQL Server runs them in order in one round
            ' trip.
            Dim Batch_Execute_Value As String = ""
            ' Also used only by the variable branch. Each item comes from CInt, so the joined text
            ' is a comma list of integers by the time it reaches the recalculation's IN (...)
            ' clauses.
            Dim Execute_Value As String = ""

        ' Clears the unit rows whose Idkala equals Id, so the rows inserted further down replace
        ' them instead of adding to them. This runs before any sku is parsed, so it stays applied
        ' even if parsing later throws.
        If Deleted = True Then
            ' The shared connection is opened only when needed and closed again after each block.
            ' A connection the caller left open is closed here as well.
            If ConectionBank.State = ConnectionState.Open Then
            Else
                ' If Open throws, the Catch finds the connection not open and the method returns
                ' False before any row is removed.
                ConectionBank.Open()
            End If
            Using cmd As New SqlCommand("Delete StoreProductUnit Where Idkala=@Id", ConectionBank)
                ' Id is the only value in this method sent as a SqlParameter, and every other id
                ' below is written into the command text. AddWithValue takes its SQL type from the
                ' .NET String, so Id travels as text. The Delete does not depend on Variable, so
                ' it also runs before the simple branch.
                cmd.Parameters.AddWithValue("@Id", Id)
                ' The affected-row count is ignored, so a product that has no unit rows yet passes
                ' through without error.
                cmd.ExecuteNonQuery()
            End Using

            ' Closing right after the Delete means each later block reopens the shared connection.
            ' No state carried between blocks depends on it staying open, since every command
            ' declares its own variables.
            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If
        End If

        ' Variable products: a sku of the form "productId/attributeValueId" is a unit of the
        ' variable product Id, and a sku without "/" is a plain product id.
        If Variable = True Then

            ' A Nothing create list skips this loop. When it is present, BeforeSend.create must be
            ' non-null and at least as long, because every positive result whose sku has a "/"
            ' reads BeforeSend.create(i). Id must convert with CLng, or the first such unit throws
            ' and the branch writes nothing.
            If AfterSending.create IsNot Nothing Then
                ' All parsing in this branch happens in these loops, before any statement of the
                ' branch is sent. A sku that CInt cannot convert throws here, and nothing from
                ' this branch is written.
                For i As Integer = 0 To AfterSending.create.Count - 1
                    ' Items the store returned with an id of 0 or less are skipped and keep their
                    ' local state.
                    If AfterSending.create(i).id > 0 Then
                        ' The test reads the returned sku, but the numbers are taken from the sent
                        ' sku at the same index, so both must carry the same text.
                        If AfterSending.create(i).sku.Contains("/") Then
                            ' Example: Id "45", sent sku "120/7" and store id 9001 append
                            ' ",(45,120,7,9001)", which means IdVariable 45, IdKala 120,
                            ' IdAttributeV 7 and IdWP 9001. Everything after the first "/" must
                            ' convert to one integer, so "120/7/3" throws.
                            Values += ",(" & CLng(Id) & "," & CInt(BeforeSend.create(i).sku.Substring(0, BeforeSend.create(i).sku.IndexOf("/"))) & "," & CInt(BeforeSend.create(i).sku.Substring(BeforeSend.create(i).sku.IndexOf("/") + 1)) & "," & AfterSending.create(i).id & ")"
                            ' Remembers the product so its UpdateStat can be reset after the
                            ' insert.
                            List_Product_Id_Simple.Add(CInt(BeforeSend.create(i).sku.Substring(0, BeforeSend.create(i).sku.IndexOf("/"))))
                        Else
                            ' A plain product gets its store id written directly. The statement is
                            ' queued and runs after the removal block. Example: store id 9002 for
                            ' sku "130" queues ";Update StoreDefineProduct Set
                            ' IdWp=9002,UpdateStat=0,... Where Idkala=130".
                            Batch_Execute_Value += ";Update StoreDefineProduct Set IdWp=" & AfterSending.create(i).id & ",UpdateStat=0,UpdateTime = GETDATE() Where Idkala=" & CInt(AfterSending.create(i).sku)
                        End If
                    End If
                Next
            End If

            ' The update list follows the same index pairing, here with BeforeSend.update. Its
            ' items never add insert rows. They only choose which products get recalculated.
            If AfterSending.update IsNot Nothing Then
                ' If BeforeSend.update has fewer entries than this list, indexing past its end
                ' throws and the method returns False. The unit Delete at the top has already been
                ' committed by then.
                For i As Integer = 0 To AfterSending.update.Count - 1
                    ' Only results with a positive store id count. An id of 0 or less keeps the
                    ' product out of both recalculation paths.
                    If AfterSending.update(i).id > 0 Then
                        ' For updated units only the product id is kept. Prices and stock are
                        ' recomputed from local tables, not read from the response.
                        If AfterSending.update(i).sku.Contains("/") Then
                            ' Example: sent sku "121/8" adds 121 to List_Product_Id_SimpleUpdate.
                            ' The text after the "/" is not parsed in this loop, so it need not be
                            ' numeric, and an update never changes the unit row itself.
                            List_Product_Id_SimpleUpdate.Add(CInt(BeforeSend.update(i).sku.Substring(0, BeforeSend.update(i).sku.IndexOf("/"))))
                        Else
                            ' Plain skus from the update list are recalculated by the
                            ' Execute_Value statement further down.
                            Execute_Value += "," & CInt(BeforeSend.update(i).sku)
                        End If
                    End If
                Next

            End If
            ' The store's delete results are read on their own. BeforeSend.delete is never
            ' consulted, so no index pairing applies to this list.
            If AfterSending.delete IsNot Nothing Then
                For i As Integer = 0 To AfterSending.delete.Count - 1
                    ' Only the id of each entry is read, never its sku. A non-positive id leaves
                    ' the local rows carrying that store id untouched.
                    If AfterSending.delete(i).id > 0 Then
                        ' These are store ids, not local product ids. They drive the removal
                        ' block.
                        List_Product_Id_SimpleDelete.Add(AfterSending.delete(i).id)
                    End If
                Next
            End If

            ' Values is non-empty only when at least one created item had a positive id and a "/"
            ' in its returned sku.
            If Values <> "" Then
                If ConectionBank.State = ConnectionState.Open Then
                Else
                    ConectionBank.Open()
                End If
                ' One insert carries every unit row. As a single statement, it either adds all
                ' rows or, on any constraint error, none.
                Using cmd As New SqlCommand("insert into StoreProductUnit (IdVariable,IdKala,IdAttributeV,IdWP) Values " & Values.Remove(0, 1), ConectionBank)
                    ' Example: Values ",(45,120,7,9001),(45,121,8,9003)" becomes
                    ' "(45,120,7,9001),(45,121,8,9003)" after Remove(0, 1). SQL Server accepts at
                    ' most 1000 row value expressions in one VALUES list. A batch with more
                    ' created units than that fails here, and nothing of this insert is written.
                    cmd.ExecuteNonQuery()
                End Using
                ' Products that were created and are not also in the update list only get
                ' UpdateStat reset here. Products in the update list get it reset by their
                ' recalculation instead.
                Dim List_Product_Id_Simple2 = List_Product_Id_Simple.Where(Function(ProductId) Not List_Product_Id_SimpleUpdate.Contains(ProductId)).Distinct()
                ' List_Product_Id_Simple2 is a deferred LINQ query: Count runs it once here, and
                ' String.Join runs it again below. Example: created [120, 120, 121] with updated
                ' [121] yields [120].
                If List_Product_Id_Simple2.Count > 0 Then
                    ' The insert and this update share the open connection but run as separate
                    ' commands. The inserted unit rows therefore stay even if this update fails.
                    Using cmd1 As New SqlCommand("Update StoreDefineProduct Set UpdateStat=0,UpdateTime = GETDATE() Where IdKala In(" & (String.Join(",", List_Product_Id_Simple2)) & ")", ConectionBank)
                        cmd1.ExecuteNonQuery()
                    End Using
                End If
                ' The close comes after both statements, so the UpdateStat reset reuses the
                ' connection that the insert opened.
                If ConectionBank.State = ConnectionState.Open Then
                    ConectionBank.Close()
                End If
            End If

            ' Recalculates price, special price, the five cost levels and stock for unit products
            ' that were updated and not created in this batch.
            If List_Product_Id_SimpleUpdate.Count > 0 Then
                ' This mirrors the filter after the insert: it keeps updated ids that were not
                ' created. Example: updated [121, 122, 122] with created [120, 121] yields [122],
                ' and Distinct drops the repeat.
                Dim List_Product_Id_Simple2 = List_Product_Id_SimpleUpdate.Where(Function(ProductId) Not List_Product_Id_Simple.Contains(ProductId)).Distinct()
                ' When every updated unit product was also created in this batch, the filter is
                ' empty and the connection is never opened for this block.
                If List_Product_Id_Simple2.Count > 0 Then
                    ' The current value of WarehouseId is read each time the command text is built
                    ' and placed as text inside IN (...). Its text must therefore form a valid
                    ' list of warehouse ids.
                    If ConectionBank.State = ConnectionState.Open Then
                    Else
                        ConectionBank.Open()
                    End If
                    ' Each listed product is joined to Define_CostKala for
                    ' StoreSetting.CityPriceId and to Define_Kala through plain WHERE conditions.
                    ' A product missing either row drops out and keeps its old values. PriceLevel
                    ' and SpecialPriceLevel pick the source column: 0 gives 0, and 1 to 5 give
                    ' CostSmalKala, CostBigKala, EndCost, CostLevel_4 and CostLevel_5. Any other
                    ' value gives NULL, because the CASE has no ELSE. Example: PriceLevel 3 and
                    ' EndCost 250 set Price to 250. Level1 to Level5 copy the cost columns, with
                    ' NULL turned into 0.
                    Using cmd1 As New SqlCommand("Update StoreDefineProduct SET Price = NewPrice ,SpecialPrice = NewSpecialPrice ,[Count] = NewCount ,level1 = CostSmalKala ,level2 = CostBigKala ,level3 = EndCost ,level4 = CostLevel_4 ,level5 = CostLevel_5 ,UpdateStat = 0,UpdateTime = GETDATE() FROM StoreDefineProduct INNER JOIN ( SELECT IdKala ,NewPrice ,NewSpecialPrice ,NewCount ,CostSmalKala = isnull(CostSmalKala, 0) ,CostBigKala = isnull(CostBigKala, 0) ,EndCost = isnull(EndCost, 0) ,CostLevel_4 = isnull(CostLevel_4, 0) ,CostLevel_5 = isnull(CostLevel_5, 0) FROM ( SELECT StoreDefineProduct.IdKala ,Price = isnull(Price, 0) ,SpecialPrice = isnull(SpecialPrice, 0)" &
                                            ",[Count] ,NewPrice = CASE WHEN Storesetting.PriceLevel = 0 THEN 0" &
                                            " WHEN Storesetting.PriceLevel = 1 THEN Define_CostKala.CostSmalKala" &
                                            " WHEN Storesetting.PriceLevel = 2 THEN Define_CostKala.CostBigKala" &
                                            " WHEN Storesetting.PriceLevel = 3 THEN Define_CostKala.EndCost" &
                                            " WHEN Storesetting.PriceLevel = 4 THEN Define_CostKala.CostLevel_4" &
                                            " WHEN Storesetting.PriceLevel = 5 THEN Define_CostKala.CostLevel_5" &
                                            " END ,NewSpecialPrice = CASE WHEN Storesetting.SpecialPriceLevel = 0 THEN 0" &
                                            " WHEN Storesetting.SpecialPriceLevel = 1 THEN Define_CostKala.CostSmalKala" &
                                            " WHEN Storesetting.SpecialPriceLevel = 2 THEN Define_CostKala.CostBigKala" &
                                            " WHEN Storesetting.SpecialPriceLevel = 3 THEN Define_CostKala.EndCost" &
                                            " WHEN Storesetting.SpecialPriceLevel = 4 THEN Define_CostKala.CostLevel_4" &
                                            " WHEN Storesetting.SpecialPriceLevel = 5 THEN Define_CostKala.CostLevel_5" &
                                            " END ,Define_CostKala.CostSmalKala ,Define_CostKala.CostBigKala ,Define_CostKala.EndCost ,Define_CostKala.CostLevel_4 ,Define_CostKala.CostLevel_5 ,[NewCount] = ( SELECT TOP 1 [Count] = ROUND(Sum(CASE WHEN DK = 0 THEN KolCount ELSE JozCount END), 0)" &
                                            " FROM ( SELECT AllKalaAnbar.* ,( SELECT ROUND(ISNULL(SUM(AllKolCount.KolCount), 0), 2)" &
                                            " FROM ( SELECT ISNULL(SUM(Count_Kol), 0) AS KolCount" &
                                            " FROM Define_PrimaryKala WHERE IdKala = AllKalaAnbar.ID AND IdAnbar = AllKalaAnbar.IDAnbar" &
                                            " UNION ALL" &
                                            " SELECT ISNULL(SUM(Tranlate_Anbar.Kol * (- 1)), 0) AS KolCount" &
                                            " FROM Tranlate_Anbar WHERE IdKala = AllKalaAnbar.ID AND IdOneAnbar = AllKalaAnbar.IDAnbar" &
                                            " UNION ALL" &
                                            " SELECT ISNULL(SUM(Tranlate_Anbar.Kol), 0) AS KolCount" &
                                            " FROM Tranlate_Anbar WHERE IdKala = AllKalaAnbar.ID AND IdTwoAnbar = AllKalaAnbar.IDAnbar" &
                                            " UNION ALL SELECT ISNULL(SUM(KalaFactorBuy.KolCount), 0) AS KolCount" &
                                            " FROM KalaFactorBuy INNER JOIN ListFactorBuy ON KalaFactorBuy.IdFactor = ListFactorBuy.IdFactor" &
                                            " WHERE (KalaFactorBuy.Activ = 1 AND ListFactorBuy.Activ = 1 AND ListFactorBuy.Stat = 0) AND IdKala = AllKalaAnbar.ID AND IdAnbar = AllKalaAnbar.IDAnbar" &
                                            " UNION ALL SELECT ISNULL(SUM(KalaFactorBackSell.KolCount), 0) AS KolCount FROM KalaFactorBackSell INNER JOIN ListFactorBackSell ON KalaFactorBackSell.IdFactor = ListFactorBackSell.IdFactor WHERE ( KalaFactorBackSell.Activ = 1 AND" &
                                            " ListFactorBackSell.Activ = 1" &
                                            " ) AND IdKala = AllKalaAnbar.ID AND" &
                                            " IdAnbar = AllKalaAnbar.IDAnbar" &
                                            " UNION ALL SELECT ISNULL(SUM(KalaFactorSell.KolCount) * (- 1), 0) AS KolCount FROM KalaFactorSell INNER JOIN ListFactorSell ON KalaFactorSell.IdFactor = ListFactorSell.IdFactor" &
                                            " WHERE ( KalaFactorSell.Activ = 1 AND" &
                                            " ListFactorSell.Activ = 1 AND ListFactorSell.Stat = 3 ) AND" &
                                            " IdKala = AllKalaAnbar.ID AND IdAnbar = AllKalaAnbar.IDAnbar UNION ALL SELECT" &
                                            " ISNULL(SUM(KalaFactorBackBuy.KolCount) * (- 1), 0)" &
                                            " AS KolCount FROM KalaFactorBackBuy INNER JOIN listFactorBackBuy ON KalaFactorBackBuy.IdFactor = ListFactorBackBuy.IdFactor WHERE ( KalaFactorBackBuy.Activ = 1" &
                                            " AND listFactorBackBuy.Activ = 1 ) AND IdKala = AllKalaAnbar.ID AND IdAnbar = AllKalaAnbar.IDAnbar UNION ALL" &
                                            " SELECT ISNULL(SUM(KalaFactorDamage.KolCount) * (- 1), 0) AS KolCount" &
                                            " FROM KalaFactorDamage INNER JOIN" &
                                            " listFactorDamage ON KalaFactorDamage.IdFactor = ListFactorDamage.IdFactor WHERE ( KalaFactorDamage.Activ = 1 AND" &
                                            " ListFactorDamage.Activ = 1 ) AND IdKala = AllKalaAnbar.ID AND IdAnbar = AllKalaAnbar.IDAnbar" &
                                            " ) AS AllKolCount ) KolCount ,( SELECT" &
                                            " ROUND(ISNULL(SUM(AllJozCount.JozCount), 0), 2)" &
                                            " FROM ( SELECT ISNULL(SUM(Count_joz), 0) AS JozCount FROM Define_PrimaryKala WHERE IdKala = AllKalaAnbar.ID AND IdAnbar = AllKalaAnbar.IDAnbar UNION ALL SELECT ISNULL(SUM(Tranlate_Anbar.Joz *" &
                                            " (- 1)), 0) AS JozCount FROM Tranlate_Anbar WHERE IdKala = AllKalaAnbar.ID AND IdOneAnbar = AllKalaAnbar.IDAnbar UNION ALL SELECT" &
                                            " ISNULL(SUM(Tranlate_Anbar.Joz), 0) AS JozCount FROM Tranlate_Anbar WHERE IdKala = AllKalaAnbar.ID AND IdTwoAnbar = AllKalaAnbar.IDAnbar UNION" &
                                            " ALL SELECT ISNULL(SUM(KalaFactorBuy.JozCount), 0) AS JozCount FROM KalaFactorBuy INNER JOIN ListFactorBuy ON KalaFactorBuy.IdFactor = ListFactorBuy.IdFactor WHERE ( KalaFactorBuy.Activ = 1 AND ListFactorBuy.Activ = 1" &
                                            " AND ListFactorBuy.Stat = 0 ) AND IdKala =" &
                                            " AllKalaAnbar.ID AND IdAnbar = AllKalaAnbar.IDAnbar UNION ALL SELECT ISNULL(SUM(KalaFactorBackSell.JozCount), 0) AS JozCount" &
                                            " FROM KalaFactorBackSell INNER JOIN ListFactorBackSell ON KalaFactorBackSell.IdFactor = ListFactorBackSell.IdFactor WHERE (" &
                                            " KalaFactorBackSell.Activ = 1 AND ListFactorBackSell.Activ = 1 ) AND IdKala" &
                                            " = AllKalaAnbar.ID AND" &
                                            " IdAnbar = AllKalaAnbar.IDAnbar UNION ALL SELECT ISNULL(SUM(KalaFactorSell.JozCount) * (- 1), 0) AS JozCount" &
                                            " FROM KalaFactorSell INNER JOIN ListFactorSell ON KalaFactorSell.IdFactor = ListFactorSell.IdFactor" &
                                            " WHERE ( KalaFactorSell.Activ = 1 AND ListFactorSell.Activ = 1 AND ListFactorSell.Stat = 3) AND" &
                                            " IdKala = AllKalaAnbar.ID AND" &
                                            " IdAnbar = AllKalaAnbar.IDAnbar UNION ALL SELECT ISNULL(SUM(KalaFactorBackBuy.JozCount) * (- 1), 0) AS JozCount" &
                                            " FROM KalaFactorBackBuy INNER JOIN listFactorBackBuy ON KalaFactorBackBuy.IdFactor = ListFactorBackBuy.IdFactor WHERE ( KalaFactorBackBuy.Activ =" &
                                            " 1 AND listFactorBackBuy.Activ = 1 ) AND IdKala = AllKalaAnbar.ID AND" &
                                            " IdAnbar = AllKalaAnbar.IDAnbar UNION ALL SELECT" &
                                            " ISNULL(SUM(KalaFactorDamage.JozCount) * (- 1), 0) AS JozCount FROM KalaFactorDamage INNER JOIN listFactorDamage ON KalaFactorDamage.IdFactor = ListFactorDamage.IdFactor WHERE" &
                                            " ( KalaFactorDamage.Activ = 1 AND ListFactorDamage.Activ = 1 ) AND IdKala = AllKalaAnbar.ID" &
                                            " AND IdAnbar = AllKalaAnbar.IDAnbar ) AS AllJozCount ) JozCount FROM ( SELECT AllKala.* ,Define_Anbar.nam AS NamAnbar" &
                                            " ,Define_Anbar.ID AS Idanbar FROM ( SELECT Define_Kala.Id ,Define_Kala.DK" &
                                            " FROM Define_Kala WHERE Define_Kala.Id IN (" & (String.Join(" ,", List_Product_Id_Simple2)) & ") ) AS AllKala ,Define_Anbar WHERE Define_Anbar.Id IN (" & StoreObjectProperties.WarehouseId & ") ) AS AllKalaAnbar ) AS AllAnbar WHERE AllAnbar.Id = StoreDefineProduct.IdKala" &
                                            " GROUP BY Id ) FROM StoreDefineProduct ,Define_CostKala ,Storesetting ,Define_Kala" &
                                            " WHERE StoreDefineProduct.IdKala IN (" & (String.Join(" ,", List_Product_Id_Simple2)) & ") AND Define_Kala.Id = StoreDefineProduct.IdKala AND StoreDefineProduct.IdKala = Define_CostKala.IdKala AND Define_CostKala.IdCity = StoreSetting.CityPriceId" &
                                            " ) AS AllData ) AS AllProduct ON AllProduct.Idkala = StoreDefineProduct.IdKala" &
                                            " WHERE StoreDefineProduct.IdKala IN (" & (String.Join(" ,", List_Product_Id_Simple2)) & ")", ConectionBank)
                        ' For stock, each product is crossed with every Define_Anbar row whose Id
                        ' is in WarehouseId. Per warehouse, the query adds Define_PrimaryKala,
                        ' Tranlate_Anbar rows with the warehouse as IdTwoAnbar, KalaFactorBuy with
                        ' Stat 0 and KalaFactorBackSell. It subtracts Tranlate_Anbar rows with the
                        ' warehouse as IdOneAnbar, KalaFactorSell with Stat 3, KalaFactorBackBuy
                        ' and KalaFactorDamage, counting only rows whose line and header have
                        ' Activ = 1. A DK of 0 takes the Kol sum, and any other DK takes the Joz
                        ' sum. Example: 10 primary, 2 out, 5 bought and 3 sold give 10. Adding 4
                        ' from a second warehouse gives 14.
                        cmd1.ExecuteNonQuery()
                    End Using
                    ' If no id in WarehouseId matches a Define_Anbar row, the stock subquery
                    ' returns no group, and [Count] is set to NULL for that product.
                    If ConectionBank.State = ConnectionState.Open Then
                        ConectionBank.Close()
                    End If
                End If
            End If

            ' Removes everything tied to store ids that the store reported as deleted. Dependent
            ' rows are handled first, because their lookups go through StoreDefineProduct and
            ' StoreProductUnit, which are deleted last.
            If List_Product_Id_SimpleDelete.Count > 0 Then
                ' The removal block runs after the insert and recalculation blocks. A unit row
                ' inserted above whose store id also appears in the delete list is therefore
                ' removed again here.
                If ConectionBank.State = ConnectionState.Open Then
                Else
                    ConectionBank.Open()
                End If
                ' Category sync rows are found three ways: through a product with that IdWp,
                ' through a unit with that IdWp, or through a product under a variable product
                ' with that IdWp.
                Using cmd1 As New SqlCommand("Delete StoreProductCategoryRSync Where Idkala In (Select Idkala FROM StoreDefineProduct WHERE IdWp In (" & (String.Join(",", List_Product_Id_SimpleDelete)) & ") UNION ALL Select Idkala FROM StoreProductUnit WHERE IdWp In (" & (String.Join(",", List_Product_Id_SimpleDelete)) & ") UNION ALL Select Idkala FROM StoreDefineProduct WHERE IdVariable In ( Select Id FROM StoreDefineVariableProduct WHERE IdWp In (" & (String.Join(",", List_Product_Id_SimpleDelete)) & ") ))", ConectionBank)
                    ' Example: store id 9001 on a unit row of product 120 removes the category
                    ' rows of 120. The same id on StoreDefineVariableProduct removes the category
                    ' rows of every product whose IdVariable points to that variable product.
                    ' UNION ALL may list an Idkala more than once, which IN ignores.
                    cmd1.ExecuteNonQuery()
                End Using

                ' Image sync rows are kept but detached by setting IdImage to NULL.
                Using cmd1 As New SqlCommand("UPDATE StoreProductImageSync Set IdImage = NULL WHERE IdImage In ( Select CatalogKalaImage.Id FROM StoreDefineProduct INNER JOIN CatalogKalaImage On CatalogKalaImage.IdKala = StoreDefineProduct.IdKala WHERE StoreDefineProduct.IdWp In (" & (String.Join(",", List_Product_Id_SimpleDelete)) & ") UNION ALL Select CatalogKalaImage.Id FROM StoreProductUnit INNER JOIN CatalogKalaImage On CatalogKalaImage.IdKala = StoreProductUnit.IdKala WHERE StoreProductUnit.IdWp In (" & (String.Join(",", List_Product_Id_SimpleDelete)) & ") )", ConectionBank)
                    ' Unlike the category step, images are looked up only through
                    ' StoreDefineProduct.IdWp and StoreProductUnit.IdWp, not through the variable
                    ' product. CatalogKalaImage rows themselves are not touched. Only the sync
                    ' rows lose their link.
                    cmd1.ExecuteNonQuery()
                End Using

                ' The first statement must run before the second. It finds parent products through
                ' the StoreProductUnit rows that the second statement removes.
                Using cmd1 As New SqlCommand("Delete StoreDefineProduct Where Idkala In (Select Idkala From StoreProductUnit Where IdWp In (" & (String.Join(",", List_Product_Id_SimpleDelete)) & "));" &
                                             "Delete StoreProductUnit Where IdWp In (" & (String.Join(",", List_Product_Id_SimpleDelete)) & ");" &
                                             "Delete StoreDefineProduct Where IdWP In (" & (String.Join(",", List_Product_Id_SimpleDelete)) & ")", ConectionBank)
                    ' Example: with unit row (45, 120, 7, 9001) and delete id 9001, the first
                    ' statement removes the StoreDefineProduct row of product 120. The second
                    ' removes the unit row, and the third removes any StoreDefineProduct row whose
                    ' own IdWP is 9001. The three run in one batch without a transaction, so a
                    ' failure in a later one leaves the earlier ones applied.
                    cmd1.ExecuteNonQuery()
                End Using
                ' Each block closes what it opened, so the queued updates below start with a fresh
                ' Open.
                If ConectionBank.State = ConnectionState.Open Then
                    ConectionBank.Close()
                End If
            End If

            ' Queued IdWp writes for plain products run only after the removal block. Remove(0, 1)
            ' drops the leading ";" so the batch starts with the first Update.
            If Batch_Execute_Value <> "" Then
                ' Example: plain skus "130" and "131" created with store ids 9002 and 9004 leave
                ' ";Update ... Where Idkala=130;Update ... Where Idkala=131". An IdWp written here
                ' cannot be hit by the IdWP delete in the same call, because that delete has
                ' already run.
                If ConectionBank.State = ConnectionState.Open Then
                Else
                    ConectionBank.Open()
                End If
                ' An Update whose Idkala matches no row changes nothing and raises no error. A sku
                ' without a local product therefore passes without notice.
                Using cmd1 As New SqlCommand(Batch_Execute_Value.Remove(0, 1), ConectionBank)
                    ' The statements run in order in one round trip. If one fails, those before it
                    ' stay applied, and the Catch returns False.
                    cmd1.ExecuteNonQuery()
                End Using
                If ConectionBank.State = ConnectionState.Open Then
                    ConectionBank.Close()
                End If
            End If

            ' Recalculation for the plain products of the update list.
            If Execute_Value <> "" Then
                ' Example: ",130,131" becomes "130,131". The statement below uses this text twice:
                ' once to choose the stock rows and once to choose the products to update.
                Execute_Value = Execute_Value.Remove(0, 1)

                If ConectionBank.State = ConnectionState.Open Then
                Else
                    ConectionBank.Open()
                End If
                ' Unlike the block above, this statement reads the price levels once from a single
                ' StoreSetting row (TOP 1). It defaults them to 0, and therefore price 0, when the
                ' table is empty. Define_CostKala is left-joined, so a product with no cost row
                ' for the city is still updated: its levels become 0, and a price level from 1 to
                ' 5 yields NULL. The product must be linked to a variable product and have at
                ' least one attribute value row. Otherwise the inner joins drop it, and it keeps
                ' its old values. Stock uses the same warehouse movement sums as above, limited to
                ' WarehouseId.
                Using cmd1 As New SqlCommand("DECLARE @PriceLevel INT;" &
                                    " SET @PriceLevel =" &
                                    " isnull(" &
                                    " (" &
                                    " SELECT TOP 1 PriceLevel FROM StoreSetting" &
                                    " ), 0);" &
                                    " DECLARE @SpecialPriceLevel INT;" &
                                    " SET @SpecialPriceLevel =" &
                                    " isnull(" &
                                    " (" &
                                    " SELECT TOP 1 SpecialPriceLevel FROM StoreSetting" &
                                    " ), 0);" &
                                    " UPDATE" &
                                    " StoreDefineProduct" &
                                    " SET Price = AllDateUpdate.NewPrice" &
                                    " ,SpecialPrice = AllDateUpdate.NewSpecialPrice" &
                                    " ,[Count] = AllDateUpdate.[NewCount]" &
                                    " ,Level1 = AllDateUpdate.NewLevel1" &
                                    " ,Level2 = AllDateUpdate.NewLevel2" &
                                    " ,Level3 = AllDateUpdate.NewLevel3" &
                                    " ,Level4 = AllDateUpdate.NewLevel4" &
                                    " ,Level5 = AllDateUpdate.NewLevel5" &
                                    " ,UpdateStat = 0,UpdateTime = GETDATE() FROM" &
                                    " (" &
                                    " SELECT AllData.IdV ,AllData.IdWpV ,AllData.IdKala ,AllData.IdWP ,AllData.IdVariable ,AllData.[NewCount] ,NewLevel1 = isnull(Define_CostKala.CostSmalKala, 0)" &
                                    " ,NewLevel2 = isnull(Define_CostKala.CostBigKala, 0)" &
                                    " ,NewLevel3 = isnull(Define_CostKala.EndCost, 0)" &
                                    " ,NewLevel4 = isnull(Define_CostKala.CostLevel_4, 0)" &
                                    " ,NewLevel5 = isnull(Define_CostKala.CostLevel_5, 0)" &
                                    " ,NewPrice = CASE" &
                                    " WHEN @PriceLevel = 0" &
                                    " THEN 0" &
                                    " WHEN @PriceLevel = 1" &
                                    " THEN Define_CostKala.CostSmalKala" &
                                    " WHEN @PriceLevel = 2" &
                                    " THEN Define_CostKala.CostBigKala" &
                                    " WHEN @PriceLevel = 3" &
                                    " THEN Define_CostKala.EndCost" &
                                    " WHEN @PriceLevel = 4" &
                                    " THEN Define_CostKala.CostLevel_4" &
                                    " WHEN @PriceLevel = 5" &
                                    " THEN Define_CostKala.CostLevel_5" &
                                    " END" &
                                    " ,NewSpecialPrice = CASE" &
                                    " WHEN @SpecialPriceLevel = 0" &
                                    " THEN 0" &
                                    " WHEN @SpecialPriceLevel = 1" &
                                    " THEN Define_CostKala.CostSmalKala" &
                                    " WHEN @SpecialPriceLevel = 2" &
                                    " THEN Define_CostKala.CostBigKala" &
                                    " WHEN @SpecialPriceLevel = 3" &
                                    " THEN Define_CostKala.EndCost" &
                                    " WHEN @SpecialPriceLevel = 4" &
                                    " THEN Define_CostKala.CostLevel_4" &
                                    " WHEN @SpecialPriceLevel = 5" &
                                    " THEN Define_CostKala.CostLevel_5" &
                                    " END" &
                                    " FROM" &
                                    " (" &
                                    " SELECT StoreDefineVariableProduct.id AS IdV ,StoreDefineVariableProduct.IdWp AS IdWpV ,Define_Kala.Id AS IdKala ,isnull(StoreDefineProduct.IdWP, 0) AS IdWP ,[NewCount] = ( SELECT [Count] = ROUND(Sum(CASE WHEN DK = 0 THEN KolCount ELSE JozCount END), 0)" &
                                    " FROM ( SELECT AllKalaAnbar.* ,( SELECT ROUND(ISNULL(SUM(AllKolCount.KolCount), 0), 2)" &
                                    " FROM ( SELECT ISNULL(SUM(Count_Kol), 0) AS KolCount" &
                                    " FROM Define_PrimaryKala WHERE IdKala = AllKalaAnbar.ID AND IdAnbar = AllKalaAnbar.IDAnbar" &
                                    " UNION ALL" &
                                    " SELECT ISNULL(SUM(Tranlate_Anbar.Kol * (- 1)), 0) AS KolCount" &
                                    " FROM Tranlate_Anbar WHERE IdKala = AllKalaAnbar.ID AND IdOneAnbar = AllKalaAnbar.IDAnbar" &
                                    " UNION ALL" &
                                    " SELECT ISNULL(SUM(Tranlate_Anbar.Kol), 0) AS KolCount" &
                                    " FROM Tranlate_Anbar WHERE IdKala = AllKalaAnbar.ID AND IdTwoAnbar = AllKalaAnbar.IDAnbar" &
                                    " UNION ALL SELECT ISNULL(SUM(KalaFactorBuy.KolCount), 0) AS KolCount" &
                                    " FROM KalaFactorBuy INNER JOIN ListFactorBuy ON KalaFactorBuy.IdFactor = ListFactorBuy.IdFactor" &
                                    " WHERE (KalaFactorBuy.Activ = 1 AND ListFactorBuy.Activ = 1 AND ListFactorBuy.Stat = 0) AND IdKala = AllKalaAnbar.ID AND IdAnbar = AllKalaAnbar.IDAnbar" &
                                    " UNION ALL SELECT ISNULL(SUM(KalaFactorBackSell.KolCount), 0) AS KolCount" &
                                    " FROM KalaFactorBackSell INNER JOIN ListFactorBackSell ON KalaFactorBackSell.IdFactor = ListFactorBackSell.IdFactor WHERE ( KalaFactorBackSell.Activ = 1 AND" &
                                    " ListFactorBackSell.Activ = 1" &
                                    " ) AND IdKala = AllKalaAnbar.ID AND" &
                                    " IdAnbar = AllKalaAnbar.IDAnbar" &
                                    " UNION ALL SELECT ISNULL(SUM(KalaFactorSell.KolCount) * (- 1), 0) AS KolCount" &
                                    " FROM KalaFactorSell INNER JOIN ListFactorSell ON KalaFactorSell.IdFactor = ListFactorSell.IdFactor" &
                                    " WHERE (KalaFactorSell.Activ = 1 AND ListFactorSell.Activ = 1 AND ListFactorSell.Stat = 3) AND" &
                                    " IdKala = AllKalaAnbar.ID AND" &
                                    " IdAnbar = AllKalaAnbar.IDAnbar" &
                                    " UNION ALL SELECT ISNULL(SUM(KalaFactorBackBuy.KolCount) * (- 1), 0) AS KolCount" &
                                    " FROM KalaFactorBackBuy INNER JOIN listFactorBackBuy ON KalaFactorBackBuy.IdFactor = ListFactorBackBuy.IdFactor" &
                                    " WHERE (KalaFactorBackBuy.Activ = 1 AND listFactorBackBuy.Activ = 1) AND IdKala = AllKalaAnbar.ID AND" &
                                    " IdAnbar = AllKalaAnbar.IDAnbar" &
                                    " UNION ALL" &
                                    " SELECT ISNULL(SUM(KalaFactorDamage.KolCount) * (- 1), 0) AS KolCount" &
                                    " FROM KalaFactorDamage INNER JOIN listFactorDamage ON KalaFactorDamage.IdFactor = ListFactorDamage.IdFactor" &
                                    " WHERE (KalaFactorDamage.Activ = 1 AND ListFactorDamage.Activ = 1)" &
                                    " AND IdKala = AllKalaAnbar.ID AND IdAnbar = AllKalaAnbar.IDAnbar" &
                                    " ) AS AllKolCount" &
                                    " ) KolCount" &
                                    " ,(" &
                                    " SELECT ROUND(ISNULL(SUM(AllJozCount.JozCount), 0), 2) FROM" &
                                    " (" &
                                    " SELECT ISNULL(SUM(Count_joz), 0) AS JozCount" &
                                    " FROM Define_PrimaryKala" &
                                    " WHERE IdKala = AllKalaAnbar.ID AND IdAnbar = AllKalaAnbar.IDAnbar" &
                                    " UNION ALL" &
                                    " SELECT ISNULL(SUM(Tranlate_Anbar.Joz * (- 1)), 0) AS JozCount" &
                                    " FROM Tranlate_Anbar WHERE IdKala = AllKalaAnbar.ID AND IdOneAnbar = AllKalaAnbar.IDAnbar" &
                                    " UNION ALL" &
                                    " SELECT ISNULL(SUM(Tranlate_Anbar.Joz), 0) AS JozCount" &
                                    " FROM Tranlate_Anbar WHERE IdKala = AllKalaAnbar.ID AND IdTwoAnbar = AllKalaAnbar.IDAnbar" &
                                    " UNION ALL" &
                                    " SELECT ISNULL(SUM(KalaFactorBuy.JozCount), 0) AS JozCount" &
                                    " FROM KalaFactorBuy INNER JOIN ListFactorBuy ON KalaFactorBuy.IdFactor = ListFactorBuy.IdFactor" &
                                    " WHERE (KalaFactorBuy.Activ = 1 AND ListFactorBuy.Activ = 1 AND ListFactorBuy.Stat = 0) AND IdKala = AllKalaAnbar.ID AND IdAnbar = AllKalaAnbar.IDAnbar" &
                                    " UNION ALL" &
                                    " SELECT ISNULL(SUM(KalaFactorBackSell.JozCount), 0) AS JozCount" &
                                    " FROM KalaFactorBackSell INNER JOIN ListFactorBackSell ON KalaFactorBackSell.IdFactor = ListFactorBackSell.IdFactor WHERE (KalaFactorBackSell.Activ = 1 AND ListFactorBackSell.Activ = 1) AND IdKala = AllKalaAnbar.ID AND IdAnbar = AllKalaAnbar.IDAnbar" &
                                    " UNION ALL" &
                                    " SELECT ISNULL(SUM(KalaFactorSell.JozCount) * (- 1), 0) AS JozCount" &
                                    " FROM KalaFactorSell INNER JOIN ListFactorSell ON KalaFactorSell.IdFactor = ListFactorSell.IdFactor" &
                                    " WHERE (KalaFactorSell.Activ = 1 AND ListFactorSell.Activ = 1 AND ListFactorSell.Stat = 3) AND IdKala = AllKalaAnbar.ID AND IdAnbar = AllKalaAnbar.IDAnbar" &
                                    " UNION ALL" &
                                    " SELECT ISNULL(SUM(KalaFactorBackBuy.JozCount) * (- 1), 0) AS JozCount" &
                                    " FROM KalaFactorBackBuy INNER JOIN listFactorBackBuy ON KalaFactorBackBuy.IdFactor = ListFactorBackBuy.IdFactor WHERE (KalaFactorBackBuy.Activ = 1 AND listFactorBackBuy.Activ = 1) AND IdKala = AllKalaAnbar.ID AND IdAnbar = AllKalaAnbar.IDAnbar" &
                                    " UNION ALL" &
                                    " SELECT ISNULL(SUM(KalaFactorDamage.JozCount) * (- 1), 0) AS JozCount" &
                                    " FROM KalaFactorDamage INNER JOIN listFactorDamage ON KalaFactorDamage.IdFactor = ListFactorDamage.IdFactor" &
                                    " WHERE (KalaFactorDamage.Activ = 1 AND ListFactorDamage.Activ = 1)" &
                                    " AND IdKala = AllKalaAnbar.ID AND IdAnbar = AllKalaAnbar.IDAnbar" &
                                    " ) AS AllJozCount" &
                                    " ) JozCount" &
                                    " FROM ( SELECT AllKala.* ,Define_Anbar.ID AS Idanbar FROM ( SELECT Define_Kala.Id ,Define_Kala.DK" &
                                    " FROM Define_Kala WHERE Define_Kala.Id IN (" & Execute_Value & ") ) AS AllKala ,Define_Anbar" &
                                    " WHERE Define_Anbar.Id IN (" & StoreObjectProperties.WarehouseId & ") ) AS AllKalaAnbar ) AS AllAnbar WHERE AllAnbar.Id = StoreDefineProduct.IdKala GROUP BY Id )" &
                                    " ,StoreDefineProduct.IdVariable" &
                                    " FROM StoreDefineVariableProduct" &
                                    " INNER" &
                                    " JOIN" &
                                    " StoreDefineProduct ON StoreDefineVariableProduct.Id = StoreDefineProduct.IdVariable" &
                                    " INNER JOIN StoreProductAttribute ON StoreProductAttribute.IdKala = StoreDefineProduct.IdKala" &
                                    " INNER" &
                                    " JOIN StoreDefineAttributev" &
                                    " ON StoreDefineAttributev.Id = StoreProductAttribute.IdAttributeV" &
                                    " INNER JOIN StoreDefineAttribute ON StoreDefineAttribute.Id = StoreDefineAttributev.IdAttribute" &
                                    " INNER" &
                                    " JOIN Define_Kala" &
                                    " ON Define_Kala.Id = StoreDefineProduct.IdKala" &
                                    " WHERE" &
                                    " StoreDefineProduct.IdKala IN (" & Execute_Value & ") ) AS AllData" &
                                    " LEFT JOIN" &
                                    " Define_CostKala ON AllData.IdKala = Define_CostKala.IdKala" &
                                    " AND" &
                                    " Define_CostKala.IdCity IN (" &
                                    " SELECT CityPriceId FROM StoreSetting" &
                                    " )" &
                                    " ) AS AllDateUpdate WHERE" &
                                    " StoreDefineProduct.IdKala = AllDateUpdate.IdKala", ConectionBank)
                    ' Duplicate ids in Execute_Value do no harm, since IN matches each product
                    ' once. This path does not filter out ids from the create list. A plain
                    ' product that was both created and updated in this batch is therefore
                    ' recalculated after its IdWp was written by the queued updates.
                    cmd1.ExecuteNonQuery()
                End Using

                ' This is the last database step of the variable branch. The simple branch below
                ' is skipped because Variable is True.
                If ConectionBank.State = ConnectionState.Open Then
                    ConectionBank.Close()
                End If
            End If
        End If
        ' Simple products: only skus containing "/" are recorded, as unit rows with a NULL
        ' IdVariable. Plain skus in the create list are not written here.
        If Variable = False Then
            ' The lists and Values are still empty here, because the variable branch did not run.
            ' Only the loops below fill them.
            If AfterSending.create IsNot Nothing Then
                ' Plain skus and results with an id of 0 or less leave no trace in this branch.
                For i As Integer = 0 To AfterSending.create.Count - 1
                    If AfterSending.create(i).id > 0 Then
                        ' When Deleted is set, the unit values come from BeforeSend.update at the
                        ' same index as the created result. That list must therefore have at least
                        ' as many entries as AfterSending.create.
                        If Deleted = True Then
                            ' The "/" test still reads the returned create sku at index i, while
                            ' the numbers come from BeforeSend.update(i). The returned create
                            ' entry and the sent update entry must therefore carry the same text.
                            If AfterSending.create(i).sku.Contains("/") Then
                                ' Example: sent update sku "120/7" and store id 9005 append
                                ' ",(null,120,7,9005)", which means no variable product, IdKala
                                ' 120, IdAttributeV 7 and IdWP 9005.
                                Values += ",(null," & CInt(BeforeSend.update(i).sku.Substring(0, BeforeSend.update(i).sku.IndexOf("/"))) & "," & CInt(BeforeSend.update(i).sku.Substring(BeforeSend.update(i).sku.IndexOf("/") + 1)) & "," & AfterSending.create(i).id & ")"
                                ' Recording 120 here keeps it out of the recalculation below if it
                                ' also appears in the update list.
                                List_Product_Id_Simple.Add(CInt(BeforeSend.update(i).sku.Substring(0, BeforeSend.update(i).sku.IndexOf("/"))))
                            End If
                        Else
                            ' Without Deleted, the pairing is the usual one with
                            ' BeforeSend.create, as in the variable branch.
                            If AfterSending.create(i).sku.Contains("/") Then
                                ' Example: sent create sku "125/3" and store id 9006 append
                                ' ",(null,125,3,9006)". As in the variable branch, the text after
                                ' the first "/" must convert to a single integer.
                                Values += ",(null," & CInt(BeforeSend.create(i).sku.Substring(0, BeforeSend.create(i).sku.IndexOf("/"))) & "," & CInt(BeforeSend.create(i).sku.Substring(BeforeSend.create(i).sku.IndexOf("/") + 1)) & "," & AfterSending.create(i).id & ")"
                                List_Product_Id_Simple.Add(CInt(BeforeSend.create(i).sku.Substring(0, BeforeSend.create(i).sku.IndexOf("/"))))
                            End If
                        End If
                    End If
                Next
            End If

            ' A Nothing update list leaves List_Product_Id_SimpleUpdate empty, so the
            ' recalculation block below is skipped.
            If AfterSending.update IsNot Nothing Then
                For i As Integer = 0 To AfterSending.update.Count - 1
                    ' Index i reads BeforeSend.update, so that list must be at least as long as
                    ' AfterSending.update.
                    If AfterSending.update(i).id > 0 Then
                        ' Every updated item with a positive id must have a "/" in its sku.
                        ' Without one, IndexOf returns -1, Substring throws, and the method
                        ' returns False before anything else in this branch is written.
                        List_Product_Id_SimpleUpdate.Add(CInt(BeforeSend.update(i).sku.Substring(0, BeforeSend.update(i).sku.IndexOf("/"))))
                    End If
                Next
            End If

            If Values <> "" Then
                If ConectionBank.State = ConnectionState.Open Then
                Else
                    ConectionBank.Open()
                End If
                ' This is the same single multi-row insert as in the variable branch. Only the
                ' first value of each tuple differs: null instead of CLng(Id).
                Using cmd As New SqlCommand("insert into StoreProductUnit (IdVariable,IdKala,IdAttributeV,IdWP) Values " & Values.Remove(0, 1), ConectionBank)
                    cmd.ExecuteNonQuery()
                End Using
                ' Same rule as in the variable branch: created units not also in the update list
                ' only get UpdateStat reset.
                Dim List_Product_Id_Simple2 = List_Product_Id_Simple.Where(Function(ProductId) Not List_Product_Id_SimpleUpdate.Contains(ProductId)).Distinct()
                ' Example: created [125] with updated [120, 125] yields an empty list, so the
                ' UpdateStat update is skipped.
                If List_Product_Id_Simple2.Count > 0 Then
                    Using cmd1 As New SqlCommand("Update StoreDefineProduct Set UpdateStat=0,UpdateTime = GETDATE() Where IdKala In(" & (String.Join(",", List_Product_Id_Simple2)) & ")", ConectionBank)
                        cmd1.ExecuteNonQuery()
                    End Using
                End If
                If ConectionBank.State = ConnectionState.Open Then
                    ConectionBank.Close()
                End If
            End If

            ' This block depends only on the update list, so it runs even when nothing was
            ' inserted.
            If List_Product_Id_SimpleUpdate.Count > 0 Then
                ' Example: updated [120, 121] with created [120] from the Deleted case yields
                ' [121].
                Dim List_Product_Id_Simple2 = List_Product_Id_SimpleUpdate.Where(Function(ProductId) Not List_Product_Id_Simple.Contains(ProductId)).Distinct()
                If List_Product_Id_Simple2.Count > 0 Then
                    If ConectionBank.State = ConnectionState.Open Then
                    Else
                        ConectionBank.Open()
                    End If
                    ' Recalculates simple products of the update list that were not created in
                    ' this batch. Only rows that already have an IdWp and no IdVariable are
                    ' changed, and they are matched on StoreDefineProduct.Id. Price levels come
                    ' from a single StoreSetting row (TOP 1, 0 when empty). Cost rows come from
                    ' that row's CityPriceId through a left join, so a missing cost row gives 0
                    ' for the levels and NULL for a price level from 1 to 5. Stock uses the same
                    ' warehouse movement sums as above, limited to WarehouseId.
                    Using cmd1 As New SqlCommand("DECLARE @PriceLevel INT;" &
                                    " SET @PriceLevel =" &
                                    " isnull(" &
                                    " (" &
                                    " SELECT TOP 1 PriceLevel FROM StoreSetting" &
                                    " ), 0);" &
                                    " DECLARE @SpecialPriceLevel INT;" &
                                    " SET @SpecialPriceLevel =" &
                                    " isnull(" &
                                    " (" &
                                    " SELECT TOP 1 SpecialPriceLevel FROM StoreSetting" &
                                    " ), 0);" &
                                    " UPDATE" &
                                    " StoreDefineProduct" &
                                    " SET Price = AllDateUpdate.NewPrice" &
                                    " ,SpecialPrice = AllDateUpdate.NewSpecialPrice" &
                                    " ,[Count] = AllDateUpdate.[NewCount]" &
                                    " ,Level1 = AllDateUpdate.NewLevel1" &
                                    " ,Level2 = AllDateUpdate.NewLevel2" &
                                    " ,Level3 = AllDateUpdate.NewLevel3" &
                                    " ,Level4 = AllDateUpdate.NewLevel4" &
                                    " ,Level5 = AllDateUpdate.NewLevel5" &
                                    " ,UpdateStat = 0,UpdateTime = GETDATE() FROM" &
                                    " (" &
                                    " SELECT StoreDefineProduct.Id" &
                                    " ,Idwp" &
                                    " ,StoreDefineProduct.IdKala" &
                                    " ,NewPrice = CASE" &
                                    " WHEN @PriceLevel = 0" &
                                    " THEN 0" &
                                    " WHEN @PriceLevel = 1" &
                                    " THEN Define_CostKala.CostSmalKala" &
                                    " WHEN @PriceLevel = 2" &
                                    " THEN Define_CostKala.CostBigKala" &
                                    " WHEN @PriceLevel = 3" &
                                    " THEN Define_CostKala.EndCost" &
                                    " WHEN @PriceLevel = 4" &
                                    " THEN Define_CostKala.CostLevel_4" &
                                    " WHEN @PriceLevel = 5" &
                                    " THEN Define_CostKala.CostLevel_5" &
                                    " END" &
                                    " ,NewSpecialPrice = CASE" &
                                    " WHEN @SpecialPriceLevel = 0" &
                                    " THEN 0" &
                                    " WHEN @SpecialPriceLevel = 1" &
                                    " THEN Define_CostKala.CostSmalKala" &
                                    " WHEN @SpecialPriceLevel = 2" &
                                    " THEN Define_CostKala.CostBigKala" &
                                    " WHEN @SpecialPriceLevel = 3" &
                                    " THEN Define_CostKala.EndCost" &
                                    " WHEN @SpecialPriceLevel = 4" &
                                    " THEN Define_CostKala.CostLevel_4" &
                                    " WHEN @SpecialPriceLevel = 5" &
                                    " THEN Define_CostKala.CostLevel_5" &
                                    " END" &
                                    " ,NewLevel1 = isnull(Define_CostKala.CostSmalKala, 0)" &
                                    " ,NewLevel2 = isnull(Define_CostKala.CostBigKala, 0)" &
                                    " ,NewLevel3 = isnull(Define_CostKala.EndCost, 0)" &
                                    " ,NewLevel4 = isnull(Define_CostKala.CostLevel_4, 0)" &
                                    " ,NewLevel5 = isnull(Define_CostKala.CostLevel_5, 0)" &
                                    " ,[NewCount] = (" &
                                    " SELECT [Count] = ROUND(Sum(CASE" &
                                    " WHEN DK = 0" &
                                    " THEN KolCount" &
                                    " ELSE JozCount" &
                                    " END)," &
                                    " 0)" &
                                    " FROM (" &
                                    " SELECT AllKalaAnbar.*" &
                                    " ,(" &
                                    " SELECT ROUND(ISNULL(SUM(AllKolCount.KolCount), 0), 2)" &
                                    " FROM (" &
                                    " SELECT ISNULL(SUM(Count_Kol), 0) AS KolCount" &
                                    " FROM Define_PrimaryKala" &
                                    " WHERE IdKala = AllKalaAnbar.ID AND IdAnbar = AllKalaAnbar.IDAnbar" &
                                    " UNION ALL" &
                                    " SELECT ISNULL(SUM(Tranlate_Anbar.Kol * (- 1)), 0) AS KolCount" &
                                    " FROM Tranlate_Anbar WHERE IdKala = AllKalaAnbar.ID AND IdOneAnbar = AllKalaAnbar.IDAnbar" &
                                    " UNION ALL" &
                                    " SELECT ISNULL(SUM(Tranlate_Anbar.Kol), 0) AS KolCount" &
                                    " FROM Tranlate_Anbar WHERE IdKala = AllKalaAnbar.ID AND IdTwoAnbar = AllKalaAnbar.IDAnbar" &
                                    " UNION ALL" &
                                    " SELECT ISNULL(SUM(KalaFactorBuy.KolCount), 0) AS KolCount" &
                                    " FROM KalaFactorBuy INNER JOIN ListFactorBuy ON KalaFactorBuy.IdFactor = ListFactorBuy.IdFactor" &
                                    " WHERE (KalaFactorBuy.Activ = 1 AND ListFactorBuy.Activ = 1 AND ListFactorBuy.Stat = 0) AND IdKala = AllKalaAnbar.ID AND IdAnbar = AllKalaAnbar.IDAnbar" &
                                    " UNION ALL" &
                                    " SELECT ISNULL(SUM(KalaFactorBackSell.KolCount), 0) AS KolCount" &
                                    " FROM KalaFactorBackSell INNER JOIN ListFactorBackSell ON KalaFactorBackSell.IdFactor = ListFactorBackSell.IdFactor" &
                                    " WHERE (KalaFactorBackSell.Activ = 1 AND ListFactorBackSell.Activ =" &
                                    " 1) AND IdKala" &
                                    " = AllKalaAnbar.ID AND" &
                                    " IdAnbar = AllKalaAnbar.IDAnbar" &
                                    " UNION ALL" &
                                    " SELECT ISNULL(SUM(KalaFactorSell.KolCount) * (- 1), 0) AS KolCount" &
                                    " FROM KalaFactorSell INNER" &
                                    " JOIN ListFactorSell ON KalaFactorSell.IdFactor = ListFactorSell.IdFactor" &
                                    " WHERE (KalaFactorSell.Activ = 1 AND ListFactorSell.Activ = 1 AND ListFactorSell.Stat = 3) AND IdKala = AllKalaAnbar.ID AND" &
                                    " IdAnbar =" &
                                    " AllKalaAnbar.IDAnbar" &
                                    " UNION ALL" &
                                    " SELECT ISNULL(SUM(KalaFactorBackBuy.KolCount) * (- 1), 0) AS KolCount" &
                                    " FROM KalaFactorBackBuy INNER JOIN listFactorBackBuy ON KalaFactorBackBuy.IdFactor = ListFactorBackBuy.IdFactor" &
                                    " WHERE (KalaFactorBackBuy.Activ = 1 AND listFactorBackBuy.Activ = 1) AND IdKala = AllKalaAnbar.ID AND" &
                                    " IdAnbar = AllKalaAnbar.IDAnbar" &
                                    " UNION ALL" &
                                    " SELECT ISNULL(SUM(KalaFactorDamage.KolCount) * (- 1), 0) AS KolCount" &
                                    " FROM KalaFactorDamage INNER JOIN listFactorDamage ON KalaFactorDamage.IdFactor = ListFactorDamage.IdFactor" &
                                    " WHERE (KalaFactorDamage.Activ = 1 AND ListFactorDamage.Activ = 1) AND IdKala = AllKalaAnbar.ID" &
                                    " AND" &
                                    " IdAnbar = AllKalaAnbar.IDAnbar" &
                                    " ) AS AllKolCount" &
                                    " ) KolCount" &
                                    " ,(" &
                                    " SELECT ROUND(ISNULL(SUM(AllJozCount.JozCount), 0), 2)" &
                                    " FROM (" &
                                    " SELECT ISNULL(SUM(Count_joz), 0) AS JozCount" &
                                    " FROM Define_PrimaryKala" &
                                    " WHERE IdKala = AllKalaAnbar.ID AND IdAnbar = AllKalaAnbar.IDAnbar" &
                                    " UNION ALL" &
                                    " SELECT ISNULL(SUM(Tranlate_Anbar.Joz * (- 1)), 0) AS JozCount" &
                                    " FROM Tranlate_Anbar WHERE IdKala = AllKalaAnbar.ID AND IdOneAnbar = AllKalaAnbar.IDAnbar" &
                                    " UNION ALL" &
                                    " SELECT ISNULL(SUM(Tranlate_Anbar.Joz), 0) AS JozCount" &
                                    " FROM Tranlate_Anbar WHERE IdKala = AllKalaAnbar.ID AND IdTwoAnbar = AllKalaAnbar.IDAnbar" &
                                    " UNION ALL" &
                                    " SELECT ISNULL(SUM(KalaFactorBuy.JozCount), 0) AS JozCount" &
                                    " FROM KalaFactorBuy INNER JOIN ListFactorBuy ON KalaFactorBuy.IdFactor = ListFactorBuy.IdFactor" &
                                    " WHERE (KalaFactorBuy.Activ = 1 AND ListFactorBuy.Activ = 1 AND ListFactorBuy.Stat = 0) AND IdKala = AllKalaAnbar.ID AND IdAnbar = AllKalaAnbar.IDAnbar" &
                                    " UNION ALL" &
                                    " SELECT ISNULL(SUM(KalaFactorBackSell.JozCount), 0) AS JozCount" &
                                    " FROM KalaFactorBackSell INNER JOIN ListFactorBackSell ON KalaFactorBackSell.IdFactor = ListFactorBackSell.IdFactor" &
                                    " WHERE (KalaFactorBackSell.Activ = 1 AND ListFactorBackSell.Activ = 1) AND IdKala = AllKalaAnbar.ID AND IdAnbar = AllKalaAnbar.IDAnbar" &
                                    " UNION ALL" &
                                    " SELECT ISNULL(SUM(KalaFactorSell.JozCount) * (- 1), 0) AS JozCount" &
                                    " FROM KalaFactorSell INNER JOIN ListFactorSell ON KalaFactorSell.IdFactor = ListFactorSell.IdFactor" &
                                    " WHERE (KalaFactorSell.Activ = 1 AND ListFactorSell.Activ = 1 AND ListFactorSell.Stat = 3) AND IdKala =" &
                                    " AllKalaAnbar.ID AND IdAnbar =" &
                                    " AllKalaAnbar.IDAnbar" &
                                    " UNION ALL" &
                                    " SELECT ISNULL(SUM(KalaFactorBackBuy.JozCount) * (- 1), 0) AS JozCount" &
                                    " FROM KalaFactorBackBuy INNER JOIN listFactorBackBuy ON KalaFactorBackBuy.IdFactor = ListFactorBackBuy.IdFactor" &
                                    " WHERE (KalaFactorBackBuy.Activ = 1 AND listFactorBackBuy.Activ = 1) AND IdKala = AllKalaAnbar.ID AND IdAnbar = AllKalaAnbar.IDAnbar" &
                                    " UNION ALL" &
                                    " SELECT ISNULL(SUM(KalaFactorDamage.JozCount) * (- 1), 0) AS JozCount" &
                                    " FROM KalaFactorDamage INNER JOIN listFactorDamage ON KalaFactorDamage.IdFactor = ListFactorDamage.IdFactor" &
                                    " WHERE (KalaFactorDamage.Activ = 1 AND ListFactorDamage.Activ = 1) AND IdKala = AllKalaAnbar.ID" &
                                    " AND IdAnbar = AllKalaAnbar.IDAnbar" &
                                    " ) AS AllJozCount" &
                                    " ) JozCount" &
                                    " FROM (" &
                                    " SELECT AllKala.*" &
                                    " ,Define_Anbar.ID AS Idanbar" &
                                    " FROM (" &
                                    " SELECT Define_Kala.Id" &
                                    " ,Define_Kala.DK" &
                                    " FROM Define_Kala" &
                                    " WHERE Define_Kala.Id IN (StoreDefineProduct.IdKala)" &
                                    " ) AS AllKala" &
                                    " ,Define_Anbar" &
                                    " WHERE Define_Anbar.Id IN (" & StoreObjectProperties.WarehouseId & ")) AS AllKalaAnbar" &
                                    " ) AS AllAnbar" &
                                    " WHERE AllAnbar.Id = StoreDefineProduct.IdKala" &
                                    " GROUP BY Id" &
                                    " )" &
                                    " FROM StoreDefineProduct INNER JOIN Define_Kala ON Define_Kala.Id = StoreDefineProduct.IdKala LEFT JOIN Define_CostKala ON ( Define_CostKala.IdKala = StoreDefineProduct.IdKala AND Define_CostKala.IdCity = ( SELECT TOP 1 CityPriceId FROM StoreSetting ) )" &
                                    " WHERE StoreDefineProduct.IdWp IS NOT NULL AND StoreDefineProduct.IdVariable IS NULL" &
                                    " AND" &
                                    " StoreDefineProduct.IdKala IN (" & (String.Join(" ,", List_Product_Id_Simple2)) & ")) AS AllDateUpdate" &
                                    " WHERE StoreDefineProduct.Id = AllDateUpdate.Id", ConectionBank)
                        ' Unlike the variable path, this update matches on StoreDefineProduct.Id.
                        ' When several qualifying rows share an IdKala in the list, each is
                        ' updated on its own. The stock subquery ties each row to its own product
                        ' through Define_Kala.Id IN (StoreDefineProduct.IdKala). Example:
                        ' PriceLevel 1 with CostSmalKala 180 sets Price to 180. With no cost row
                        ' for the city, Price becomes NULL and Level1 becomes 0.
                        cmd1.ExecuteNonQuery()
                    End Using
                    ' Closing here ends the simple branch. Nothing after it touches the database
                    ' before Return True.
                    If ConectionBank.State = ConnectionState.Open Then
                        ConectionBank.Close()
                    End If
                End If
            End If
        End If


        ' Reached only when every block that had work completed.
        Return True
    Catch ex As Exception
        ' Any exception ends up here: a sku that does not convert, a SQL error, or a failed Open.
        ' The connection is closed, and the caller only sees False, while blocks that already ran
        ' stay committed.
        If ConectionBank.State = ConnectionState.Open Then
                ' If the failure was Open itself, the state is not Open, and Close is skipped.
                ConectionBank.Close()
            End If
            ' ex is neither read nor rethrown, so the failure's message does not reach the caller.
            ' The returned task completes with False rather than as faulted.
            Return False
    End Try

End Function

End Class
End Namespace
