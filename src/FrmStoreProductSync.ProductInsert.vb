' Gathers product data from SQL Server and sends it to the online store in fixed-size batches, as
' one part of the FrmStoreProductSync form. InsertProduct first loads every non-deleted product
' whose IdWp is null, with its price, stock and unit columns, and then loads the attribute values
' of the grouped (variable) products. It builds one ProductBatchCreate for each simple product and
' one for each group, attaching price-rule and unit metadata. It then slices the combined list
' into pages of PackedSize and sends each page through _SyncProduct. A reply that is not Nothing
' is handed, together with its page, to InsertLocalProductBatch before the progress bar advances.
Imports CYVOVO.BOL.StoreObjectProperties
Imports System.Net.Http
Imports System.Net.Http.Headers
Imports Newtonsoft.Json
Partial Public Class FrmStoreProductSync
    Inherits System.Windows.Forms.Form


#Region "Public Function"
    ''' <summary>
    ''' Returns True when there is nothing to send or every page got a reply. Returns False when a
    ''' page still fails after its retries or when any exception is raised inside the body.
    ''' </summary>
    Private Async Function InsertProduct() As Task(Of Boolean)
        Try
            Dim _dtProduct As New DataTable
            ' Cleans the configured warehouse list before it is spliced into the SQL text: entries
            ' are split on commas, trimmed, and kept only when they are non-empty and made of
            ' digits. For example " 3, 7,x,12" becomes "3,7,12". The result fills the Define_Anbar
            ' IN list that decides which warehouses count toward stock.
            Dim warehouseIds As String = String.Join(",", CStr(BOL.StoreObjectProperties.WarehouseId).Split(","c).Select(Function(s) s.Trim).Where(Function(s) s <> "" AndAlso s.All(AddressOf Char.IsDigit)))
            ' The batch first reads settings from the top StoreSetting row, each defaulting to 0
            ' when missing. PriceLevel picks the Define_CostKala column that becomes Price: 1
            ' CostSmalKala, 2 CostBigKala, 3 EndCost, 4 CostLevel_4, 5 CostLevel_5. A value of 0
            ' gives 0, and any other value gives NULL, which the outer select turns into 0. Cost
            ' rows are matched on StoreSetting.CityPriceId. level1 to level5 are each cost column
            ' minus the inner Price, rounded, or 0 when that column is 0. With Price 100000 and
            ' CostBigKala 95000, level2 is -5000.
            Using _daProduct As New SqlClient.SqlDataAdapter("DECLARE @HasVahed BIT;

SET @HasVahed = isnull((
        SELECT TOP 1 Vahed
        FROM StoreSetting
        ), 0);

DECLARE @DefineVahed1 BIT;

SET @DefineVahed1 = isnull((
        SELECT TOP 1 DefineVahed1
        FROM StoreSetting
        ), 0);

DECLARE @DefineVahed2 BIT;

SET @DefineVahed2 = isnull((
        SELECT TOP 1 DefineVahed2
        FROM StoreSetting
        ), 0);

DECLARE @Vahed NVARCHAR(50);

SET @Vahed = Isnull((
        SELECT TOP 1 [Name]
        FROM StoreDefineAttribute
        WHERE [Show] = 0
        ), '');

DECLARE @Vahed1 NVARCHAR(50);

SET @Vahed1 = Isnull((
        SELECT TOP 1 [name]
        FROM StoreDefineAttributeV
        WHERE IdAttribute IN (
                SELECT Id
                FROM StoreDefineAttribute
                WHERE [Show] = 0
                )
            AND [Order] = 0
        ), '')

DECLARE @Vahed2 NVARCHAR(50);

SET @Vahed2 = Isnull((
        SELECT TOP 1 [name]
        FROM StoreDefineAttributeV
        WHERE IdAttribute IN (
                SELECT Id
                FROM StoreDefineAttribute
                WHERE [Show] = 0
                )
            AND [Order] = 1
        ), '');

DECLARE @PriceLevel INT;

SET @PriceLevel = isnull((
        SELECT TOP 1 PriceLevel
        FROM StoreSetting
        ), 0);

DECLARE @SpecialPriceLevel INT;

SET @SpecialPriceLevel = isnull((
        SELECT TOP 1 SpecialPriceLevel
        FROM StoreSetting
        ), 0);

SELECT Id
	,Nam
	,Idkala
	,isnull(Price, 0) AS Price
	,isnull(SpecialPrice, 0) AS SpecialPrice
	,level1 = isnull(CASE 
			WHEN Level1 = 0
				THEN 0
			ELSE round(Level1 - Price, 0)
			END, 0)
	,level2 = isnull(CASE 
			WHEN Level2 = 0
				THEN 0
			ELSE round(Level2 - Price, 0)
			END, 0)
	,level3 = isnull(CASE 
			WHEN Level3 = 0
				THEN 0
			ELSE round(Level3 - Price, 0)
			END, 0)
	,level4 = isnull(CASE 
			WHEN Level4 = 0
				THEN 0
			ELSE round(Level4 - Price, 0)
			END, 0)
	,level5 = isnull(CASE 
			WHEN Level5 = 0
				THEN 0
			ELSE round(Level5 - Price, 0)
			END, 0)
	,isnull([Count], 0) AS [Count]
	,PublishStat
	,DescribKala
	,ShortDescribKala
	,DK
	,DK_JOZ
	,HasVahed = @HasVahed
	,Vahed = CASE 
		WHEN @HasVahed = 0
			THEN ''
		ELSE @Vahed
		END
	,Vahed1 = CASE 
		WHEN @HasVahed = 1
			AND Dk = 1
			AND DK_JOZ > 1
			THEN CASE 
					WHEN @DefineVahed1 = 1
						THEN (
								SELECT TOP 1 nam
								FROM Define_Vahed
								WHERE id = AllData.IdVahed
								)
					ELSE @Vahed1
					END
		ELSE ''
		END
	,Vahed2 = CASE 
		WHEN @HasVahed = 1
			AND Dk = 1
			AND DK_JOZ > 1
			THEN CASE 
					WHEN @DefineVahed2 = 1
						THEN (
								SELECT TOP 1 nam
								FROM Define_Vahed
								WHERE id = AllData.IdVahed
								)
					ELSE @Vahed2
					END
		ELSE ''
		END
	,IdVariable
	,TotalSale
FROM (
	SELECT StoreDefineProduct.Id
		,Define_Kala.Nam
		,StoreDefineProduct.IdKala
		,StoreDefineProduct.UpdateStat
		,Define_Kala.DK
		,Define_Kala.DK_JOZ
		,Price = CASE 
			WHEN @PriceLevel = 0
				THEN 0
			WHEN @PriceLevel = 1
				THEN Define_CostKala.CostSmalKala
			WHEN @PriceLevel = 2
				THEN Define_CostKala.CostBigKala
			WHEN @PriceLevel = 3
				THEN Define_CostKala.EndCost
			WHEN @PriceLevel = 4
				THEN Define_CostKala.CostLevel_4
			WHEN @PriceLevel = 5
				THEN Define_CostKala.CostLevel_5
			END
		,SpecialPrice = CASE 
			WHEN @SpecialPriceLevel = 0
				THEN 0
			WHEN @SpecialPriceLevel = 1
				THEN Define_CostKala.CostSmalKala
			WHEN @SpecialPriceLevel = 2
				THEN Define_CostKala.CostBigKala
			WHEN @SpecialPriceLevel = 3
				THEN Define_CostKala.EndCost
			WHEN @SpecialPriceLevel = 4
				THEN Define_CostKala.CostLevel_4
			WHEN @SpecialPriceLevel = 5
				THEN Define_CostKala.CostLevel_5
			END
		,Level1 = isnull(Define_CostKala.CostSmalKala, 0)
		,Level2 = isnull(Define_CostKala.CostBigKala, 0)
		,Level3 = isnull(Define_CostKala.EndCost, 0)
		,Level4 = isnull(Define_CostKala.CostLevel_4, 0)
		,Level5 = isnull(Define_CostKala.CostLevel_5, 0)
		,Define_Kala.IdVahed
		,[Count] = (
			SELECT [Count] = ROUND(Sum(CASE 
							WHEN DK = 0
								THEN KolCount
							ELSE JozCount
							END), 0)
			FROM (
				SELECT AllKalaAnbar.*
					,(
						SELECT ROUND(ISNULL(SUM(AllKolCount.KolCount), 0), 2)
						FROM (
							SELECT ISNULL(SUM(Count_Kol), 0) AS KolCount
							FROM Define_PrimaryKala
							WHERE IdKala = AllKalaAnbar.ID
								AND IdAnbar = AllKalaAnbar.IDAnbar
							
							UNION ALL
							
							SELECT ISNULL(SUM(Tranlate_Anbar.Kol * (- 1)), 0) AS KolCount
							FROM Tranlate_Anbar
							WHERE IdKala = AllKalaAnbar.ID
								AND IdOneAnbar = AllKalaAnbar.IDAnbar
							
							UNION ALL
							
							SELECT ISNULL(SUM(Tranlate_Anbar.Kol), 0) AS KolCount
							FROM Tranlate_Anbar
							WHERE IdKala = AllKalaAnbar.ID
								AND IdTwoAnbar = AllKalaAnbar.IDAnbar
							
							UNION ALL
							
							SELECT ISNULL(SUM(KalaFactorBuy.KolCount), 0) AS KolCount
							FROM KalaFactorBuy
							INNER JOIN ListFactorBuy ON KalaFactorBuy.IdFactor = ListFactorBuy.IdFactor
							WHERE (
									KalaFactorBuy.Activ = 1
									AND ListFactorBuy.Activ = 1
									AND ListFactorBuy.Stat = 0
									)
								AND IdKala = AllKalaAnbar.ID
								AND IdAnbar = AllKalaAnbar.IDAnbar
							
							UNION ALL
							
							SELECT ISNULL(SUM(KalaFactorBackSell.KolCount), 0) AS KolCount
							FROM KalaFactorBackSell
							INNER JOIN ListFactorBackSell ON KalaFactorBackSell.IdFactor = ListFactorBackSell.IdFactor
							WHERE (
									KalaFactorBackSell.Activ = 1
									AND ListFactorBackSell.Activ = 1
									)
								AND IdKala = AllKalaAnbar.ID
								AND IdAnbar = AllKalaAnbar.IDAnbar
							
							UNION ALL
							
							SELECT ISNULL(SUM(KalaFactorSell.KolCount) * (- 1), 0) AS KolCount
							FROM KalaFactorSell
							INNER JOIN ListFactorSell ON KalaFactorSell.IdFactor = ListFactorSell.IdFactor
							WHERE (
									KalaFactorSell.Activ = 1
									AND ListFactorSell.Activ = 1
									AND ListFactorSell.Stat = 3
									)
								AND IdKala = AllKalaAnbar.ID
								AND IdAnbar = AllKalaAnbar.IDAnbar
							
							UNION ALL
							
							SELECT ISNULL(SUM(KalaFactorBackBuy.KolCount) * (- 1), 0) AS KolCount
							FROM KalaFactorBackBuy
							INNER JOIN listFactorBackBuy ON KalaFactorBackBuy.IdFactor = ListFactorBackBuy.IdFactor
							WHERE (
									KalaFactorBackBuy.Activ = 1
									AND listFactorBackBuy.Activ = 1
									)
								AND IdKala = AllKalaAnbar.ID
								AND IdAnbar = AllKalaAnbar.IDAnbar
							
							UNION ALL
							
							SELECT ISNULL(SUM(KalaFactorDamage.KolCount) * (- 1), 0) AS KolCount
							FROM KalaFactorDamage
							INNER JOIN listFactorDamage ON KalaFactorDamage.IdFactor = ListFactorDamage.IdFactor
							WHERE (
									KalaFactorDamage.Activ = 1
									AND ListFactorDamage.Activ = 1
									)
								AND IdKala = AllKalaAnbar.ID
								AND IdAnbar = AllKalaAnbar.IDAnbar
							) AS AllKolCount
						) KolCount
					,(
						SELECT ROUND(ISNULL(SUM(AllJozCount.JozCount), 0), 2)
						FROM (
							SELECT ISNULL(SUM(Count_joz), 0) AS JozCount
							FROM Define_PrimaryKala
							WHERE IdKala = AllKalaAnbar.ID
								AND IdAnbar = AllKalaAnbar.IDAnbar
							
							UNION ALL
							
							SELECT ISNULL(SUM(Tranlate_Anbar.Joz * (- 1)), 0) AS JozCount
							FROM Tranlate_Anbar
							WHERE IdKala = AllKalaAnbar.ID
								AND IdOneAnbar = AllKalaAnbar.IDAnbar
							
							UNION ALL
							
							SELECT ISNULL(SUM(Tranlate_Anbar.Joz), 0) AS JozCount
							FROM Tranlate_Anbar
							WHERE IdKala = AllKalaAnbar.ID
								AND IdTwoAnbar = AllKalaAnbar.IDAnbar
							
							UNION ALL
							
							SELECT ISNULL(SUM(KalaFactorBuy.JozCount), 0) AS JozCount
							FROM KalaFactorBuy
							INNER JOIN ListFactorBuy ON KalaFactorBuy.IdFactor = ListFactorBuy.IdFactor
							WHERE (
									KalaFactorBuy.Activ = 1
									AND ListFactorBuy.Activ = 1
									AND ListFactorBuy.Stat = 0
									)
								AND IdKala = AllKalaAnbar.ID
								AND IdAnbar = AllKalaAnbar.IDAnbar
							
							UNION ALL
							
							SELECT ISNULL(SUM(KalaFactorBackSell.JozCount), 0) AS JozCount
							FROM KalaFactorBackSell
							INNER JOIN ListFactorBackSell ON KalaFactorBackSell.IdFactor = ListFactorBackSell.IdFactor
							WHERE (
									KalaFactorBackSell.Activ = 1
									AND ListFactorBackSell.Activ = 1
									)
								AND IdKala = AllKalaAnbar.ID
								AND IdAnbar = AllKalaAnbar.IDAnbar
							
							UNION ALL
							
							SELECT ISNULL(SUM(KalaFactorSell.JozCount) * (- 1), 0) AS JozCount
							FROM KalaFactorSell
							INNER JOIN ListFactorSell ON KalaFactorSell.IdFactor = ListFactorSell.IdFactor
							WHERE (
									KalaFactorSell.Activ = 1
									AND ListFactorSell.Activ = 1
									AND ListFactorSell.Stat = 3
									)
								AND IdKala = AllKalaAnbar.ID
								AND IdAnbar = AllKalaAnbar.IDAnbar
							
							UNION ALL
							
							SELECT ISNULL(SUM(KalaFactorBackBuy.JozCount) * (- 1), 0) AS JozCount
							FROM KalaFactorBackBuy
							INNER JOIN listFactorBackBuy ON KalaFactorBackBuy.IdFactor = ListFactorBackBuy.IdFactor
							WHERE (
									KalaFactorBackBuy.Activ = 1
									AND listFactorBackBuy.Activ = 1
									)
								AND IdKala = AllKalaAnbar.ID
								AND IdAnbar = AllKalaAnbar.IDAnbar
							
							UNION ALL
							
							SELECT ISNULL(SUM(KalaFactorDamage.JozCount) * (- 1), 0) AS JozCount
							FROM KalaFactorDamage
							INNER JOIN listFactorDamage ON KalaFactorDamage.IdFactor = ListFactorDamage.IdFactor
							WHERE (
									KalaFactorDamage.Activ = 1
									AND ListFactorDamage.Activ = 1
									)
								AND IdKala = AllKalaAnbar.ID
								AND IdAnbar = AllKalaAnbar.IDAnbar
							) AS AllJozCount
						) JozCount
				FROM (
					SELECT AllKala.*
						,Define_Anbar.nam AS NamAnbar
						,Define_Anbar.ID AS Idanbar
					FROM (
						SELECT Define_Kala.Id
							,Define_Kala.DK
						FROM Define_Kala
						WHERE Define_Kala.Id IN (StoreDefineProduct.IdKala)
						) AS AllKala
						,Define_Anbar
					WHERE Define_Anbar.Id IN (" & warehouseIds & ")
					) AS AllKalaAnbar
				) AS AllAnbar
		WHERE AllAnbar.Id = StoreDefineProduct.IdKala
		GROUP BY Id
		)
		,TotalSale = isnull((
			SELECT TOP 1 Id
			FROM StoreProductTotalSale
			WHERE StoreProductTotalSale.IdKala = StoreDefineProduct.IdKala
			), 0)
		,DeleteStat= isnull(DeleteStat, 0)
		,IdVariable = isnull(StoreDefineProduct.IdVariable, 0)
		,StoreDefineProduct.PublishStat
		,DescribKala = Isnull(Define_kala.DescribKala, '')
		,ShortDescribKala = Isnull(Define_kala.ShortDesc, '')
	FROM StoreDefineProduct
	INNER JOIN Define_Kala ON Define_Kala.Id = StoreDefineProduct.IdKala
	
	LEFT JOIN Define_CostKala ON (
			Define_CostKala.IdKala = StoreDefineProduct.IdKala
			AND Define_CostKala.IdCity = (SELECT TOP 1 CityPriceId From StoreSetting)
			)
	WHERE StoreDefineProduct.IdWp IS NULL
		AND StoreDefineProduct.IdVariable IS NULL
	  AND   isnull(DeleteStat, 0) = 0
	) AS AllData

UNION ALL

SELECT StoreDefineVariableProduct.Id
	,Nam = Max(StoreDefineVariableProduct.[Name])
	,IdKala = StoreDefineVariableProduct.Id
	,Price = 0
	,SpecialPrice = 0
	,level1 = 0
	,level2 = 0
	,level3 = 0
	,level4 = 0
	,level5 = 0
	,[Count] = 0
	,PublishStat = 1,Max(StoreDefineVariableProduct.[Description]) As DescribKala,Max(StoreDefineVariableProduct.ShortDescription) As ShortDescribKala
	,DK = CASE 
		WHEN (
				SELECT Count(Id)
				FROM Define_Kala
				WHERE Define_Kala.Id IN (
						SELECT Idkala
						FROM StoreDefineProduct
						WHERE StoreDefineProduct.IdVariable = StoreDefineVariableProduct.Id
						)
					AND Define_Kala.DK = 1
				) > 0
			THEN 1
		ELSE 0
		END
	,DK_JOZ = CASE 
		WHEN (
				SELECT Count(Id)
				FROM Define_Kala
				WHERE Define_Kala.Id IN (
						SELECT Idkala
						FROM StoreDefineProduct
						WHERE StoreDefineProduct.IdVariable = StoreDefineVariableProduct.Id
						)
					AND Define_Kala.DK_JOZ > 1
				) > 0
			THEN 2
		ELSE 1
		END
	,HasVahed = @HasVahed
	,Vahed = @Vahed
	,Vahed1 = CASE 
		WHEN @HasVahed = 1
			THEN CASE 
					WHEN @DefineVahed1 = 1
						THEN (
								SELECT TOP 1 nam
								FROM Define_Vahed
								WHERE id = (
										SELECT TOP 1 IdVahed
										FROM Define_Kala
										WHERE Id = (
												SELECT TOP 1 Idkala
												FROM StoreDefineProduct
												WHERE StoreDefineProduct.IdVariable = StoreDefineVariableProduct.Id
												)
										)
								)
					ELSE @Vahed1
					END
		ELSE ''
		END
	,Vahed2 = CASE 
		WHEN @HasVahed = 1
			THEN CASE 
					WHEN @DefineVahed2 = 1
						THEN (
								SELECT TOP 1 nam
								FROM Define_Vahed
								WHERE id = (
										SELECT TOP 1 IdVahed
										FROM Define_Kala
										WHERE Id = (
												SELECT TOP 1 Idkala
												FROM StoreDefineProduct
												WHERE StoreDefineProduct.IdVariable = StoreDefineVariableProduct.Id
												)
										)
								)
					ELSE @Vahed2
					END
		ELSE ''
		END
	,StoreDefineVariableProduct.id AS IdVariable
	,TotalSale = 0
FROM StoreDefineProduct
INNER JOIN StoreDefineVariableProduct ON StoreDefineVariableProduct.Id = StoreDefineProduct.IdVariable
WHERE StoreDefineProduct.IdVariable IS NOT NULL
	AND StoreDefineVariableProduct.IdWp IS NULL
	AND isnull(StoreDefineProduct.DeleteStat, 0) = 0
GROUP BY StoreDefineVariableProduct.Id", PublicFunction.DataSource)
                ' Count sums the product's stock over the listed warehouses. For each warehouse it
                ' takes opening counts, adds incoming transfers, buys on active invoices with Stat
                ' 0 and active sell returns, and subtracts outgoing transfers, sells with Stat 3,
                ' buy returns and damage, rounding to 2 places. The Kol totals are used when DK is
                ' 0 and the Joz totals otherwise, and the sum is rounded to whole units. The
                ' product is cross-joined with every listed warehouse, so one missing from
                ' Define_Anbar simply contributes nothing.
                _daProduct.Fill(_dtProduct)
            End Using
            ' An empty result means there are no products to send, and that counts as success. It
            ' also skips the attribute query and the paging loop.
            If _dtProduct.Rows.Count = 0 Then Return True
            Dim _dtAttribute As New DataTable
            ' Lists each distinct attribute value held by the member products of groups whose IdWp
            ' is null, one row per IdVariable, attribute Id and value Id. The ordering keeps the
            ' rows of one group and one attribute together. Only the group loop reads this table.
            Using _daAttribute As New SqlClient.SqlDataAdapter("Select Distinct StoreDefineProduct.IdVariable
,StoreDefineAttribute.Id
,StoreDefineAttributev.Id AS IdV
,StoreDefineAttribute.[Name]
,StoreDefineAttributev.[Name] AS NameV
FROM StoreDefineProduct
INNER JOIN StoreDefineVariableProduct ON StoreDefineProduct.IdVariable = StoreDefineVariableProduct.Id
INNER JOIN StoreProductAttribute ON StoreProductAttribute.IdKala = StoreDefineProduct.IdKala
INNER JOIN StoreDefineAttributev ON StoreDefineAttributev.Id = StoreProductAttribute.IdAttributeV
INNER JOIN StoreDefineAttribute ON StoreDefineAttribute.Id = StoreDefineAttributev.IdAttribute
INNER JOIN Define_Kala ON Define_Kala.Id = StoreDefineProduct.IdKala
WHERE StoreDefineProduct.IdWp IS NULL AND StoreDefineVariableProduct.IdWp IS NULL
AND isnull(StoreDefineProduct.DeleteStat, 0) = 0
Order By StoreDefineProduct.IdVariable,StoreDefineAttribute.Id,StoreDefineAttributev.Id", PublicFunction.DataSource)
                _daAttribute.Fill(_dtAttribute)
            End Using
            ' Retry counter for the current page, reset at the start of each page and again after
            ' a successful send.
            Dim m As Integer = 0
            ' Stays True until a page shorter than PackedSize has been sent.
            Dim flagPage As Boolean = True
            Dim pageSize As Integer = BOL.StoreObjectProperties.PackedSize
            ' Zero-based page index. Page i covers items i*PackedSize through
            ' i*PackedSize+pageSize-1 of _objList.
            Dim i As Integer = 0
            Dim metadata As New BOL.StoreObjectProperties.Metadata
            Dim _obj As New BOL.StoreObjectProperties.ProductBatchCreate
            Dim _objList As New List(Of BOL.StoreObjectProperties.ProductBatchCreate)
            Dim _objDelete As New BOL.StoreObjectProperties.ProductBatchDelete
            Dim _delList As New List(Of BOL.StoreObjectProperties.ProductBatchDelete)

            Dim _objAttribute As New BOL.StoreObjectProperties.Attributes
            Dim _listAttribute As New List(Of BOL.StoreObjectProperties.Attributes)
            Dim _optionlist As New List(Of String)

            Dim _defaultattributes As New BOL.StoreObjectProperties.Defaultattributes
            Dim _defaultattributesList As New List(Of BOL.StoreObjectProperties.Defaultattributes)
            Dim _ProductPriceRole As New BOL.StoreObjectProperties.ProductPriceRole
            Dim _ProductPriceRoleList As New List(Of BOL.StoreObjectProperties.ProductPriceRole)

            ' Simple products come from the first half of the query, where IdVariable is always 0
            ' because only rows with a null IdVariable are selected. The "IdVariable > 0" filter
            ' below picks the group rows.
            _dtProduct.DefaultView.RowFilter = "IdVariable=0"
            For Each row As DataRowView In _dtProduct.DefaultView
                _obj = New BOL.StoreObjectProperties.ProductBatchCreate
                _objDelete = New BOL.StoreObjectProperties.ProductBatchDelete

                ' A fresh rule list for each product keeps one product's rules out of the next
                ' product's metadata.
                _ProductPriceRoleList = New List(Of BOL.StoreObjectProperties.ProductPriceRole)
                _obj.id = 0
                _obj.name = row("Nam").ToString
                _obj.sku = row("IdKala").ToString
                ' With PriceUnit set, stored amounts are divided by 10, so 125000 is sent as
                ' 12500; otherwise they pass unchanged. The same divisor applies to the sale price
                ' and to every rule value.
                _obj.regular_price = row("Price") / If(PriceUnit, 10, 1)
                ' sale_price is set only for a positive special price, so a SpecialPriceLevel of 0
                ' leaves it unset.
                If row("SpecialPrice") > 0 Then _obj.sale_price = row("SpecialPrice") / If(PriceUnit, 10, 1)

                _obj.stock_quantity = row("Count")
                ' stock_status is set only for positive stock. status becomes draft for zero or
                ' negative stock only when StoreDraftProduct is on; otherwise it is publish.
                If row("Count") > 0 Then _obj.stock_status = "instock"
                If row("Count") <= 0 And StoreDraftProduct Then
                    _obj.status = "draft"
                Else
                    _obj.status = "publish"
                End If
                ' Descriptions are copied only when DescSync is on. The query has already replaced
                ' missing descriptions with empty strings.
                If DescSync Then
                    _obj.short_description = row("ShortDescribKala")
                    _obj.description = row("DescribKala")
                End If

                ' A simple product's tags are fetched with its IdKala as the first argument and 0
                ' as the second. .Result waits for that task to finish before the loop continues.
                _obj.tags = GetTagForkala(row("IdKala").ToString, 0).Result


                ' Each non-zero level becomes one rule named after it. A positive difference is a
                ' markup, and a negative one is a discount carrying its absolute value: level2 =
                ' -5000 with PriceUnit on gives discount_val 500. A level equal to Price, or with
                ' no cost, adds no rule. When PriceLevel is 0, Price is 0, so each level carries
                ' its full cost as a markup.
                If row("level1") <> 0 Then
                    _ProductPriceRole = New BOL.StoreObjectProperties.ProductPriceRole
                    _ProductPriceRole.rule_name = "level1"
                    _ProductPriceRole.rule_role = "level1"
                    If row("level1") > 0 Then
                        _ProductPriceRole.rule_type = "markup_val"
                        _ProductPriceRole.rule_value = row("level1") / If(PriceUnit, 10, 1)
                    Else
                        _ProductPriceRole.rule_type = "discount_val"
                        _ProductPriceRole.rule_value = row("level1") * -1 / If(PriceUnit, 10, 1)
                    End If
                    _ProductPriceRoleList.Add(_ProductPriceRole)

                End If
                If row("level2") <> 0 Then
                    _ProductPriceRole = New BOL.StoreObjectProperties.ProductPriceRole
                    _ProductPriceRole.rule_name = "level2"
                    _ProductPriceRole.rule_role = "level2"
                    If row("level2") > 0 Then
                        _ProductPriceRole.rule_type = "markup_val"
                        _ProductPriceRole.rule_value = row("level2") / If(PriceUnit, 10, 1)
                    Else
                        _ProductPriceRole.rule_type = "discount_val"
                        _ProductPriceRole.rule_value = row("level2") * -1 / If(PriceUnit, 10, 1)
                    End If
                    _ProductPriceRoleList.Add(_ProductPriceRole)
                End If
                If row("level3") <> 0 Then
                    _ProductPriceRole = New BOL.StoreObjectProperties.ProductPriceRole
                    _ProductPriceRole.rule_name = "level3"
                    _ProductPriceRole.rule_role = "level3"
                    If row("level3") > 0 Then
                        _ProductPriceRole.rule_type = "markup_val"
                        _ProductPriceRole.rule_value = row("level3") / If(PriceUnit, 10, 1)
                    Else
                        _ProductPriceRole.rule_type = "discount_val"
                        _ProductPriceRole.rule_value = row("level3") * -1 / If(PriceUnit, 10, 1)
                    End If
                    _ProductPriceRoleList.Add(_ProductPriceRole)
                End If
                If row("level4") <> 0 Then
                    _ProductPriceRole = New BOL.StoreObjectProperties.ProductPriceRole
                    _ProductPriceRole.rule_name = "level4"
                    _ProductPriceRole.rule_role = "level4"
                    If row("level4") > 0 Then
                        _ProductPriceRole.rule_type = "markup_val"
                        _ProductPriceRole.rule_value = row("level4") / If(PriceUnit, 10, 1)
                    Else
                        _ProductPriceRole.rule_type = "discount_val"
                        _ProductPriceRole.rule_value = row("level4") * -1 / If(PriceUnit, 10, 1)
                    End If
                    _ProductPriceRoleList.Add(_ProductPriceRole)
                End If
                ' level5 follows the same sign rule. The order of these checks fixes the order of
                ' rules in the list, with level1 first.
                If row("level5") <> 0 Then
                    _ProductPriceRole = New BOL.StoreObjectProperties.ProductPriceRole
                    _ProductPriceRole.rule_name = "level5"
                    _ProductPriceRole.rule_role = "level5"
                    If row("level5") > 0 Then
                        _ProductPriceRole.rule_type = "markup_val"
                        _ProductPriceRole.rule_value = row("level5") / If(PriceUnit, 10, 1)
                    Else
                        _ProductPriceRole.rule_type = "discount_val"
                        _ProductPriceRole.rule_value = row("level5") * -1 / If(PriceUnit, 10, 1)
                    End If
                    _ProductPriceRoleList.Add(_ProductPriceRole)
                End If
                ' The two rule entries are attached only when at least one level produced a rule.
                ' how_apply_product_rule is set to only_this alongside the list.
                If _ProductPriceRoleList.Count > 0 Then

                    metadata = New BOL.StoreObjectProperties.Metadata
                    metadata.key = "_product_rules"
                    metadata.value = _ProductPriceRoleList
                    _obj.meta_data.Add(metadata)

                    metadata = New BOL.StoreObjectProperties.Metadata
                    metadata.key = "how_apply_product_rule"
                    metadata.value = "only_this"
                    _obj.meta_data.Add(metadata)
                End If
                metadata = New BOL.StoreObjectProperties.Metadata
                metadata.key = "dk"
                ' dk carries DK_Joz, with 0 replaced by 1 so the value sent is never 0.
                metadata.value = If(row("DK_Joz") = 0, 1, row("DK_Joz"))
                _obj.meta_data.Add(metadata)

                ' TotalSale holds the Id of a StoreProductTotalSale row for this IdKala, or 0. Any
                ' match adds totalsale = "1".
                If row("TotalSale") <> 0 Then
                    metadata = New BOL.StoreObjectProperties.Metadata
                    metadata.key = "totalsale"
                    metadata.value = "1"
                    _obj.meta_data.Add(metadata)
                End If

                ' The query fills Vahed, Vahed1 and Vahed2 for a simple row only when HasVahed is
                ' 1, DK is 1 and DK_JOZ is above 1. Vahed1 and Vahed2 come from Define_Vahed
                ' through the product's IdVahed when DefineVahed1 or DefineVahed2 is set.
                ' Otherwise they come from the values with Order 0 and 1 of the
                ' StoreDefineAttribute whose Show is 0. A product with a TotalSale row never gets
                ' the unit attribute here.
                If row("DK") And row("DK_Joz") > 1 And row("HasVahed") And row("TotalSale") = 0 Then
                    ' All three names must be non-empty. The product then becomes a variable
                    ' product whose single attribute offers Vahed1 and Vahed2, with Vahed2
                    ' preselected; this replaces any attributes it had.
                    If row("Vahed") <> "" And row("Vahed1") <> "" And row("Vahed2") <> "" Then
                        _objAttribute = New BOL.StoreObjectProperties.Attributes
                        _listAttribute = New List(Of BOL.StoreObjectProperties.Attributes)
                        _optionlist = New List(Of String)
                        _defaultattributes = New BOL.StoreObjectProperties.Defaultattributes
                        _defaultattributesList = New List(Of BOL.StoreObjectProperties.Defaultattributes)

                        _objAttribute.name = row("Vahed")
                        _objAttribute.variation = True
                        _objAttribute.visible = True
                        _optionlist.Add(row("Vahed1"))
                        _optionlist.Add(row("Vahed2"))
                        _objAttribute.options = _optionlist
                        _listAttribute.Add(_objAttribute)
                        _obj.attributes = _listAttribute
                        _defaultattributes.name = row("Vahed")
                        _defaultattributes.option = row("Vahed2")
                        _defaultattributesList.Add(_defaultattributes)
                        _obj.default_attributes = _defaultattributesList
                        _obj.type = "variable"
                    End If
                End If
                _objList.Add(_obj)

                _objDelete.id = row("IdKala")
                _delList.Add(_objDelete)

            Next
            ' These rows come from the UNION ALL half of the query, one for each
            ' StoreDefineVariableProduct that has non-deleted members. IdKala and IdVariable both
            ' hold the group's Id, and price and stock are 0. DK is 1 if any member has DK 1, and
            ' DK_JOZ is 2 if any member's DK_JOZ exceeds 1, otherwise 1.
            _dtProduct.DefaultView.RowFilter = "IdVariable > 0"
            For Each row As DataRowView In _dtProduct.DefaultView
                _obj = New BOL.StoreObjectProperties.ProductBatchCreate
                _obj.id = 0
                _obj.name = row("Nam").ToString
                ' The leading "0" keeps a group's sku from equalling a simple product's sku built
                ' from the same number. regular_price and stock_quantity are fixed at 1 for every
                ' group.
                _obj.sku = "0" & row("IdKala").ToString
                _obj.regular_price = 1
                _obj.stock_quantity = 1
                _obj.type = "variable"

                If DescSync Then
                    _obj.short_description = row("ShortDescribKala")
                    _obj.description = row("DescribKala")
                End If

                ' For a group, GetTagForkala receives 0 first and the group's Id second, the
                ' reverse of the simple-product call.
                _obj.tags = GetTagForkala(0, row("IdKala").ToString).Result
                _obj.images = New List(Of BOL.StoreObjectProperties.Images)

                ' The filter is reassigned for each group, so the view shows only that group's
                ' attribute rows.
                _dtAttribute.DefaultView.RowFilter = "IdVariable = " & row("IdVariable")
                _listAttribute = New List(Of BOL.StoreObjectProperties.Attributes)
                For Each rowa As DataRowView In _dtAttribute.DefaultView
                    ' Each attribute name is handled once. Later rows that carry an already listed
                    ' name are skipped, because their values were gathered on the first pass.
                    If _listAttribute.Any(Function(l) l.name = rowa("Name")) Then
                        Continue For
                    End If

                    _objAttribute = New BOL.StoreObjectProperties.Attributes
                    _optionlist = New List(Of String)
                    _objAttribute.name = rowa("Name")
                    _objAttribute.variation = True
                    _objAttribute.visible = True

                    ' This inner scan walks the unfiltered Rows, so the IdVariable test is what
                    ' keeps other groups' values out. Duplicate value names collapse, so two
                    ' values both named Red under one attribute give a single Red option.
                    For Each rowAtt As DataRow In _dtAttribute.Rows
                        If rowAtt("Id") = rowa("Id") And rowAtt("IdVariable") = rowa("IdVariable") Then
                            If Not _optionlist.Contains(rowAtt("NameV")) Then
                                _optionlist.Add(rowAtt("NameV"))
                            End If
                        End If
                    Next
                    _objAttribute.options = _optionlist
                    _listAttribute.Add(_objAttribute)
                    ' attributes is assigned only when the group has at least one attribute row.
                    ' It then points at _listAttribute, which keeps growing as more attributes are
                    ' added.
                    _obj.attributes = _listAttribute
                Next

                ' For groups, TotalSale is not tested, and the query fills the Vahed columns
                ' whenever HasVahed is 1. Unlike simple products, the unit attribute is appended
                ' to the attributes collected above instead of replacing them, and Vahed2 becomes
                ' the default option.
                If row("DK") And row("DK_Joz") > 1 And row("HasVahed") Then
                    If row("Vahed") <> "" And row("Vahed1") <> "" And row("Vahed2") <> "" Then

                        _objAttribute = New BOL.StoreObjectProperties.Attributes
                        _listAttribute = New List(Of BOL.StoreObjectProperties.Attributes)
                        _optionlist = New List(Of String)
                        _defaultattributes = New BOL.StoreObjectProperties.Defaultattributes
                        _defaultattributesList = New List(Of BOL.StoreObjectProperties.Defaultattributes)

                        _objAttribute.name = row("Vahed")
                        _objAttribute.variation = True
                        _objAttribute.visible = True
                        _optionlist.Add(row("Vahed1"))
                        _optionlist.Add(row("Vahed2"))
                        _objAttribute.options = _optionlist
                        _listAttribute.Add(_objAttribute)

                        _obj.attributes.AddRange(_listAttribute)

                        _defaultattributes.name = row("Vahed")
                        _defaultattributes.option = row("Vahed2")
                        _defaultattributesList.Add(_defaultattributes)
                        _obj.default_attributes = _defaultattributesList
                    End If
                End If
                _objList.Add(_obj)
            Next

            Dim _list As New BOL.StoreObjectProperties.ProductBatch
            While flagPage
                m = 0
                pageSize = BOL.StoreObjectProperties.PackedSize
                _list = New BOL.StoreObjectProperties.ProductBatch
                ' Shrinks the last page to the remainder. With PackedSize 50 and 120 items, the
                ' pages cover 0–49, then 50–99, then 100–119 with pageSize 20, after which the
                ' loop stops.
                If _objList.Count < i * BOL.StoreObjectProperties.PackedSize + BOL.StoreObjectProperties.PackedSize Then pageSize = _objList.Count - i * BOL.StoreObjectProperties.PackedSize
                _list.create = _objList.GetRange(i * BOL.StoreObjectProperties.PackedSize, pageSize)
eg:
                ' A Nothing reply counts as a failed send, and the same page is sent again via the
                ' label above. Because m climbs from 0 to 3, a page is tried four times before the
                ' method returns False.
                Dim pList = Await _SyncProduct(_list)
                If Not pList Is Nothing Then
                    m = 0
                    ' The sent page and the reply are both passed on before the next page is
                    ' built.
                    Await InsertLocalProductBatch(_list, pList)
                    ' The progress bar advances by pageSize only when the new value stays within
                    ' Maximum, so Value never goes past its range.
                    If PrBProduct.Value + pageSize <= PrBProduct.Maximum Then PrBProduct.Value = PrBProduct.Value + pageSize
                    ' DoEvents lets the form repaint and handle input between pages.
                    Application.DoEvents()
                Else
                    If m < 3 Then
                        m += 1
                        GoTo eg
                    Else
                        Return False
                    End If
                End If
                ' A page shorter than PackedSize is the last one.
                If _objList.GetRange(i * BOL.StoreObjectProperties.PackedSize, pageSize).Count < BOL.StoreObjectProperties.PackedSize Then
                    flagPage = False
                End If
                i += 1
            End While

            Return True
        Catch ex As Exception
            ' Any exception is passed to GetError with its message, its stack trace and the form
            ' and method names, and the caller receives False.
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreProductSync", "InsertProduct")
            Return False
        End Try
    End Function
#End Region

End Class
