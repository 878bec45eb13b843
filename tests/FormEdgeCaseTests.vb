' Forms driven as the menu or their opener reaches them: cancel buttons, refusals, failed saves
' and loads that must be reported, and grid merges, filters and keys that must give the right value.
Public Class FormEdgeCaseTests
    ' FrmSetRefrence's "لغو" closes the form.
    <Fact>
    Public Sub SetRefrence_CancelCloses()
        Dim Closed As Boolean
        OperationTests.OpenFromMenu(Of CYVOVO.FrmSetRefrence)("FrmSetRefrence",
            Sub(F)
                F.BtnCacel.PerformClick()
                Closed = Not F.Visible
            End Sub)
        Assert.True(Closed)
    End Sub

    ' FrmUpdateFe, goods chosen but none picked: the picker opens once more, the refusal is shown,
    ' and no update runs: the form is enabled again at once.
    <Fact>
    Public Sub UpdateFe_NoGoodsPickedRunsNoUpdate()
        Dim Seen As New List(Of String), State As String = ""
        OperationTests.OpenFromMenu(Of CYVOVO.FrmUpdateFe)("FrmUpdateFe",
            Sub(F)
                Modal.Run(Sub() F.Rdokala.Checked = True)
                Seen = Modal.Run(Sub() F.BtnUpdate.PerformClick())
                State = F.BtnUpdate.Enabled & "|" & F.ChkTime.Enabled
            End Sub)
        Assert.Equal({"Kala_List", "MessageBoxForm:کاربر گرامی:کالایی جهت بروزرسانی قیمت تمام شده انتخاب نشده است"},
                     Seen.Where(Function(S) Not S.StartsWith("MessageBoxForm:خطا")).Select(Function(S) If(S.StartsWith("Kala_List:"), "Kala_List", S)))
        Assert.Equal("True|True", State)
    End Sub

    ' FrmUpdateFe whose cost function and update procedure cannot be written at load (no server):
    ' each failure is reported, naming its step, instead of being dropped.
    <Fact>
    Public Sub UpdateFe_FailedCreateAtLoadIsReported()
        Dim Seen = OperationTests.OpenFromMenu(Of CYVOVO.FrmUpdateFe)("FrmUpdateFe",
            Sub(F)
            End Sub)
        Assert.Equal({"Create_GetCostChargeFIFOValue", "Create_Sp_UpdateFeEffective"},
                     Modal.ErrorMethods(Seen))
    End Sub

    ' Kala_Anbar_List_M's list as its query gives it (Sel and DK are ticks), holding Rows.
    Private Shared Function StockList(ParamArray Rows()() As Object) As DataTable
        Dim Dt As New DataTable
        For Each C As String In "Id IdManual Nam IdCodeOne IdCodeTwo NamOne NamTwo Vahed DK DK_KOL DK_JOZ IdAnbar NamAnbar KolCount JozCount Batch ShamsiExp MiladiExp Sel".Split(" "c)
            Dt.Columns.Add(C, If(C = "Sel" Or C = "DK", GetType(Boolean), GetType(Object)))
        Next
        For Each R In Rows
            Dt.Rows.Add(R)
        Next
        Return Dt
    End Function

    ' FrmNewAnbar2AnbarTow's "انتخاب پیشرفته" opens the source warehouse's stock list for several
    ' picks; the ticked stock rows become transfer rows with their stock as the count.
    <Fact>
    Public Sub NewAnbar2AnbarTow_AdvSelectAddsTheTickedStockRows()
        Dim Rows As New List(Of String), Anbar As Long = -1
        OperationTests.OpenFromMenu(Of CYVOVO.FrmNewAnbar2AnbarTow)("FrmNewAnbar2AnbarTow",
            Sub(F)
                Dim Anbars As New DataTable
                Anbars.Columns.Add("Id", GetType(Long)) : Anbars.Columns.Add("nam")
                Anbars.Rows.Add(2L, "مرکزی")
                F.cmbFromAnbar.ValueMember = "Id" : F.cmbFromAnbar.DisplayMember = "nam" : F.cmbFromAnbar.DataSource = Anbars
                Modal.Run(Sub() F.BtnAdvSelect.PerformClick(),
                    Sub(W)
                        Dim L As CYVOVO.Kala_Anbar_List_M = TryCast(W, CYVOVO.Kala_Anbar_List_M)
                        If L Is Nothing Then Exit Sub
                        Anbar = CYVOVO.SelectAnbarId
                        Dim Dt = StockList({12, "C12", "چای", 1, 2, "خوراکی", "نوشیدنی", "بسته", True, 10, 100, 2, "مرکزی", 3, 30, "", "", "", True},
                                           {13, "C13", "قند", 1, 3, "خوراکی", "شیرینی", "کیسه", False, 0, 0, 2, "مرکزی", 5, 0, "", "", "", False},
                                           {14, "C14", "برنج", 1, 4, "خوراکی", "غلات", "کیسه", False, 0, 0, 2, "مرکزی", 7, 0, "", "", "", True})
                        L.GetType().GetField("Dt", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(L, Dt)
                        L.DGV.DataSource = Dt.DefaultView
                        L.BtnOk.PerformClick()
                    End Sub)
                For Each R As DataGridViewRow In F.DGV1.Rows
                    If Not R.IsNewRow Then Rows.Add(String.Join("|", R.Cells("cln_name").Value, R.Cells("Cln_Code").Value, R.Cells("cln_count").Value, R.Cells("Cln_AllJoz").Value, R.Cells("cln_type").Value))
                Next
            End Sub)
        Assert.Equal(2L, Anbar)
        Assert.Equal({"چای|12|3|30|خوراکی - نوشیدنی", "برنج|14|7|0|خوراکی - غلات"}, Rows)
        Assert.Empty(CYVOVO.AllSelectKala)
    End Sub

    ' FrmNewAnbar2AnbarTow with repeated goods merged: picking goods whose row holds a count typed
    ' with a fraction ("1/5") adds to that row instead of breaking the form.
    <Fact>
    Public Sub NewAnbar2AnbarTow_RepeatPickAddsToAFractionalCount()
        Dim Count As String = "", Failure As String = ""
        OperationTests.OpenFromMenu(Of CYVOVO.FrmNewAnbar2AnbarTow)("FrmNewAnbar2AnbarTow",
            Sub(F)
                Field(F, "KalDup").SetValue(F, True)
                Field(F, "BarcodeStat").SetValue(F, False)
                F.DGV1.Rows.Add()
                F.DGV1("cln_name", 0).Value = "چای" : F.DGV1("Cln_Code", 0).Value = 12L
                F.DGV1("cln_count", 0).Value = "1/5" : F.DGV1("Cln_AllJoz", 0).Value = "1/5" : F.DGV1("Cln_Fe", 0).Value = "0"
                F.DGV1.CurrentCell = F.DGV1("cln_name", F.DGV1.RowCount - 1)
                Try
                    Modal.Run(Sub() Modal.Invoke(F, "txt_dgv_KeyPress", F.txt_dgv, New KeyPressEventArgs("a"c)),
                        Sub(W)
                            Dim L As CYVOVO.Kala_Anbar_List_M = TryCast(W, CYVOVO.Kala_Anbar_List_M)
                            If L Is Nothing Then Exit Sub
                            Dim Dt = StockList({12L, "C12", "چای", 1, 2, "خوراکی", "نوشیدنی", "بسته", False, 0, 0, 2, "مرکزی", 3, 0, "", "", "", False})
                            Field(L, "Dt").SetValue(L, Dt)
                            L.DGV.DataSource = Dt.DefaultView
                            L.DGV.CurrentCell = L.DGV.Rows(0).Cells.Cast(Of DataGridViewCell)().First(Function(C) C.Visible)
                            L.BtnOk.PerformClick()
                        End Sub)
                Catch ex As Exception
                    Failure = If(ex.InnerException, ex).Message
                End Try
                Count = Convert.ToString(F.DGV1("cln_count", 0).Value)
            End Sub)
        Assert.Equal("", Failure)
        Assert.Equal("2/5", Count)
    End Sub

    ' FrmNewTranslateProduction: Page Down with no current row in the materials grid, and Delete in an
    ' emptied cost box, do nothing and leave the cost at 0 (an exception here would close the program).
    <Fact>
    Public Sub NewTranslateProduction_PageDownWithoutRowAndDeleteOnEmptyCost()
        Dim Results As New List(Of String)
        OperationTests.OpenFromMenu(Of CYVOVO.FrmNewTranslateProduction)("FrmNewTranslateProduction",
            Sub(F)
                Try
                    F.DGV1.CurrentCell = Nothing
                    Modal.Run(Sub() Modal.Invoke(F, "GetKey", New KeyEventArgs(Keys.Next)))
                    Results.Add("PageDown")
                Catch ex As Reflection.TargetInvocationException
                    Results.Add(ex.InnerException.GetType().Name)
                End Try
                Try
                    F.txtSumCost.Text = ""
                    Modal.Run(Sub() Modal.Invoke(F, "txtSumCost_KeyDown", F.txtSumCost, New KeyEventArgs(Keys.Delete)))
                    Results.Add("Delete:" & F.txtSumCost.Text)
                Catch ex As Reflection.TargetInvocationException
                    Results.Add(ex.InnerException.GetType().Name)
                End Try
            End Sub)
        Assert.Equal({"PageDown", "Delete:0"}, Results)
    End Sub

    ' FrmNewTranslateProduction with repeated goods merged: a row whose goods code came back as
    ' DBNull counts as no goods, and picking goods already on a later row adds to that row.
    <Fact>
    Public Sub NewTranslateProduction_RepeatPickPassesARowWithANullCode()
        Dim Count As String = "", Failure As Exception = Nothing
        OperationTests.OpenFromMenu(Of CYVOVO.FrmNewTranslateProduction)("FrmNewTranslateProduction",
            Sub(F)
                Field(F, "KalDup").SetValue(F, True)
                Field(F, "BarcodeStat").SetValue(F, False)
                F.DGV1.Rows.Add(2)
                F.DGV1("Cln_Code", 0).Value = DBNull.Value
                F.DGV1("cln_name", 1).Value = "چای" : F.DGV1("Cln_Code", 1).Value = 12L
                F.DGV1("cln_count", 1).Value = "1" : F.DGV1("Cln_AllJoz", 1).Value = "1" : F.DGV1("Cln_Fe", 1).Value = "0"
                F.DGV1.CurrentCell = F.DGV1("cln_name", F.DGV1.RowCount - 1)
                Failure = Record.Exception(Sub() Modal.Run(Sub() Modal.Invoke(F, "txt_dgv_KeyPress", F.txt_dgv, New KeyPressEventArgs("a"c)),
                        Sub(W)
                            Dim L As CYVOVO.Kala_Anbar_List_M = TryCast(W, CYVOVO.Kala_Anbar_List_M)
                            If L Is Nothing Then Exit Sub
                            Dim Dt = StockList({12L, "C12", "چای", 1, 2, "خوراکی", "نوشیدنی", "بسته", False, 0, 0, 2, "مرکزی", 3, 0, "", "", "", False})
                            Field(L, "Dt").SetValue(L, Dt)
                            L.DGV.DataSource = Dt.DefaultView
                            L.DGV.CurrentCell = L.DGV.Rows(0).Cells.Cast(Of DataGridViewCell)().First(Function(C) C.Visible)
                            L.BtnOk.PerformClick()
                        End Sub))
                Count = Convert.ToString(F.DGV1("cln_count", 1).Value)
            End Sub)
        Assert.Null(Failure)
        Assert.Equal("2", Count)
    End Sub

    ' FrmNewTranslateProduction's end-cost fetch: a line with an empty quantity is priced as one
    ' unit, one with a fraction ("2/5") as that fraction, and each line gets its amount; the blank
    ' entry row of a new transfer is not priced, so the fetch reports no failure.
    <Fact>
    Public Sub NewTranslateProduction_FetchEndCostPricesAnEmptyOrFractionalQuantity()
        Dim Amounts As String = "", Seen As New List(Of String)
        OperationTests.OpenFromMenu(Of CYVOVO.FrmNewTranslateProduction)("FrmNewTranslateProduction",
            Sub(F)
                F.DGV1.Rows.Add(2)
                F.DGV1("Cln_Code", 0).Value = 12L : F.DGV1("Cln_JOZ", 0).Value = 0 : F.DGV1("Cln_AllJoz", 0).Value = ""
                F.DGV1("Cln_Code", 1).Value = 13L : F.DGV1("Cln_JOZ", 1).Value = 0 : F.DGV1("Cln_AllJoz", 1).Value = "2/5"
                Seen = Modal.Run(Sub() Modal.Invoke(F, "btnFetchEndCost_Click", F.btnFetchEndCost, EventArgs.Empty))
                Amounts = String.Join("|", F.DGV1("Cln_Mon", 0).Value, F.DGV1("Cln_Mon", 1).Value, F.TxtSumMon1.Text)
            End Sub)
        Assert.Equal("0|0|0", Amounts)
        Assert.DoesNotContain("btnFetchEndCost_Click", Modal.ErrorMethods(Seen))
    End Sub

    ' FrmNewTranslateProduction's end-cost fetch, a line whose goods code came back as DBNull: the
    ' failed fetch is reported, not ended without a word with the lines after it unpriced.
    <Fact>
    Public Sub NewTranslateProduction_FetchEndCostReportsAFailedLine()
        Dim Seen As New List(Of String)
        OperationTests.OpenFromMenu(Of CYVOVO.FrmNewTranslateProduction)("FrmNewTranslateProduction",
            Sub(F)
                F.DGV1.Rows.Add(1)
                F.DGV1("Cln_Code", 0).Value = DBNull.Value : F.DGV1("Cln_JOZ", 0).Value = 0 : F.DGV1("Cln_AllJoz", 0).Value = "1"
                Seen = Modal.Run(Sub() Modal.Invoke(F, "btnFetchEndCost_Click", F.btnFetchEndCost, EventArgs.Empty))
            End Sub)
        Assert.Contains("btnFetchEndCost_Click", Modal.ErrorMethods(Seen))
    End Sub

    ' FrmNewTranslateProduction with barcodes on, in either grid: a barcode that finds no goods drops
    ' its row and the totals are rebuilt, so they show the lines left.
    <Fact>
    Public Sub NewTranslateProduction_UnknownBarcodeRefreshesTheTotals()
        Dim Totals As New List(Of String)
        For Each G In {"", "2"}
            OperationTests.OpenFromMenu(Of CYVOVO.FrmNewTranslateProduction)("FrmNewTranslateProduction",
                Sub(F)
                    Dim Grid As DataGridView = If(G = "", F.DGV1, F.DGV2)
                    Field(F, "BarcodeStat").SetValue(F, True)
                    Field(F, "Barcode").SetValue(F, True)
                    Grid.Rows.Add(2)
                    Grid("cln_name" & G, 0).Value = "چای" : Grid("Cln_Code" & G, 0).Value = 12L : Grid("Cln_Mon" & G, 0).Value = "500"
                    Grid("cln_name" & G, 1).Value = "999"
                    Grid.CurrentCell = Grid("cln_name" & G, 1)
                    Modal.Run(Sub() Modal.Invoke(F, "DGV" & If(G = "", "1", G) & "_CellEndEdit", Grid, New DataGridViewCellEventArgs(0, 1)))
                    Totals.Add(Grid.RowCount & "|" & If(G = "", F.TxtSumMon1, F.TxtSumMon2).Text)
                End Sub)
        Next
        Assert.Equal({"2|500", "2|500"}, Totals)
    End Sub

    ' FrmNewTranslateProduction, goods with no cost yet: leaving the b cell of either grid on a line
    ' whose count has a fraction ("1/5") prices the line again and refreshes its amount.
    <Fact>
    Public Sub NewTranslateProduction_BEditPricesAFractionalCount()
        Dim Amounts As New List(Of String)
        OperationTests.OpenFromMenu(Of CYVOVO.FrmNewTranslateProduction)("FrmNewTranslateProduction",
            Sub(F)
                For Each G In {"", "2"}
                    Dim Grid As DataGridView = If(G = "", F.DGV1, F.DGV2)
                    Grid.Rows.Add()
                    Grid("Cln_Code" & G, 0).Value = 12L : Grid("Cln_JOZ" & G, 0).Value = 0 : Grid("cln_count" & G, 0).Value = "1/5" : Grid("cln_b" & G, 0).Value = "0"
                    Grid("Cln_AllJoz" & G, 0).Value = "1/5" : Grid("Cln_Fe" & G, 0).Value = "0" : Grid("Cln_Mon" & G, 0).Value = "9"
                    Grid.CurrentCell = Grid("cln_b" & G, 0)
                    Modal.Run(Sub() Modal.Invoke(F, "DGV" & If(G = "", "1", G) & "_CellEndEdit", Grid, New DataGridViewCellEventArgs(Grid.Columns("cln_b" & G).Index, 0)))
                    Amounts.Add(Convert.ToString(Grid("Cln_Mon" & G, 0).Value))
                Next
            End Sub)
        Assert.Equal({"0", "0"}, Amounts)
    End Sub

    ' FrmNewAnbarHandling with expiry dates, under a month-first culture (en-US): a Gregorian
    ' expiry more than 20 years ahead is refused and both expiry cells are emptied.
    <Fact>
    Public Sub NewAnbarHandling_FarExpiryRefusedUnderMonthFirstCulture()
        Dim Culture = Threading.Thread.CurrentThread.CurrentCulture, Exp As Integer = CYVOVO.ExpState
        Dim Seen As New List(Of String), Cells As String = ""
        Try
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
            CYVOVO.ExpState = 1
            Using F As New CYVOVO.FrmNewAnbarHandling
                F.DGV.Rows.Add(2)
                F.DGV("Cln_MiladiExp", 0).Value = (Date.Now.Year + 30).ToString & "/01/01"
                F.DGV.CurrentCell = F.DGV("Cln_MiladiExp", 0)
                Seen = Modal.Run(Sub() Modal.Invoke(F, "DGV1_CellEndEdit", F.DGV, New DataGridViewCellEventArgs(F.DGV.Columns("Cln_MiladiExp").Index, 0)))
                Cells = Convert.ToString(F.DGV("Cln_shamsiExp", 0).Value) & "|" & Convert.ToString(F.DGV("Cln_MiladiExp", 0).Value)
            End Using
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = Culture
            CYVOVO.ExpState = Exp
        End Try
        Assert.Contains("MessageBoxForm:هشدار:تاریخ انقضای شمسی انتخاب شده بیشتر از 20 سال می باشد ", Seen)
        Assert.Equal("|", Cells)
    End Sub

    ' DefineLevelCostKala in a read-only period: the buttons that delete or add are off, and so are
    ' "حذف قیمت درتمام سطوح" and the city import, which delete prices in every level or add levels.
    ' With no server its Load closes the form after the error box of its list, so the form is taken
    ' while that box is open and read once it has closed.
    <Fact>
    Public Sub LevelCostKala_ReadOnlyPeriodOffersNoBulkDeleteOrImport()
        Dim F As CYVOVO.DefineLevelCostKala = Nothing, Before As Long = CYVOVO.AllowEdit
        CYVOVO.AllowEdit = 1
        Try
            OperationTests.OpenFromMenu(Of Form)("DefineLevelCostKala",
                Sub(W) If F Is Nothing Then F = Application.OpenForms.OfType(Of CYVOVO.DefineLevelCostKala)().FirstOrDefault(), "admin")
        Finally
            CYVOVO.AllowEdit = Before
        End Try
        Using F
            Assert.Equal("False|False|False|False", String.Join("|", F.BtnDelKala.Enabled, F.BtnDelKalaAll.Enabled, F.cmdadd.Enabled, F.btnImportCityCostKala.Enabled))
        End Using
    End Sub

    ' FrmMojodyMoneyKalaExp: a user without rights gets the refusal and nothing after it (no stock
    ' query and its error box); when the admin's stock query fails (no server), the form is usable
    ' again once its error box has shown.
    <Fact>
    Public Sub MojodyMoneyKalaExp_RefusalStopsLoadAndFailedQueryReenables()
        Dim Enabled As Boolean
        Dim Denied = OperationTests.OpenFromMenu(Of CYVOVO.FrmMojodyMoneyKalaExp)("FrmMojodyMoneyKalaExp", Sub(F) Exit Sub)
        OperationTests.OpenFromMenu(Of CYVOVO.FrmMojodyMoneyKalaExp)("FrmMojodyMoneyKalaExp", Sub(F) Enabled = F.Enabled, "admin")
        Assert.Equal("MessageBoxForm:هشدار:حق دسترسی برای شما تعیین نشده است", Denied.Last())
        Assert.True(Enabled)
    End Sub

    ' FrmNewNoSell ("عدم فروش"): a new entry the server does not take (none here) is reported in
    ' the error box, and the form stays open.
    <Fact>
    Public Sub NewNoSell_FailedSaveIsReported()
        Dim Seen As New List(Of String), Open As Boolean
        OperationTests.OpenFromMenu(Of CYVOVO.FrmNewNoSell)("FrmNewNoSell",
            Sub(F)
                Seen = Modal.Run(Sub() F.Btn_Save.PerformClick())
                Open = F.Visible
            End Sub)
        Assert.True(Open)
        Assert.Equal({"MessageBoxForm:خطا"}, Seen.Select(Function(S) String.Join(":", S.Split(":"c).Take(2))))
    End Sub

    ' FrmStoreBank: New, a tag and Save with no bank picked from the list is refused before any
    ' row is written (a bank id of 0 would name no bank).
    <Fact>
    Public Sub StoreBank_SaveWithoutBankIsRefused()
        Dim Seen As New List(Of String)
        OperationTests.OpenFromMenu(Of CYVOVO.FrmStoreBank)("FrmStoreBank",
            Sub(F)
                F.BtnNew.PerformClick()
                F.TxtBankTag.Text = "درگاه"
                Seen = Modal.Run(Sub() F.BtnSave.PerformClick())
            End Sub)
        Assert.Equal({"MessageBoxForm:کاربر گرامی:بانکی انتخاب نشده است"}, Seen)
    End Sub

    ' FrmStoreProducts: the total stock box adds the shown rows' counts with their fractions.
    <Fact>
    Public Sub StoreProducts_TotalCountKeepsFractions()
        Dim Total As String = ""
        OperationTests.OpenFromMenu(Of CYVOVO.FrmStoreProducts)("FrmStoreProducts",
            Sub(F)
                Dim T As New DataTable
                T.Columns.Add("Count", GetType(Double)) : T.Columns.Add("IdWp", GetType(Long))
                T.Columns.Add("IdVariable", GetType(Long)) : T.Columns.Add("IdWpV", GetType(Long))
                T.Rows.Add(1.25, 0L, 0L, 0L) : T.Rows.Add(2.25, 5L, 0L, 0L)
                F.DGV.DataSource = T
                Modal.Run(Sub() Modal.Invoke(F, "GetGridResult"))
                Total = F.TxtSumCountProduct.Text
            End Sub, "admin")
        Assert.Equal((3.5).ToString(), Total)
    End Sub

    ' FrmStoreAttributeList: a search holding a percent sign, as in "2% چربی", filters the list to
    ' the values that contain it instead of failing on the filter.
    <Fact>
    Public Sub StoreAttributeList_SearchWithPercentSignFilters()
        Dim Seen As New List(Of String), Shown As Integer = -1
        Using F As New CYVOVO.FrmStoreAttributeList
            Dim Dt As DataTable = Field(F, "Dt").GetValue(F)
            Dt.Columns.Add("AttributeName") : Dt.Columns.Add("ValueName")
            Dt.Rows.Add("شیر", "2% چربی") : Dt.Rows.Add("شیر", "پرچرب")
            Seen = Modal.Run(Sub() F.TxtVriableName.Text = "2% چربی")
            Shown = Dt.DefaultView.Count
        End Using
        Assert.Empty(Seen)
        Assert.Equal(1, Shown)
    End Sub

    ' FrmShowItemWithoutRefrence: a list that cannot be read says so in the error box, and a click on
    ' the header of the coding-button column (the current cell being a row's button) opens no
    ' definition form.
    <Fact>
    Public Sub ShowItemWithoutRefrence_LoadErrorAndHeaderClick()
        Dim Opened As New List(Of String)
        Dim Seen = OperationTests.OpenFromMenu(Of CYVOVO.FrmShowItemWithoutRefrence)("FrmShowItemWithoutRefrence",
            Sub(F)
                F.DGVList.DataSource = PickerTests.Table("Id Placename nam Ord BtnText", {5, "تعاریف / طرف حساب", "علی", 0, "اختصاص کدینگ"})
                F.DGVList.CurrentCell = F.DGVList("Cln_BtnSaverefrence", 0)
                Opened = Modal.Run(Sub() Modal.Invoke(F, "DGVList_CellClick", F.DGVList, New DataGridViewCellEventArgs(F.DGVList.Columns("Cln_BtnSaverefrence").Index, -1)))
            End Sub)
        Assert.Contains(Seen, Function(S) S.StartsWith("MessageBoxForm:خطا:") AndAlso S.Contains("GetPrimDefineWithoutRefrence"))
        Assert.Empty(Opened)
    End Sub

    ' FrmShowPicture with no image found: "بهینه سازی" answers with its message rather than failing.
    <Fact>
    Public Sub ShowPicture_OptimiseWithoutImage()
        Dim Failed As Exception = Nothing
        Using F As New CYVOVO.FrmShowPicture
            Dim Seen = Modal.Run(Sub() Failed = Record.Exception(Sub() Modal.Invoke(F, "BtnOptima_Click", F.BtnOptima, EventArgs.Empty)))
            Assert.Null(Failed)
            Assert.Equal({"MessageBoxForm:کاربر گرامی:تصویر مورد نظر بهینه است و امکان بهینه سازی مجدد وجود ندارد"}, Seen)
        End Using
    End Sub

    ' FrmStoreProductSync: when the shop has confirmed a batch but writing that back to the local
    ' tables fails (no server here), each write step shows the error box naming itself and tells
    ' its caller it failed, instead of dropping the error.
    <Fact>
    Public Sub StoreProductSync_FailedLocalWritesAreReported()
        Dim Seen As New List(Of String), Results As New List(Of Object)
        Using F As New CYVOVO.FrmStoreProductSync
            Dim Category = New CYVOVO.BOL.StoreObjectProperties.CategoryBatch With {
                .create = New List(Of CYVOVO.BOL.StoreObjectProperties.CategoryBatchCreate) From {New CYVOVO.BOL.StoreObjectProperties.CategoryBatchCreate With {.id = 5}},
                .update = New List(Of CYVOVO.BOL.StoreObjectProperties.CategoryBatchUpdate) From {New CYVOVO.BOL.StoreObjectProperties.CategoryBatchUpdate With {.id = 5}},
                .delete = New List(Of CYVOVO.BOL.StoreObjectProperties.CategoryBatchCreate) From {New CYVOVO.BOL.StoreObjectProperties.CategoryBatchCreate With {.id = 5}}}
            Dim ProductCategory = New CYVOVO.BOL.StoreObjectProperties.ProductBatchProductCategoryR With {
                .update = New List(Of CYVOVO.BOL.StoreObjectProperties.ProductBatchUpdateProductCtagoryR) From {New CYVOVO.BOL.StoreObjectProperties.ProductBatchUpdateProductCtagoryR With {.id = 5}}}
            Dim Atr = New List(Of CYVOVO.BOL.StoreObjectProperties.ProductAttributeProperties) From {New CYVOVO.BOL.StoreObjectProperties.ProductAttributeProperties With {.id = 5}}
            Dim Term = New List(Of CYVOVO.BOL.StoreObjectProperties.ProductAttributeTermProperties) From {New CYVOVO.BOL.StoreObjectProperties.ProductAttributeTermProperties With {.id = 5}}
            Dim AtrDeleted = New CYVOVO.BOL.StoreObjectProperties.ProductAttributePropertiesBatchResult With {
                .delete = New List(Of CYVOVO.BOL.StoreObjectProperties.ProductBatchDelete) From {New CYVOVO.BOL.StoreObjectProperties.ProductBatchDelete With {.id = 5}}}
            Dim TagUpdated = New CYVOVO.BOL.StoreObjectProperties.ProductTagPropertiesBatchResult With {
                .update = New List(Of CYVOVO.BOL.StoreObjectProperties.ProductTagPropertiesUpdate) From {New CYVOVO.BOL.StoreObjectProperties.ProductTagPropertiesUpdate With {.id = 5}}}
            Seen = Modal.Run(
                Sub()
                    Results.Add(Modal.Invoke(F, "InsertLocalBatchProductCategory", ProductCategory, ProductCategory))
                    Results.Add(Modal.Invoke(F, "InsertLocalCategoryBatch", Category, Category))
                    Results.Add(Modal.Invoke(F, "DeleteLocalCategoryBatch", Category))
                    Results.Add(Modal.Invoke(F, "UpdateLocalCategoryBatch", Category))
                    Results.Add(Modal.Invoke(F, "InsertLocalAtr", Atr, Atr))
                    Results.Add(Modal.Invoke(F, "InsertLocalAtr_term", Term, Term))
                    Results.Add(Modal.Invoke(F, "DeleteLocalAtr", New CYVOVO.BOL.StoreObjectProperties.ProductAttributePropertiesBatch, AtrDeleted))
                    Results.Add(Modal.Invoke(F, "InsertLocalTag", New CYVOVO.BOL.StoreObjectProperties.ProductTagPropertiesBatch, TagUpdated))
                End Sub)
        End Using
        Assert.Equal({"InsertLocalBatchProductCategory", "InsertLocalCategoryBatch", "DeleteLocalCategoryBatch", "UpdateLocalCategoryBatch",
                      "InsertLocalAtr", "InsertLocalAtr_term", "DeleteLocalAtr", "InsertLocalTag"},
                     Modal.ErrorMethods(Seen))
        Assert.Equal(Enumerable.Repeat(False, 8), Results.Select(Function(R) CBool(R.Result)))
    End Sub

    ' SetStartIdFactorFrom ("شماره شروع فاکتور از"): every start number is lowered by one for the
    ' reseed, so the next invoice takes the number typed ("5" reseeds at 4, "1" at 0).
    <Fact>
    Public Sub SetStartIdFactorFrom_ReseedsOneBelowEachStart()
        Dim Values As String = ""
        OperationTests.OpenFromMenu(Of CYVOVO.SetStartIdFactorFrom)("SetStartIdFactorFrom",
            Sub(F)
                F.TxtSell.Text = "5" : F.TxtBackSell.Text = "1" : F.TxtBuy.Text = "12" : F.TxtBackBuy.Text = ""
                Modal.Run(Sub() F.BtnSave.PerformClick())
                Values = String.Join("|", F.TxtSell.Text, F.TxtBackSell.Text, F.TxtBuy.Text, F.TxtBackBuy.Text)
            End Sub, "admin")
        Assert.Equal("4|0|11|0", Values)
    End Sub

    ' FrmSabadRDiscount for a user with no rights: after the refusal the form closes at once, so no
    ' step of its Load (the group update of the discount rows, the lists) runs and fails.
    <Fact>
    Public Sub SabadRDiscount_NoRightsRunsNoLoadStep()
        Dim Seen = OperationTests.OpenFromMenu(Of CYVOVO.FrmSabadRDiscount)("FrmSabadRDiscount", Sub(F)
                                                                                              End Sub)
        Assert.Contains("MessageBoxForm:هشدار:حق دسترسی برای شما تعیین نشده است", Seen)
        Assert.DoesNotContain(Seen, Function(S) S.Contains("FrmSabadRDiscount"))
    End Sub

    ' FrmSetRefrence: the one ticked category fails (no server); that is said, and the run is not
    ' reported as done.
    <Fact>
    Public Sub SetRefrence_FailedCategoryIsNotReportedDone()
        Dim Seen As New List(Of String)
        OperationTests.OpenFromMenu(Of CYVOVO.FrmSetRefrence)("FrmSetRefrence",
            Sub(F)
                For Each C In {F.Chk_Seller, F.Chk_both, F.Chk_Other, F.Chk_MainGroup, F.Chk_GetChk, F.Chk_PayCk, F.Chk_Box, F.Chk_Bank}
                    C.Checked = False
                Next
                F.Chk_Buyer.Checked = True
                Seen = Modal.Run(Sub() F.BtnSave.PerformClick())
            End Sub)
        Assert.Equal({"MessageBoxForm:ناموفق:عملیات با خطا مواجه گردید"}, Seen)
    End Sub

    ' FrmReportVisitPeople: a double click on the header while the filter leaves the grid empty
    ' does nothing.
    <Fact>
    Public Sub ReportVisitPeople_DoubleClickOnEmptyGridDoesNothing()
        Using F As New CYVOVO.FrmReportVisitPeople
            Assert.Null(Record.Exception(Sub() Modal.Invoke(F, "DGV_CellDoubleClick", F.DGV, New DataGridViewCellEventArgs(0, -1))))
        End Using
    End Sub

    ' FrmSabadRVisitor: a basket row without a description still becomes the row the edit writes.
    <Fact>
    Public Sub SabadRVisitor_RowWithoutDescriptionIsTheEditedRow()
        Dim Ids As String
        Using F As New CYVOVO.FrmSabadRVisitor
            F.DGV.AutoGenerateColumns = False
            Dim T = PickerTests.Table("Id IdSabad IdVisitor Description IdUser NameVisitor NameSabad", {1, 12, 5, "نقد", 2, "رضا", "لبنیات"}, {2, 15, 6, DBNull.Value, 2, "حسن", "نوشیدنی"})
            F.DGV.DataSource = T.DefaultView
            F.DGV.CurrentCell = F.DGV("Cln_NameSabad", 0)
            F.DGV.CurrentCell = F.DGV("Cln_NameSabad", 1)
            Dim Value = Function(N As String) CStr(Field(F, N).GetValue(F))
            Ids = String.Join("|", Value("IdSabad"), Value("IdV"), F.txtSabadName.Text, F.txtDesc.Text)
        End Using
        Assert.Equal("15|6|نوشیدنی|", Ids)
    End Sub

    ' FrmSetStartDate whose counts of undated rows cannot be read (no server): every date box is
    ' off, so Save writes no table.
    <Fact>
    Public Sub SetStartDate_UnreadCountsLeaveEveryBoxOff()
        Dim State As String = ""
        OperationTests.OpenFromMenu(Of CYVOVO.FrmSetStartDate)("FrmSetStartDate",
            Sub(F) State = String.Join("|", F.FarsiDateBox.Enabled, F.FarsiDateAmval.Enabled, F.FarsiDateBank.Enabled, F.FarsiDateSarmayeh.Enabled))
        Assert.Equal("False|False|False|False", State)
    End Sub

    ' The document-kind picker FrmTypeSanad_List, opened by typing in FrmConvertSanad's kind box: a
    ' space typed in its search box, as in "فروش امانی", is text and ticks no row.
    <Fact>
    Public Sub TypeSanadList_SpaceInSearchTicksNoRow()
        Dim Before As String = Nothing, After As String = Nothing, Failure As String = ""
        OperationTests.OpenFromMenu(Of CYVOVO.FrmConvertSanad)("FrmConvertSanad",
            Sub(F)
                F.ChkSanad.Checked = True
                Modal.Run(Sub() Modal.Invoke(F, "txtTypeSanad_KeyPress", F.txtTypeSanad, New KeyPressEventArgs("ف"c)),
                    Sub(W)
                        Dim L = TryCast(W, CYVOVO.FrmTypeSanad_List)
                        If L Is Nothing Then Exit Sub
                        Dim Ticks = Function() String.Join("|", L.DGV.Rows.Cast(Of DataGridViewRow).Select(Function(R) CStr(R.Cells("Cln_Select").Value)))
                        L.TxtSearch.Text = "فروش"
                        Before = Ticks()
                        Try
                            Modal.Invoke(L, "TxtSearch_KeyDown", L.TxtSearch, New KeyEventArgs(Keys.Space))
                        Catch ex As Exception
                            Failure = ex.InnerException.GetType().Name
                        End Try
                        After = Ticks()
                    End Sub)
            End Sub)
        Assert.Equal("", Failure)
        Assert.NotNull(Before)
        Assert.Equal(Before, After)
    End Sub

    ' Frm_User_Access3_New whose permission tree could not be read (no server, so no node is
    ' selected): a key released in the empty tree does nothing instead of throwing.
    <Fact>
    Public Sub UserAccess3New_KeyInEmptyTreeDoesNotThrow()
        Dim Failure As String = Nothing
        OperationTests.OpenFromMenu(Of CYVOVO.Frm_User_Access3_New)("Frm_User_Access3_New",
            Sub(F)
                Failure = ""
                Try
                    Modal.Invoke(F, "TV_KeyUp", F.TV, New KeyEventArgs(Keys.Down))
                    Modal.Invoke(F, "TV_KeyUp", F.TV, New KeyEventArgs(Keys.Space))
                Catch ex As Exception
                    Failure = ex.InnerException.GetType().Name
                End Try
            End Sub, "admin")
        Assert.Equal("", Failure)
    End Sub

    ' Frm_DefineSpecialKalaDisc: a new special discount the server does not take (none here) is
    ' reported in the error box instead of passing for saved.
    <Fact>
    Public Sub DefineSpecialKalaDisc_FailedSaveIsReported()
        Dim Seen As New List(Of String)
        OperationTests.OpenFromMenu(Of CYVOVO.Frm_DefineSpecialKalaDisc)("Frm_DefineSpecialKalaDisc",
            Sub(F)
                F.Btn_New.PerformClick()
                Seen = Modal.Run(Sub() F.Btn_Save.PerformClick())
            End Sub)
        Assert.Equal({"MessageBoxForm:خطا"}, Seen.Select(Function(S) String.Join(":", S.Split(":"c).Take(2))))
    End Sub

    ' FrmWebSetting without a company profile (none can be read here): once the profile dialog is
    ' closed without one, the form closes and no later step of its Load runs and fails.
    <Fact>
    Public Sub WebSetting_NoCompanyProfileRunsNoLoadStep()
        Dim Seen = OperationTests.OpenFromMenu(Of CYVOVO.FrmWebSetting)("FrmWebSetting", Sub(F)
                                                                                       End Sub, "admin")
        Assert.Contains(Seen, Function(S) S.StartsWith("FrmCompanyProfile:"))
        Assert.Equal({"ExistsRowInCompanyProfile", "FrmCompanyProfile_Load", "ExistsRowInCompanyProfile"},
                     Modal.ErrorMethods(Seen))
    End Sub

    ' Frm_NoSell_Reason: a change of state the server does not take (none here) is reported in the
    ' error box after the question, not dropped.
    <Fact>
    Public Sub NoSellReason_FailedChangeStateIsReported()
        Dim Seen As New List(Of String)
        Using F As New CYVOVO.Frm_NoSell_Reason
            Dim T As New DataTable
            T.Columns.Add("reason") : T.Columns.Add("Id", GetType(Long)) : T.Columns.Add("Active", GetType(Boolean))
            T.Rows.Add("بسته بودن", 2L, True)
            F.DGV_NoSell_Reason.DataSource = T
            F.DGV_NoSell_Reason.CurrentCell = F.DGV_NoSell_Reason("Cln_Reason", 0)
            Seen = Modal.Run(Sub() Modal.Invoke(F, "Btn_Delete_Click", F.Btn_ChangeState, EventArgs.Empty),
                             Sub(W) If W.Text = "سئوال" Then W.DialogResult = DialogResult.Yes)
        End Using
        Assert.Equal({"MessageBoxForm:سئوال", "MessageBoxForm:خطا"}, Seen.Select(Function(S) String.Join(":", S.Split(":"c).Take(2))))
    End Sub

    ' Frm_NoSell_Reason: Save (or F5) with a row selected but neither New nor Edit pressed does
    ' nothing: no insert of that row's name is tried, so no error box from a failed server call.
    <Fact>
    Public Sub NoSellReason_SaveWithoutNewOrEditWritesNothing()
        Dim Seen As New List(Of String)
        Using F As New CYVOVO.Frm_NoSell_Reason
            Dim T As New DataTable
            T.Columns.Add("reason") : T.Columns.Add("Id", GetType(Long)) : T.Columns.Add("Active", GetType(Boolean))
            T.Rows.Add("بسته بودن", 2L, True)
            F.DGV_NoSell_Reason.DataSource = T
            F.TxtBox_NosellReasonName.Text = "بسته بودن" : F.TxtBox_NosellId.Text = "2"
            Seen = Modal.Run(Sub() Modal.Invoke(F, "Btn_Save_Click", F.Btn_Save, EventArgs.Empty))
        End Using
        Assert.Empty(Seen)
    End Sub

    ' FrmStoreAddVariable: a key in the goods grid opens the goods list only, even with an attribute
    ' row current in the attribute grid; the attribute list opens on that grid's keys.
    <Fact>
    Public Sub StoreAddVariable_KeyInGoodsGridOpensOnlyGoodsList()
        Dim Seen As New List(Of String)
        Using F As New CYVOVO.FrmStoreAddVariable
            Modal.Invoke(F, "FrmStoreAddVariable_Load", F, EventArgs.Empty)
            F.DGV1.Rows.Add("7", "میز")
            CType(Modal.Field(F, "DtAttribute").GetValue(F), DataTable).Rows.Add("رنگ - قرمز", "3", "7")
            F.DGV1.CurrentCell = F.DGV1("ClnNameKala", 0) : F.DGV2.CurrentCell = F.DGV2(0, 0)
            Seen = Modal.Run(Sub() Modal.Invoke(F.DGV1, "OnKeyPress", New KeyPressEventArgs("a"c)))
        End Using
        Assert.Equal({"Kala_List"}, Seen.Where(Function(S) Not S.StartsWith("MessageBoxForm:خطا")).Select(Function(S) S.Split(":"c)(0)))
    End Sub

    ' Frm_Mobile_setting_IMEI: when the invoices that carry the old identifier cannot be counted
    ' (no server), the failure goes on to Save's error path instead of counting as no invoices.
    <Fact>
    Public Sub MobileSettingImei_UncountedInvoicesAreNotNone()
        Using F As New CYVOVO.Frm_Mobile_setting_IMEI
            Assert.Throws(Of Reflection.TargetInvocationException)(Sub() Modal.Invoke(F, "GetFactorcount", "358240051111110"))
        End Using
    End Sub

    ' Kardex_Kala_Exp ("کاردکس کالا  تاریخ انقضا"): closing the serial list without a pick empties
    ' the serial box and keeps the chosen batch; unticking the batch unticks the serial box too.
    <Fact>
    Public Sub KardexKalaExp_SerialListCancelKeepsBatchAndBatchOffUnticksSerial()
        Dim State As New List(Of String), Seen As New List(Of String)
        OperationTests.OpenFromMenu(Of CYVOVO.Kardex_Kala_Exp)("Kardex_Kala_Exp",
            Sub(K)
                K.TxtName.Text = "شربت" : K.TxtIdName.Text = "21"
                K.ChkPart.Checked = True
                K.TxtPart.Text = "B-100" : K.TxtIdPart.Text = "B-100"
                K.ChksecondaryBatch.Checked = True
                Seen = Modal.Run(Sub() Modal.Invoke(K, "TxtBoxSecondaryBatch_KeyPress", K.TxtBoxSecondaryBatch, New KeyPressEventArgs("1"c)))
                State.Add(String.Join("|", K.TxtPart.Text, K.TxtIdPart.Text, K.TxtBoxSecondaryBatch.Text))
                K.ChkPart.Checked = False
                State.Add(K.ChksecondaryBatch.Checked.ToString)
            End Sub)
        Assert.Contains(Seen, Function(S) S.StartsWith("FrmSecondaryBatchlist:"))
        Assert.Equal({"B-100|B-100|", "False"}, State)
    End Sub

    ' PersonnelRGroup, opened by FrmDefineSalaryParameter's new group-and-personnel button: Enter
    ' after a search saves the ticked items the search hides too (the save replaces all of the
    ' person's items), and when that save fails (no server) the form stays open after its error box.
    <Fact>
    Public Sub PersonnelRGroup_EnterAfterSearchKeepsHiddenTicksAndFailedSaveStaysOpen()
        Dim Ids As String = "", Open As Boolean, Saved As New List(Of String), Failure As String = ""
        Using F As New CYVOVO.FrmDefineSalaryParameter
            Modal.Run(Sub() Modal.Invoke(F, "BtnNewGRP_Click", F.BtnNewGRP, EventArgs.Empty),
                Sub(W)
                    Dim P = TryCast(W, CYVOVO.PersonnelRGroup)
                    If P Is Nothing Then Exit Sub
                    Try
                        Dim T As New DataTable
                        T.Columns.Add("ParameterId", GetType(Long)) : T.Columns.Add("ParameterName") : T.Columns.Add("DefaultMon", GetType(Double))
                        T.Columns.Add("Selected", GetType(Integer)) : T.Columns.Add("Selected1", GetType(Integer))
                        T.Rows.Add(1L, "حق مسکن", 100.0, 1, 1) : T.Rows.Add(2L, "حق اولاد", 200.0, 0, 0) : T.Rows.Add(3L, "پاداش", 300.0, 1, 1)
                        Field(P, "dv").SetValue(P, T.DefaultView)
                        P.DGV.DataSource = T.DefaultView
                        P.TxtSearch.Text = "حق"
                        Saved = Modal.Run(Sub() Modal.Invoke(P, "TxtSearch_KeyDown", P.TxtSearch, New KeyEventArgs(Keys.Enter)))
                        Ids = String.Join("|", CYVOVO.AllSelectKala.Select(Function(K) CLng(K.IdKala)).OrderBy(Function(I) I))
                        Open = P.Visible
                    Catch ex As Exception
                        Failure = If(ex.InnerException, ex).Message
                    End Try
                End Sub)
        End Using
        Assert.Equal("", Failure)
        Assert.Equal("1|2|3", Ids)
        Assert.Equal({"MessageBoxForm:خطا"}, Saved.Select(Function(S) String.Join(":", S.Split(":"c).Take(2))))
        Assert.True(Open)
    End Sub

    ' Role_Access opened by the admin from the menu with no server: the failed load of the roles
    ' is reported and the form is enabled again, not left disabled without a word.
    <Fact>
    Public Sub RoleAccess_FailedLoadIsReported()
        Dim Seen As New List(Of String), Enabled As Boolean, Before As String = CYVOVO.NamUser
        CYVOVO.NamUser = "admin"
        Try
            Using M As New CYVOVO.FrmMain
                Seen = Modal.Run(Sub() M.MenuEntries().First(Function(I) I.Name = "Role_Access").PerformClick(),
                                 Sub(W) If TypeOf W Is CYVOVO.Role_Access Then Enabled = W.Enabled)
            End Using
        Finally
            CYVOVO.NamUser = Before
        End Try
        Assert.Contains(Seen, Function(S) S.StartsWith("MessageBoxForm:خطا:") AndAlso S.EndsWith("متد: GetAccess"))
        Assert.True(Enabled)
    End Sub

    ' Role_Access (expiry dates on): the first flag of F156 is the stock group Mojody_exp, read onto
    ' that node and saved from it, not from the kardex group Kardex_exp.
    <Fact>
    Public Sub RoleAccess_MojodyGroupFlagOfF156()
        Dim Version As String = CYVOVO.Value_Version, Exp As Integer = CYVOVO.ExpState
        CYVOVO.Value_Version = "6" : CYVOVO.ExpState = 1
        Try
            Using F As New CYVOVO.Role_Access
                Dim T As New DataTable
                T.Columns.Add("Id") : T.Columns.Add("Nam") : T.Columns.Add("F156")
                Modal.Invoke(F, "CreateTree", T.Rows.Add("2", "انبار", "10000"))
                Dim Anbar As TreeNode = F.TV.Nodes(0).Nodes("ANBARREPORT")
                Assert.Equal({False, True}, {Anbar.Nodes("Kardex_exp").Checked, Anbar.Nodes("Mojody_exp").Checked})
                Assert.Equal("10000", Modal.Invoke(F, "GetString", "F156", 0))
            End Using
        Finally
            CYVOVO.Value_Version = Version : CYVOVO.ExpState = Exp
        End Try
    End Sub

    ' FrmNewFormulProduction with repeated goods merged, in either grid: a row whose goods code came
    ' back as DBNull counts as no goods, and picking goods already on a later row adds to that row.
    <Fact>
    Public Sub NewFormulProduction_RepeatPickPassesARowWithANullCode()
        Dim Counts As New List(Of String)
        For Each G In {"2", ""}
            OperationTests.OpenFromMenu(Of CYVOVO.FrmNewFormulProduction)("FrmNewFormulProduction",
                Sub(F)
                    Dim Grid As DataGridView = If(G = "", F.DGV1, F.DGV2)
                    Field(F, "KalDup").SetValue(F, True)
                    Field(F, "BarcodeStat").SetValue(F, False)
                    Grid.Rows.Add(2)
                    Grid("Cln_Code" & G, 0).Value = DBNull.Value
                    Grid("cln_name" & G, 1).Value = "چای" : Grid("Cln_Code" & G, 1).Value = 12L
                    Grid("cln_count" & G, 1).Value = "1" : Grid("Cln_AllJoz" & G, 1).Value = "1" : Grid("Cln_Fe" & G, 1).Value = "0"
                    Grid.CurrentCell = Grid("cln_name" & G, Grid.RowCount - 1)
                    Dim Failure = Record.Exception(Sub() Modal.Run(Sub() Modal.Invoke(F, "txt_dgv" & G & "_KeyPress", If(G = "", F.txt_dgv, F.txt_dgv2), New KeyPressEventArgs("a"c)),
                        Sub(W)
                            Dim L As CYVOVO.Kala_List = TryCast(W, CYVOVO.Kala_List)
                            If L Is Nothing Then Exit Sub
                            Dim Dt = PickerTests.Table("Id IdManual Nam IdCodeOne IdCodeTwo NamOne NamTwo DK DK_KOL DK_JOZ Vahed Cashing Sel",
                                                       {12L, "C12", "چای", 1, 2, "خوراکی", "نوشیدنی", False, 0, 0, "بسته", 0, False})
                            Field(L, "Dt").SetValue(L, Dt)
                            L.DGV.DataSource = Dt.DefaultView
                            L.DGV.CurrentCell = L.DGV("Cln_Nam", 0)
                            L.BtnOk.PerformClick()
                        End Sub))
                    Counts.Add(If(Failure Is Nothing, Convert.ToString(Grid("cln_count" & G, 1).Value), If(Failure.InnerException, Failure).Message))
                End Sub)
        Next
        Assert.Equal({"2", "2"}, Counts)
    End Sub

    ' FrmNewFormulProduction, a new formula: Delete on the product grid's last row, which cannot be
    ' removed, blanks its cells.
    <Fact>
    Public Sub NewFormulProduction_DeleteBlanksTheLastProductRow()
        Dim Cells As String = ""
        OperationTests.OpenFromMenu(Of CYVOVO.FrmNewFormulProduction)("FrmNewFormulProduction",
            Sub(F)
                F.DGV2.Rows.Add()
                F.DGV2("cln_name2", 0).Value = "نان" : F.DGV2("cln_count2", 0).Value = "2" : F.DGV2("Cln_Code2", 0).Value = "12"
                F.DGV2.CurrentCell = F.DGV2("cln_name2", 0)
                Modal.Run(Sub() Modal.Invoke(F, "DGV2_KeyDown", F.DGV2, New KeyEventArgs(Keys.Delete)))
                Cells = String.Join("|", F.DGV2.RowCount, F.DGV2("cln_name2", 0).Value, F.DGV2("cln_count2", 0).Value, F.DGV2("Cln_Code2", 0).Value)
            End Sub)
        Assert.Equal("1|||", Cells)
    End Sub

    ' FrmNewFormulProduction, a saved formula: deleting a product row other than the current one
    ' checks the stock of the row being deleted, and the refusal names that row.
    <Fact>
    Public Sub NewFormulProduction_DeleteChecksTheDeletedProductRow()
        Dim Seen As New List(Of String)
        OperationTests.OpenFromMenu(Of CYVOVO.FrmNewFormulProduction)("FrmNewFormulProduction",
            Sub(F)
                F.TxtSanad.Text = "5"
                F.DGV2.Rows.Add(2)
                For R = 0 To 1
                    F.DGV2("Cln_Code2", R).Value = 12 + R : F.DGV2("Cln_OldKol2", R).Value = 2 : F.DGV2("Cln_OldJoz2", R).Value = 0 : F.DGV2("Cln_OldTwoAnbar2", R).Value = 3
                Next
                F.DGV2.CurrentCell = F.DGV2("cln_name2", 1)
                Seen = Modal.Run(Sub() Modal.Invoke(F, "DGV2_UserDeletingRow", F.DGV2, New DataGridViewRowCancelEventArgs(F.DGV2.Rows(0))))
            End Sub)
        Assert.Contains("MessageBoxForm:هشدار:کالای ردیف 1 بیشتر از موجودی انبار است", Seen)
    End Sub
End Class
