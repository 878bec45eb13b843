' The operation, document and report forms the menu opens (FrmMain entries through
' Frm_MainTabs.ShowFormByName), one test per kind, each through a rule of the form's own code that
' runs without a server: what it refuses before anything is written, and what it works out.
Public Class OperationTests
    Private Shared Function Entry(ByVal M As CYVOVO.FrmMain, ByVal Name As String) As ToolStripMenuItem
        Return M.MenuEntries().Single(Function(I) I.Name = Name)
    End Function

    ' Runs a menu entry and hands its form (not the boxes its Load may show first) to Use, as the
    ' logged-in user User when one is given. Modal.Run disposes the forms it was handed.
    Friend Shared Function OpenFromMenu(Of T As Form)(ByVal Name As String, ByVal Use As Action(Of T), Optional ByVal User As String = Nothing) As List(Of String)
        CYVOVO.STParallelForm = False
        Dim Before As String = CYVOVO.NamUser
        If User IsNot Nothing Then CYVOVO.NamUser = User
        Using M As New CYVOVO.FrmMain
            Try
                Return Modal.Run(Sub() Entry(M, Name).PerformClick(),
                    Sub(W)
                        If TypeOf W Is CYVOVO.FrmAskToNewOrEdit Then CType(W, CYVOVO.FrmAskToNewOrEdit).BtnNew.PerformClick()
                        If TypeOf W Is T Then Use(CType(W, T))
                    End Sub)
            Finally
                CYVOVO.NamUser = Before
            End Try
        End Using
    End Function

    ' Receipts and payments: "payment to a party" (FrmGetPay_1) opens on its kind, names the party
    ' side and leaves received cheques off; saving is refused without a party, an amount, the box
    ' for cash or the bank for a transfer; party to party then names its credited party, with Save on.
    <Fact>
    Public Sub GetPay_KindAndRefusals()
        Dim State As New List(Of String), Refused As New List(Of String)
        OpenFromMenu(Of CYVOVO.FrmGetPay)("FrmGetPay_1",
            Sub(F)
                State.Add(String.Join("|", F.CmbSanad.Text, F.LName.Text, F.TxtChk.Enabled, F.BtnSave.Enabled))
                Refused = Modal.Run(
                    Sub()
                        F.BtnSave.PerformClick()
                        F.TxtName.Text = "علی" : F.TxtIdName.Text = "7"
                        F.BtnSave.PerformClick()
                        F.TxtCash.Text = "1000"
                        F.BtnSave.PerformClick()
                        F.TxtCash.Text = "0" : F.TxtMonHavaleh.Text = "500"
                        F.BtnSave.PerformClick()
                    End Sub)
                F.CmbSanad.SelectedIndex = 2
                State.Add(String.Join("|", F.CmbSanad.Text, F.LName.Text, F.TxtChk.Enabled, F.BtnSave.Enabled))
            End Sub)
        Assert.Equal({"پرداخت به طرف حساب|پرداخت به|False|True", "طرف حساب به طرف حساب|طرف حساب بستانکار|False|True"}, State)
        Assert.Equal({"MessageBoxForm:هشدار:طرف حساب را انتخاب کنید", "MessageBoxForm:هشدار:مبلغ سند وارد نشده است",
                      "MessageBoxForm:هشدار:صندوق را انتخاب کنید", "MessageBoxForm:هشدار:بانک حواله را انتخاب کنید"}, Refused)
    End Sub

    ' Documents: the menu's "accounting documents" saves a document only when it balances: at
    ' least two articles, each only debit or only credit, equal totals, and every article's account.
    <Fact>
    Public Sub AddSanad_SavesOnlyBalancedDocuments()
        Dim Refused As New List(Of String), Sums As New List(Of String)
        OpenFromMenu(Of CYVOVO.Frm_add_sanad)("Frm_add_sanad",
            Sub(F)
                Dim Items As DataTable = F.DgvItems.DataSource
                Dim Article = Function(Bed As Decimal, Bes As Decimal) As DataRow
                                  Dim R As DataRow = Items.NewRow
                                  R("Bed") = Bed : R("Bes") = Bes
                                  Items.Rows.Add(R)
                                  Return R
                              End Function
                Article(1000, 0)
                Refused.AddRange(Modal.Run(Sub() F.BtnSave.PerformClick()))
                Dim Second As DataRow = Article(5, 600)
                Refused.AddRange(Modal.Run(Sub() F.BtnSave.PerformClick()))
                Second("Bed") = 0D
                Refused.AddRange(Modal.Run(Sub() F.BtnSave.PerformClick()))
                Modal.Invoke(F, "DgvItems_CellEndEdit", F.DgvItems, New DataGridViewCellEventArgs(0, 0))
                Sums.Add(F.LSum.Text)
                Second("Bes") = 1000D
                Refused.AddRange(Modal.Run(Sub() F.BtnSave.PerformClick()))
            End Sub)
        Assert.Equal({"MessageBoxForm:هشدار:سند باید حداقل دو آرتیکل داشته باشد", "MessageBoxForm:هشدار:آرتیکل 2 باید فقط بدهکار یا فقط بستانکار باشد",
                      "MessageBoxForm:هشدار:جمع بدهکار و بستانکار برابر نیست", "MessageBoxForm:هشدار:حساب همه آرتیکل ها را انتخاب کنید"}, Refused)
        Assert.Equal({"جمع بدهکار : " & FormatNumber(1000, 0) & "   جمع بستانکار : " & FormatNumber(600, 0) & "   اختلاف : " & FormatNumber(400, 0)}, Sums)
    End Sub

    ' Kardex: the menu's goods kardex refuses to show without goods, and keeps the running balance
    ' in packs and pieces row by row (opening stock, a sale, a sales return).
    <Fact>
    Public Sub KardexKala_RefusalAndRunningBalance()
        Dim Refused As New List(Of String)
        OpenFromMenu(Of CYVOVO.Kardex_Kala)("Kardex_Kala",
            Sub(F)
                F.TxtIdName.Text = ""
                Refused = Modal.Run(Sub() F.BtnShow.PerformClick())
            End Sub)
        Assert.Equal({"MessageBoxForm:هشدار: کالایی انتخاب نشده است"}, Refused)
        Dim Dt As New DataTable
        For Each C As String In {"InKol", "InJoz", "OutKol", "OutJoz"}
            Dt.Columns.Add(C)
        Next
        Dt.Rows.Add(10, 120, 0, 0) : Dt.Rows.Add(0, 0, 3, 36) : Dt.Rows.Add(1, 12, 0, 0)
        CYVOVO.Kardex_Kala.AddRunningBalance(Dt)
        Assert.Equal({"10|120", "7|84", "8|96"}, Dt.Rows.Cast(Of DataRow).Select(Function(R) R("KolMandeh") & "|" & R("JozMandeh")))
    End Sub

    ' Goods circulation: with or without a start date, a transfer out of a store (Pre 6) is an
    ' issue with its own count, and a sales return (Pre 4) nets its count and money against issues.
    <Fact>
    Public Sub GardeshKala_TransfersOutAndSalesReturnsAsIssues()
        Dim Sqls As New List(Of String)
        OpenFromMenu(Of CYVOVO.FrmGardeshKala)("FrmGardeshKala",
            Sub(F)
                F.DGV.Rows.Add("گروه", 5, "کالا", True, True)
                For Each FromDate In {False, True}
                    F.ChkTime.Checked = FromDate : F.ChkAzDate.Checked = FromDate
                    Modal.Run(Sub() F.BtnPrint.PerformClick(), Sub(W) If TypeOf W Is CYVOVO.FrmPrint Then Sqls.Add(CType(W, CYVOVO.FrmPrint).PrintSQl))
                Next
            End Sub, "admin")
        Dim Negated = Function(S As String, Pre As Integer) As Integer
                          Dim Part = S.Substring(S.IndexOf("Pre = " & Pre), S.IndexOf("Pre = " & (Pre + 1)) - S.IndexOf("Pre = " & Pre)).Replace(" ", "")
                          Return (Part.Length - Part.Replace("*-1", "").Length) \ 3
                      End Function
        Assert.Equal({"0|3", "0|3"}, Sqls.Select(Function(S) Negated(S, 6) & "|" & Negated(S, 4)))
    End Sub

    ' Others: the menu's customer inquiry refuses to show without a party, opens FrmValue only for
    ' an id above zero, and FrmValue names the balance's side.
    <Fact>
    Public Sub CustomerInquiry_OpensFrmValueForAParty()
        Dim Refused As New List(Of String), Opened As New List(Of String)
        OpenFromMenu(Of CYVOVO.FrmCustomerFinancialStatus)("FrmCustomerFinancialStatus",
            Sub(F)
                Refused = Modal.Run(Sub() F.BtnShow.PerformClick())
                F.Txtname.Text = "علی" : F.TxtIdname.Text = "0"
                Opened.AddRange(Modal.Run(Sub() F.BtnShow.PerformClick()))
                F.TxtIdname.Text = "7"
                Opened.AddRange(Modal.Run(Sub() F.BtnShow.PerformClick(), Sub(W) If TypeOf W Is CYVOVO.FrmValue Then Opened.Add("LCode=" & CType(W, CYVOVO.FrmValue).LCode.Text)))
            End Sub, "admin")
        Assert.Equal({"MessageBoxForm:هشدار:طرف حساب را انتخاب کنید"}, Refused)
        Assert.Contains("LCode=7", Opened)
        Assert.Single(Opened.Where(Function(S) S.StartsWith("FrmValue:")))
        Assert.Equal({"بدهکار", "بستانکار", "بی حساب"}, {CYVOVO.FrmValue.BalanceState(250), CYVOVO.FrmValue.BalanceState(-1), CYVOVO.FrmValue.BalanceState(0)})
    End Sub

    ' Cheques: the cheque profile's timeline shows a state change whose snapshot has no
    ' description (no "Disc" key) with its state and date only.
    <Fact>
    Public Sub ChequeTimeline_StateWithoutDescription()
        Dim Logs As New DataTable
        For Each C As String In "ReferenceTable ActionType SnapshotJson OldState NewState ReferenceId ChangedFields ActionDate".Split(" "c)
            Logs.Columns.Add(C)
        Next
        Logs.Rows.Add("Chk_State", "INSERT", "{""D_Date"":""1403/05/02""}", "0", "2", "9", "", "")
        Using F As New CYVOVO.FrmChequeTimeline
            Modal.Invoke(F, "BuildTimeline", Logs)
            Dim Texts = F.FlpTimeline.Controls(0).Controls.OfType(Of Label)().Select(Function(L) L.Text)
            Assert.Equal({"ثبت وضعیت جدید", "تغییر وضعیت به: [برگشتی] در تاریخ 1403/05/02", ""}, Texts)
        End Using
    End Sub

    ' Opening and closing documents (FrmSodorPrimaryAndEnd, whose Load's user trace needs the
    ' server): when the check for an opening document already issued fails, "صدور" stops at that
    ' check's error box and issues nothing over an opening document that may be on record.
    <Fact>
    Public Sub SodorPrimary_FailedCheckIssuesNothing()
        Dim Seen As List(Of String)
        Using F As New CYVOVO.FrmSodorPrimaryAndEnd
            F.RdBtnPrimary.Checked = True
            Seen = Modal.Run(Sub() Modal.Invoke(F, "BtnSodor_Click", F.BtnSodor, EventArgs.Empty))
        End Using
        Assert.Contains(Seen, Function(S) S.StartsWith("MessageBoxForm:خطا:") AndAlso S.Contains("AreYouEditPrim"))
        Assert.DoesNotContain(Seen, Function(S) S.Contains("ActionPrimaryAndEndSand"))
    End Sub

    ' Year-end transfer (FrmTransferSanadEndAccounting): when the count of pending documents fails,
    ' Load reports it and keeps every kind's row (purchase, 0, among them) instead of clearing the
    ' grid; a logged line goes to the end of the log and leaves the user's selection as it was.
    <Fact>
    Public Sub TransferSanadEndAccounting_FailedCountAndLog()
        Dim Seen As List(Of String), Kinds As New List(Of Integer), Colors As New List(Of String), Plain As String
        Using F As New CYVOVO.FrmTransferSanadEndAccounting
            Seen = Modal.Run(Sub() Modal.Invoke(F, "FrmTransferSanadEndAccounting_Load", F, EventArgs.Empty))
            Kinds.AddRange(F.DGVTransfer.Rows.Cast(Of DataGridViewRow).Where(Function(R) Not R.IsNewRow).Select(Function(R) CInt(R.Cells("Cln_Type").Value)))
            F.RichTextBox1.Clear()
            F.RichTextBox1.AppendText("شروع" & Environment.NewLine)
            F.RichTextBox1.Select(0, 4)
            Plain = F.RichTextBox1.SelectionColor.Name
            Modal.Invoke(F, "LogMessage", "سند 5", False)
            For Each At In {0, F.RichTextBox1.Text.IndexOf("سند 5")}
                F.RichTextBox1.Select(At, 1)
                Colors.Add(F.RichTextBox1.SelectionColor.Name)
            Next
        End Using
        Assert.Contains(Seen, Function(S) S.StartsWith("MessageBoxForm:خطا:") AndAlso S.Contains("GetCountList"))
        Assert.Contains(0, Kinds)
        Assert.Equal({Plain, Color.Red.Name}, Colors)
    End Sub
End Class
