' Invoices: FrmFactor opened from the main menu as a parallel window; goods come from Kala_List,
' each row's amount and the invoice total follow RowMon and FactorSum, an invoice without a
' customer is refused by CheckFactor before anything is written, and its lines are written active.
Public Class InvoiceTests
    ' Opens "فاکتور فروش" (FrmFactor_3) from the main menu as a parallel window, hands it to Use and
    ' closes it. No server: the store list's query fails in Load and its error box is closed.
    Friend Shared Sub OpenSaleInvoice(ByVal Use As Action(Of CYVOVO.FrmFactor))
        CYVOVO.STParallelForm = True
        Try
            Using M As New CYVOVO.FrmMain
                Modal.Run(Sub() M.MenuEntries().Single(Function(I) I.Name = "FrmFactor_3").PerformClick())
            End Using
            Using F As CYVOVO.FrmFactor = Application.OpenForms.OfType(Of CYVOVO.FrmFactor)().Single()
                Use(F)
                F.Close()
            End Using
        Finally
            CYVOVO.STParallelForm = False
        End Try
    End Sub

    <Fact>
    Public Sub Factor_RowsTotalsAndSaveCheck()
        OpenSaleInvoice(
            Sub(F)
                Assert.Equal({"فروش", "True"}, {F.CmbFac.Text, F.TxtPeople.Enabled.ToString})
                For N As Integer = 1 To 2
                    Modal.Run(Sub() F.BtnAddKala.PerformClick(),
                        Sub(W)
                            Dim L As CYVOVO.Kala_List = TryCast(W, CYVOVO.Kala_List)
                            If L Is Nothing Then Exit Sub
                            Dim Dt As New DataTable
                            For Each C As String In "Id IdManual Nam IdCodeOne IdCodeTwo NamOne NamTwo DK DK_KOL DK_JOZ Vahed Cashing Sel".Split(" "c)
                                Dt.Columns.Add(C)
                            Next
                            Dt.Rows.Add(12, "C12", "چای", 1, 2, "خوراکی", "نوشیدنی", False, 0, 0, "بسته", 0, False)
                            L.GetType().GetField("Dt", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(L, Dt)
                            L.DGV.DataSource = Dt.DefaultView
                            L.DGV.CurrentCell = L.DGV("Cln_Nam", 0)
                            L.BtnOk.PerformClick()
                        End Sub)
                Next
                ' The same goods picked twice is one row of 2.
                Assert.Equal(1, F.DGV.Rows.Count)
                Assert.Equal(2.0, Val(F.DGV("Cln_KolCount", 0).Value))
                F.DGV("Cln_Fe", 0).Value = 1500
                F.DGV("Cln_DarsadDiscount", 0).Value = 10
                Modal.Invoke(F, "DGV_CellEndEdit", F.DGV, New DataGridViewCellEventArgs(F.DGV.Columns("Cln_Fe").Index, 0))
                Assert.Equal({300.0, 2700.0}, {CDbl(F.DGV("Cln_DarsadMon", 0).Value), CDbl(F.DGV("Cln_Mon", 0).Value)})
                F.TxtDiscount.Text = "200"
                F.TxtMonAdd.Text = "50"
                F.TxtMonDec.Text = "30"
                Assert.Equal({(2700).ToString("N0"), (2520).ToString("N0")}, {F.TxtSumMon.Text, F.TxtAllMon.Text})
                Dim Seen = Modal.Run(Sub() F.BtnSave.PerformClick())
                Assert.Equal({"MessageBoxForm:هشدار:طرف حساب را انتخاب کنید"}, Seen)
                ' The save writes the line with Activ 1, the flag the stock, kardex and sale reports read.
                Using Cmd As SqlClient.SqlCommand = Modal.Invoke(F, "RowCommand", 0L, F.DGV.Rows(0))
                    Assert.StartsWith("INSERT INTO KalaFactorSell (IdFactor ,IdKala ,KolCount ,Fe ,Mon ,KalaDisc ,JozCount ,IdAnbar ,DarsadDiscount ,DarsadMon ,Activ) VALUES (", Cmd.CommandText)
                    Assert.Equal(1, Cmd.Parameters("@Activ").Value)
                End Using
            End Sub)
    End Sub
End Class
