' Pickers: the program's forms open a list, the user picks a row, and the caller reads the pick
' from the shared IdKala/Tmp_Namkala. There is no server, so each list is given its rows here (the
' error box of its failed query is closed) and its OK button hands the current row back.
Public Class PickerTests
    Private Shared Function Table(ByVal Columns As String, ParamArray Rows()() As Object) As DataTable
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
End Class
