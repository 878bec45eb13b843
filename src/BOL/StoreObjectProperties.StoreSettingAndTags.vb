' Loads store configuration and product-to-tag links from SQL Server into shared properties, and
' rebuilds rejected variation updates as create requests. GetStoreSetting chains GetData, which
' reads the StoreConfig name/value pairs, into SetData, which decrypts them into the site and
' credential properties. It then reads the first StoreSetting row, or falls back to
' SetStoreSettingDefaults when there is none. GetKalaRTag fills the shared DtKalaRTag table that
' GetTagForkala filters, so it has to run before any tag lookup. CheckDeletedVariations pairs each
' variation update result with the request at the same index.
Imports System.Data.SqlClient
Imports System.IO
Imports System.Data.OleDb
Imports Newtonsoft.Json.Linq
Imports Newtonsoft.Json
Imports ConvertWindowsPersianToDos

Namespace BOL
Partial Public Class StoreObjectProperties
#Region "Send DataSet"
    ''' <summary>
    ''' Returns Nothing when no update failed with the invalid-id code, and also on any exception.
    ''' Otherwise it returns a batch whose create list has one entry per such failure. Pairing
    ''' relies on AfterSend.update and BeforeSend.update sharing order: result j is copied from
    ''' request j, so a reordered or shorter response would copy the wrong variation or throw.
    ''' </summary>
    Private Shared Async Function CheckDeletedVariations(_ProductId As Integer, IdKala As Long, AfterSend As ProductVariationPropertiesBatchResult, BeforeSend As ProductVariationPropertiesBatch) As Task(Of ProductVariationPropertiesBatch)
        Try
            If AfterSend.update.Where(Function(x) x.error.code = "woocommerce_rest_product_variation_invalid_id").Count = 0 Then Return Nothing
            Dim VarreadyToSend As New ProductVariationPropertiesBatch
            Dim VarreadyToCreate As New ProductVariationPropertiesCreate
            For j As Integer = 0 To AfterSend.update.Count - 1
                If AfterSend.update(j).error.code = "woocommerce_rest_product_variation_invalid_id" Then
                    ' A fresh object is needed for each failure; reusing one instance would leave
                    ' every create entry pointing at the last copied variation.
                    VarreadyToCreate = New ProductVariationPropertiesCreate
                    VarreadyToCreate.manage_stock = BeforeSend.update(j).manage_stock
                    VarreadyToCreate.meta_data = BeforeSend.update(j).meta_data
                    VarreadyToCreate.on_sale = BeforeSend.update(j).on_sale
                    VarreadyToCreate.price = BeforeSend.update(j).price
                    VarreadyToCreate.regular_price = BeforeSend.update(j).regular_price
                    VarreadyToCreate.sale_price = BeforeSend.update(j).sale_price
                    VarreadyToCreate.sku = BeforeSend.update(j).sku
                    VarreadyToCreate.stock_quantity = BeforeSend.update(j).stock_quantity
                    VarreadyToCreate.attributes = BeforeSend.update(j).attributes
                    VarreadyToSend.create.Add(VarreadyToCreate)
                End If
            Next
            Return VarreadyToSend
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
#End Region
#Region "Tags"
    Public Shared Async Function GetTagForkala(ByVal IdKala As String, IdVariable As String) As Task(Of List(Of Tags))
        Dim TagForKala As New List(Of Tags)
        Dim SingleTag As New Tags
        Try
            ' IdVariable is a String compared with 0, so it is converted for the test. "0" filters
            ' by product and anything else filters by variation, e.g. IdVariable "57" gives
            ' "IdVariable=57". The filter stays on the shared DefaultView after the call.
            DtKalaRTag.DefaultView.RowFilter = If(IdVariable = 0, "Idkala=" & IdKala, "IdVariable=" & IdVariable)
            For Each Gc In DtKalaRTag.DefaultView
                ' Each matching row yields a Tags with only id set, taken from IdWpTag.
                SingleTag = New Tags() With {
                .id = Gc("IdWpTag")}
                TagForKala.Add(SingleTag)
            Next
            Return TagForKala
        Catch ex As Exception
            ' On error the tags gathered before the failure are returned, so callers cannot tell a
            ' partial list from a complete one.
            Return TagForKala
        End Try
    End Function
