' Runs a staged store synchronization from a form. Clicking sync either handles only tags and
' price/count data, or runs the full chain: categories, attributes, terms, tags, products,
' product-category links, then price/count. Each stage enables its group box, sets its progress
' bar maximum from a precomputed count, runs its step if the matching flag is set, then fills the
' bar. Loading prepares the store table and awaits the store settings. Errors go to
' PublicFunction.GetError.
Imports CYVOVO.BOL

Partial Public Class FrmStoreProductSync
	Inherits Form

	''' <summary>
	''' The button stays disabled for the whole run so a second click cannot start an overlapping
	''' async sync; both the success path and the error path re-enable it.
	''' </summary>
	Private Async Sub BtnSync_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnSync.Click
		Try
			BtnSync.Enabled = False
			PrBCategory.Value = 0
			PrBProduct.Value = 0
			PrbCategoryProductR.Value = 0
			PrBPriceAndCount.Value = 0
			' Repaints the reset bars before the first await.
			Application.DoEvents()
			If OnlyPriceAndCount Then
				Application.DoEvents()
				Await InsertTag()
				Await GetKalaRTag()
				Application.DoEvents()
				GrbPriceAndCount.Enabled = True
				PrBPriceAndCount.Maximum = ProgresPriceAndCount
				' The bar is passed to UpdatePriceAndCount, and it is filled afterwards whether or
				' not that call ran.
				If PriceAndCountStat Then Await StoreObjectProperties.UpdatePriceAndCount(False, PrBPriceAndCount)
				PrBPriceAndCount.Value = PrBPriceAndCount.Maximum
				Application.DoEvents()
				GrbPriceAndCount.Enabled = False
				Application.DoEvents()
				SyncPriceAndCount()
				Application.DoEvents()
			Else
				Application.DoEvents()
				' گروه کالا
				GrbCategory.Enabled = True
				PrBCategory.Maximum = ProgresCategory
				PrBCategory.Value = 0
				If DeleteCategoryStat Then Await DeleteCategory()
				Application.DoEvents()
				If InsertCategoryStat Then Await InsertCategory()
				Application.DoEvents()
				If UpdateCategoryStat Then Await UpdateCategory(False)
				Application.DoEvents()
				' A closing UpdateCategory(True) pass runs when any of the three category flags is
				' set, and is skipped only when all three are False.
				If Not (DeleteCategoryStat = False And UpdateCategoryStat = False And InsertCategoryStat = False) Then Await UpdateCategory(True)
				PrBCategory.Value = PrBCategory.Maximum
				GrbCategory.Enabled = False
				Application.DoEvents()
				Await InsertAtr()
				Await InsertAtr_Term()
				Await InsertTag()
				Await GetKalaRTag()
				' محصولات
				GrbProduct.Enabled = True
				Application.DoEvents()
				PrBProduct.Maximum = ProgresProduct
				PrBProduct.Value = 0
				If InsertProductStat Then Await InsertProduct()
				If DeleteProductStat Then Await DeleteProduct()
				If UpdateProductStat Then Await UpdateVariableProduct()
				PrBProduct.Value = PrBProduct.Maximum
				Application.DoEvents()
				GrbProduct.Enabled = False
				Application.DoEvents()
				' Runs after the product changes are applied and before the relation and price
				' stages.
				GetPriceAndCountChange()
				GetProductCategoryRChange()
				GrbCategoryProductR.Enabled = True
				PrbCategoryProductR.Maximum = ProgresProductCategoryR
				If ProductCategoryStat Then Await UpdateCategorProductR()
				PrbCategoryProductR.Value = PrbCategoryProductR.Maximum
				Application.DoEvents()
				GrbCategoryProductR.Enabled = False
				Application.DoEvents()
				GrbPriceAndCount.Enabled = True
				PrBPriceAndCount.Maximum = ProgresPriceAndCount
				If PriceAndCountStat Then Await StoreObjectProperties.UpdatePriceAndCount(False, PrBPriceAndCount)
				PrBPriceAndCount.Value = PrBPriceAndCount.Maximum
				Application.DoEvents()
				GrbPriceAndCount.Enabled = False
				Application.DoEvents()
				SyncAll()
				Application.DoEvents()
			End If
			BtnSync.Enabled = True
		Catch ex As Exception
			BtnSync.Enabled = True
			PublicFunction.GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreProductSync", "BtnSync_Click")
		End Try
	End Sub
	Private Async Sub FrmStoreProductSync_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
		Try
			StoreObjectProperties.Alter_And_Create_Store_Table()
			Me.Enabled = False
			Await StoreObjectProperties.GetStoreSetting()
		Catch ex As Exception
			' On failure, an open shared connection is closed before the error is reported.
			If PublicFunction.ConectionBank.State = ConnectionState.Open Then PublicFunction.ConectionBank.Close()
			PublicFunction.GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreProductSync", "FrmStoreProductSync_Load")
		End Try
	End Sub
End Class
