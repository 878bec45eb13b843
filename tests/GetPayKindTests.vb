' Receipts and payments, the kinds beyond receipt and payment: box to box (FrmGetPay_9) and party
' to party (FrmGetPay_2) open from the menu with their own two accounts, the amount and Save on (the
' sale-invoice discount button off); the credited account is picked from the kind's own list;
' saving is refused without the credited account, an amount or
' the debited account, and a complete document goes on to the save's transaction (with no server,
' into its error box).
Public Class GetPayKindTests
    <Fact>
    Public Sub BoxToBoxAndPartyToParty_RefuseThenSave()
        Dim Seen As New List(Of String)
        Dim Boxes = Function(Titles As List(Of String)) Titles.Select(Function(T) If(T.StartsWith("MessageBoxForm:خطا:"), "خطا:" & T.Substring(T.LastIndexOf(":") + 1).Trim, T))
        For Each Name As String In {"FrmGetPay_9", "FrmGetPay_2"}
            OperationTests.OpenFromMenu(Of CYVOVO.FrmGetPay)(Name,
                Sub(F)
                    Seen.Add(String.Join("|", F.CmbSanad.Text, F.LName.Text, F.Label2.Text, F.TxtMonHavaleh.Enabled, F.BtnFactorRel.Enabled, F.BtnSave.Enabled))
                    Seen.AddRange(Boxes(Modal.Run(Sub() F.BtnSave.PerformClick())))
                    ' The credited account comes from the kind's own list (the box list, the party list).
                    Modal.Run(Sub() Modal.Invoke(F, "TxtName_KeyPress", F.TxtName, New KeyPressEventArgs("ا"c)),
                        Sub(L)
                            Dim G = L.Controls.Find("DGV", True)
                            If G.Length = 0 Then Exit Sub
                            Dim Grid = CType(G(0), DataGridView)
                            Grid.DataSource = PickerTests.Table("Id Nam refrence Tell1 Tell2 Address GroupName", {3, "الف", "", "", "", "", ""}).DefaultView
                            Grid.CurrentCell = Grid("Cln_Nam", 0)
                            CType(L.Controls.Find("BtnOk", True)(0), Button).PerformClick()
                        End Sub)
                    Seen.Add(F.TxtName.Text & "|" & F.TxtIdName.Text)
                    Seen.AddRange(Boxes(Modal.Run(
                        Sub()
                            F.BtnSave.PerformClick()
                            F.TxtCash.Text = "2500"
                            F.BtnSave.PerformClick()
                            F.TxtBox.Text = "ب" : F.TxtIdBox.Text = "4"
                            F.BtnSave.PerformClick()
                        End Sub)))
                End Sub)
        Next
        Assert.Equal({"صندوق به صندوق|صندوق مبدا|صندوق مقصد|False|False|True",
                      "MessageBoxForm:هشدار:صندوق مبدا را انتخاب کنید", "الف|3", "MessageBoxForm:هشدار:مبلغ سند وارد نشده است",
                      "MessageBoxForm:هشدار:صندوق مقصد را انتخاب کنید", "خطا:BtnSave_Click",
                      "طرف حساب به طرف حساب|طرف حساب بستانکار|طرف حساب بدهکار|False|False|True",
                      "MessageBoxForm:هشدار:طرف حساب بستانکار را انتخاب کنید", "الف|3", "MessageBoxForm:هشدار:مبلغ سند وارد نشده است",
                      "MessageBoxForm:هشدار:طرف حساب بدهکار را انتخاب کنید", "خطا:BtnSave_Click"}, Seen)
    End Sub

    ' Mobile receipts (FrmGetPayMobile): a receipt with no cheque amount (an empty cell) counts as 0
    ' in the totals, and the other amounts still add up.
    <Fact>
    Public Sub MobileReceipts_TotalsCountEmptyCellsAsZero()
        Using F As New CYVOVO.FrmGetPayMobile
            F.DGV.Rows.Add(1)
            F.DGV("Cln_MonChk", 0).Value = DBNull.Value
            F.DGV("Cln_MonHavale", 0).Value = "500" : F.DGV("Cln_Disc", 0).Value = "0" : F.DGV("Cln_Cash", 0).Value = "1000"
            Assert.Empty(Modal.Run(Sub() Modal.Invoke(F, "Calculate")))
            Assert.Equal({"0", "500", "0", Format(1000, "###,###,###"), Format(1500, "###,###,###")}, {F.TxtChk.Text, F.TxtHavale.Text, F.TxtTakhfif.Text, F.TxtNaghd.Text, F.TxtSum.Text})
        End Using
    End Sub
End Class
