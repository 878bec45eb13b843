' The production document (FrmNewSanadTawlid, menu entry "تولید"): its product, production center
' and formula boxes pick with the program's lists, the formula's materials fill the grid for the
' count wanted, and Save refuses a document without a count and otherwise saves it.
Public Class SanadTawlidTests
    ' A formula for 2 tables (6 boards, and 40 screws sold in boxes of 100; overhead 3000, wage
    ' 1000) made 10 times: 30 boards, 200 screws (2 boxes), each priced by the program's cost
    ' routine (0 without a server), again when the production center is picked after the formula, as
    ' the boxes' order has it; the end cost is (materials + 15000 + 5000) / 10; an emptied count
    ' cell, or overhead rate box, counts 0. Save refuses an empty count; F2 straight after typing count 20 works the rows out
    ' for 20 and goes on to balancProductionAnbar, which without a server ends in its error report.
    <Fact>
    Public Sub SanadTawlid_FormulaFillsScaledRowsEndCostAndSave()
        Dim Boxes As New List(Of String), Rows As New List(Of String), Costs As New List(Of String), Saved As New List(Of String), Rows20 As New List(Of String)
        Dim Formula = PickerTests.Table("IdKala CountKol CountJoz Disc isPrimKala NamKala NamOne DK DK_KOL DK_JOZ Vahed Sarbar Dastmozd",
                            {5, 2, 0, "", False, "میز", "مبلمان", False, 0, 0, "عدد", 3000, 1000},
                            {7, 6, 0, "", True, "تخته", "چوب", False, 0, 0, "عدد", 3000, 1000},
                            {8, 0.4, 40, "پیچ 4", True, "پیچ", "یراق", True, 1, 100, "بسته", 3000, 1000})
        OperationTests.OpenFromMenu(Of CYVOVO.FrmNewSanadTawlid)("FrmNewSanadTawlid",
            Sub(F)
                Boxes = Modal.Run(
                    Sub()
                        Modal.Invoke(F, "TxtNameKala_KeyPress", F.TxtNameKala, New KeyPressEventArgs("م"c))
                        F.txtCount.Text = "10"
                        Modal.Invoke(F, "txtNameFormul_KeyPress", F.txtNameFormul, New KeyPressEventArgs("م"c))
                        Modal.Invoke(F, "FillFromFormul", Formula)
                        Modal.Invoke(F, "txtProductionCenter_KeyPress", F.txtProductionCenter, New KeyPressEventArgs("ک"c))
                    End Sub,
                    Sub(L)
                        Dim Picks As DataTable = Nothing
                        If TypeOf L Is CYVOVO.Kala_List Then Picks = PickerTests.Table("Id IdManual Nam IdCodeOne IdCodeTwo NamOne NamTwo DK DK_KOL DK_JOZ Vahed Cashing Sel", {5, "", "میز", 1, 1, "مبلمان", "میز", False, 0, 0, "عدد", 0, False})
                        If TypeOf L Is CYVOVO.Anbar_List Then Picks = PickerTests.Table("Id Nam Sel", {3, "کارگاه", False})
                        If TypeOf L Is CYVOVO.Formul_ListNew Then Picks = PickerTests.Table("Id MCode Name D_Date Sel", {4, "F4", "میز چوبی", "1405/01/01", False})
                        If Picks Is Nothing Then Exit Sub
                        Dim G = CType(L.Controls.Find("DGV", True)(0), DataGridView)
                        G.DataSource = Picks.DefaultView
                        G.CurrentCell = G.Rows(0).Cells.Cast(Of DataGridViewCell).First(Function(C) C.Visible)
                        CType(L.Controls.Find("BtnOk", True)(0), Button).PerformClick()
                    End Sub)
                For i As Integer = 0 To F.DGV1.RowCount - 1
                    Rows.Add(String.Join("|", {"cln_name", "Cln_KolCount", "Cln_JozCount", "Cln_Fe"}.Select(Function(C) CStr(F.DGV1(C, i).Value))))
                Next
                Costs.Add(String.Join("|", F.TxtNameKala.Text, F.TxtIdKala.Text, F.txtIdAnbar.Text, F.txtNameFormul.Text, F.txtIdFormul.Text, F.txtEndCost.Text))
                F.DGV1("Cln_Fe", 0).Value = 100
                Modal.Invoke(F, "CalcEndCost")
                Costs.Add(F.txtEndCost.Text)
                F.DGV1("Cln_KolCount", 0).Value = ""
                Modal.Invoke(F, "DGV1_CellEndEdit", F.DGV1, New DataGridViewCellEventArgs(F.Cln_KolCount.Index, 0))
                Costs.Add(F.DGV1("Cln_KolCount", 0).Value & "|" & F.txtEndCost.Text)
                ' Leaving the count box with the overhead box emptied (an exception here would close the program).
                F.txtSarbarRate.Text = ""
                Try
                    Modal.Run(Sub() Modal.Invoke(F, "txtCount_Leave", F.txtCount, EventArgs.Empty))
                Catch ex As Reflection.TargetInvocationException
                    Costs.Add(ex.InnerException.GetType().Name)
                End Try
                Costs.Add(F.txtSumCostSarbar.Text & "|" & F.txtEndCost.Text)
                F.txtCount.Text = ""
                Saved = Modal.Run(
                    Sub()
                        F.BtnSave.PerformClick()
                        F.txtCount.Text = "20"
                        Modal.Invoke(F, "FrmNewSanadTawlid_KeyDown", F, New KeyEventArgs(Keys.F2))
                    End Sub)
                For i As Integer = 0 To F.DGV1.RowCount - 1
                    Rows20.Add(String.Join("|", {"cln_name", "Cln_KolCount", "Cln_JozCount"}.Select(Function(C) CStr(F.DGV1(C, i).Value))))
                Next
            End Sub)
        Assert.Equal(4, Boxes.Where(Function(B) B.Contains("متد: GetCostKalaWithDiscount")).Count)
        Assert.Equal({"تخته|30|0|0", "پیچ|2|200|0"}, Rows)
        Assert.Equal({"میز|5|3|میز چوبی|4|" & FormatNumber(2000, 0), FormatNumber(2300, 0), "0|" & FormatNumber(2000, 0), "0|" & FormatNumber(500, 0)}, Costs)
        Assert.Equal("MessageBoxForm:هشدار:تعداد مورد نظر را وارد کنید", Saved(0))
        Assert.Equal({"تخته|60|0", "پیچ|4|400"}, Rows20)
        Assert.Contains("متد: SaveKala", Saved.Last())
    End Sub
End Class
