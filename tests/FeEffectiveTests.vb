' The effective cost of a sale row: F9 on a goods row of a sale invoice (opened from the menu)
' opens FrmFeEffective with the row's and the invoice's values, and the cost picked there becomes
' the row's price; a form that closes without a pick leaves the price as it was.
Public Class FeEffectiveTests
    <Fact>
    Public Sub SaleRow_TakesTheChosenEffectiveCost()
        InvoiceTests.OpenSaleInvoice(
            Sub(F)
                Modal.Invoke(F, "AddRow", 12, "چای", False, 3.0, 1000.0)
                F.TxtIdPeople.Text = "7"
                F.DGV.CurrentCell = F.DGV("Cln_NamKala", 0)
                Dim Inputs As New List(Of String)
                ' No server: both cost queries fail into error boxes and the form closes after the
                ' second (GetFe's own). While that box is up the form holds the grid its Load made,
                ' so the two costs are put in as the queries would give them and the second is
                ' picked with "انتخاب" (the box keeps the form itself disabled).
                Dim PickSecond As Action(Of Form) =
                    Sub(W)
                        Dim E As CYVOVO.FrmFeEffective = Application.OpenForms.OfType(Of CYVOVO.FrmFeEffective)().Single()
                        If Not CStr(W.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(W)).Contains("FrmFeEffective") Then Exit Sub
                        Inputs.Add(String.Join("|", E.LKala.Text, E.LIdKala.Text, E.LIdPeople.Text, E.LIdFactor.Text, E.LIdAnbar.Text, E.kol, E.Joz, E.Dat = F.TxtDate.Text))
                        E.DGV("Cln_FeEffective1", 0).Value = 1200.0
                        E.DGV("Cln_FeEffective2", 0).Value = 1250.0
                        E.DGV.CurrentCell = E.DGV("Cln_FeEffective2", 0)
                        Modal.Invoke(E, "BtnSelect_Click", E.BtnSelect, EventArgs.Empty)
                    End Sub
                Modal.Run(Sub() Modal.Invoke(F, "DGV_KeyDown", F.DGV, New KeyEventArgs(Keys.F9)), PickSecond)
                Assert.Equal({"چای|12|7||0|3|0|True"}, Inputs)
                Assert.Equal({1250.0, 3750.0}, {CDbl(F.DGV("Cln_Fe", 0).Value), CDbl(F.DGV("Cln_Mon", 0).Value)})
                Assert.Equal({(3750).ToString("N0"), (3750).ToString("N0")}, {F.TxtSumMon.Text, F.TxtAllMon.Text})
                Modal.Run(Sub() Modal.Invoke(F, "DGV_KeyDown", F.DGV, New KeyEventArgs(Keys.F9)))
                Assert.Equal(1250.0, CDbl(F.DGV("Cln_Fe", 0).Value))
            End Sub)
    End Sub
End Class
