' Pickers: the program's forms open a list, the user picks a row, and the caller reads the pick
' from the shared IdKala/Tmp_Namkala. There is no server, so each list is given its rows here (the
' error box of its failed query is closed) and its OK button hands the current row back.
Public Class PickerTests
    Friend Shared Function Table(ByVal Columns As String, ParamArray Rows()() As Object) As DataTable
        Dim T As New DataTable("List")
        For Each C As String In Columns.Split(" "c)
            T.Columns.Add(C)
        Next
        For Each R In Rows
            T.Rows.Add(R)
        Next
        Return T
    End Function

    ' Goods: ReportCompareSell's search opens Kala_List and selects the picked goods in its grid.
    <Fact>
    Public Sub KalaList_PickIsFoundInReportCompareSell()
        Using F As New CYVOVO.ReportCompareSell
            F.DGV.Rows.Add("قند", 11, True)
            F.DGV.Rows.Add("چای", 12, True)
            F.DGV.Rows.Add("برنج", 13, True)
            Dim Seen = Modal.Run(Sub() Modal.Invoke(F, "BtnSearch_Click", F.BtnSearch, EventArgs.Empty),
                Sub(W)
                    Dim L As CYVOVO.Kala_List = TryCast(W, CYVOVO.Kala_List)
                    If L Is Nothing Then Exit Sub
                    Dim Dt = Table("Id IdManual Nam IdCodeOne IdCodeTwo NamOne NamTwo DK DK_KOL DK_JOZ Vahed Cashing Sel",
                                   {12, "C12", "چای", 1, 2, "خوراکی", "نوشیدنی", False, 0, 0, "بسته", 0, False},
                                   {13, "C13", "برنج", 1, 3, "خوراکی", "غلات", False, 0, 0, "کیسه", 0, False})
                    L.GetType().GetField("Dt", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(L, Dt)
                    L.DGV.DataSource = Dt.DefaultView
                    L.DGV.CurrentCell = L.DGV("Cln_Nam", 1)
                    L.BtnOk.PerformClick()
                End Sub)
            Assert.Contains(Seen, Function(S) S.StartsWith("Kala_List:"))
            Assert.Equal({13L, "برنج"}, {CYVOVO.IdKala, CObj(CYVOVO.Tmp_Namkala)})
            Assert.Equal({"برنج"}, F.DGV.SelectedCells.Cast(Of DataGridViewCell).Select(Function(C) CStr(C.Value)))
        End Using
    End Sub

    ' Customers: FrmReportVisitPeople's customer box opens People_List with the typed key and
    ' shows the picked customer's name and id.
    <Fact>
    Public Sub PeopleList_PickFillsFrmReportVisitPeople()
        Using F As New CYVOVO.FrmReportVisitPeople
            Dim E As New KeyPressEventArgs("ع"c)
            Dim Seen = Modal.Run(Sub() Modal.Invoke(F, "Txtname_KeyPress", F.Txtname, E),
                Sub(W)
                    Dim L As CYVOVO.People_List = TryCast(W, CYVOVO.People_List)
                    If L Is Nothing Then Exit Sub
                    Assert.Equal("ع", L.TxtSearch.Text)
                    L.DGV.DataSource = Table("Id Nam refrence Tell1 Tell2 Address GroupName", {7, "علی", "", "0912", "", "تهران", "عمده"}, {8, "عباس", "", "0913", "", "قم", "خرده"}).DefaultView
                    L.DGV.CurrentCell = L.DGV("Cln_Nam", 1)
                    L.BtnOk.PerformClick()
                End Sub)
            Assert.Contains(Seen, Function(S) S.StartsWith("People_List:"))
            Assert.True(E.Handled)
            Assert.Equal({"عباس", "8", "0913", "قم"}, {F.Txtname.Text, F.TxtIdname.Text, CYVOVO.TmpTell1, CYVOVO.TmpAddress})
        End Using
    End Sub

    ' Ledger accounts: FrmSetRefrence's buyer box opens Moein_List with the typed key and shows the
    ' picked account's reference, name, group, kol and moein.
    <Fact>
    Public Sub MoeinList_PickFillsFrmSetRefrence()
        Using F As New CYVOVO.FrmSetRefrence
            Dim Seen = Modal.Run(Sub() Modal.Invoke(F, "TxtBuyer_KeyPress", F.TxtBuyer, New KeyPressEventArgs("ب"c)),
                Sub(W)
                    Dim L As CYVOVO.Moein_List = TryCast(W, CYVOVO.Moein_List)
                    If L Is Nothing Then Exit Sub
                    Assert.Equal("ب", L.TxtSearch.Text)
                    L.DGV.DataSource = Table("refrence Nam Idgroup idKol Idmoein", {10301, "بدهکاران", 1, 3, 1}, {10302, "بستانکاران", 1, 3, 2}).DefaultView
                    L.DGV.CurrentCell = L.DGV("Cln_Nam", 1)
                    L.BtnOk.PerformClick()
                End Sub)
            Assert.Contains(Seen, Function(S) S.StartsWith("Moein_List:"))
            Assert.Equal({"10302", "بستانکاران", "1", "3", "2"}, {F.TxtBuyer.Text, F.LblBuyer.Text, F.TxtGroupBuyer.Text, F.TxtKolBuyer.Text, F.TxtMoeinBuyer.Text})
        End Using
    End Sub

    ' Several picks: ReportCompareSell's user box opens User_List with ChkAll shown; the ticked users
    ' come back in AllSelectKala and are listed by name and id.
    <Fact>
    Public Sub UserList_TickedPicksFillReportCompareSell()
        Using F As New CYVOVO.ReportCompareSell
            Dim Seen = Modal.Run(Sub() Modal.Invoke(F, "TxtUser_KeyPress", F.TxtUser, New KeyPressEventArgs("م"c)),
                Sub(W)
                    Dim L As CYVOVO.User_List = TryCast(W, CYVOVO.User_List)
                    If L Is Nothing Then Exit Sub
                    Assert.True(L.ChkAll.Visible)
                    L.DGV.DataSource = Table("Id Nam", {3, "مدیر"}, {5, "مریم"}, {8, "محمد"}).DefaultView
                    L.DGV("Cln_select", 0).Value = True
                    L.DGV("Cln_select", 2).Value = True
                    L.DGV.CurrentCell = L.DGV("Cln_Nam", 1)
                    L.BtnOk.PerformClick()
                End Sub)
            Assert.Contains(Seen, Function(S) S.StartsWith("User_List:"))
            Assert.Equal({"مدیر , محمد , ", "3,8"}, {F.TxtUser.Text, F.TxtIdUser.Text})
            Assert.Empty(CYVOVO.AllSelectKala)
        End Using
    End Sub

    ' A second pick in ReportCompareSell's user box replaces the first: the ids match the names.
    <Fact>
    Public Sub UserList_SecondPickReplacesTheFirstInReportCompareSell()
        Using F As New CYVOVO.ReportCompareSell
            F.TxtUser.Text = "مدیر , محمد , " : F.TxtIdUser.Text = "3,8"
            Modal.Run(Sub() Modal.Invoke(F, "TxtUser_KeyPress", F.TxtUser, New KeyPressEventArgs("م"c)),
                Sub(W)
                    Dim L As CYVOVO.User_List = TryCast(W, CYVOVO.User_List)
                    If L Is Nothing Then Exit Sub
                    L.DGV.DataSource = Table("Id Nam", {5, "مریم"}).DefaultView
                    L.DGV("Cln_select", 0).Value = True
                    L.BtnOk.PerformClick()
                End Sub)
            Assert.Equal({"مریم , ", "5"}, {F.TxtUser.Text, F.TxtIdUser.Text})
        End Using
    End Sub

    ' Batches: FrmSodPart's batch box opens FrmBatchList for the chosen goods and shows the picked
    ' batch from IdBatchForKala and NamBatchForKala.
    <Fact>
    Public Sub BatchList_PickFillsFrmSodPart()
        Using F As New CYVOVO.FrmSodPart
            F.TxtName.Text = "شربت" : F.TxtIdName.Text = "21"
            Dim E As New KeyPressEventArgs("1"c)
            Dim Seen = Modal.Run(Sub() Modal.Invoke(F, "TextBox1_KeyPress", F.TxtPart, E),
                Sub(W)
                    Dim L As CYVOVO.FrmBatchList = TryCast(W, CYVOVO.FrmBatchList)
                    If L Is Nothing Then Exit Sub
                    Assert.Equal("21", L.TxtIdKalaBatch.Text)
                    L.DGV.DataSource = Table("Sel Batch ShamsiExp MiladiExp", {False, "B-100", "1406/01/01", "2027/03/21"}, {False, "B-200", "1406/06/01", "2027/08/23"}).DefaultView
                    L.DGV.CurrentCell = L.DGV("Cln_Batch", 1)
                    L.BtnOk.PerformClick()
                End Sub)
            Assert.Contains(Seen, Function(S) S.StartsWith("FrmBatchList:"))
            Assert.True(E.Handled)
            Assert.Equal({"B-200", "B-200", "1406/06/01"}, {F.TxtPart.Text, F.TxtIdPart.Text, CYVOVO.TmpShamsiEXP})
        End Using
    End Sub

    ' Banks: FrmFloatingCoding's section box, with "bank" chosen, opens bank_List; the pick itself
    ' fills the caller's section boxes, and the caller then filters its grid by them. The list finds
    ' its caller as the active window, which Xvfb (no window manager) never reports, so it is told here.
    <Fact>
    Public Sub BankList_PickFillsFrmFloatingCoding()
        Using F As New CYVOVO.FrmFloatingCoding
            F.CmbDefine.SelectedIndex = 2
            Dim Seen = Modal.Run(Sub() Modal.Invoke(F, "TxtNameSection_KeyPress", F.TxtNameSection, New KeyPressEventArgs("م"c)),
                Sub(W)
                    Dim L As CYVOVO.bank_List = TryCast(W, CYVOVO.bank_List)
                    If L Is Nothing Then Exit Sub
                    GetType(CYVOVO.ItemList).GetField("CallerForm", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(L, F)
                    L.DGV.DataSource = Table("Id Nam shobeh number_n refrence", {4, "ملی", "مرکزی", "111", "10101"}, {6, "ملت", "بازار", "222", "10102"}).DefaultView
                    L.DGV.CurrentCell = L.DGV("Cln_Nam", 1)
                    L.BtnOk.PerformClick()
                End Sub)
            Assert.Contains(Seen, Function(S) S.StartsWith("bank_List:"))
            Assert.Equal({"6", "ملت"}, {F.TxtIdSection.Text, F.TxtNameSection.Text})
            Dim Dv As DataView = F.GetType().GetField("dv", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(F)
            Assert.Equal("id=6  and st =2", Dv.RowFilter.Trim())
        End Using
    End Sub

    ' Insurance list: picking a person in the name cell of a filled row fills that row and adds no
    ' empty row, so the grid keeps its two people and its new-row line.
    <Fact>
    Public Sub PeopleList_PickOnAFilledBimehRowAddsNoRow()
        Dim Names As New List(Of String)
        Using F As New CYVOVO.FrmAdd_EditeBimehManagement
            F.DGV.Rows.Add(2)
            F.DGV("Cln_PersonnelName", 0).Value = "حسن" : F.DGV("Cln_PersonnelName", 1).Value = "رضا"
            F.DGV.CurrentCell = F.DGV("Cln_PersonnelName", 0)
            Modal.Run(Sub() Modal.Invoke(F, "txt_dgv_KeyPress", F.txt_dgv, New KeyPressEventArgs("ع"c)),
                Sub(W)
                    Dim L As CYVOVO.People_List = TryCast(W, CYVOVO.People_List)
                    If L Is Nothing Then Exit Sub
                    L.DGV.DataSource = Table("Id Nam refrence Tell1 Tell2 Address GroupName", {7, "علی", "", "0912", "", "تهران", "عمده"}, {8, "عباس", "", "0913", "", "قم", "خرده"}).DefaultView
                    L.DGV.CurrentCell = L.DGV("Cln_Nam", 1)
                    L.BtnOk.PerformClick()
                End Sub)
            Names.AddRange(F.DGV.Rows.Cast(Of DataGridViewRow).Select(Function(R) CStr(R.Cells("Cln_PersonnelName").Value)))
        End Using
        Assert.Equal({"عباس", "رضا", Nothing}, Names)
    End Sub

    ' People attributes: in AttributePeople_list's search box each Down moves the current row (two
    ' from the first row reach the third) and Enter hands back the row moved to.
    <Fact>
    Public Sub AttributePeopleList_DownKeysMoveTheRowEnterPicksIt()
        Using F As New CYVOVO.AttributePeople_list
            F.DGV.AutoGenerateColumns = False
            F.DGV.DataSource = Table("IdA IdV NamA NamV Manualcode", {1, 0, "رنگ", "", 1}, {2, 5, "سایز", "بزرگ", 2}, {3, 0, "جنس", "", 3}).DefaultView
            F.DGV.CurrentCell = F.DGV(0, 0)
            For Each K In {Keys.Down, Keys.Down, Keys.Return}
                Modal.Invoke(F, "TxtSearch_KeyDown", F.TxtSearch, New KeyEventArgs(K))
            Next
        End Using
        Assert.Equal({"3", "جنس"}, {CStr(CYVOVO.IdKala), CYVOVO.Tmp_Namkala})
    End Sub

    ' People attributes, several picks: rows ticked before a search are still ticked after it, as the
    ' list query gives the tick column the grid binds.
    <Fact>
    Public Sub AttributePeopleList_TicksStayThroughASearch()
        Using F As New CYVOVO.AttributePeople_list
            Dim V As DataView = Table("IdA IdV NamA NamV Manualcode Sel", {1, 0, "رنگ", "", 1, False}, {2, 5, "سایز", "بزرگ", 2, False}).DefaultView
            Modal.Field(F, "dv").SetValue(F, V)
            F.DGV.AutoGenerateColumns = False
            F.DGV.DataSource = V
            F.DGV("Cln_Select", 0).Value = True
            F.TxtSearch.Text = "سا"
            F.DGV("Cln_Select", 0).Value = True
            F.TxtSearch.Text = ""
            Assert.Equal({"True", "True"}, F.DGV.Rows.Cast(Of DataGridViewRow).Select(Function(R) CStr(R.Cells("Cln_Select").Value)))
            Modal.Run(Sub() Modal.Invoke(F, "GetAttribute"))
            Dim Sql As String = CType(Modal.Field(F, "Dta").GetValue(F), SqlClient.SqlDataAdapter).SelectCommand.CommandText
            Assert.Contains(" as " & F.Cln_Select.DataPropertyName & " ", Sql)
        End Using
    End Sub

    ' Activity sub-systems: a search text with an apostrophe, usual in names, filters the list as
    ' any other text does.
    <Fact>
    Public Sub SubSystemList_ApostropheInSearchFilters()
        Using F As New CYVOVO.FrmSubSystemList
            Dim V As New DataView(Table("Id Name MoeinRefrence MoeinName", {1, "O'Neil", 101001, "صندوق"}, {2, "Cash", 101002, "بانک"}))
            Field(F, "dv").SetValue(F, V)
            F.DGV.DataSource = V
            F.TxtSearch.Text = "O'N"
            Assert.Equal({"O'Neil"}, V.Cast(Of DataRowView).Select(Function(R) CStr(R("Name"))))
        End Using
    End Sub

    ' FrmStoreProducts' bulk action: setting the ticked rows to draft saves each of them; with no
    ' server the save fails, which is said, and the rows keep the status they have in the store
    ' table instead of showing a draft that was never saved.
    <Fact>
    Public Sub StoreProducts_BulkDraftIsSavedOrSaysSo()
        Dim Seen As New List(Of String), Shown As New List(Of String)
        OperationTests.OpenFromMenu(Of CYVOVO.FrmStoreProducts)("FrmStoreProducts",
            Sub(F)
                Dim V As DataView = Table("Id IdKala PublishStat Select", {4, 11, "نمایش", 1}, {6, 12, "نمایش", 0}).DefaultView
                Modal.Field(F, "DtvProduct").SetValue(F, V)
                F.ChkMulti.Checked = True
                F.CmbMultiAction.SelectedIndex = 0
                F.CmbMultiValue.SelectedIndex = 1
                Seen = Modal.Run(Sub() F.BtnMulti.PerformClick())
                Shown.AddRange(V.Cast(Of DataRowView).Select(Function(R) CStr(R("PublishStat"))))
            End Sub, "admin")
        Assert.Equal({"BtnMulti_Click"}, Modal.ErrorMethods(Seen))
        Assert.Equal({"نمایش", "نمایش"}, Shown)
    End Sub
End Class
