' Small breaks found by use and by review, each through its form as the menu or its opener
' reaches it: cancel buttons, refusals, failed saves and loads that must be reported, and the
' grid merges, filters and keys that threw or gave a wrong value.
Public Class SmallBreakTests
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
                     Seen.Where(Function(S) S.StartsWith("MessageBoxForm:خطا:")).Select(Function(S) S.Substring(S.LastIndexOf("متد: ") + 5)))
    End Sub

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
                        Dim Dt As New DataTable
                        For Each C As String In "Id IdManual Nam IdCodeOne IdCodeTwo NamOne NamTwo Vahed DK DK_KOL DK_JOZ IdAnbar NamAnbar KolCount JozCount Batch ShamsiExp MiladiExp Sel".Split(" "c)
                            Dt.Columns.Add(C, If(C = "Sel" Or C = "DK", GetType(Boolean), GetType(Object)))
                        Next
                        Dt.Rows.Add(12, "C12", "چای", 1, 2, "خوراکی", "نوشیدنی", "بسته", True, 10, 100, 2, "مرکزی", 3, 30, "", "", "", True)
                        Dt.Rows.Add(13, "C13", "قند", 1, 3, "خوراکی", "شیرینی", "کیسه", False, 0, 0, 2, "مرکزی", 5, 0, "", "", "", False)
                        Dt.Rows.Add(14, "C14", "برنج", 1, 4, "خوراکی", "غلات", "کیسه", False, 0, 0, 2, "مرکزی", 7, 0, "", "", "", True)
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
        Const Flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        OperationTests.OpenFromMenu(Of CYVOVO.FrmNewAnbar2AnbarTow)("FrmNewAnbar2AnbarTow",
            Sub(F)
                F.GetType().GetField("KalDup", Flags).SetValue(F, True)
                F.GetType().GetField("BarcodeStat", Flags).SetValue(F, False)
                F.DGV1.Rows.Add()
                F.DGV1("cln_name", 0).Value = "چای" : F.DGV1("Cln_Code", 0).Value = 12L
                F.DGV1("cln_count", 0).Value = "1/5" : F.DGV1("Cln_AllJoz", 0).Value = "1/5" : F.DGV1("Cln_Fe", 0).Value = "0"
                F.DGV1.CurrentCell = F.DGV1("cln_name", F.DGV1.RowCount - 1)
                Try
                    Modal.Run(Sub() Modal.Invoke(F, "txt_dgv_KeyPress", F.txt_dgv, New KeyPressEventArgs("a"c)),
                        Sub(W)
                            Dim L As CYVOVO.Kala_Anbar_List_M = TryCast(W, CYVOVO.Kala_Anbar_List_M)
                            If L Is Nothing Then Exit Sub
                            Dim Dt As New DataTable
                            For Each C As String In "Id IdManual Nam IdCodeOne IdCodeTwo NamOne NamTwo Vahed DK DK_KOL DK_JOZ IdAnbar NamAnbar KolCount JozCount Batch ShamsiExp MiladiExp Sel".Split(" "c)
                                Dt.Columns.Add(C, If(C = "Sel" Or C = "DK", GetType(Boolean), GetType(Object)))
                            Next
                            Dt.Rows.Add(12L, "C12", "چای", 1, 2, "خوراکی", "نوشیدنی", "بسته", False, 0, 0, 2, "مرکزی", 3, 0, "", "", "", False)
                            L.GetType().GetField("Dt", Flags).SetValue(L, Dt)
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
            Dim Dt As DataTable = F.GetType().GetField("Dt", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(F)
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
            Dim Seen = Modal.Run(
                Sub()
                    Try
                        Modal.Invoke(F, "BtnOptima_Click", F.BtnOptima, EventArgs.Empty)
                    Catch ex As Exception
                        Failed = ex
                    End Try
                End Sub)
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
                     Seen.Where(Function(S) S.StartsWith("MessageBoxForm:خطا:")).Select(Function(S) S.Substring(S.LastIndexOf("متد: ") + 5).Trim()))
        Assert.Equal(Enumerable.Repeat(False, 8), Results.Select(Function(R) CBool(R.Result)))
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
        Dim Failed As Exception = Nothing
        Using F As New CYVOVO.FrmReportVisitPeople
            Try
                Modal.Invoke(F, "DGV_CellDoubleClick", F.DGV, New DataGridViewCellEventArgs(0, -1))
            Catch ex As Exception
                Failed = ex
            End Try
        End Using
        Assert.Null(Failed)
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
            Dim Field = Function(N As String) CStr(F.GetType().GetField(N, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(F))
            Ids = String.Join("|", Field("IdSabad"), Field("IdV"), F.txtSabadName.Text, F.txtDesc.Text)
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
                     Seen.Where(Function(S) S.StartsWith("MessageBoxForm:خطا:")).Select(Function(S) S.Substring(S.LastIndexOf("متد: ") + 5).Trim()))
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

    ' Frm_Mobile_setting_IMEI: when the invoices that carry the old identifier cannot be counted
    ' (no server), the failure goes on to Save's error path instead of counting as no invoices.
    <Fact>
    Public Sub MobileSettingImei_UncountedInvoicesAreNotNone()
        Dim Failed As Exception = Nothing
        Using F As New CYVOVO.Frm_Mobile_setting_IMEI
            Try
                Modal.Invoke(F, "GetFactorcount", "358240051111110")
            Catch ex As Reflection.TargetInvocationException
                Failed = ex.InnerException
            End Try
        End Using
        Assert.NotNull(Failed)
    End Sub
End Class
