Imports System.Data.SqlClient

' Automatic documents (FrmConvertSanad, opened from its menu entry as OperationTests does): the
' chosen filters reach the listing query as parameters, "select all" ticks the rows it is given,
' and issuing refuses an empty selection and a kind no GetSanadInfo routine issues (a converted row
' is left alone).
Public Class ConvertSanadTests
    <Fact>
    Public Sub ConvertSanad_FiltersTicksAndRefusals()
        Dim Params As New List(Of String), Ticks As New List(Of Object), Refused As New List(Of String), Text As String = ""
        Dim Use As Action(Of CYVOVO.FrmConvertSanad) =
            Sub(F)
                F.ChkDate.Checked = True : F.ChkAzDate.Checked = True : F.FarsiDate1.ThisText = "1403/01/01"
                F.RdoAutoId.Checked = True : F.txtSearch.Text = "42"
                Modal.Run(Sub() F.btnShow.PerformClick())
                Dim Cmd As SqlCommand = CType(F.GetType().GetField("dta", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(F), SqlDataAdapter).SelectCommand
                Text = Cmd.CommandText : Params.Add(Text.Substring(Text.LastIndexOf(" WHERE ")))
                For Each P As SqlParameter In Cmd.Parameters
                    Params.Add(P.ParameterName & "=" & P.Value.ToString)
                Next
                Dim T As New DataTable
                T.Columns.Add("AutoId") : T.Columns.Add("IdTypeSanad") : T.Columns.Add("TypeSanad") : T.Columns.Add("IdSanad")
                T.Rows.Add(1, 2, "خرید امانی", DBNull.Value) : T.Rows.Add(2, 3, "فروش", 9)
                F.DGV.DataSource = T
                F.ChkAllSanad.Checked = True
                Ticks.AddRange(F.DGV.Rows.Cast(Of DataGridViewRow).Select(Function(R) R.Cells("Cln_Select").Value))
                F.ChkAllSanad.Checked = False
                Refused = Modal.Run(Sub() F.btnSave.PerformClick())
                F.ChkAllSanad.Checked = True
                Refused.AddRange(Modal.Run(Sub() F.btnSave.PerformClick()))
            End Sub
        OperationTests.OpenFromMenu("FrmConvertSanad", Use)
        Assert.Equal({" WHERE D_date >= @AzDate AND AutoId = @Search ORDER BY IdTypeSanad, AutoId", "@AzDate=1403/01/01", "@Search=42"}, Params)
        ' Supply receipts are not purchases, and a party correction's income or charge is issued with the correction (FrmTransferSanadToTaxPeriod's conditions).
        Assert.True({"FROM ListFactorBuy WHERE Stat = 0 AND TypeFactor = 0)", "FROM ListOtherCharge WHERE Id NOT IN (SELECT ISNULL(IdsCharge, 0) FROM ListEditMoein))",
                     "FROM Get_Daramad WHERE Id NOT IN (SELECT ISNULL(IdsDaramad, 0) FROM ListEditMoein))"}.All(Function(S) Text.Contains(S)), Text)
        Assert.Equal(New Object() {True, True}, Ticks)
        Assert.Equal({"MessageBoxForm:هشدار:سند تبدیل نشده ای انتخاب نشده است", "MessageBoxForm:هشدار:برای این نوع سند، سند اتوماتیک صادر نمی شود: خرید امانی"}, Refused)
    End Sub

    ' Opens FrmConvertSanad from its menu entry, lists Rows (AutoId, IdTypeSanad, TypeSanad,
    ' IdSanad), ticks them all and issues; returns the boxes the issue showed.
    Private Shared Function Issue(ParamArray Rows()() As Object) As List(Of String)
        Dim Seen As New List(Of String)
        OperationTests.OpenFromMenu(Of CYVOVO.FrmConvertSanad)("FrmConvertSanad",
            Sub(F)
                Dim T As New DataTable
                T.Columns.Add("AutoId") : T.Columns.Add("IdTypeSanad") : T.Columns.Add("TypeSanad") : T.Columns.Add("IdSanad")
                For Each R In Rows
                    T.Rows.Add(R)
                Next
                F.DGV.DataSource = T
                F.ChkAllSanad.Checked = True
                Seen = Modal.Run(Sub() F.btnSave.PerformClick())
            End Sub)
        Return Seen
    End Function

    ' Issuing with the floating coding: a box-to-box (16), a box addition (20), a receipt (11), a
    ' party correction (25), a purchase invoice charge (9), an other charge (10) and a payment (12)
    ' document whose routine fails (no server here) each show their own error, and the failure of
    ' one does not stop the next.
    <Fact>
    Public Sub ConvertSanad_FailedIssuesAreShownAndOthersGoOn()
        Dim Seen As New List(Of String), Before As Boolean = CYVOVO.hasNewFloatingCoding
        CYVOVO.hasNewFloatingCoding = True
        Try
            Seen = Issue({5, 16, "صندوق به صندوق", DBNull.Value}, {6, 20, "اضافات صندوق", DBNull.Value}, {7, 11, "دریافت از طرف حساب", DBNull.Value}, {8, 25, "اصلاحیه طرف حساب", DBNull.Value},
                         {9, 9, "هزینه فاکتور خرید", DBNull.Value}, {10, 10, "سایر هزینه ها", DBNull.Value}, {11, 12, "پرداخت به طرف حساب", DBNull.Value})
        Finally
            CYVOVO.hasNewFloatingCoding = Before
        End Try
        Dim Errors = Seen.Where(Function(S) S.StartsWith("MessageBoxForm:خطا:")).ToList
        Assert.Contains(Errors, Function(S) S.Contains("متد: BoxToBox"))
        Assert.Contains(Errors, Function(S) S.Contains("متد: AddBox"))
        Assert.Contains(Errors, Function(S) S.Contains("متد: GetQuery"))
        Assert.Contains(Errors, Function(S) S.Contains("متد: EditP"))
        Assert.Contains(Errors, Function(S) S.Contains("متد: FactorCharge"))
        Assert.Contains(Errors, Function(S) S.Contains("متد: OtherCharge"))
        Assert.Contains(Errors, Function(S) S.Contains("متد: PayQuery"))
    End Sub

    ' Issuing: a routine that fails (no server here) says so in GetSanadInfo's own error box, naming
    ' it, and the other ticked rows are still issued before the list is shown again.
    <Fact>
    Public Sub ConvertSanad_IssueFailuresAreReported()
        Dim Shown = Issue({1, 15, "درآمد", DBNull.Value}, {2, 23, "کسورات بانک", DBNull.Value}, {3, 25, "اصلاحیه طرف حساب", DBNull.Value}, {4, 11, "دریافت از طرف حساب", DBNull.Value})
        Assert.Equal({"getDaramad", "getDecBank", "EditPeople", "getGetMoney", "btnShow_Click"}, Shown.Select(Function(S) S.Substring(S.LastIndexOf(" ") + 1)))
    End Sub

    ' A cheque state change whose voucher (ConvertChk) fails (no server here) says so in
    ' GetSanadInfo's error box.
    <Fact>
    Public Sub ConvertChk_FailureIsReported()
        Dim S As New CYVOVO.GetSanadInfo
        Assert.Equal({"ConvertChk"}, Modal.ErrorMethods(Modal.Run(Sub() S.ConvertChk(1, "26", "چک"))))
    End Sub

    ' The floating-coding asset (NewgetAmval), bank addition (NewgetAddBank) and box-to-bank
    ' (NewgetBoxToBank) vouchers that fail (no server here) say so in GetSanadInfo's error box.
    <Fact>
    Public Sub NewFloatingVouchers_FailuresAreReported()
        Dim S As New CYVOVO.GetSanadInfo
        Dim Names = {"NewgetAmval", "NewgetAddBank", "NewgetBoxToBank"}
        Assert.Equal(Names, Modal.ErrorMethods(Modal.Run(Sub() Array.ForEach(Names, Sub(N) Modal.Invoke(S, N, 5, "14")))))
    End Sub

    ' Bank to bank with the floating coding (NewgetBankToBank) reads each line's Refrence, so its
    ' query hands both the credit and the debit lines the bank's refrence; its failure (no server
    ' here) is shown in GetSanadInfo's error box.
    <Fact>
    Public Sub NewBankToBank_QuerySelectsRefrence()
        Dim S As New CYVOVO.GetSanadInfo
        Assert.Equal({"NewgetBankToBank"}, Modal.ErrorMethods(Modal.Run(Sub() Modal.Invoke(S, "NewgetBankToBank", 5, "17"))))
        Dim Text As String = CType(Modal.Field(S, "Dta").GetValue(S), SqlDataAdapter).SelectCommand.CommandText
        Assert.StartsWith("SELECT d.Idmoein ,moeinName ,d.IdTafsil ,TafsilName ,d.refrence ,d.disc ", Text)
        Assert.All(Text.Split({" UNION ALL "}, StringSplitOptions.None), Sub(P) Assert.Contains("TafsilName as TafsilName ,Define_Bank.refrence ,Moein_Bank.disc ", P))
    End Sub
End Class
