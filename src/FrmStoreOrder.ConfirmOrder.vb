' Confirms a web-store order selected in the grid. It checks the selected row, copies the order's
' customer and amounts into PublicFunction.ListStoreCustomerArray, and turns each line item with a
' numeric SKU into an entry of PublicFunction.ListStoreOrderArray, using product and unit data
' read from SQL Server. It then opens Mobile_FrmFactor as a modal dialog. Both shared arrays are
' reset at the start and fully built before the dialog opens, and the order's status is changed
' through CheangOrderStat only if the dialog leaves StoreConfitm True.
Imports System.Data.SqlClient
Partial Public Class FrmStoreOrder
    Inherits Form

    ''' <summary>
    ''' Runs on the grid's current row. Each check that fails shows an information box and stops,
    ''' and any exception is routed to PublicFunction.GetError instead of reaching the caller.
    ''' Because the handler is Async Sub, the awaited status change is also inside the Try.
    ''' </summary>
    Private Async Sub BtnConfirmOrder_Click(sender As Object, e As EventArgs) Handles BtnConfirmOrder.Click
        Try
            ' With no current row there is nothing to confirm, so the handler stops before any
            ' cell is read.
            If DGV.CurrentRow Is Nothing Then
                MessageBox.Show("سفارشی برای تایید کردن انتخاب نشده است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information,
                            MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                Exit Sub
            ElseIf DGV.CurrentRow.Cells("ClnCustomerStat").Value <= 0 And DGV.CurrentRow.Cells("ClnCustomerStat").Value <> -2 Then
                MessageBox.Show("طرف حساب سفارش انتخابی تایید نشده است, ابتدا طرف حساب سفارش را تایید کنید", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information,
                            MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            ElseIf DGV.CurrentRow.Cells("ClnState1").Value = "completed" Or DGV.CurrentRow.Cells("ClnState1").Value = "bslm-completed" Then
                MessageBox.Show("سفارش انتخابی قبلا تایید شده است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information,
                            MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            Else
                Dim TblCustomerInfo As DataTable = New DataTable
                Dim tblStoreProductUnit As DataTable = New DataTable
                Dim IdKala As String = ""
                Dim IdKala_Atr As String = ""
                ' Resizing to 0 and then to 1 discards the previous customer entry and leaves one
                ' fresh default element at index 0. The order-item array starts empty so that
                ' entries can be appended below.
                Array.Resize(PublicFunction.ListStoreCustomerArray, 0)
                Array.Resize(PublicFunction.ListStoreCustomerArray, 1)
                Array.Resize(PublicFunction.ListStoreOrderArray, 0)
                'fill storeCustomer Array--------
                Dim StrCustomerInSite = OrderList.Where(Function(x) x.id = DGV.CurrentRow.Cells("ClnId").Value).ElementAt(0)
                If DGV.CurrentRow.Cells("ClnCustomerStat").Value <> -2 Then
                ' Looks up the customer by Define_People.ID, using the ClnCustomerStat value, and
                ' joins province and city to build CityNam as "province-city". The other columns
                ' are fixed placeholders.
                Using AD As New SqlDataAdapter("SELECT Define_People.Id As Idname ,Disc='' ,Define_People.Nam ,Define_People.[Address] ,Define_People.IdCity ,Define_Ostan.NamO + '-' + Define_City.NamCI AS CityNam ,IdVisitor=0 ,IdUser=0 ,Rate=0 ,NamVisit ='' ,FactorDiscoun=0 From Define_People INNER JOIN Define_Ostan ON Define_People.IdOstan = Define_Ostan.Code INNER JOIN Define_City ON Define_People.IdCity = Define_City.Code Where Define_People.ID=@Id", PublicFunction.DataSource)
                    AD.SelectCommand.Parameters.AddWithValue("@Id", DGV.CurrentRow.Cells("ClnCustomerStat").Value)
                    AD.Fill(TblCustomerInfo)
                    ' If the Id no longer exists in Define_People, the handler returns silently,
                    ' and the customer entry keeps only its default values.
                    If TblCustomerInfo.Rows.Count = 0 Then Exit Sub
                    PublicFunction.ListStoreCustomerArray(0).Name = TblCustomerInfo.Rows(0).Item("Nam")
                    PublicFunction.ListStoreCustomerArray(0).Id = TblCustomerInfo.Rows(0).Item("Idname")
                    PublicFunction.ListStoreCustomerArray(0).Address = TblCustomerInfo.Rows(0).Item("Address")
                    PublicFunction.ListStoreCustomerArray(0).CityName = TblCustomerInfo.Rows(0).Item("CityNam")
                    PublicFunction.ListStoreCustomerArray(0).IdCity = TblCustomerInfo.Rows(0).Item("IdCity")
                        PublicFunction.ListStoreCustomerArray(0).note = StrCustomerInSite.customer_note
                        ' When PriceUnit is True, web-store amounts are multiplied by 10 before
                        ' storing, so a total of 150 becomes 1500. The same factor is applied to
                        ' every amount below.
                        PublicFunction.ListStoreCustomerArray(0).total = StrCustomerInSite.total * If(PriceUnit = True, 10, 1)
                        PublicFunction.ListStoreCustomerArray(0).shipping_total = If(StrCustomerInSite.shipping_total, 0) * If(PriceUnit = True, 10, 1)
                        PublicFunction.ListStoreCustomerArray(0).total_discount = If(StrCustomerInSite.discount_total, 0) * If(PriceUnit = True, 10, 1)
                        ' A missing payment method is stored as an empty string rather than
                        ' Nothing.
                        PublicFunction.ListStoreCustomerArray(0).payment_method = If(StrCustomerInSite.payment_method Is Nothing, "", StrCustomerInSite.payment_method)
                    End Using
                Else
                    ' For the -2 customer state, no Define_People row is read. Only the note, the
                    ' amounts and the payment method are filled, and Name, Id, Address and the
                    ' city fields keep their defaults.
                    PublicFunction.ListStoreCustomerArray(0).note = If(StrCustomerInSite.customer_note, "")
                PublicFunction.ListStoreCustomerArray(0).total = If(StrCustomerInSite.total, 0) * If(PriceUnit = True, 10, 1)
                PublicFunction.ListStoreCustomerArray(0).shipping_total = If(StrCustomerInSite.shipping_total, 0) * If(PriceUnit = True, 10, 1)
                PublicFunction.ListStoreCustomerArray(0).total_discount = If(StrCustomerInSite.discount_total, 0) * If(PriceUnit = True, 10, 1)
                    PublicFunction.ListStoreCustomerArray(0).payment_method = If(StrCustomerInSite.payment_method Is Nothing, "", StrCustomerInSite.payment_method)
                End If
            ' The visitor id comes from the order's meta_data entry "_cyvovo_visitor_id". A
            ' missing or empty entry leaves Visitorid as an empty string, never Nothing.
            If StrCustomerInSite.meta_data.Where(Function(x) x.key = "_cyvovo_visitor_id").Count > 0 Then
                If Not String.IsNullOrEmpty(StrCustomerInSite.meta_data.Where(Function(x) x.key = "_cyvovo_visitor_id").ElementAt(0).value) Then
                    PublicFunction.ListStoreCustomerArray(0).Visitorid = StrCustomerInSite.meta_data.Where(Function(x) x.key = "_cyvovo_visitor_id").ElementAt(0).value
                Else
                    PublicFunction.ListStoreCustomerArray(0).Visitorid = ""
                End If
            Else
                PublicFunction.ListStoreCustomerArray(0).Visitorid = ""
            End If


            ' First pass: it splits the numeric SKUs into two comma lists. A SKU is kept only if
            ' it is numeric once every "/" is removed. "123/45" adds the part before the first
            ' slash, 123, to IdKala_Atr. "123" adds 123 to IdKala. Empty, Nothing and non-numeric
            ' SKUs are skipped.
            For Each str_line_item In StrCustomerInSite.line_items
                    If str_line_item.sku IsNot Nothing Then
                        If str_line_item.sku <> "" Then
                            If IsNumeric(str_line_item.sku.Replace("/", "")) Then
                                If str_line_item.sku.Contains("/") Then
                                    IdKala_Atr &= str_line_item.sku.Remove(str_line_item.sku.IndexOf("/")) & ","
                                Else
                                    IdKala &= str_line_item.sku & ","
                                End If
                            End If
                        End If
                    End If
                Next

                ' If no line item yielded a usable SKU, neither query list has content, so the
                ' handler reports that the order's items are not known here and stops.
                If IdKala = "" And IdKala_Atr = "" Then
                    MessageBox.Show("کالاهای موجود در سفارش مورد نظر جزء کالاهای ارسالی نرم افزار به فروشگاه نمی باشد", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information,
                            MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                    Exit Sub
                Else
                    ' An empty list becomes "0" so the IN (...) clauses below stay valid SQL. A
                    ' filled list loses its trailing comma, so "12,15," becomes "12,15".
                    If IdKala = "" Then
                        IdKala = "0"
                    Else
                        IdKala = IdKala.Remove(IdKala.Length - 1, 1)
                    End If
                    If IdKala_Atr = "" Then
                        IdKala_Atr = "0"
                    Else
                        IdKala_Atr = IdKala_Atr.Remove(IdKala_Atr.Length - 1, 1)
                    End If

                    ' Reads store unit settings from StoreSetting and StoreDefineAttribute. It
                    ' returns Vahed=1 rows for the products whose SKUs carried a "/" and Vahed=0
                    ' rows for plain SKUs, with all unit columns set to 0. In the first set,
                    ' IdVahedAtr1, IdVahedAtr2 and their IdWp columns are -1 unless units are
                    ' enabled, DK is 1 and DK_JOZ is above 1.
                    Using AD As New SqlDataAdapter("Declare @HasVahed BIT; SET @HasVahed = isnull(( SELECT TOP 1 Vahed FROM StoreSetting ), 0); Declare @DefineVahed1 BIT; Set @DefineVahed1 = isnull(( Select TOP 1 DefineVahed1 FROM StoreSetting ), 0); Declare @DefineVahed2 BIT; Set @DefineVahed2 = isnull(( Select TOP 1 DefineVahed2 FROM StoreSetting ), 0); Declare @IdWpVahed BIGINT; Set @IdWpVahed = Isnull(( Select TOP 1 IdWp FROM StoreDefineAttribute WHERE Show = 0 ), 0); Declare @IdVahedAtr1 BIGINT; Set @IdVahedAtr1 = Isnull(( Select TOP 1 StoreDefineAttributeV.Id FROM StoreDefineAttributev WHERE IdAttribute In ( Select Id FROM StoreDefineAttribute WHERE [Show] = 0 ) And StoreDefineAttributev.[Order] = 0 ), 0); Declare @IdVahedAtr2 BIGINT; Set @IdVahedAtr2 = Isnull(( Select TOP 1 StoreDefineAttributeV.Id FROM StoreDefineAttributev WHERE IdAttribute In ( Select Id FROM StoreDefineAttribute WHERE [Show] = 0 ) And StoreDefineAttributev.[Order] = 1 ), 0); Select Vahed = 1 ,DK ,DK_Kol ,DK_JOZ ,IdKala ,NamKala ,IdManual ,GroupKala ,NamVahed ,IdWpVahed = Case When @HasVahed = 0 Then - 1 Else @IdWpVahed End ,IdVahedAtr1 = Case When @HasVahed = 1 And Dk = 1 And DK_JOZ > 1 Then Case When @DefineVahed1 = 1 Then ( Select TOP 1 Id FROM StoreDefineAttributeV WHERE StoreDefineAttributeV.IdVahed = AllData.IdVahed ) Else @IdVahedAtr1 End Else - 1 End ,IdVahedAtr2 = Case When @HasVahed = 1 And Dk = 1 And DK_JOZ > 1 Then Case When @DefineVahed2 = 1 Then ( Select TOP 1 Id FROM StoreDefineAttributeV WHERE StoreDefineAttributeV.IdVahed = AllData.IdVahed ) Else @IdVahedAtr2 End Else - 1 End ,IdWpVahed1 = Case When @HasVahed = 1 And Dk = 1 And DK_JOZ > 1 Then Isnull(( Select TOP 1 StoreProductUnit.IdWP FROM StoreProductUnit INNER JOIN StoreDefineAttributeV On StoreProductUnit.IdAttributeV = StoreDefineAttributev.Id WHERE StoreProductUnit.IdKala = AllData.Idkala And ( ( @DefineVahed1 = 1 And StoreDefineAttributeV.IdVahed = AllData.IdVahed ) Or @DefineVahed1 = 0 And StoreDefineAttributeV.[Order] = 0 ) ), 0) Else - 1 End ,IdWpVahed2 = Case When @HasVahed = 1 And Dk = 1 And DK_JOZ > 1 Then Isnull(( Select TOP 1 StoreProductUnit.IdWP FROM StoreProductUnit INNER JOIN StoreDefineAttributeV On StoreProductUnit.IdAttributeV = StoreDefineAttributev.Id WHERE StoreProductUnit.IdKala = AllData.Idkala And ( ( @DefineVahed2 = 1 And StoreDefineAttributeV.IdVahed = AllData.IdVahed ) Or @DefineVahed2 = 0 And StoreDefineAttributeV.[Order] = 1 ) ), 0) Else - 1 End FROM ( Select StoreDefineProduct.IdKala ,Define_Kala.DK ,Define_Kala.DK_KOL ,Define_Kala.DK_JOZ ,Define_Kala.Nam As NamKala ,isnull(Define_Kala.Ex_Date,'') As IdManual ,Define_OneGroup.NamOne + '-' + Define_TwoGroup.NamTwo AS GroupKala ,Define_Kala.IdVahed ,Define_Vahed.Nam AS NamVahed FROM StoreDefineProduct INNER JOIN Define_Kala ON StoreDefineProduct.IdKala = Define_Kala.Id INNER JOIN Define_OneGroup ON Define_Kala.IdCodeOne = Define_OneGroup.Id INNER JOIN Define_TwoGroup ON Define_Kala.IdCodeTwo = Define_TwoGroup.Id AND Define_OneGroup.Id = Define_TwoGroup.IdOne INNER JOIN Define_Vahed ON Define_Kala.IdVahed = Define_Vahed.Id ) AS AllData WHERE IdKala IN (" & IdKala_Atr & ") UNION ALL SELECT Vahed = 0 ,Define_Kala.DK ,Define_Kala.DK_KOL ,Define_Kala.DK_JOZ ,Define_Kala.Id AS IdKala ,Define_Kala.Nam AS NamKala ,isnull(Define_Kala.Ex_Date,'') As IdManual ,Define_OneGroup.NamOne + '-' + Define_TwoGroup.NamTwo AS GroupKala ,Define_Vahed.Nam AS NamVahed ,IdWpVahed = 0 ,IdVahedAtr1 = 0 ,IdVahedAtr2 = 0 ,IdWpVahed1 = 0 ,IdWpVahed2 = 0 FROM Define_Kala INNER JOIN Define_OneGroup ON Define_Kala.IdCodeOne = Define_OneGroup.Id INNER JOIN Define_TwoGroup ON Define_Kala.IdCodeTwo = Define_TwoGroup.Id AND Define_OneGroup.Id = Define_TwoGroup.IdOne INNER JOIN Define_Vahed ON Define_Kala.IdVahed = Define_Vahed.Id WHERE Define_Kala.Id IN (" & IdKala & ")", PublicFunction.DataSource)
                        AD.Fill(tblStoreProductUnit)
                    End Using

                ' Second pass: it applies the same SKU checks as the first pass, then matches each
                ' item against the rows just loaded. Items whose product id returns no row are
                ' dropped silently.
                For Each ChangeOrderIten In StrCustomerInSite.line_items
                        If ChangeOrderIten.sku IsNot Nothing Then
                            If ChangeOrderIten.sku <> "" AndAlso IsNumeric(ChangeOrderIten.sku.Replace("/", "")) Then
                                ' Filters on the product id part of the SKU, which is the text
                                ' before the first "/" when there is one. Only the first matching
                                ' row of the view is used below.
                                tblStoreProductUnit.DefaultView.RowFilter = "Idkala=" & If(ChangeOrderIten.sku.Contains("/"), ChangeOrderIten.sku.Remove(ChangeOrderIten.sku.IndexOf("/")), ChangeOrderIten.sku)
                                If tblStoreProductUnit.DefaultView.Count > 0 Then
                                    ' The array grows by one element per matched item, and every
                                    ' assignment that follows writes to that last element.
                                    Array.Resize(PublicFunction.ListStoreOrderArray, PublicFunction.ListStoreOrderArray.Length + 1)
                                    PublicFunction.ListStoreOrderArray(PublicFunction.ListStoreOrderArray.Length - 1).IdKala = tblStoreProductUnit.DefaultView(0).Item("IdKala")
                                    PublicFunction.ListStoreOrderArray(PublicFunction.ListStoreOrderArray.Length - 1).NamKala = tblStoreProductUnit.DefaultView(0).Item("NamKala")
                                    PublicFunction.ListStoreOrderArray(PublicFunction.ListStoreOrderArray.Length - 1).IdManual = tblStoreProductUnit.DefaultView(0).Item("IdManual")
                                    PublicFunction.ListStoreOrderArray(PublicFunction.ListStoreOrderArray.Length - 1).GroupKala = tblStoreProductUnit.DefaultView(0).Item("GroupKala")
                                    PublicFunction.ListStoreOrderArray(PublicFunction.ListStoreOrderArray.Length - 1).NamVahed = tblStoreProductUnit.DefaultView(0).Item("NamVahed")
                                    PublicFunction.ListStoreOrderArray(PublicFunction.ListStoreOrderArray.Length - 1).DK = tblStoreProductUnit.DefaultView(0).Item("DK")
                                    PublicFunction.ListStoreOrderArray(PublicFunction.ListStoreOrderArray.Length - 1).DK_JOZ = tblStoreProductUnit.DefaultView(0).Item("DK_JOZ")
                                    PublicFunction.ListStoreOrderArray(PublicFunction.ListStoreOrderArray.Length - 1).DK_KOL = tblStoreProductUnit.DefaultView(0).Item("DK_KOL")
                                    ' Total is the item subtotal, and Discount is subtotal minus
                                    ' total. For example, subtotal 300, total 270 and quantity 3
                                    ' with PriceUnit True give Total 3000, Discount 300 and
                                    ' Oldprice 1000, which is the per-unit price.
                                    PublicFunction.ListStoreOrderArray(PublicFunction.ListStoreOrderArray.Length - 1).Total = ChangeOrderIten.subtotal * If(PriceUnit = True, 10, 1)
                                    PublicFunction.ListStoreOrderArray(PublicFunction.ListStoreOrderArray.Length - 1).Discount = ((If(String.IsNullOrEmpty(ChangeOrderIten.subtotal), 0, ChangeOrderIten.subtotal) - If(String.IsNullOrEmpty(ChangeOrderIten.total), 0, ChangeOrderIten.total)) * If(PriceUnit = True, 10, 1))
                                    PublicFunction.ListStoreOrderArray(PublicFunction.ListStoreOrderArray.Length - 1).Oldprice = CDec((ChangeOrderIten.subtotal / ChangeOrderIten.quantity) * If(PriceUnit = True, 10, 1))

                                    If tblStoreProductUnit.DefaultView(0).Item("DK") = False Then
                                        PublicFunction.ListStoreOrderArray(PublicFunction.ListStoreOrderArray.Length - 1).OldJozCount = 1
                                    End If

                                    ' The text after the first "/" is compared with the row's two
                                    ' unit attribute ids to decide whether the quantity was
                                    ' ordered in large units (IdVahedAtr1) or small units
                                    ' (IdVahedAtr2).
                                    If ChangeOrderIten.sku.Contains("/") Then
                                        ' Here the quantity is in large units. With DK_JOZ 12,
                                        ' quantity 2 and subtotal 240, KolCount is 2 and JozCount
                                        ' is 24. The price per small unit is 240/2/12 = 10,
                                        ' rounded to 3 places before the PriceUnit factor is
                                        ' applied.
                                        If ChangeOrderIten.sku.Remove(0, ChangeOrderIten.sku.IndexOf("/") + 1) = tblStoreProductUnit.DefaultView(0).Item("IdVahedAtr1") Then
                                            PublicFunction.ListStoreOrderArray(PublicFunction.ListStoreOrderArray.Length - 1).KolCount = ChangeOrderIten.quantity
                                            PublicFunction.ListStoreOrderArray(PublicFunction.ListStoreOrderArray.Length - 1).JozCount = Math.Round((ChangeOrderIten.quantity * tblStoreProductUnit.DefaultView(0).Item("DK_JOZ")), 3)
                                            PublicFunction.ListStoreOrderArray(PublicFunction.ListStoreOrderArray.Length - 1).OldKolCount = ChangeOrderIten.quantity
                                            PublicFunction.ListStoreOrderArray(PublicFunction.ListStoreOrderArray.Length - 1).OldJozCount = ChangeOrderIten.quantity * tblStoreProductUnit.DefaultView(0).Item("DK_JOZ")
                                            PublicFunction.ListStoreOrderArray(PublicFunction.ListStoreOrderArray.Length - 1).price = Math.Round(((ChangeOrderIten.subtotal / ChangeOrderIten.quantity) / tblStoreProductUnit.DefaultView(0).Item("DK_JOZ")), 3) * If(PriceUnit = True, 10, 1)
                                        ElseIf ChangeOrderIten.sku.Remove(0, ChangeOrderIten.sku.IndexOf("/") + 1) = tblStoreProductUnit.DefaultView(0).Item("IdVahedAtr2") Then
                                            PublicFunction.ListStoreOrderArray(PublicFunction.ListStoreOrderArray.Length - 1).KolCount = Math.Round((ChangeOrderIten.quantity / tblStoreProductUnit.DefaultView(0).Item("DK_JOZ")), 3)
                                            PublicFunction.ListStoreOrderArray(PublicFunction.ListStoreOrderArray.Length - 1).JozCount = ChangeOrderIten.quantity
                                            PublicFunction.ListStoreOrderArray(PublicFunction.ListStoreOrderArray.Length - 1).OldKolCount = ChangeOrderIten.quantity / tblStoreProductUnit.DefaultView(0).Item("DK_JOZ")
                                            PublicFunction.ListStoreOrderArray(PublicFunction.ListStoreOrderArray.Length - 1).OldJozCount = ChangeOrderIten.quantity
                                            PublicFunction.ListStoreOrderArray(PublicFunction.ListStoreOrderArray.Length - 1).price = ((ChangeOrderIten.subtotal / ChangeOrderIten.quantity) * If(PriceUnit = True, 10, 1))
                                        Else
                                    ' A suffix matching neither unit attribute falls back to the
                                    ' same rules as a SKU without "/", based only on DK.
                                    If tblStoreProductUnit.DefaultView(0).Item("DK") = False Then
                                        ' With DK False the item has a single unit. The quantity
                                        ' is the large count, and the small counts are 0.
                                        PublicFunction.ListStoreOrderArray(PublicFunction.ListStoreOrderArray.Length - 1).KolCount = ChangeOrderIten.quantity
                                        PublicFunction.ListStoreOrderArray(PublicFunction.ListStoreOrderArray.Length - 1).JozCount = 0
                                        PublicFunction.ListStoreOrderArray(PublicFunction.ListStoreOrderArray.Length - 1).OldKolCount = ChangeOrderIten.quantity
                                        PublicFunction.ListStoreOrderArray(PublicFunction.ListStoreOrderArray.Length - 1).OldJozCount = 0
                                        PublicFunction.ListStoreOrderArray(PublicFunction.ListStoreOrderArray.Length - 1).price = ((ChangeOrderIten.subtotal / ChangeOrderIten.quantity) * If(PriceUnit = True, 10, 1))
                                    Else
                                        ' With DK True the quantity is taken as small units.
                                        ' KolCount is quantity / DK_JOZ * DK_KOL, so quantity 24,
                                        ' DK_JOZ 12 and DK_KOL 1 give 2.
                                        PublicFunction.ListStoreOrderArray(PublicFunction.ListStoreOrderArray.Length - 1).KolCount = Math.Round(((ChangeOrderIten.quantity / tblStoreProductUnit.DefaultView(0).Item("DK_JOZ")) * tblStoreProductUnit.DefaultView(0).Item("DK_KOL")), 3)
                                        PublicFunction.ListStoreOrderArray(PublicFunction.ListStoreOrderArray.Length - 1).JozCount = ChangeOrderIten.quantity
                                        PublicFunction.ListStoreOrderArray(PublicFunction.ListStoreOrderArray.Length - 1).OldKolCount = (ChangeOrderIten.quantity / tblStoreProductUnit.DefaultView(0).Item("DK_JOZ")) * tblStoreProductUnit.DefaultView(0).Item("DK_KOL")
                                        PublicFunction.ListStoreOrderArray(PublicFunction.ListStoreOrderArray.Length - 1).OldJozCount = ChangeOrderIten.quantity
                                        PublicFunction.ListStoreOrderArray(PublicFunction.ListStoreOrderArray.Length - 1).price = ((ChangeOrderIten.subtotal / ChangeOrderIten.quantity) * If(PriceUnit = True, 10, 1))
                                    End If

                                End If
                                    Else
                                ' For a SKU without "/", the unit split depends only on DK and
                                ' follows the same formulas as the fallback above.
                                If tblStoreProductUnit.DefaultView(0).Item("DK") = False Then
                                    PublicFunction.ListStoreOrderArray(PublicFunction.ListStoreOrderArray.Length - 1).KolCount = ChangeOrderIten.quantity
                                    PublicFunction.ListStoreOrderArray(PublicFunction.ListStoreOrderArray.Length - 1).JozCount = 0
                                    PublicFunction.ListStoreOrderArray(PublicFunction.ListStoreOrderArray.Length - 1).OldKolCount = ChangeOrderIten.quantity
                                    PublicFunction.ListStoreOrderArray(PublicFunction.ListStoreOrderArray.Length - 1).OldJozCount = 0
                                    PublicFunction.ListStoreOrderArray(PublicFunction.ListStoreOrderArray.Length - 1).price = ((ChangeOrderIten.subtotal / ChangeOrderIten.quantity) * If(PriceUnit = True, 10, 1))
                                Else
                                    PublicFunction.ListStoreOrderArray(PublicFunction.ListStoreOrderArray.Length - 1).KolCount = Math.Round(((ChangeOrderIten.quantity / tblStoreProductUnit.DefaultView(0).Item("DK_JOZ")) * tblStoreProductUnit.DefaultView(0).Item("DK_KOL")), 3)
                                    PublicFunction.ListStoreOrderArray(PublicFunction.ListStoreOrderArray.Length - 1).JozCount = ChangeOrderIten.quantity
                                    PublicFunction.ListStoreOrderArray(PublicFunction.ListStoreOrderArray.Length - 1).OldKolCount = ((ChangeOrderIten.quantity / tblStoreProductUnit.DefaultView(0).Item("DK_JOZ")) * tblStoreProductUnit.DefaultView(0).Item("DK_KOL"))
                                    PublicFunction.ListStoreOrderArray(PublicFunction.ListStoreOrderArray.Length - 1).OldJozCount = ChangeOrderIten.quantity
                                    PublicFunction.ListStoreOrderArray(PublicFunction.ListStoreOrderArray.Length - 1).price = ((ChangeOrderIten.subtotal / ChangeOrderIten.quantity) * If(PriceUnit = True, 10, 1))
                                End If
                            End If
                                    ' KolBuy is the per-item price from the web store, without the
                                    ' PriceUnit factor, times the JozCount just set. It is
                                    ' therefore 0 for every single-unit (DK False) item.
                                    PublicFunction.ListStoreOrderArray(PublicFunction.ListStoreOrderArray.Length - 1).KolBuy = ((ChangeOrderIten.subtotal) / ChangeOrderIten.quantity) * PublicFunction.ListStoreOrderArray(PublicFunction.ListStoreOrderArray.Length - 1).JozCount

                                End If
                            End If
                        End If
                    Next
                    ' When no line item matched a product row, nothing is shown for invoicing and
                    ' the handler stops.
                    If PublicFunction.ListStoreOrderArray.Count = 0 Then
                        MessageBox.Show("کالاهای موجود در سفارش مورد نظر جزء کالاهای ارسالی نرم افزار به فروشگاه نمی باشد", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                        Exit Sub
                    Else
                        ' The dialog is created and shown only after both shared arrays are
                        ' complete. It is disposed by the Using block once it closes.
                        Using FrmFactor As New Mobile_FrmFactor
                            FrmFactor.StoreFactor = True
                            FrmFactor.LState.Text = "3"
                            FrmFactor.Kfe = "S"
                            ' Preselects the first entry of CmbFac.
                            FrmFactor.CmbFac.Text = FrmFactor.CmbFac.Items(0)
                            ' StoreConfitm is cleared before ShowDialog, so only a True value set
                            ' while the dialog is open leads to a status change.
                            FrmFactor.StoreConfitm = False
                            FrmFactor.ShowDialog()
                            If FrmFactor.StoreConfitm = True Then
                            ' An order whose payment_method_title equals this literal is set to
                            ' "bslm-completed", and every other order is set to "completed". These
                            ' are the two states the check near the top treats as already
                            ' confirmed.
                            If StrCustomerInSite.payment_method_title = "Basalam Payment" Then
                            Await CheangOrderStat(StrCustomerInSite.id, "bslm-completed")
                            Else
                            Await CheangOrderStat(StrCustomerInSite.id, "completed")
                            End If
                            End If
                        End Using
                    End If
                End If
            End If
        Catch ex As Exception
            ' The message, stack trace, form name and handler name go to PublicFunction.GetError.
            ' This includes failed lookups, conversions of cell values and errors from the awaited
            ' status change.
            PublicFunction.GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmStoreOrder", "BtnConfirmOrder_Click")
        End Try
    End Sub
End Class
