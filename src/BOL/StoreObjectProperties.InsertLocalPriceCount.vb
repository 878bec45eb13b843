' Takes the response of a batch product update sent to the online store and refreshes the local
' StoreDefineProduct rows for products that came back without an error. The payload's update
' entries are scanned into a comma-joined id list, and a single SQL UPDATE then recomputes each
' matching row's price, special price, five level prices and stock count from the local cost,
' warehouse and invoice tables. The shared connection PublicFunction.ConectionBank is opened if
' needed and closed afterwards. The result is True when the work finishes and False when any
' exception occurs.
Imports System.Data.SqlClient
Namespace BOL
Partial Public Class StoreObjectProperties




    ''' <summary>
    ''' AfterSending holds the remote reply, and each element of its update collection carries the
    ''' product id and an error with message and code. Ids are matched against
    ''' StoreDefineProduct.IdWp, not against the local Id.
    ''' </summary>
    Private Shared Async Function InsertLocalBatchPricAndCount(ByVal AfterSending As ProductBatch) As Task(Of Boolean)

        ' Any exception here, whether from reading the reply or from the database, lands in the
        ' Catch and turns into a False result instead of propagating.
        Try
            ' Each id list is built as a leading comma followed by ids, for example ",5,7", and
            ' stays empty when nothing qualifies.
            Dim idKala1 As String = ""
            Dim idKala2 As String = ""
            For Each item In AfterSending.update

                ' An entry counts as successful when its id is positive and its error message is
                ' empty. VB's = treats a Nothing string as equal to "", so a missing message also
                ' qualifies. And evaluates both operands, so item.error is read even for
                ' non-positive ids, and a Nothing error object raises an exception.
                If item.id > 0 And item.error.message = "" Then
                    idKala1 &= "," & item.id
                ElseIf item.id > 0 And item.error.message <> "" And item.error.code = "woocommerce_rest_product_invalid_id" Then
                    ' Entries the remote side rejected with this exact error code are collected
                    ' apart, so they never enter the price and count update below.
                    idKala2 &= "," & item.id
                End If

            Next
            ' When no entry qualified, the database is not touched at all and the method still
            ' returns True.
            If idKala1 <> "" Then

                ' The parenthesised comparison (State = Open) = False opens the shared connection
                ' only when it is not already open.
                If PublicFunction.ConectionBank.State = ConnectionState.Open = False Then PublicFunction.ConectionBank.Open()
                Using cmdupdatePrice As New SqlCommand(
                                   "DECLARE @PriceLevel INT; " &
                                   " SET @PriceLevel = isnull(( SELECT TOP 1 PriceLevel FROM StoreSetting ), 0); " &
                                   " DECLARE @SpecialPriceLevel INT; " &
                                   " SET @SpecialPriceLevel = isnull(( SELECT TOP 1 SpecialPriceLevel FROM StoreSetting ), 0); " &
                                   " UPDATE StoreDefineProduct" &
                                   " SET Price = AllDateUpdate.NewPrice" &
                                   " ,SpecialPrice = AllDateUpdate.NewSpecialPrice" &
                                   " ,[Count] = AllDateUpdate.[NewCount]" &
                                   " ,Level1 = AllDateUpdate.NewLevel1" &
                                   " ,Level2 = AllDateUpdate.NewLevel2" &
                                   " ,Level3 = AllDateUpdate.NewLevel3" &
                                   " ,Level4 = AllDateUpdate.NewLevel4" &
                                   " ,Level5 = AllDateUpdate.NewLevel5" &
                                   " ,UpdateStat = 0" &
                                   ",UpdateTime = GETDATE()" &
                                   " FROM (" &
                 "       SELECT StoreDefineProduct.Id" &
                 "           ,Idwp" &
                 "           ,StoreDefineProduct.IdKala" &
                 "           ,NewPrice = CASE WHEN @PriceLevel = 0 THEN 0 WHEN @PriceLevel = 1 THEN Define_CostKala.CostSmalKala WHEN @PriceLevel = 2 THEN Define_CostKala.CostBigKala WHEN @PriceLevel = 3 THEN Define_CostKala.EndCost WHEN @PriceLevel = 4 THEN Define_CostKala.CostLevel_4 WHEN @PriceLevel = 5 THEN Define_CostKala.CostLevel_5 END" &
                 "           ,NewSpecialPrice = CASE WHEN @SpecialPriceLevel = 0 THEN 0 WHEN @SpecialPriceLevel = 1 THEN Define_CostKala.CostSmalKala WHEN @SpecialPriceLevel = 2 THEN Define_CostKala.CostBigKala WHEN @SpecialPriceLevel = 3 THEN Define_CostKala.EndCost WHEN @SpecialPriceLevel = 4 THEN Define_CostKala.CostLevel_4 WHEN @SpecialPriceLevel = 5 THEN Define_CostKala.CostLevel_5 END" &
                 "           , NewLevel1 = isnull(Define_CostKala.CostSmalKala, 0)" &
                 "           , NewLevel2 = isnull(Define_CostKala.CostBigKala, 0)" &
                 "           , NewLevel3 = isnull(Define_CostKala.EndCost, 0)" &
                 "           , NewLevel4 = isnull(Define_CostKala.CostLevel_4, 0)" &
                 "           , NewLevel5 = isnull(Define_CostKala.CostLevel_5, 0)" &
                 "           ,[NewCount] = (" &
                 " SELECT [Count] = ROUND(Sum(CASE WHEN DK = 0 THEN KolCount ELSE JozCount END), 0)" &
                  " FROM (" &
                  "  SELECT AllKalaAnbar.*" &
                  "    ,(SELECT ROUND(ISNULL(SUM(AllKolCount.KolCount), 0), 2)" &
                  "    FROM (" &
                  "        SELECT ISNULL(SUM(Count_Kol), 0) AS KolCount" &
                  "        FROM Define_PrimaryKala" &
                  "        WHERE IdKala = AllKalaAnbar.ID" &
                  "            AND IdAnbar = AllKalaAnbar.IDAnbar" &
                  "        UNION ALL" &
                  "        SELECT ISNULL(SUM(Tranlate_Anbar.Kol * (- 1)), 0) AS KolCount" &
                  "        FROM Tranlate_Anbar" &
                  "        WHERE IdKala = AllKalaAnbar.ID" &
                  "            AND IdOneAnbar = AllKalaAnbar.IDAnbar" &
                  "        UNION ALL" &
                  "        SELECT ISNULL(SUM(Tranlate_Anbar.Kol), 0) AS KolCount" &
                  "        FROM Tranlate_Anbar" &
                  "        WHERE IdKala = AllKalaAnbar.ID" &
                  "            AND IdTwoAnbar = AllKalaAnbar.IDAnbar" &
                  "        UNION ALL" &
                  "        SELECT ISNULL(SUM(KalaFactorBuy.KolCount), 0) AS KolCount" &
                  "        FROM KalaFactorBuy" &
                  "        INNER JOIN ListFactorBuy ON KalaFactorBuy.IdFactor = ListFactorBuy.IdFactor" &
                  "        WHERE ( KalaFactorBuy.Activ = 1 AND ListFactorBuy.Activ = 1 AND ListFactorBuy.Stat = 0 )" &
                  "            AND IdKala = AllKalaAnbar.ID" &
                  "            AND IdAnbar = AllKalaAnbar.IDAnbar" &
                  "        UNION ALL" &
                  "        SELECT ISNULL(SUM(KalaFactorBackSell.KolCount), 0) AS KolCount" &
                  "        FROM KalaFactorBackSell" &
                  "        INNER JOIN ListFactorBackSell ON KalaFactorBackSell.IdFactor = ListFactorBackSell.IdFactor" &
                  "        WHERE ( KalaFactorBackSell.Activ = 1 AND ListFactorBackSell.Activ = 1 )" &
                  "            AND IdKala = AllKalaAnbar.ID" &
                  "            AND IdAnbar = AllKalaAnbar.IDAnbar" &
                  "        UNION ALL" &
                  "        SELECT ISNULL(SUM(KalaFactorSell.KolCount) * (- 1), 0) AS KolCount" &
                  "        FROM KalaFactorSell" &
                  "        INNER JOIN ListFactorSell ON KalaFactorSell.IdFactor = ListFactorSell.IdFactor" &
                  "        WHERE ( KalaFactorSell.Activ = 1 AND ListFactorSell.Activ = 1 AND ListFactorSell.Stat = 3 )" &
                  "            AND IdKala = AllKalaAnbar.ID" &
                  "            AND IdAnbar = AllKalaAnbar.IDAnbar" &
                  "        UNION ALL" &
                  "        SELECT ISNULL(SUM(KalaFactorBackBuy.KolCount) * (- 1), 0) AS KolCount" &
                  "        FROM KalaFactorBackBuy" &
                  "        INNER JOIN listFactorBackBuy ON KalaFactorBackBuy.IdFactor = ListFactorBackBuy.IdFactor" &
                  "        WHERE ( KalaFactorBackBuy.Activ = 1 AND listFactorBackBuy.Activ = 1 )" &
                  "            AND IdKala = AllKalaAnbar.ID" &
                  "            AND IdAnbar = AllKalaAnbar.IDAnbar" &
                  "        UNION ALL" &
                  "        SELECT ISNULL(SUM(KalaFactorDamage.KolCount) * (- 1), 0) AS KolCount" &
                  "        FROM KalaFactorDamage" &
                  "        INNER JOIN listFactorDamage ON KalaFactorDamage.IdFactor = ListFactorDamage.IdFactor" &
                  "        WHERE ( KalaFactorDamage.Activ = 1 AND ListFactorDamage.Activ = 1 )" &
                  "            AND IdKala = AllKalaAnbar.ID" &
                  "            AND IdAnbar = AllKalaAnbar.IDAnbar" &
                  "        ) AS AllKolCount" &
                  "    ) KolCount" &
                  "    ,(SELECT ROUND(ISNULL(SUM(AllJozCount.JozCount), 0), 2)" &
                  "    FROM (" &
                  "        SELECT ISNULL(SUM(Count_joz), 0) AS JozCount" &
                  "        FROM Define_PrimaryKala" &
                  "        WHERE IdKala = AllKalaAnbar.ID" &
                  "            AND IdAnbar = AllKalaAnbar.IDAnbar" &
                  "        UNION ALL" &
                  "        SELECT ISNULL(SUM(Tranlate_Anbar.Joz * (- 1)), 0) AS JozCount" &
                  "        FROM Tranlate_Anbar" &
                  "        WHERE IdKala = AllKalaAnbar.ID" &
                  "            AND IdOneAnbar = AllKalaAnbar.IDAnbar" &
                  "        UNION ALL" &
                  "        SELECT ISNULL(SUM(Tranlate_Anbar.Joz), 0) AS JozCount" &
                  "        FROM Tranlate_Anbar" &
                  "        WHERE IdKala = AllKalaAnbar.ID" &
                  "            AND IdTwoAnbar = AllKalaAnbar.IDAnbar" &
                  "        UNION ALL" &
                  "        SELECT ISNULL(SUM(KalaFactorBuy.JozCount), 0) AS JozCount" &
                  "        FROM KalaFactorBuy" &
                  "        INNER JOIN ListFactorBuy ON KalaFactorBuy.IdFactor = ListFactorBuy.IdFactor" &
                  "        WHERE ( KalaFactorBuy.Activ = 1 AND ListFactorBuy.Activ = 1 AND ListFactorBuy.Stat = 0 )" &
                  "            AND IdKala = AllKalaAnbar.ID" &
                  "            AND IdAnbar = AllKalaAnbar.IDAnbar" &
                  "        UNION ALL" &
                  "        SELECT ISNULL(SUM(KalaFactorBackSell.JozCount), 0) AS JozCount" &
                  "        FROM KalaFactorBackSell" &
                  "        INNER JOIN ListFactorBackSell ON KalaFactorBackSell.IdFactor = ListFactorBackSell.IdFactor" &
                  "        WHERE ( KalaFactorBackSell.Activ = 1 AND ListFactorBackSell.Activ = 1 )" &
                  "            AND IdKala = AllKalaAnbar.ID" &
                  "            AND IdAnbar = AllKalaAnbar.IDAnbar" &
                  "        UNION ALL" &
                  "        SELECT ISNULL(SUM(KalaFactorSell.JozCount) * (- 1), 0) AS JozCount" &
                  "        FROM KalaFactorSell" &
                  "        INNER JOIN ListFactorSell ON KalaFactorSell.IdFactor = ListFactorSell.IdFactor" &
                  "        WHERE ( KalaFactorSell.Activ = 1 AND ListFactorSell.Activ = 1 AND ListFactorSell.Stat = 3 )" &
                  "            AND IdKala = AllKalaAnbar.ID" &
                  "            AND IdAnbar = AllKalaAnbar.IDAnbar" &
                  "        UNION ALL" &
                  "        SELECT ISNULL(SUM(KalaFactorBackBuy.JozCount) * (- 1), 0) AS JozCount" &
                  "        FROM KalaFactorBackBuy" &
                  "        INNER JOIN listFactorBackBuy ON KalaFactorBackBuy.IdFactor = ListFactorBackBuy.IdFactor" &
                  "        WHERE ( KalaFactorBackBuy.Activ = 1 AND listFactorBackBuy.Activ = 1 )" &
                  "            AND IdKala = AllKalaAnbar.ID" &
                  "            AND IdAnbar = AllKalaAnbar.IDAnbar" &
                  "        UNION ALL" &
                  "        SELECT ISNULL(SUM(KalaFactorDamage.JozCount) * (- 1), 0) AS JozCount" &
                  "        FROM KalaFactorDamage" &
                  "        INNER JOIN listFactorDamage ON KalaFactorDamage.IdFactor = ListFactorDamage.IdFactor" &
                  "        WHERE ( KalaFactorDamage.Activ = 1 AND ListFactorDamage.Activ = 1 )" &
                  "            AND IdKala = AllKalaAnbar.ID" &
                  "            AND IdAnbar = AllKalaAnbar.IDAnbar" &
                  "        ) AS AllJozCount" &
                  "    ) JozCount" &
                  "  FROM (" &
                  "    SELECT AllKala.*" &
                  "        ,Define_Anbar.ID AS Idanbar" &
                  "    FROM (" &
                  "        SELECT Define_Kala.Id" &
                  "            ,Define_Kala.DK" &
                  "        FROM Define_Kala" &
                  "        WHERE Define_Kala.Id IN (StoreDefineProduct.IdKala)" &
                  "        ) AS AllKala" &
                  "        ,Define_Anbar" &
                  "    WHERE Define_Anbar.Id IN (" & WarehouseId & ")" &
                  "   ) AS AllKalaAnbar" &
                  " ) AS AllAnbar" &
                  " WHERE AllAnbar.Id = StoreDefineProduct.IdKala" &
                  " GROUP BY Id" &
                  "          )" &
                   " FROM StoreDefineProduct" &
                 " INNER JOIN Define_Kala ON Define_Kala.Id = StoreDefineProduct.IdKala" &
                 " LEFT JOIN Define_CostKala ON ( Define_CostKala.IdKala = StoreDefineProduct.IdKala AND Define_CostKala.IdCity = ( SELECT TOP 1 CityPriceId FROM StoreSetting ) )" &
                 " WHERE StoreDefineProduct.IdWp IS NOT NULL" &
                " AND StoreDefineProduct.IdVariable IS NULL" &
                " AND StoreDefineProduct.IdWp IN (" & idKala1.Remove(0, 1) & ")" &
            " ) AS AllDateUpdate" &
            " WHERE StoreDefineProduct.Id = AllDateUpdate.Id", PublicFunction.ConectionBank
            )
                    ' The statement runs synchronously on the shared connection. Its row count is
                    ' not checked, so matching zero rows still counts as success.
                    cmdupdatePrice.ExecuteNonQuery()
                End Using
                ' The connection is closed after the update even if it was already open before
                ' this method ran, so later users of the shared connection must reopen it.
                If PublicFunction.ConectionBank.State = ConnectionState.Open = True Then PublicFunction.ConectionBank.Close()
            End If
            If idKala2 <> "" Then

            End If

            ' True means only that no exception occurred. It does not show that any row changed or
            ' that every id in the reply was handled.
            Return True
        Catch ex As Exception
            ' On failure, the shared connection is closed here as well, so it is not left open
            ' after an error.
            If PublicFunction.ConectionBank.State = ConnectionState.Open = True Then PublicFunction.ConectionBank.Close()
            ' The exception itself is discarded, so callers learn only that the refresh failed,
            ' not why.
            Return False
        End Try
    End Function
End Class
End Namespace
