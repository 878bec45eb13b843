' Keeps the store-sync settings as shared fields, creates or upgrades the store tables in SQL
' Server, and defines the batch payload classes for product updates. Alter_And_Create_Store_Table
' runs the schema DDL before anything reads StoreSetting. GetStoreSetting1 then copies one
' settings row into the shared fields. StoreSetAutoUpdate reads the loaded period to schedule the
' auto-update timer. The payload classes pick up those same shared fields, so settings must be
' loaded before payloads are built. Database work goes through the shared ConectionBank
' connection, which each method opens and closes itself.
Imports System.Data.SqlClient
Imports System.Transactions
Imports Newtonsoft.Json
Imports WordPressPCL.Models
Imports System.Net.Mail

Namespace BOL
Partial Public Class StoreObjectProperties

    ''' <summary>
    ''' Shared connection values for the store, kept as one process-wide copy that every caller
    ''' reads.
    ''' </summary>
    Public Shared SiteName, WoUser, WoPass, WoVer, WpPass, WpUser, SiteProtocol As String
    ''' <summary>
    ''' Default batch size. It matches the ISNULL(PackedSize,50) fallback in GetStoreSetting1, so a
    ''' missing setting and a missing row give the same value.
    ''' </summary>
    Public Shared PackedSize As Integer = 50
    Public Shared DtKalaRTag As New DataTable
    Public Shared DateType As Boolean
    ''' <summary>
    ''' Each of the flags below starts at the same value GetStoreSetting1 falls back to when the
    ''' setting is NULL. Code that runs before settings load sees the same behaviour as an empty
    ''' StoreSetting row.
    ''' </summary>
    Public Shared PriceUnit As Boolean = False
    Public Shared WarehouseId As String = ""
    Public Shared DescSync As Boolean = False
    ''' <summary>
    ''' Defaults to True, matching ISNULL(ManageStock,1). ProductBatchUpdatePriceAndCount copies
    ''' this value into each payload it creates.
    ''' </summary>
    Public Shared StoreManageStock As Boolean = True
    Public Shared NotUpdateCategory As Boolean = False
    Public Shared NotUpdateAttribute As Boolean = False


    ''' <summary>
    ''' Holds the one live auto-update timer, so a later call can dispose it before scheduling a new
    ''' one.
    ''' </summary>
    Private Shared AutoUpdateTimer As Timers.Timer

    ''' <summary>
    ''' Replaces any running schedule with a timer that fires every StoreAutoUpdatePeriod hours. The
    ''' timer repeats, because AutoReset defaults to True.
    ''' </summary>
    Public Shared Sub StoreSetAutoUpdate()
        Try
            ' The old timer is disposed first, so calling this again after the settings change
            ' never leaves two timers firing.
            If AutoUpdateTimer IsNot Nothing Then
                AutoUpdateTimer.Dispose()
                AutoUpdateTimer = Nothing
            End If
            ' Hours are converted to milliseconds, so a period of 2 gives 7,200,000. A period of 0
            ' makes the Timer constructor throw. The empty Catch then swallows it, and since the
            ' old timer was already disposed, no auto-update runs.
            Dim tmr As New Timers.Timer(StoreAutoUpdatePeriod * 3600000)
            ' AutoUpdateStore runs on a thread-pool thread each time the interval elapses, not on
            ' the caller's thread.
            AddHandler tmr.Elapsed, AddressOf AutoUpdateStore
            tmr.Enabled = True
            AutoUpdateTimer = tmr

        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Decides whether the configured server (from GetPath) is this machine. It compares
    ''' case-insensitively against loopback names, the host name, and every address DNS returns for
    ''' the host.
    ''' </summary>
    Public Shared Function AreYouServer() As Boolean
        Try
            Dim ServerIP = GetPath()
            ' An empty or missing path means no server is configured, so the answer is False.
            If String.IsNullOrEmpty(ServerIP) Then Return False
            ' This checks the cheap name forms first, with no DNS lookup. A value of "." or
            ' "localhost" in any case matches here.
            If UCase(ServerIP) = "LOCALHOST" Or UCase(ServerIP) = "." Or UCase(ServerIP) = "127.0.0.1" Or UCase(ServerIP) = UCase(System.Net.Dns.GetHostName) Then
                Return True
            Else
                ' This resolves the local host's own addresses. A configured server given as one
                ' of those address strings counts as local.
                Dim Host As Net.IPHostEntry = Net.Dns.GetHostEntry(Net.Dns.GetHostName)
                For i As Integer = 0 To Host.AddressList.Length - 1
                    If UCase(ServerIP) = UCase(Host.AddressList.GetValue(i).ToString) Then
                        Return True
                    End If
                Next
            End If
            Return False
        Catch ex As Exception
            ' Any DNS failure is treated as "not the server" rather than being raised.
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Brings the database schema up to date. It first calls Create_Store_Tables, then adds tables
    ''' and columns in a fixed order, then relaxes two StoreSetting columns. Each step checks before
    ''' it changes anything, so running it on every start is harmless.
    ''' </summary>
    Public Shared Sub Alter_And_Create_Store_Table()
        Try
            Create_Store_Tables()
            If Not ConectionBank.State = ConnectionState.Open Then ConectionBank.Open()
            ' StoreDefineVariableProduct must exist before the next batch, because
            ' StoreProductUnit and StoreDefineProduct.IdVariable both reference it.
            Using cmdAlter As New SqlCommand("IF Not EXISTS ( SELECT 1 FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = 'StoreDefineVariableProduct') BEGIN CREATE TABLE [dbo].[StoreDefineVariableProduct] ( [Id] [bigint] IDENTITY(1, 1) NOT NULL PRIMARY KEY, [Name] [nvarchar](max) NOT NULL, [IdWp] [bigint] NULL, [UpdateStat] [bit] NULL) END", ConectionBank)
                cmdAlter.ExecuteNonQuery()
            End Using
            ' This is one batch of guarded statements. Each one runs only if its table is absent
            ' (INFORMATION_SCHEMA) or its column is absent (COL_LENGTH IS NULL). The foreign keys
            ' need Define_Kala, StoreDefineAttributeV, Define_Bank, Define_vahed, Define_Group_P,
            ' Define_Part, DefineCatalogTag and CatalogCategory to exist already. If one statement
            ' fails, the error reaches the Catch block.
            Using cmdAlter As New SqlCommand("IF NOT EXISTS ( SELECT 1 FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = 'StoreProductUnit') BEGIN CREATE TABLE [dbo].[StoreProductUnit] ( [Id] [bigint] IDENTITY(1, 1) NOT NULL PRIMARY KEY ,[IdVariable] [bigint] REFERENCES StoreDefineVariableProduct(Id) ,[IdKala] [bigint] REFERENCES Define_Kala(Id) ,[IdAttributeV] [bigint] REFERENCES StoreDefineAttributeV(Id) ,[IdWP] [bigint] NULL) END;
                                                               IF NOT EXISTS ( SELECT 1 FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = 'StoreProductAttribute' ) BEGIN CREATE TABLE [dbo].[StoreProductAttribute] ( [Id] [bigint] IDENTITY(1, 1) NOT NULL PRIMARY KEY ,[IdKala] [bigint] NULL ,[IdAttributeV] [bigint] REFERENCES StoreDefineAttributeV(Id)) END;
                                                               IF COL_LENGTH('StoreDefineAttribute', 'IdWp') IS NULL BEGIN ALTER TABLE StoreDefineAttribute ADD [IdWp] [bigint] END;
                                                               IF COL_LENGTH('StoreDefineAttributev', 'IdWp') IS NULL BEGIN ALTER TABLE StoreDefineAttributev ADD [IdWp] [bigint] END;
                                                               IF COL_LENGTH('StoreDefineAttribute', 'Show') IS NULL BEGIN ALTER TABLE StoreDefineAttribute ADD [Show] [Bit] END;
                                                               IF COL_LENGTH('StoreDefineAttributev', 'Order') IS NULL BEGIN ALTER TABLE StoreDefineAttributev ADD [Order] [int] END;
                                                               IF COL_LENGTH('StoreSetting', 'DescSync') IS NULL BEGIN ALTER TABLE StoreSetting ADD [DescSync] [Bit] END;
                                                               IF COL_LENGTH('StoreDefineProduct','IdVariable') IS NULL Begin ALTER TABLE StoreDefineProduct Add [IdVariable] [bigint] REFERENCES StoreDefineVariableProduct(Id) End;
                                                               IF COL_LENGTH('StoreDefineAttribute','DeleteStat') IS NULL Begin ALTER TABLE StoreDefineAttribute Add [DeleteStat] [bit] NULL End;
                                                               IF COL_LENGTH('StoreDefineAttributeV','DeleteStat') IS NULL Begin ALTER TABLE StoreDefineAttributeV Add [DeleteStat] [bit] NULL End;
                                                               IF COL_LENGTH('StoreSetting', 'BankId') IS NULL BEGIN ALTER TABLE StoreSetting ADD [BankId] [Bigint] REFERENCES Define_Bank(ID) END;
                                                               IF COL_LENGTH('StoreSetting', 'BankIdZarinPal') IS NULL BEGIN ALTER TABLE StoreSetting ADD [BankIdZarinPal] [Bigint] REFERENCES Define_Bank(ID) END;
                                                               IF COL_LENGTH('StoreDefineProduct','Level1') IS NULL Begin ALTER TABLE StoreDefineProduct Add [Level1] [bigint] End;
                                                               IF COL_LENGTH('StoreDefineProduct','Level2') IS NULL Begin ALTER TABLE StoreDefineProduct Add [Level2] [bigint] End;
                                                               IF COL_LENGTH('StoreDefineProduct','Level3') IS NULL Begin ALTER TABLE StoreDefineProduct Add [Level3] [bigint] End;
                                                               IF COL_LENGTH('StoreDefineProduct','Level4') IS NULL Begin ALTER TABLE StoreDefineProduct Add [Level4] [bigint] End;
                                                               IF COL_LENGTH('StoreDefineProduct','Level5') IS NULL Begin ALTER TABLE StoreDefineProduct Add [Level5] [bigint] End;                                                              
                                                               IF COL_LENGTH('StoreDefineAttributeV','IdVahed') IS NULL Begin ALTER TABLE StoreDefineAttributeV Add [IdVahed] [bigint] REFERENCES Define_vahed(id) End;
                                                               IF COL_LENGTH('StoreSetting','Vahed') IS NULL Begin ALTER TABLE StoreSetting Add [Vahed] [bit] End;
                                                               IF COL_LENGTH('StoreSetting','DefineVahed1') IS NULL Begin ALTER TABLE StoreSetting Add [DefineVahed1] [bit] End;
                                                               IF COL_LENGTH('StoreSetting','DefineVahed2') IS NULL Begin ALTER TABLE StoreSetting Add [DefineVahed2] [bit] End;
                                                               IF COL_LENGTH('StoreSetting','CatalogUpdate') IS NULL Begin ALTER TABLE StoreSetting Add [CatalogUpdate] [bit] End;      
                                                               IF COL_LENGTH('StoreSetting','IdGroup') IS NULL Begin ALTER TABLE StoreSetting Add [IdGroup] [Bigint] REFERENCES Define_Group_P(Id) End;
                                                               IF COL_LENGTH('StoreSetting','PackedSize') IS NULL Begin ALTER TABLE StoreSetting Add [PackedSize] [int] End;
                                                               IF COL_LENGTH('StoreSetting','IdPath') IS NULL Begin ALTER TABLE StoreSetting Add [IdPath] [Bigint] REFERENCES Define_Part(Code) End;
                                                               IF COL_LENGTH('StoreSetting','ResizeImage') IS NULL Begin ALTER TABLE StoreSetting Add [ResizeImage] [bit] End;
                                                               IF COL_LENGTH('StoreSetting','AutoAddProduct') IS NULL Begin ALTER TABLE StoreSetting Add [AutoAddProduct] [bit] End;
                                                               IF NOT EXISTS ( SELECT 1 FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = 'StoreTagSync' ) BEGIN CREATE TABLE [dbo].[StoreTagSync] ( [Id] [bigint] IDENTITY(1, 1) NOT NULL PRIMARY KEY ,[IdTag] [Bigint] References DefineCatalogTag(Id) ,[IdWpTag] [bigint] NULL ,[UpdateStat] [bit] NULL ) END;
                                                               IF NOT EXISTS ( SELECT 1 FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = 'StoreBank' ) BEGIN CREATE TABLE [dbo].[StoreBank] ( [Id] [bigint] IDENTITY(1, 1) NOT NULL PRIMARY KEY ,[BankId] [bigint] References Define_Bank(Id) ,[BankTag] [Nvarchar](50) NULL ) END;
                                                               IF COL_LENGTH('StoreSetting','DateType') IS NULL Begin ALTER TABLE StoreSetting Add [DateType] [bit] End;
                                                               IF NOT EXISTS ( SELECT 1 FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = 'StoreProductTotalSale' ) BEGIN CREATE TABLE [dbo].[StoreProductTotalSale] ([Id] [bigint] IDENTITY(1,1) NOT NULL PRIMARY KEY,[IdKala] [bigint] References Define_Kala(Id)) END;
                                                               IF NOT EXISTS ( SELECT 1 FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = 'StoreWebProductSync' ) BEGIN CREATE TABLE [dbo].[StoreWebProductSync] ( [Id] [bigint] IDENTITY(1, 1) NOT NULL PRIMARY KEY ,[IdKala] [bigint] REFERENCES Define_Kala(Id) ,[IdWp] [bigint] ,[SyncDate] Date ) END;
                                                               IF COL_LENGTH('StoreSetting','JustSync') IS NULL Begin ALTER TABLE StoreSetting Add [JustSync] [bit] End;
                                                               IF COL_LENGTH('StoreSetting','PriceUnit') IS NULL Begin ALTER TABLE StoreSetting Add [PriceUnit] [bit] End;
                                                               IF COL_LENGTH('StoreSetting','AutoUpdatePeriod') IS NULL Begin ALTER TABLE StoreSetting Add [AutoUpdatePeriod] [int] End;
                                                               IF COL_LENGTH('StoreSetting','AutoUpdateAll') IS NULL Begin ALTER TABLE StoreSetting Add [AutoUpdateAll] [bit] End;
                                                               IF COL_LENGTH('StoreSetting','JustSyncCount') IS NULL Begin ALTER TABLE StoreSetting Add [JustSyncCount] [bit] End;
                                                               IF COL_LENGTH('StoreSetting','JustSyncPrice') IS NULL Begin ALTER TABLE StoreSetting Add [JustSyncPrice] [bit] End;
                                                               IF COL_LENGTH('StoreSetting','DraftProduct') IS NULL Begin ALTER TABLE StoreSetting Add [DraftProduct] [bit] End;
                                                               IF COL_LENGTH('StoreDefineVariableProduct','ShortDescription') IS NULL Begin ALTER TABLE StoreDefineVariableProduct Add [ShortDescription] nvarchar(Max) End;
                                                               IF COL_LENGTH('StoreDefineVariableProduct','Description') IS NULL Begin ALTER TABLE StoreDefineVariableProduct Add [Description] nvarchar(Max) End;
                                                               IF COL_LENGTH ('StoreProductAttribute','IdWp') IS NULL BEGIN ALTER TABLE StoreProductAttribute ADD [IdWp] int NULL End;
                                                               IF COL_LENGTH('StoreSetting','ManageStock') IS NULL Begin ALTER TABLE StoreSetting Add [ManageStock] [bit] End;
                                                               IF COL_LENGTH('StoreSetting','NotUpdateCategory') IS NULL Begin ALTER TABLE StoreSetting Add [NotUpdateCategory] [bit] End;
                                                               IF COL_LENGTH('StoreSetting','NotUpdateAttribute') IS NULL Begin ALTER TABLE StoreSetting Add [NotUpdateAttribute] [bit] End;
                                                               IF NOT EXISTS ( SELECT 1 FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = 'StoreCategoryR' ) BEGIN CREATE TABLE dbo.StoreCategoryR(Id bigint IDENTITY(1,1) NOT NULL primary key, IdCategory bigint NOT NULL References dbo.CatalogCategory(Id)  ON DELETE CASCADE) END;", ConectionBank)
                cmdAlter.ExecuteNonQuery()
            End Using

            'Update Storesetting table field 
            If Not ConectionBank.State = ConnectionState.Open Then ConectionBank.Open()
            ' This makes BankId and BankIdZarinPal nullable, but only while they are still NOT
            ' NULL and StoreSetting has no rows. A table that already holds settings keeps its
            ' constraint.
            Using cmdStoreSettingAlter As New SqlCommand("If (Select count(1) From INFORMATION_SCHEMA.COLUMNS where TABLE_NAME = 'StoreSetting' And COLUMN_NAME = 'BankId' and IS_NULLABLE = 'NO') > 0 and (Select count(Id) From StoreSetting) = 0 begin alter table Storesetting alter column Bankid bigint null End; if (select count(1) From INFORMATION_SCHEMA.COLUMNS where TABLE_NAME = 'StoreSetting' And COLUMN_NAME = 'BankIdZarinPal' and IS_NULLABLE = 'NO') > 0 and (Select count(Id) From StoreSetting) = 0 begin alter table Storesetting alter column BankIdZarinPal bigint null End", ConectionBank)
                cmdStoreSettingAlter.ExecuteNonQuery()
            End Using
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
        Catch ex As Exception
            ' Any schema error ends up here. The connection is closed and the error is reported.
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            ' The message and stack trace are passed together with this class and method name, so
            ' the report shows where the schema step failed.
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "StoreObjectProperties", "Alter_And_Create_Store_Table")
        End Try
    End Sub


    ''' <summary>
    ''' Removes the local sync records for a comma-separated list of web product ids. It deletes the
    ''' category links first, then the product rows, inside one transaction.
    ''' </summary>
    Private Shared Sub DeleteStoreProduct(ByVal StrIdWp As String)

        ' The commit and rollback are explicit, so both deletes either apply together or not at
        ' all.
        Dim tsl As New CommittableTransaction

        Try
            ' Closing and reopening gives a fresh open connection. Only a fresh connection can be
            ' enlisted in this new transaction.
            If Not ConectionBank.State = ConnectionState.Closed Then ConectionBank.Close()
            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()

            ConectionBank.EnlistTransaction(tsl)

            ' Only items that parse as Long are kept, and each is rewritten from the parsed
            ' number. So "12, x ,7" becomes "12,7" before it is put into the IN lists. If nothing
            ' parses, the list is empty, the command fails, and the Catch block rolls back.
            Dim SafeIdWp As New List(Of String)
            For Each Item As String In Split(StrIdWp, ",")
                Dim IdWpValue As Long
                If Long.TryParse(Trim(Item), IdWpValue) Then SafeIdWp.Add(IdWpValue.ToString())
            Next
            StrIdWp = String.Join(",", SafeIdWp)

            ' StoreProductCategoryRSync rows are found through StoreDefineProduct. They must be
            ' deleted before those product rows are gone, or the IdKala subquery would find
            ' nothing.
            Using cmd As New SqlCommand("Delete StoreProductCategoryRSync Where IdKala in (Select IdKala From StoreDefineProduct Where IdWp in (" & StrIdWp & "))", ConectionBank)
                cmd.ExecuteNonQuery()
            End Using

            Using cmd As New SqlCommand("Delete StoreDefineProduct Where IdWp in (" & StrIdWp & ")", ConectionBank)
                cmd.ExecuteNonQuery()
            End Using

            tsl.Commit()
            tsl.Dispose()

            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()

        Catch ex As Exception
            ' Any failure undoes both deletes and closes the connection. The error is not reported
            ' to the caller.
            tsl.Rollback()
            tsl.Dispose()
            If Not ConectionBank.State = ConnectionState.Closed Then ConectionBank.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Loads the first StoreSetting row into the shared fields. ISNULL in the query supplies a
    ''' default for each NULL column. The Else and Catch branches apply the same defaults when there
    ''' is no row or the query fails.
    ''' </summary>
    Public Shared Sub GetStoreSetting1()
        Try
            Dim DT As New DataTable
            ' The ISNULL defaults here must stay in step with the field initialisers and with the
            ' two fallback branches below.
            Using DA As New SqlDataAdapter("Select top 1 DescSync=isnull(DescSync,0),PackedSize=isnull(PackedSize,50),WarehouseId=isnull(WarehouseId,''),isnull(PriceUnit,0) as PriceUnit,isnull(JustSync,0) As JustSync,isnull(AutoUpdatePeriod,0) As AutoUpdatePeriod,isnull(AutoUpdateAll,0) As AutoUpdateAll,isnull(DraftProduct,0) As DraftProduct,ISNULL(ManageStock,1) As ManageStock,ISNULL(NotUpdateCategory,0) As NotUpdateCategory,isnull(NotUpdateAttribute,0) as NotUpdateAttribute from StoreSetting", DataSource)
                DA.Fill(DT)
            End Using
            If DT.Rows.Count > 0 Then
                ' Column values are converted implicitly from Object to each field's type, such as
                ' bit to Boolean and int to Integer.
                DescSync = DT.Rows(0)("DescSync")
                PackedSize = DT.Rows(0)("PackedSize")
                WarehouseId = DT.Rows(0)("WarehouseId")
                PriceUnit = DT.Rows(0)("PriceUnit")
                StoreJustSync = DT.Rows(0)("JustSync")
                StoreAutoUpdatePeriod = DT.Rows(0)("AutoUpdatePeriod")
                StoreAutoUpdateAll = DT.Rows(0)("AutoUpdateAll")
                ' A period of 0 means no schedule, so auto-update-all is forced off. A stored
                ' AutoUpdateAll of True is therefore ignored unless a period is also set.
                If StoreAutoUpdatePeriod = 0 Then
                    StoreAutoUpdateAll = False
                End If
                StoreDraftProduct = DT.Rows(0)("DraftProduct")
                StoreManageStock = DT.Rows(0)("ManageStock")
                NotUpdateCategory = DT.Rows(0)("NotUpdateCategory")
                NotUpdateAttribute = DT.Rows(0)("NotUpdateAttribute")
            Else
                DescSync = False
                PackedSize = 50
                WarehouseId = ""
                PriceUnit = False
                StoreJustSync = False
                StoreAutoUpdatePeriod = 0
                StoreAutoUpdateAll = False
                NotUpdateCategory = False
                NotUpdateAttribute = False
            End If
            DT.Dispose()
        Catch ex As Exception
            DescSync = False
            PackedSize = 50
            WarehouseId = ""
            PriceUnit = False
            StoreJustSync = False
            StoreAutoUpdatePeriod = 0
            StoreAutoUpdateAll = False
            NotUpdateCategory = False
            NotUpdateAttribute = False
        End Try
    End Sub


    ''' <summary>
    ''' Batch request body with create, update and delete lists. Its update entries carry only a
    ''' product id and its categories.
    ''' </summary>
    Public Class ProductBatchProductCategoryR
        Property create As List(Of ProductBatchCreate)
        Property update As List(Of ProductBatchUpdateProductCtagoryR)
        Property delete As List(Of ProductBatchDelete)

    End Class

    ''' <summary>
    ''' Update entry that sets a product's category list by id. The lowercase property names become
    ''' the JSON keys when serialized with Json.NET defaults.
    ''' </summary>
    Public Class ProductBatchUpdateProductCtagoryR
        Property id As Integer
        Property categories As List(Of Categories)

    End Class


    ''' <summary>
    ''' Batch request body whose update entries carry price and stock fields.
    ''' </summary>
    Public Class ProductBatchPriceAndCount
        Property create As List(Of ProductBatchCreate)
        Property update As List(Of ProductBatchUpdatePriceAndCount)
        Property delete As List(Of ProductBatchDelete)
    End Class

    Partial Public Class ProductBatchUpdatePriceAndCount
        Property id As Integer
        Property regular_price As String
        Property sale_price As String
        Property stock_quantity As Integer
        Property stock_status As String
        Property status As String
        Property type As String
        Property manage_stock As Boolean
        Property meta_data As List(Of Metadata)
        Property tags As List(Of Tags)


        ''' <summary>
        ''' Each new entry starts as in stock and published. Its manage_stock value is whatever
        ''' StoreManageStock holds at construction time, so settings loaded later do not affect
        ''' entries already built. It also sets totalsale to False.
        ''' </summary>
        Public Sub New()
            Me.stock_status = "instock"
            Me.status = "publish"
            Me.manage_stock = StoreManageStock
            Me.meta_data = New List(Of Metadata)
            Me.totalsale = False
        End Sub


    End Class

End Class


End Namespace
