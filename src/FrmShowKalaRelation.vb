''' <summary>
''' Shows which tables reference a given item and how many rows each holds, in a grid. The caller
''' must fill Dt, kalaId and KalaName before the form is shown, because Load reads them only once.
''' Load writes the group box caption, then SetFormName turns each row of Dt into one grid row,
''' using GetFormName to pick a display label. RowPostPaint then numbers the rows on every repaint.
''' </summary>
Public Class FrmShowKalaRelation
    ''' <summary>
    ''' Expected to carry TableName and RowCount columns; SetFormName reads both by name for every
    ''' row.
    ''' </summary>
    Public Dt As New DataTable
    Public kalaId As String = ""
    Public KalaName As String = ""

    Private Sub FrmShowKalaRelation_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Built from the public fields at load time, so changing them after the form opens does
        ' not update the caption.
        GrBox.Text = "روابط تعریف شده برای کالای : " & KalaName & "        کد کالا: " & kalaId

        SetFormName()

    End Sub
    Private Sub SetFormName()
        Try
            ' Each grid row gets three values in this order: label, raw table name, count. The
            ' grid therefore needs at least three columns in that order.
            For Each drow As DataRow In Dt.Rows
                DGV.Rows.Add(GetFormName(drow("TableName")), drow("TableName"), drow("RowCount"))
            Next
        Catch ex As Exception
            ' A missing column or a value that cannot be converted stops the loop here. Grid rows
            ' added before the failure stay in place, and the message, stack trace, form name and
            ' method name are passed to GetError.
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmShowKalaRelation", "SetFormName")
        End Try
    End Sub
    ''' <summary>
    ''' Several different tables share one label, such as the ones that all return the same
    ''' production or store label. The raw table name in the second grid column is therefore what
    ''' tells those rows apart.
    ''' </summary>
    Private Function GetFormName(ByVal TblName As String) As String
        Dim ResponseStr As String = ""
        Select Case TblName
            Case "ListKala" : ResponseStr = "لیست کالا"
            Case "ListkalaU" : ResponseStr = "فروش هدف"
            Case "KalaFactorBuy" : ResponseStr = "فاکتور خرید"
            Case "KalaFactorBackBuy" : ResponseStr = "فاکتور برگشت از خرید"
            Case "KalaFactorSell" : ResponseStr = "فاکتور فروش"
            Case "KalaFactorBackSell" : ResponseStr = "فاکتور برگشت از فروش"
            Case "KalaFactorDamage" : ResponseStr = "فاکتور ضایعات"
            Case "KalaPreFactorbuy" : ResponseStr = "پیش فاکتور خرید"
            Case "CatalogTagRKala" : ResponseStr = "کاتالوگ ساز"
            Case "CatalogKalaBrandR" : ResponseStr = "برند در کاتالوگ ساز"
            Case "CatalogKalaCategoryR" : ResponseStr = "کاتالوگ ساز"
            Case "CatalogKalaImage" : ResponseStr = "کاتالوگ ساز"
            Case "CatalogKalaVideo" : ResponseStr = "کاتالوگ ساز"
            Case "DefineSabadKalaR" : ResponseStr = "سبد و کالا"
            Case "DefineSabadRKala" : ResponseStr = "سبد و کالا"
            Case "KalaKasriFactor" : ResponseStr = "اضافات و کسورات"
            Case "ListSabadRowRAward" : ResponseStr = "سبد و جایزه"
            Case "FestivalAwardR" : ResponseStr = "هدف و جایزه"
            Case "Sabad_Discount" : ResponseStr = "رابطه سبد و جایزه"
            Case "KalaRDiscount" : ResponseStr = "کالا و تخفیف نقدی"
            Case "Kala_Discount" : ResponseStr = "کالا و جایزه"
            Case "ListKala_Discount" : ResponseStr = "کالا و جایزه"
            Case "Define_CostKala" : ResponseStr = "کالا و قیمت در شهرستان"
            Case "Define_StockQuota" : ResponseStr = "سهمیه بندی انبار"
            Case "kalaSampleTranslateAnbar" : ResponseStr = "انتقالات انبار"
            Case "WH_WarehousingKala" : ResponseStr = "انبار گردانی"
            Case "KalaControlCount" : ResponseStr = "کنترل موجودی کالاها"
            Case "Define_VisitorSharekala" : ResponseStr = "سهمیه بندی فروش ویزیتور"
            Case "Tranlate_Anbar" : ResponseStr = "انتقالات انبار"
            Case "Mobile_KalaTranslatAnbar" : ResponseStr = "انتقالات انبار موبایل"
            Case "Define_PrimaryKala" : ResponseStr = "اول دوره ی کالا"
            Case "Define_EditKala" : ResponseStr = "اول دوره کالا"
            Case "tbl_FormulSakhtPrimKalaNew" : ResponseStr = "تولید"
            Case "Define_PrimaryKala_TTAC" : ResponseStr = "سامانه تی تک"
            Case "tbl_FormulSakhtPrimKala" : ResponseStr = "تولید"
            Case "tbl_RizSanadTawlid" : ResponseStr = "تولید"
            Case "tbl_FormulSakht" : ResponseStr = "تولید"
            Case "WH_OutAnbarKala" : ResponseStr = "خروجی انبار"
            Case "StoreWebProductSync" : ResponseStr = "فروشگاه ساز"
            Case "StoreProductTotalSale" : ResponseStr = "فروشگاه ساز"
            Case "StoreProductCategoryRSync" : ResponseStr = "فروشگاه ساز"
            Case "StoreDefineProduct" : ResponseStr = "فروشگاه ساز"
            Case "StoreProductUnit" : ResponseStr = "فروشگاه ساز"
            Case "StoreProductImage" : ResponseStr = "فروشگاه ساز"
            Case "StoreProductCategoryR" : ResponseStr = "فروشگاه ساز"
            Case "kalafactorsellScale" : ResponseStr = "کالاهای ارتباط داده شده با ترازو"
            Case "DefineScaleKala" : ResponseStr = "اتصال به ترازو "
            Case "Mobile_KalaFactorSell" : ResponseStr = "فاکتور فروش موبایل"
            Case "tbl_KalaComment" : ResponseStr = "توضحیات کالا"
            Case "TblTtmsKala" : ResponseStr = "صورت معاملات فصلی"
            Case "Define_Porsant" : ResponseStr = "پورسانت کالا"
            Case "Define_KalaRate" : ResponseStr = "رابطه کالا و وعده تسویه"
            Case "Define_KalaUID" : ResponseStr = "سامانه تی تک"
            Case "Define_Kala_ExtraInfo" : ResponseStr = "توضیحات بیشتر کالا"
            Case "DefinePromotion" : ResponseStr = "رابطه کالا و قیمت ویژه"
            Case "DefineKalaLottery" : ResponseStr = "قرعه کشی کالا"

            ' An unlisted table name is shown as it is, so a new table "Foo" appears as "Foo"
            ' rather than being dropped.
            Case Else : ResponseStr = TblName
        End Select
        Return ResponseStr
    End Function

    ''' <summary>
    ''' Draws a 1-based row number near the right edge of each row, and the header word at a fixed y
    ''' of 6. For example, RowIndex 0 shows "1" at X = row X + grid width − 40. The header word is
    ''' redrawn on every row paint.
    ''' </summary>
    Private Sub DGV_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DGV.RowPostPaint
        ' The brush is disposed after each paint call, so none is left over between rows.
        Using b As SolidBrush = New SolidBrush(DGV.RowHeadersDefaultCellStyle.ForeColor)
            e.Graphics.DrawString("رديف", DGV.DefaultCellStyle.Font, b, DGV.Size.Width - 40, 6)
            e.Graphics.DrawString((e.RowIndex + 1).ToString(), DGV.DefaultCellStyle.Font, b, e.RowBounds.Location.X + (DGV.Size.Width - 40), e.RowBounds.Location.Y)
        End Using
    End Sub

End Class
