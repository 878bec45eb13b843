' Small breaks found by use, each through its form as the menu opens it: a cancel button, a goods
' update refused without goods, and the warehouse transfer's multi-pick of stock rows.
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
End Class
