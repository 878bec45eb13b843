' Receipts and payments, the kinds beyond receipt and payment: box to box (FrmGetPay_9) and party
' to party (FrmGetPay_2) open from the menu with their own two accounts, the amount and Save on (the
' sale-invoice discount button off); saving is refused without the credited account, an amount or
' the debited account, and a complete document goes on to the save's transaction (with no server,
' into its error box).
Public Class GetPayKindTests
    <Fact>
    Public Sub BoxToBoxAndPartyToParty_RefuseThenSave()
        Dim Seen As New List(Of String)
        For Each Name As String In {"FrmGetPay_9", "FrmGetPay_2"}
            OperationTests.OpenFromMenu(Of CYVOVO.FrmGetPay)(Name,
                Sub(F)
                    Seen.Add(String.Join("|", F.CmbSanad.Text, F.LName.Text, F.Label2.Text, F.TxtMonHavaleh.Enabled, F.BtnFactorRel.Enabled, F.BtnSave.Enabled))
                    Seen.AddRange(Modal.Run(
                        Sub()
                            F.BtnSave.PerformClick()
                            F.TxtName.Text = "الف" : F.TxtIdName.Text = "3"
                            F.BtnSave.PerformClick()
                            F.TxtCash.Text = "2500"
                            F.BtnSave.PerformClick()
                            F.TxtBox.Text = "ب" : F.TxtIdBox.Text = "4"
                            F.BtnSave.PerformClick()
                        End Sub).Select(Function(T) If(T.StartsWith("MessageBoxForm:خطا:"), "خطا:" & T.Substring(T.LastIndexOf(":") + 1).Trim, T)))
                End Sub)
        Next
        Assert.Equal({"صندوق به صندوق|صندوق مبدا|صندوق مقصد|False|False|True",
                      "MessageBoxForm:هشدار:صندوق مبدا را انتخاب کنید", "MessageBoxForm:هشدار:مبلغ سند وارد نشده است",
                      "MessageBoxForm:هشدار:صندوق مقصد را انتخاب کنید", "خطا:BtnSave_Click",
                      "طرف حساب به طرف حساب|طرف حساب بستانکار|طرف حساب بدهکار|False|False|True",
                      "MessageBoxForm:هشدار:طرف حساب بستانکار را انتخاب کنید", "MessageBoxForm:هشدار:مبلغ سند وارد نشده است",
                      "MessageBoxForm:هشدار:طرف حساب بدهکار را انتخاب کنید", "خطا:BtnSave_Click"}, Seen)
    End Sub
End Class
