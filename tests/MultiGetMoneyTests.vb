' Group receipt by exit document (FrmMultiGetMoney, the menu's "دریافت گروهی بر حسب خروجی").
Public Class MultiGetMoneyTests
    ' Enter in the exit-number box runs the load of that exit document's invoices with the number as
    ' @IdList (no server: its error box is closed). The invoices handed in fill the grid, name the
    ' driver and receiver, and take a receipt amount up to the save, which asks for the cash box.
    <Fact>
    Public Sub ExitNumber_LoadsItsInvoicesForReceipt()
        Dim Flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        Dim Shown As New List(Of String), Refused As New List(Of String), Loaded As New List(Of String)
        Dim Query As SqlClient.SqlCommand = Nothing
        OperationTests.OpenFromMenu(Of CYVOVO.FrmMultiGetMoney)("FrmMultiGetMoney",
            Sub(F)
                Dim T = PickerTests.Table("idfactor IdName PeopleNam BtnText SellKhales ReciverName DriverName",
                    {101, 7, "علی", "ارتباط با وعده", 500000, "رضا", "حسین"}, {102, 8, "حسن", "ارتباط با وعده", 300000, "رضا", "حسین"})
                T.TableName = "ListGet"
                CType(F.GetType().GetField("dsK", Flags).GetValue(F), DataSet).Tables.Add(T)
                Modal.Invoke(F, "ShowExitFactorRows", "ListGet")
                Shown.Add(F.TxtDriverName.Text & "|" & F.TxtReciverName.Text)
                For Each R As DataGridViewRow In F.DGV.Rows
                    Shown.Add(String.Join("|", R.Cells("Cln_IdFactor").Value, R.Cells("Cln_PeopleName").Value, R.Cells("Cln_SellKhales").Value, R.Cells("Cln_IdPeople").Value))
                Next
                F.DGV("Cln_MonCash", 1).Value = "200000"
                Refused = Modal.Run(Sub() F.BtnSave.PerformClick())
                F.TxtExitFactor.Text = "57"
                Loaded = Modal.Run(Sub() Modal.Invoke(F, "TxtExitFactor_KeyDown", F.TxtExitFactor, New KeyEventArgs(Keys.Enter)))
                Query = CType(F.GetType().GetField("dtaK", Flags).GetValue(F), SqlClient.SqlDataAdapter).SelectCommand
            End Sub)
        Assert.Equal({"حسین|رضا", "101|علی|500000|7", "102|حسن|300000|8"}, Shown)
        Assert.Equal({"MessageBoxForm:هشدار:صندوق را انتخاب کنید (حسن)"}, Refused)
        Assert.Contains(Loaded, Function(S) S.StartsWith("MessageBoxForm:خطا:") AndAlso S.Contains("GetAllFactorOfThisExitFactor"))
        Assert.Contains("WHERE idlist = @IdList", Query.CommandText)
        Assert.Equal("57", Query.Parameters("@IdList").Value)
    End Sub

    ' Closing a new receipt with unsaved rows asks first: answered No, no row's receipt is made or
    ' removed (no receipt id is written into the row and no other box opens).
    <Fact>
    Public Sub CloseAnsweredNo_LeavesTheReceipts()
        Dim Asked As New List(Of String), IdSanad As Object = "unread"
        OperationTests.OpenFromMenu(Of CYVOVO.FrmMultiGetMoney)("FrmMultiGetMoney",
            Sub(F)
                F.DGV.Rows.Add(2)
                F.LEdit.Text = "0"
                Asked = Modal.Run(Sub() F.Close())
                IdSanad = F.DGV("Cln_IdSanad", 0).Value
                F.LEdit.Text = ""
            End Sub)
        Assert.Equal({"MessageBoxForm:سئوال:سند موردنظر ثبت نشده است آیا برای خروج مطمئن هستید؟"}, Asked)
        Assert.Null(IdSanad)
    End Sub

    ' A row's balance counts an empty (DBNull) amount cell as 0: 1,000,000 remaining with 300,000
    ' cash and no transfer, discount or cheque leaves 700,000.
    <Fact>
    Public Sub EmptyAmountCell_CountsAsZeroInTheBalance()
        Using F As New CYVOVO.FrmMultiGetMoney
            F.DGV.Rows.Add()
            F.DGV("Cln_Remain", 0).Value = "1000000"
            F.DGV("Cln_MonCash", 0).Value = "300000"
            For Each C As String In {"Cln_MonHavaleh", "Cln_MonDiscount", "Cln_MonChk"}
                F.DGV(C, 0).Value = DBNull.Value
            Next
            Modal.Invoke(F, "CalculateRow")
            Assert.Equal({"300000", "700000"}, {CStr(F.DGV("Cln_SumMonGet", 0).Value), CStr(F.DGV("Cln_Mandeh", 0).Value)})
        End Using
    End Sub
End Class
