Imports System.Data.SqlClient
Namespace BOL
Partial Public Class StoreObjectProperties

    ''' <summary>
    ''' Creates the web-shop tables the store forms read and write, when missing, with the columns
    ''' they use. Alter_And_Create_Store_Table runs this first and then adds the later tables and
    ''' columns (IdVariable, Level1..5, IdWp, Show, Order, the StoreSetting options, ...).
    ''' </summary>
    Public Shared Sub Create_Store_Tables()
        ' Errors are not thrown to the caller: the Catch below closes the connection and passes
        ' the message and stack trace to GetError.
        Try
            ' The shared ConectionBank is opened only if needed, but it is closed at the end
            ' either way, so a caller that had it open will find it closed.
            If Not ConectionBank.State = ConnectionState.Open Then ConectionBank.Open()
            ' Each table is created only when no table of that name exists. A second run leaves
            ' existing tables, their columns and their data as they are. StoreDefineAttributeV
            ' references StoreDefineAttribute, so it must stay after it in this batch.
            ' StoreDefineProduct and StoreProductCategoryR reference Define_Kala, which must
            ' already exist or the batch fails.
            Using cmd As New SqlCommand("IF NOT EXISTS ( SELECT 1 FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = 'StoreConfig' ) CREATE TABLE [dbo].[StoreConfig] ( [Id] [bigint] IDENTITY(1, 1) NOT NULL PRIMARY KEY ,[ObjName] [varbinary](max) NULL ,[ObjValue] [varbinary](max) NULL );" &
                                        "IF NOT EXISTS ( SELECT 1 FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = 'StoreSetting' ) CREATE TABLE [dbo].[StoreSetting] ( [Id] [bigint] IDENTITY(1, 1) NOT NULL PRIMARY KEY ,[CityPriceId] [bigint] NULL ,[PriceLevel] [int] NULL ,[SpecialPriceLevel] [int] NULL ,[WarehouseId] [nvarchar](max) NULL );" &
                                        "IF NOT EXISTS ( SELECT 1 FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = 'StoreDefineAttribute' ) CREATE TABLE [dbo].[StoreDefineAttribute] ( [Id] [bigint] IDENTITY(1, 1) NOT NULL PRIMARY KEY ,[Name] [nvarchar](max) NULL );" &
                                        "IF NOT EXISTS ( SELECT 1 FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = 'StoreDefineAttributeV' ) CREATE TABLE [dbo].[StoreDefineAttributeV] ( [Id] [bigint] IDENTITY(1, 1) NOT NULL PRIMARY KEY ,[IdAttribute] [bigint] NULL REFERENCES StoreDefineAttribute(Id) ,[Name] [nvarchar](max) NULL );" &
                                        "IF NOT EXISTS ( SELECT 1 FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = 'StoreDefineProduct' ) CREATE TABLE [dbo].[StoreDefineProduct] ( [Id] [bigint] IDENTITY(1, 1) NOT NULL PRIMARY KEY ,[IdKala] [bigint] NULL REFERENCES Define_Kala(Id) ,[IdWp] [bigint] NULL ,[Price] [float] NULL ,[SpecialPrice] [float] NULL ,[Count] [float] NULL ,[StockStat] [int] NULL ,[PublishStat] [int] NULL ,[UpdateStat] [bit] NULL ,[DeleteStat] [bit] NULL ,[InsertTime] [datetime] NULL ,[UpdateTime] [datetime] NULL ,[Description] [nvarchar](max) NULL );" &
                                        "IF NOT EXISTS ( SELECT 1 FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = 'StoreDefineCategory' ) CREATE TABLE [dbo].[StoreDefineCategory] ( [Id] [bigint] IDENTITY(1, 1) NOT NULL PRIMARY KEY ,[IdWp] [bigint] NULL ,[Name] [nvarchar](max) NULL ,[Slug] [nvarchar](max) NULL ,[ImageUrl] [nvarchar](max) NULL ,[Description] [nvarchar](max) NULL ,[Count] [int] NULL ,[Display] [nvarchar](max) NULL ,[Parent] [bigint] NULL ,[Image] [varbinary](max) NULL ,[UpdateStat] [bit] NULL ,[InsertTime] [datetime] NULL ,[UpdateTime] [datetime] NULL ,[ImageId] [bigint] NULL ,[ParentWp] [bigint] NULL ,[ImageUpdate] [bit] NULL ,[DeleteStat] [bit] NULL );" &
                                        "IF NOT EXISTS ( SELECT 1 FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = 'StoreCategorySync' ) CREATE TABLE [dbo].[StoreCategorySync] ( [Id] [bigint] IDENTITY(1, 1) NOT NULL PRIMARY KEY ,[IdCategory] [bigint] NULL ,[IdWp] [bigint] NULL );" &
                                        "IF NOT EXISTS ( SELECT 1 FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = 'StoreCategoryImageSync' ) CREATE TABLE [dbo].[StoreCategoryImageSync] ( [Id] [bigint] IDENTITY(1, 1) NOT NULL PRIMARY KEY ,[IdImage] [bigint] NULL ,[IdWpImage] [bigint] NULL );" &
                                        "IF NOT EXISTS ( SELECT 1 FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = 'StoreProductImageSync' ) CREATE TABLE [dbo].[StoreProductImageSync] ( [Id] [bigint] IDENTITY(1, 1) NOT NULL PRIMARY KEY ,[IdImage] [bigint] NULL ,[IdWpImage] [bigint] NULL );" &
                                        "IF NOT EXISTS ( SELECT 1 FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = 'StoreProductCategoryR' ) CREATE TABLE [dbo].[StoreProductCategoryR] ( [Id] [bigint] IDENTITY(1, 1) NOT NULL PRIMARY KEY ,[IdKala] [bigint] NULL REFERENCES Define_Kala(Id) ,[Parent] [bigint] NULL );" &
                                        "IF NOT EXISTS ( SELECT 1 FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = 'StoreProductCategoryRSync' ) CREATE TABLE [dbo].[StoreProductCategoryRSync] ( [Id] [bigint] IDENTITY(1, 1) NOT NULL PRIMARY KEY ,[IdKala] [bigint] NULL );" &
                                        "IF NOT EXISTS ( SELECT 1 FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = 'StoreCustomerSync' ) CREATE TABLE [dbo].[StoreCustomerSync] ( [Id] [bigint] IDENTITY(1, 1) NOT NULL PRIMARY KEY ,[IdCustomerWp] [bigint] NULL ,[IdCustomerLordabex] [bigint] NULL );", ConectionBank)
                ' The whole batch goes to the server in one call, so a failure partway leaves the
                ' tables created before it in place.
                cmd.ExecuteNonQuery()
            End Using
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
        Catch ex As Exception
            ' Closing here as well means a failed batch does not leave the shared connection open.
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "StoreObjectProperties", "Create_Store_Tables")
        End Try
    End Sub

    ''' <summary>
    ''' Sends the price, special price, price levels and stock of the shop's simple products (a
    ''' StoreDefineProduct row with an IdWp and no IdVariable) in packs of PackedSize, then writes
    ''' the sent values back (InsertLocalBatchPricAndCount). All sends every product, otherwise
    ''' only those whose price, a level or the stock changed, or that are marked UpdateStat. The
    ''' price is that of the StoreSetting price level and city, the stock the sum over the
    ''' StoreSetting warehouses. Prb, when given, advances by one per product.
    ''' </summary>
    Public Shared Async Function UpdatePriceAndCount(ByVal All As Boolean, ByVal Prb As ProgressBar) As Task
        ' As in Create_Store_Tables, failures are reported through GetError and not thrown, so an
        ' awaiting caller cannot tell a failed sync from a finished one.
        Try
            ' Store settings load lazily, only on a call where SiteName is still empty.
            If String.IsNullOrEmpty(SiteName) Then Await GetStoreSetting()
            ' With no site or no warehouse list, nothing is queried or sent and
            ' Delete_Rolebased_Transient is not called.
            If String.IsNullOrEmpty(SiteName) OrElse WarehouseId = "" Then Exit Function
            ' WarehouseId is a comma-separated id list. For example, "3, 7" gives "3" and " 7",
            ' and the spaces are trimmed when the parameters are bound.
            Dim Ids As String() = WarehouseId.Split(","c)
            Dim Names As New List(Of String)
            ' One parameter name is built per warehouse, @Warehouse0, @Warehouse1 and so on. The
            ' ids are then joined into "IN (@Warehouse0,@Warehouse1)" as parameters, not as query
            ' text.
            For i As Integer = 0 To Ids.Length - 1
                Names.Add("@Warehouse" & i)
            Next
            ' The inner query gives one row per undeleted simple product. The StoreSetting price
            ' level 1 to 5 picks the CostKala column for NewPrice, and any other level gives 0.
            ' The LEFT JOIN keeps products that have no cost row for the city, with all prices 0.
            ' NewCount sums KolCount when DK is 0, otherwise JozCount. The outer query turns each
            ' level price into its difference from NewPrice: with NewPrice 1000, NewLevel2 1200
            ' gives level2 200, NewLevel3 900 gives -100, and NewLevel4 0 gives 0.
            Dim Sql As String = "DECLARE @PriceLevel INT = isnull(( SELECT TOP 1 PriceLevel FROM StoreSetting ), 0); DECLARE @SpecialPriceLevel INT = isnull(( SELECT TOP 1 SpecialPriceLevel FROM StoreSetting ), 0); " &
                "SELECT * ,level1 = CASE WHEN NewLevel1 = 0 THEN 0 ELSE round(NewLevel1 - NewPrice, 0) END ,level2 = CASE WHEN NewLevel2 = 0 THEN 0 ELSE round(NewLevel2 - NewPrice, 0) END ,level3 = CASE WHEN NewLevel3 = 0 THEN 0 ELSE round(NewLevel3 - NewPrice, 0) END" &
                " ,level4 = CASE WHEN NewLevel4 = 0 THEN 0 ELSE round(NewLevel4 - NewPrice, 0) END ,level5 = CASE WHEN NewLevel5 = 0 THEN 0 ELSE round(NewLevel5 - NewPrice, 0) END FROM ( " &
                "SELECT StoreDefineProduct.Id ,StoreDefineProduct.IdWp ,StoreDefineProduct.IdKala ,Price = isnull(Price, 0) ,SpecialPrice = isnull(SpecialPrice, 0) ,[Count] ,UpdateStat ,Define_Kala.DK_JOZ" &
                " ,NewPrice = isnull(CASE WHEN @PriceLevel = 1 THEN Define_CostKala.CostSmalKala WHEN @PriceLevel = 2 THEN Define_CostKala.CostBigKala WHEN @PriceLevel = 3 THEN Define_CostKala.EndCost WHEN @PriceLevel = 4 THEN Define_CostKala.CostLevel_4 WHEN @PriceLevel = 5 THEN Define_CostKala.CostLevel_5 END, 0)" &
                " ,NewSpecialPrice = isnull(CASE WHEN @SpecialPriceLevel = 1 THEN Define_CostKala.CostSmalKala WHEN @SpecialPriceLevel = 2 THEN Define_CostKala.CostBigKala WHEN @SpecialPriceLevel = 3 THEN Define_CostKala.EndCost WHEN @SpecialPriceLevel = 4 THEN Define_CostKala.CostLevel_4 WHEN @SpecialPriceLevel = 5 THEN Define_CostKala.CostLevel_5 END, 0)" &
                " ,NewLevel1 = isnull(Define_CostKala.CostSmalKala, 0) ,NewLevel2 = isnull(Define_CostKala.CostBigKala, 0) ,NewLevel3 = isnull(Define_CostKala.EndCost, 0) ,NewLevel4 = isnull(Define_CostKala.CostLevel_4, 0) ,NewLevel5 = isnull(Define_CostKala.CostLevel_5, 0)" &
                " ,OldLevel1 = isnull(StoreDefineProduct.Level1, 0) ,OldLevel2 = isnull(StoreDefineProduct.Level2, 0) ,OldLevel3 = isnull(StoreDefineProduct.Level3, 0) ,OldLevel4 = isnull(StoreDefineProduct.Level4, 0) ,OldLevel5 = isnull(StoreDefineProduct.Level5, 0)" &
                " ,NewCount = ( SELECT ROUND(ISNULL(SUM(CASE WHEN Define_Kala.DK = 0 THEN KolCount ELSE JozCount END), 0), 0) FROM ( " & PublicFunction.StockMovesSql("StoreDefineProduct.IdKala", "IN (" & String.Join(",", Names) & ")", False) & " ) AS AllCount )" &
                " ,TotalSale = isnull(( SELECT TOP 1 Id FROM StoreProductTotalSale WHERE IdKala = StoreDefineProduct.IdKala ), 0)" &
                " ,HasTag = isnull(( SELECT TOP 1 Id FROM CatalogTagRKala WHERE IdKala = StoreDefineProduct.IdKala ), 0)" &
                " FROM StoreDefineProduct INNER JOIN Define_Kala ON Define_Kala.Id = StoreDefineProduct.IdKala" &
                " LEFT JOIN Define_CostKala ON Define_CostKala.IdKala = StoreDefineProduct.IdKala AND Define_CostKala.IdCity = ( SELECT TOP 1 CityPriceId FROM StoreSetting )" &
                " WHERE StoreDefineProduct.IdWp IS NOT NULL AND StoreDefineProduct.IdVariable IS NULL AND isnull(StoreDefineProduct.DeleteStat, 0) = 0 ) AS AllData" &
                " WHERE @All = 1 OR Price <> NewPrice OR SpecialPrice <> NewSpecialPrice OR NewLevel1 <> OldLevel1 OR NewLevel2 <> OldLevel2 OR NewLevel3 <> OldLevel3 OR NewLevel4 <> OldLevel4 OR NewLevel5 <> OldLevel5 OR isnull([Count], 0) <> isnull(NewCount, 0) OR UpdateStat = 1"
            Dim Dt As New DataTable
            Using Da As New SqlDataAdapter(Sql, PublicFunction.DataSource)
                ' A timeout of 0 lets the query run as long as it needs, since the stock sums can
                ' be slow.
                Da.SelectCommand.CommandTimeout = 0
                Da.SelectCommand.Parameters.AddWithValue("@All", All)
                For i As Integer = 0 To Ids.Length - 1
                    Da.SelectCommand.Parameters.AddWithValue("@Warehouse" & i, Ids(i).Trim())
                Next
                ' Fill opens and closes its own connection, built from PublicFunction.DataSource,
                ' so ConectionBank is not used here.
                Da.Fill(Dt)
            End Using
            ' When nothing changed and All is False, no request is sent.
            If Dt.Rows.Count = 0 Then Exit Function
            ' With PriceUnit set, stored amounts are divided by 10 before sending. For example,
            ' 125000 is sent as "12500".
            Dim Unit As Double = If(PriceUnit, 10, 1)
            Dim Items As New List(Of ProductBatchUpdatePriceAndCount)
            For Each row As DataRow In Dt.Rows
                Dim p As New ProductBatchUpdatePriceAndCount
                ' IdWp is a bigint column, so a value beyond the Integer range throws here and
                ' ends the whole run through the Catch.
                p.id = CInt(row("IdWp"))
                p.type = "simple"
                p.regular_price = CStr(CDbl(row("NewPrice")) / Unit)
                ' A special price of 0 or less is sent as an empty sale_price, not as "0".
                If CDbl(row("NewSpecialPrice")) > 0 Then p.sale_price = CStr(CDbl(row("NewSpecialPrice")) / Unit) Else p.sale_price = ""
                p.stock_quantity = CInt(row("NewCount"))
                ' NewCount is already rounded in SQL, so the stock status follows the same whole
                ' number sent as stock_quantity.
                p.stock_status = If(CDbl(row("NewCount")) > 0, "instock", "outofstock")
                ' Tags are fetched only for goods that have a CatalogTagRKala row, with one
                ' awaited call per such product.
                If CInt(row("HasTag")) <> 0 Then p.tags = Await GetTagForkala(row("IdKala").ToString, 0)
                ' Each price level that differs from the price is a rule of the role of that level.
                Dim Rules As New List(Of ProductPriceRole)
                ' Only levels whose price exists and differs from NewPrice become rules. A
                ' positive difference is a markup, a negative one a discount, and the value is
                ' sent as a magnitude in the send unit. For example, level2 200 with Unit 10 gives
                ' markup_val "20", and level3 -100 gives discount_val "10".
                For l As Integer = 1 To 5
                    Dim v As Double = CDbl(row("level" & l))
                    If v <> 0 Then
                        Dim r As New ProductPriceRole
                        r.rule_name = "level" & l
                        r.rule_role = "level" & l
                        r.rule_type = If(v > 0, "markup_val", "discount_val")
                        r.rule_value = CStr(Math.Abs(v) / Unit)
                        Rules.Add(r)
                    End If
                Next
                ' The two rule keys are added only together, and only when at least one level
                ' produced a rule.
                If Rules.Count > 0 Then
                    p.meta_data.Add(New Metadata With {.key = "_product_rules", .value = Rules})
                    p.meta_data.Add(New Metadata With {.key = "how_apply_product_rule", .value = "only_this"})
                End If
                ' A DK_JOZ of 0 is sent as 1; any other value is sent unchanged.
                p.meta_data.Add(New Metadata With {.key = "dk", .value = If(CDbl(row("DK_JOZ")) = 0, 1, row("DK_JOZ"))})
                ' TotalSale holds the Id of a StoreProductTotalSale row, or 0 when the product has
                ' none.
                If CLng(row("TotalSale")) <> 0 Then
                    p.totalsale = True
                    p.meta_data.Add(New Metadata With {.key = "totalsale", .value = "1"})
                End If
                Items.Add(p)
            Next
            ' A PackedSize of 0 or less falls back to packs of 50.
            Dim Pack As Integer = If(PackedSize > 0, PackedSize, 50)
            ' For example, 120 items with Pack 50 give ranges starting at 0, 50 and 100. The last
            ' range takes Math.Min(50, 20), which is 20 items.
            For Start As Integer = 0 To Items.Count - 1 Step Pack
                Dim Batch As New ProductBatchPriceAndCount
                Batch.update = Items.GetRange(Start, Math.Min(Pack, Items.Count - Start))
                ' Only a result that carries an update list is written back locally. Otherwise
                ' this pack is not recorded and the loop goes on to the next one.
                Dim Result As ProductBatch = Await _SyncPriceAndCount(Batch)
                If Result IsNot Nothing AndAlso Result.update IsNot Nothing Then Await InsertLocalBatchPricAndCount(Result)
                ' The bar advances by the pack size and is clamped at Maximum, so a bar set up for
                ' fewer products does not throw.
                If Prb IsNot Nothing Then Prb.Value = Math.Min(Prb.Maximum, Prb.Value + Batch.update.Count)
            Next
            ' This runs once, after all packs have been sent.
            Await Delete_Rolebased_Transient()
        Catch ex As Exception
            ' After a failure, the shared ConectionBank is left closed, matching the end state of
            ' Create_Store_Tables.
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "StoreObjectProperties", "UpdatePriceAndCount")
        End Try
    End Function
End Class
End Namespace
