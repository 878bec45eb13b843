' The TTAC opening-stock form and the seasonal TTMS export: handlers whose rules run without a server.
Public Class TaxEventTests
    ' FrmPrimaryKala_TTAC: the send-state options work only while "محدودیت ارسال" is ticked; then
    ' the grid shows only the rows in the checked option's send state, and unticking shows all.
    <Fact>
    Public Sub PrimaryKalaTTAC_SendLimitFiltersBySendState()
        Using F As New CYVOVO.FrmPrimaryKala_TTAC
            Dim T As New DataTable
            T.Columns.Add("IdKala") : T.Columns.Add("SuccessedM")
            T.Rows.Add("1", "ارسال نشده") : T.Rows.Add("2", "رد شده") : T.Rows.Add("3", "رد شده")
            Dim Flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
            Dim V As New DataView(T)
            F.GetType().GetField("ds", Flags).SetValue(F, T)
            F.GetType().GetField("dv", Flags).SetValue(F, V)
            F.ChkLimitSend.Checked = True
            Assert.True({F.RdoNotSent, F.RdoInprocess, F.RdoOk, F.RdoRad, F.RdoFailed, F.Rdocancellation}.All(Function(R) R.Enabled))
            Assert.Equal({"1"}, V.Cast(Of DataRowView).Select(Function(R) CStr(R("IdKala"))))
            F.RdoRad.Checked = True
            Assert.Equal({"2", "3"}, V.Cast(Of DataRowView).Select(Function(R) CStr(R("IdKala"))))
            F.ChkLimitSend.Checked = False
            Assert.True({F.RdoNotSent, F.RdoInprocess, F.RdoOk, F.RdoRad, F.RdoFailed, F.Rdocancellation}.All(Function(R) Not R.Enabled))
            Assert.Equal(3, V.Count)
        End Using
    End Sub

    ' FrmTTMSExport: unticking "خرید و برگشت از خرید" locks the buy and buy-return grids, unticking
    ' "فروش و برگشت از فروش" the sale and sale-return grids; ticking again frees them. The form's
    ' OleDb connection field cannot be made on Mono, so the form is built without its field
    ' initializers (Form's constructor, then InitializeComponent).
    <Fact>
    Public Sub TTMSExport_KindBoxesLockTheirGrids()
        Dim F = CType(Runtime.Serialization.FormatterServices.GetUninitializedObject(GetType(CYVOVO.FrmTTMSExport)), CYVOVO.FrmTTMSExport)
        GetType(Form).GetConstructor(Type.EmptyTypes).Invoke(F, Nothing)
        Modal.Invoke(F, "InitializeComponent")
        Try
            F.ChkBuy.Checked = False
            Assert.Equal({False, False, True, True}, {F.DGVBuy.Enabled, F.DGVBackBuy.Enabled, F.DGVSel.Enabled, F.DGVBackSel.Enabled})
            F.ChkSel.Checked = False
            F.ChkBuy.Checked = True
            Assert.Equal({True, True, False, False}, {F.DGVBuy.Enabled, F.DGVBackBuy.Enabled, F.DGVSel.Enabled, F.DGVBackSel.Enabled})
        Finally
            F.Dispose()
        End Try
    End Sub

    ' The tax-period and year-end transfers log in to a period database as Z4_User with the
    ' password the login set on that login (PublicFunction.strPassInZ4).
    <Fact>
    Public Sub TransferForms_ConnectWithTheLoginsPassword()
        Using T As New CYVOVO.FrmTransferSanadToTaxPeriod, S As New CYVOVO.FrmSettingTransferToTaxPeriod, E As New CYVOVO.FrmTransferSanadEndAccounting
            For Each F As Form In {T, S, E}
                Dim B As New SqlClient.SqlConnectionStringBuilder(CStr(Modal.Invoke(F, "SetDataSource", "srv", "Db1")))
                Assert.Equal(CYVOVO.PublicFunction.strPassInZ4, B.Password)
            Next
        End Using
    End Sub

    ' InsertSanadToTaxPeriod.Ressarmayeh: balances of opposite signs give the sum of magnitudes.
    <Fact>
    Public Sub InsertSanadToTaxPeriod_RessarmayehAddsOppositeSigns()
        Assert.Equal(950L, CLng(Modal.Invoke(New CYVOVO.InsertSanadToTaxPeriod, "Ressarmayeh", -700L, 250L)))
    End Sub
End Class
