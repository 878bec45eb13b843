' This form counts pending store synchronization work when it is shown and displays each count in
' its group box captions. When OnlyPriceAndCount is false, SyncAll runs the category, product,
' price-and-count and product-category relation checks in that order. Otherwise the category,
' product and relation groups are disabled and only the price-and-count check runs. Each check can
' record a progress number and a Boolean flag in the form's fields, which other members of the
' class can read.
Imports System.Data.SqlClient
Imports CYVOVO.BOL

Partial Public Class FrmStoreProductSync
    ''' <summary>
    ''' The caller must set this before the form is shown, because the Shown handler reads it only
    ''' once to choose the sync path.
    ''' </summary>
    Public OnlyPriceAndCount As Boolean
    Private ProgresProduct As Integer = 0
    Private InsertProductStat As Boolean = False
    Private DeleteProductStat As Boolean = False
    Private UpdateProductStat As Boolean = False
    Private ProgresCategory As Integer = 0
    Private InsertCategoryStat As Boolean = False
    Private UpdateCategoryStat As Boolean = False
    Private DeleteCategoryStat As Boolean = False
    Private ProgresPriceAndCount As Integer = 0
    Private PriceAndCountStat As Boolean = False
    Public Sub New()
        InitializeComponent()
    End Sub
    Private Sub FrmStoreProductSync_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            ' The All button is shown only on the full path and hidden on the price-and-count
            ' path.
            If (OnlyPriceAndCount = False) Then
                SyncAll()
                BtnSyncAll.Visible = True
            Else
                BtnSyncAll.Visible = False
                GrbCategory.Enabled = False
                GrbProduct.Enabled = False
                GrbCategoryProductR.Enabled = False
                SyncPriceAndCount()
            End If
            ' The form is set enabled whether the chosen path finishes or throws.
            Me.Enabled = True
        Catch ex As Exception
            Me.Enabled = True
            PublicFunction.GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "FrmStoreProductSync", "FrmStoreProductSync_Shown")
        End Try
    End Sub
    Private Sub SyncAll()
        Try
            ' The checks run on the UI thread, so DoEvents between them lets the window repaint
            ' and update captions between queries.
            Application.DoEvents()
            GetCategoryChange()
            Application.DoEvents()
            GetProductChange()
            Application.DoEvents()
            GetPriceAndCountChange()
            Application.DoEvents()
            GetProductCategoryRChange()
            Application.DoEvents()
        Catch ex As Exception
            PublicFunction.GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "FrmStoreProductSync", "SyncAll")
        End Try
    End Sub
    Private Sub SyncPriceAndCount()
        Try
            Application.DoEvents()
            GetPriceAndCountChange()
            Application.DoEvents()
        Catch ex As Exception
            PublicFunction.GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "FrmStoreProductSync", "SyncPriceAndCount")
        End Try
    End Sub

#Region "تنظیمات رابطه کالا و دسته بندی"
    ''' <summary>
    ''' These hold the pending relation count and whether any relation work exists.
    ''' </summary>
    Private ProgresProductCategoryR As Integer = 0
    Private ProductCategoryStat As Boolean = False
    Private Sub GetProductCategoryRChange()
        Try
            Dim TopCategory As String = ""
            Dim NotUpdateCategory As String = ""
            ' When GetStoreCategoryR returns a positive number, the count is limited to categories
            ' listed in StoreCategoryR.
            If GetStoreCategoryR() > 0 Then
                TopCategory = " And AllParent.IdCategory in (Select IdCategory From StoreCategoryR) "
            End If
            ' This filter keeps only rows whose category Id is 0.
            If StoreObjectProperties.NotUpdateCategory = True Then
                NotUpdateCategory = " And AllParent.IdCategory = 0 "
            End If
            Dim dt As New DataTable
            ' The recursive CTE walks each product's category up its Parent chain. A product in
            ' category 5 whose parent is 2 yields rows for both 5 and 2, but the DISTINCT count
            ' still counts it once. Rows are counted only if they have a WP id, sit in a synced
            ' category, are not in StoreProductCategoryRSync and are not deleted.
            Using adp As New SqlClient.SqlDataAdapter("WITH AllParent ( IdCategory ,Parent ,Idkala ) AS ( SELECT CatalogCategory.Id AS IdCategory ,CatalogCategory.Parent ,CatalogKalaCategoryR.Idkala FROM CatalogKalaCategoryR ,CatalogCategory WHERE CatalogKalaCategoryR.IdCategory = CatalogCategory.Id UNION ALL SELECT CatalogCategory.Id AS IdCategory ,CatalogCategory.Parent ,AllParent.Idkala FROM AllParent ,CatalogCategory WHERE AllParent.Parent = CatalogCategory.Id ) SELECT [Count] = Count(DISTINCT CASE WHEN StoreDefineProduct.IdVariable IS NOT NULL THEN StoreDefineVariableProduct.Id ELSE StoreDefineProduct.IdKala END) FROM AllParent INNER JOIN StoreCategorySync ON AllParent.IdCategory = StoreCategorySync.IdCategory INNER JOIN StoreDefineProduct ON StoreDefineProduct.IdKala = AllParent.Idkala LEFT JOIN StoreDefineVariableProduct ON StoreDefineVariableProduct.Id = StoreDefineProduct.IdVariable WHERE ( ( StoreDefineProduct.IdWp IS NOT NULL AND StoreDefineProduct.IdVariable IS NULL ) OR ( StoreDefineProduct.IdWp IS NULL AND StoreDefineVariableProduct.IdWP IS NOT NULL ) ) AND StoreCategorySync.IdWp IS NOT NULL AND StoreDefineProduct.IdKala NOT IN ( SELECT IdKala FROM StoreProductCategoryRSync ) AND isnull(StoreDefineProduct.DeleteStat, 0) = 0 " & NotUpdateCategory & TopCategory, PublicFunction.DataSource)
                adp.Fill(dt)
            End Using
            GrbCategoryProductR.Text = "بروزرسانی رابطه کالا و دسته بندی: " & "بروزرسانی(" & dt.Rows(0).Item("Count") & ")"
            ProgresProductCategoryR = dt.Rows(0).Item("Count")
            ' With a zero count, the flag stays False and progress is set to 1 instead of 0.
            If (dt.Rows(0).Item("Count") > 0) Then
                ProductCategoryStat = True
            Else
                ProgresProductCategoryR = 1
            End If
        Catch ex As Exception
            PublicFunction.GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "FrmStoreProductSync", "GetProductCategoryRChange")
        End Try
    End Sub
#End Region

End Class
