Imports System.Data.SqlClient

' ReportCompareSell ("مقایسه فروش") through FrmMain's menu entry: its print button refuses an
' empty goods selection, asks the server for the sale and return lines of the ticked goods, people,
' dates and users (each a parameter), and shows the comparison of the lines in FrmPrint's viewer.
Public Class CompareSellTests
    <Fact>
    Public Sub CompareSell_FromMenu_RefusesEmptyAndShowsTheComparedLines()
        ' Each list is filled inside the callback and checked only after OpenFromMenu returns, so
        ' every assertion runs once the form is gone.
        Dim Refused As New List(Of String), Failed As New List(Of String), Params As New List(Of String), Shown As List(Of String) = Nothing
        Dim Text As String = "", Report As Object = Nothing
        OperationTests.OpenFromMenu(Of CYVOVO.ReportCompareSell)("ReportCompareSell",
            Sub(F)
                ' No goods row is ticked yet, so the first print click stops at the warning. Only
                ' علی, with id 7, is ticked among the people, which later becomes @P0=7.
                F.DGV.Rows.Add("قند", 11, False) : F.DGV.Rows.Add("چای", 12, False) : F.DGV.Rows.Add("برنج", 13, False)
                F.DGV2.Rows.Add("علی", 7, True) : F.DGV2.Rows.Add("رضا", 8, False)
                Refused = Modal.Run(Sub() F.BtnPrint.PerformClick())
                ' Ticking rows 0 and 2 selects goods 11 and 13, which become @K0 and @K1.
                F.DGV("Cln_Select", 0).Value = True : F.DGV("Cln_Select", 2).Value = True
                F.ChkTime.Checked = True
                F.FarsiDate1.ThisText = "1403/01/01" : F.FarsiDate2.ThisText = "1403/12/29"
                ' The user list "3,8" is split into one parameter per id, @U0=3 and @U1=8.
                F.ChkUser.Checked = True : F.TxtIdUser.Text = "3,8"
                ' With every filter set, the click reaches the server; none answers here, so a
                ' single error box comes back.
                Failed = Modal.Run(Sub() F.BtnPrint.PerformClick())
                ' The command the click would run is rebuilt through CompareSellCommand and read
                ' without being executed.
                Using Cmd As SqlCommand = Modal.Invoke(F, "CompareSellCommand")
                    Text = Cmd.CommandText
                    Params = Cmd.Parameters.Cast(Of SqlParameter).Select(Function(P) P.ParameterName & "=" & CStr(P.Value)).ToList()
                End Using
                ' These are three sale lines (Kind 0, invoices 1 and 2) and one return line (Kind
                ' 1, invoice 9). For قند, sales are 3000 + 1000 = 4000 on 4 units; the 1000 return
                ' leaves 3000 net on 3 units.
                Dim Lines = PickerTests.Table("Kind IdFactor IdKala KalaNam NamOne GroupName SabadName PeopleNam VisitorNam KolCount JozCount Mon DarsadMon AddedValue Porsant",
                    {0, 1, 11, "قند", "خوراکی", "خوراکی-قند", "", "علی", "", 3, 0, 3000, 300, 270, 30},
                    {0, 1, 13, "برنج", "خوراکی", "خوراکی-غلات", "", "علی", "", 1, 0, 1000, 0, 90, 0},
                    {0, 2, 11, "قند", "خوراکی", "خوراکی-قند", "", "علی", "", 1, 0, 1000, 0, 90, 10},
                    {1, 9, 11, "قند", "خوراکی", "خوراکی-قند", "", "علی", "", 1, 0, 1000, 0, 90, 10})
                ' The lines are handed straight to ShowCompareSell, and the handler keeps the
                ' FrmPrint viewer's report and the values it shows.
                Modal.Run(Sub() Modal.Invoke(F, "ShowCompareSell", Lines),
                    Sub(P)
                        If TypeOf P Is CYVOVO.FrmPrint Then Report = CType(P, CYVOVO.FrmPrint).CRV.ReportSource : Shown = Modal.Shown(CType(P, CYVOVO.FrmPrint).CRV)
                    End Sub)
            End Sub, "admin")
        Assert.Equal({"MessageBoxForm:هشدار:کالایی انتخاب نشده است"}, Refused)
        Assert.StartsWith("MessageBoxForm:خطا", Assert.Single(Failed))
        ' The parameters come in the order goods, people, users, then the two dates, and no value
        ' is written into the query text.
        Assert.Equal({"@K0=11", "@K1=13", "@P0=7", "@U0=3", "@U1=8", "@AzDate=1403/01/01", "@TaDate=1403/12/29"}, Params)
        Assert.Contains(" WHERE L.Activ = 1 AND R.Activ = 1 AND R.IdKala IN (@K0,@K1) AND L.IdName IN (@P0) AND L.IdUser IN (@U0,@U1) AND L.Stat = 3 AND L.D_date >= @AzDate AND L.D_date <= @TaDate UNION ALL ", Text)
        ' Added value on the line's net (as FrmUpdateFe and GetSanadInfo work it), a basket-less goods named ''.
        Assert.True(Text.Contains(" ,(R.Mon - R.DarsadMon) * ISNULL(R.Darsad_AddedValue, 0) / 100 AS AddedValue") AndAlso Text.Contains(" ,ISNULL(( SELECT TOP 1 SabadName"), Text)
        Assert.IsType(Of CYVOVO.Crp_ReportCompareSell2)(Report)
        ' The 80 and 20 are each goods' share of the 5000 sold. Two sale invoices less one return
        ' invoice gives CountFactorNet=1.
        Assert.Equal({"برنج|کالا|1000|1|0|1|20|0|0|0|0|0|20|1000|0|1|0|90|0|خوراکی-غلات|0|0|0|13|0|0",
                      "قند|کالا|4000|4|0|2|80|1000|1|0|1|100|80|3000|100|3|0|360|90|خوراکی-قند|40|10|30|11|300|0",
                      "StrPerson=علی", "StrType=کالا", "StrDate=از تاریخ: 1403/01/01 تا تاریخ: 1403/12/29", "PrintDate=" & CYVOVO.GetDate(0),
                      "CountFactorNet=1", "CountNKhalesFactor=2", "countbackFactor=1"}, Shown)
    End Sub

    ' A user with no rights set: after the refusal the form closes instead of being shown.
    <Fact>
    Public Sub CompareSell_NoRightsClosesTheForm()
        ' Without the "admin" argument the menu is opened by a user who has no rights set.
        Dim Seen = OperationTests.OpenFromMenu(Of CYVOVO.ReportCompareSell)("ReportCompareSell", Sub(F)
                                                                                                 End Sub)
        Assert.Contains("MessageBoxForm:هشدار:حق دسترسی برای شما تعیین نشده است", Seen)
        ' No "ReportCompareSell:" entry means the form itself was never shown.
        Assert.DoesNotContain(Seen, Function(S) S.StartsWith("ReportCompareSell:"))
    End Sub
End Class
