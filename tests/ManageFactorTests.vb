' Invoice management: ManageFactor opened from the main menu converts a pre-purchase invoice
' through ConvertStatePreFactorBuy and deletes an invoice only after asking. No server: the list is
' handed its rows, and the boxes of the failed queries in Load are closed.
Public Class ManageFactorTests
    ' The convert button shows for the pre-purchase kind only and opens the dialog for the picked
    ' row (its cancel writes nothing); delete asks first, and an answer other than yes deletes nothing.
    <Fact>
    Public Sub ManageFactor_ConvertOpensDialogAndDeleteAsks()
        Dim Shown As New List(Of Boolean), Convert As New List(Of String), Delete As New List(Of String)
        OperationTests.OpenFromMenu(Of CYVOVO.ManageFactor)("ManageFactor",
            Sub(F)
                Shown.Add(F.BtnConvert.Visible)
                F.CmbFac.SelectedIndex = 10
                Shown.Add(F.BtnConvert.Visible)
                Dim Dt As New DataTable
                For Each C As String In "IdFactor D_date PeopleName UserName AllMon Disc".Split(" "c)
                    Dt.Columns.Add(C)
                Next
                Dt.Rows.Add(5, "1405/01/10", "علی", "admin", 1000, "")
                F.DGV.AutoGenerateColumns = False
                F.DGV.DataSource = Dt
                Convert = Modal.Run(Sub() F.BtnConvert.PerformClick())
                Delete = Modal.Run(Sub() F.BtnDelete.PerformClick())
            End Sub, "admin")
        Assert.Equal({False, True}, Shown)
        Assert.Equal({"ConvertStatePreFactorBuy:تبدیل پیش فاکتور خرید"}, Convert)
        Assert.Equal({"MessageBoxForm:سئوال:آيا براي حذف فاکتور شماره 5 مطمئن هستيد؟"}, Delete)
    End Sub

    ' The conversion's one command: a supply receipt (2) is written into the purchase tables as
    ' FrmFactor's kind 9 (Stat 0, TypeFactor 1), its lines active, and marks the pre-invoice ConfirmState 2.
    <Fact>
    Public Sub ConvertCommand_SupplyReceiptIsKind9()
        Using Cmd = CYVOVO.ManageFactor.ConvertCommand(5, 2, "تبدیل به رسید تامین ")
            Assert.Contains("INSERT INTO ListFactorBuy", Cmd.CommandText)
            Assert.Contains("INSERT INTO KalaFactorBuy (IdFactor ,IdKala ,KolCount ,Fe ,Mon ,KalaDisc ,JozCount ,IdAnbar ,DarsadDiscount ,DarsadMon ,Activ) SELECT @IdFactor ,IdKala ,KolCount ,Fe ,Mon ,KalaDisc ,JozCount ,IdAnbar ,DarsadDiscount ,DarsadMon ,1 FROM KalaPreFactorBuy", Cmd.CommandText)
            Assert.Equal({"@IdPre=5", "@Stat=0", "@TypeFactor=1", "@ConfirmState=2"},
                         Cmd.Parameters.Cast(Of SqlClient.SqlParameter).Where(Function(P) P.ParameterName <> "@IdUser" AndAlso P.ParameterName <> "@Disc").Select(Function(P) P.ParameterName & "=" & CStr(P.Value)))
        End Using
    End Sub

    ' Deleting an invoice as BtnDelete does (a purchase return, kind 1): when the deletion itself
    ' fails (no server here), the error is shown and the result says it failed.
    <Fact>
    Public Sub DeleteFactor_FailedDeletionIsNotSuccess()
        Dim Result As CYVOVO.TransferResult = Nothing
        Dim Seen = Modal.Run(Sub() Result = New CYVOVO.DeleteSanadEndAccounting().DeleteFactor(5, 1, "", "علی", "1405/01/10"))
        Assert.Contains("DelFactor", Modal.ErrorMethods(Seen))
        Assert.False(Result.Success)
    End Sub

    ' FrmTransferSanadToTaxPeriod's two cheque rebuilds ("باز ارسال چک دریافت و پرداخت" and "باز ارسال
    ' چک اول دوره"): when a run fails (no server here) the error is shown, not dropped.
    <Fact>
    Public Sub TransferSanadToTaxPeriod_FailedChequeRebuildIsShown()
        Using F As New CYVOVO.FrmTransferSanadToTaxPeriod
            Dim Seen = Modal.Run(Sub()
                                     Modal.Invoke(F, "Button1_Click", F, EventArgs.Empty)
                                     Modal.Invoke(F, "Button2_Click", F, EventArgs.Empty)
                                 End Sub)
            Assert.Equal({"Button1_Click", "Button2_Click"}, Modal.ErrorMethods(Seen))
        End Using
    End Sub
End Class