#End Region
#Region "Other Properties"
    Private Shared Async Function GetData() As Task(Of DataView)
        Dim DtStoreSetting As New DataTable
        Try
            ' Uses the shared ConectionBank, opening it only when needed and closing it again
            ' afterwards, in the Catch as well.
            If Not PublicFunction.ConectionBank.State = ConnectionState.Open Then PublicFunction.ConectionBank.Open()
            Using CmStoreSetting = New SqlClient.SqlCommand("Select ObjName,ObjValue From StoreConfig", PublicFunction.ConectionBank)
                DtStoreSetting.Load(CmStoreSetting.ExecuteReader)
            End Using
            If PublicFunction.ConectionBank.State = ConnectionState.Open Then PublicFunction.ConectionBank.Close()
            ' An empty StoreConfig yields Nothing. SetData then fails on Dv.Count and its Catch
            ' returns False.
            If DtStoreSetting.Rows.Count = 0 Then Return Nothing
            ' SetData fills this writable column with the decrypted ObjName, so rows can be found
            ' by their plain names.
            If Not DtStoreSetting.Columns.Contains("DESCryptObjName") Then
                DtStoreSetting.Columns.Add("DESCryptObjName", GetType(String))
                DtStoreSetting.Columns.Item("DESCryptObjName").DefaultValue = ""
                DtStoreSetting.Columns.Item("DESCryptObjName").ReadOnly = False
            End If
            Return DtStoreSetting.DefaultView
        Catch ex As Exception
            If PublicFunction.ConectionBank.State = ConnectionState.Open Then PublicFunction.ConectionBank.Close()
            Return Nothing
        End Try
    End Function
    Private Shared Async Function SetData(ByVal Dv As DataView) As Task(Of Boolean)
        Try
            If Dv.Count <= 0 Then Return False
            Dim St As String = ""
            Dim V_de As New System.Security.Cryptography.DESCryptoServiceProvider
            Dim sc As New Security
            ' The IV and key both come from Security, and the same provider builds a new decryptor
            ' for every StringDecrypt call.
            V_de.IV = sc.Kiv
            V_de.Key = sc.Kkey
            For Each r As DataRowView In Dv
                r("DESCryptObjName") = sc.StringDecrypt(r("ObjName"), V_de.CreateDecryptor)
            Next
            ' Each setting is looked up by filtering on its decrypted name and decrypting ObjValue
            ' of the first match. A missing name makes Dv(0) throw and the function returns False.
            ' Settings assigned before that point keep their new values, and the rest keep their
            ' old ones. The last filter stays on the view.
            Dv.RowFilter = "DESCryptObjName='WebSiteAddress'"
            StoreObjectProperties.SiteName = sc.StringDecrypt(Dv(0)("ObjValue"), V_de.CreateDecryptor)
            Dv.RowFilter = "DESCryptObjName='WebSiteProtocol'"
            StoreObjectProperties.SiteProtocol = sc.StringDecrypt(Dv(0)("ObjValue"), V_de.CreateDecryptor)
            Dv.RowFilter = "DESCryptObjName='WoocommerceUser'"
            StoreObjectProperties.WoUser = sc.StringDecrypt(Dv(0)("ObjValue"), V_de.CreateDecryptor)
            Dv.RowFilter = "DESCryptObjName='WoocommercePass'"
            StoreObjectProperties.WoPass = sc.StringDecrypt(Dv(0)("ObjValue"), V_de.CreateDecryptor)
            Dv.RowFilter = "DESCryptObjName='WoocommerceVer'"
            StoreObjectProperties.WoVer = sc.StringDecrypt(Dv(0)("ObjValue"), V_de.CreateDecryptor)
            Dv.RowFilter = "DESCryptObjName='WordpressUser'"
            StoreObjectProperties.WpUser = sc.StringDecrypt(Dv(0)("ObjValue"), V_de.CreateDecryptor)
            Dv.RowFilter = "DESCryptObjName='WordpressPass'"
            StoreObjectProperties.WpPass = sc.StringDecrypt(Dv(0)("ObjValue"), V_de.CreateDecryptor)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    Public Shared Async Function GetStoreSetting() As Task
        Try
            Dim Dv = Await GetData()
            ' SetD is not checked, so the store settings below load even when the connection
            ' settings could not be decrypted.
            Dim SetD = Await (SetData(Dv))
            Dim DtOther As New DataTable
            ' These isnull defaults mirror the fallback values in SetStoreSettingDefaults, so change
            ' both together.
            Using daOTher As New SqlDataAdapter("Select top 1 DescSync=isnull(DescSync,0),PackedSize=isnull(PackedSize,50),WarehouseId=isnull(WarehouseId,''),isnull(PriceUnit,0) as PriceUnit,isnull(JustSync,0) As JustSync,isnull(AutoUpdatePeriod,0) As AutoUpdatePeriod,isnull(AutoUpdateAll,0) As AutoUpdateAll,isnull(DraftProduct,0) As DraftProduct,ISNULL(ManageStock,1) As ManageStock,ISNULL(NotUpdateCategory,0) As NotUpdateCategory,isnull(NotUpdateAttribute,0) as NotUpdateAttribute from StoreSetting", PublicFunction.DataSource)
                daOTher.Fill(DtOther)
            End Using
            If DtOther.Rows.Count > 0 Then
                StoreObjectProperties.DescSync = CBool(DtOther.Rows(0)("DescSync"))
                StoreObjectProperties.PackedSize = CInt(DtOther.Rows(0)("PackedSize"))
                StoreObjectProperties.WarehouseId = CStr(DtOther.Rows(0)("WarehouseId"))
                StoreObjectProperties.PriceUnit = CBool(DtOther.Rows(0)("PriceUnit"))
                PublicFunction.StoreJustSync = CBool(DtOther.Rows(0)("JustSync"))
                PublicFunction.StoreAutoUpdatePeriod = CInt(DtOther.Rows(0)("AutoUpdatePeriod"))
                PublicFunction.StoreAutoUpdateAll = CBool(DtOther.Rows(0)("AutoUpdateAll"))
                ' A zero period turns automatic updating off, so AutoUpdateAll is forced off too;
                ' period 0 with AutoUpdateAll 1 leaves it False.
                If PublicFunction.StoreAutoUpdatePeriod = 0 Then PublicFunction.StoreAutoUpdateAll = False
                PublicFunction.StoreDraftProduct = CBool(DtOther.Rows(0)("DraftProduct"))
                StoreObjectProperties.StoreManageStock = CBool(DtOther.Rows(0)("ManageStock"))
                StoreObjectProperties.NotUpdateCategory = CBool(DtOther.Rows(0)("NotUpdateCategory"))
                StoreObjectProperties.NotUpdateAttribute = CBool(DtOther.Rows(0)("NotUpdateAttribute"))
            Else
                ' A missing StoreSetting row and any exception while reading both lead to the same
                ' defaults.
                SetStoreSettingDefaults()
            End If
            DtOther.Dispose()
        Catch ex As Exception
            SetStoreSettingDefaults()
        End Try
    End Function
    ''' <summary>The store settings used when StoreSetting has no row or cannot be read.</summary>
    Private Shared Sub SetStoreSettingDefaults()
        StoreObjectProperties.DescSync = False
        StoreObjectProperties.PackedSize = 50
        StoreObjectProperties.WarehouseId = ""
        StoreObjectProperties.PriceUnit = False
        PublicFunction.StoreJustSync = False
        PublicFunction.StoreAutoUpdatePeriod = 0
        PublicFunction.StoreAutoUpdateAll = False
        PublicFunction.StoreDraftProduct = False
        StoreObjectProperties.StoreManageStock = True
        StoreObjectProperties.NotUpdateCategory = False
        StoreObjectProperties.NotUpdateAttribute = False
    End Sub
    Private Shared Async Function GetKalaRTag() As Task
        ' Clearing first stops a repeated call from appending duplicate links.
        StoreObjectProperties.DtKalaRTag.Clear()
        ' Only tags with an IdWpTag are loaded. A missing IdVariable becomes 0, which
        ' GetTagForkala treats as filter by IdKala. A product with several tags yields one row per
        ' tag.
        Using Da As New SqlDataAdapter("Select StoreDefineProduct.IdKala ,StoreDefineProduct.IdWp ,isnull(StoreDefineProduct.IdVariable,0) As IdVariable ,StoreTagSync.IdWpTag From StoreDefineProduct INNER Join CatalogTagRKala On CatalogTagRKala.IdKala=StoreDefineProduct.IdKala INNER Join StoreTagSync On StoreTagSync.IdTag=CatalogTagRKala.IdTag Where StoreTagSync.IdWpTag is not null", PublicFunction.DataSource)
            Da.Fill(StoreObjectProperties.DtKalaRTag)
        End Using
    End Function
#End Region
End Class
End Namespace
