' Profit reports: AllKalaSod ("سود کالا"), opened through FrmMain's menu entry.
Public Class SodTests
    ' "محاسبه سود" asks for the sale lines its filters select (values as parameters) and gives each
    ' line its cost and profit by SodKala's rules, then the totals (no server here: each cost lookup
    ' fails into its error box and counts as 0); "سود فاکتور" opens SodKala on the invoice in the box
    ' (and refuses an empty box); "چاپ لیست" hands the lines to FrmPrint's KALASOD report.
    <Fact>
    Public Sub AllKalaSod_ProfitOfTwoSaleLines_FactorSodAndPrint()
        Dim Query As SqlClient.SqlCommand = Nothing, Lines As New List(Of String), Totals As String = "", Refused As New List(Of String)
        Dim Opened As String = "", Report As Object = Nothing, Shown As List(Of String) = Nothing
        OperationTests.OpenFromMenu(Of CYVOVO.AllKalaSod)("AllKalaSod",
            Sub(F)
                F.TxtIdName.Text = "7" : F.TxtIdKala.Text = "12,40"
                Query = Modal.Invoke(F, "SellLinesCommand")
                Dim T As New DataTable
                For Each C In {"IdFactor", "D_date", "IdKala", "KalaName", "KolCount", "JozCount", "Fe", "DarsadDiscount", "DarsadMon", "Mon", "MonSell", "IdAnbar"}
                    T.Columns.Add(C, If(C = "D_date" Or C = "KalaName", GetType(String), GetType(Double)))
                Next
                T.Rows.Add(101, "1403/05/01", 12, "چای", 2, 0, 1200, 0, 0, 2400, 2400, 1)
                T.Rows.Add(102, "1403/05/02", 40, "قند", 1, 3, 500, 100, 1500, 0, 0, 1)
                Modal.Run(Sub() Modal.Invoke(F, "CalculateSod", T))
                For Each R As DataGridViewRow In F.DGV1.Rows
                    Lines.Add(String.Join("|", {"Cln_IdFactorSell", "Cln_SodKala", "Cln_EndMon", "Cln_DarsadSodBuy", "Cln_DarsadSodSell"}.Select(Function(C) R.Cells(C).Value)))
                Next
                Totals = String.Join("|", F.TxtMonFac.Text, F.TxtSumEndMon.Text, F.TxtAllSod.Text, F.Txtallmoney.Text, F.TxtAvgSod.Text)
                Refused = Modal.Run(Sub() F.Btn_FactorSod.PerformClick())
                F.TxtIdFac.Text = "102"
                Modal.Run(Sub() F.Btn_FactorSod.PerformClick(),
                    Sub(S)
                        Dim K As CYVOVO.SodKala = TryCast(S, CYVOVO.SodKala)
                        If K IsNot Nothing Then Opened = String.Join("|", K.LFactor.Text, K.LState.Text, K.TxtDate.ThisText)
                    End Sub)
                Modal.Run(Sub() F.BtnPrint.PerformClick(),
                    Sub(S)
                        Dim P As CYVOVO.FrmPrint = TryCast(S, CYVOVO.FrmPrint)
                        If P IsNot Nothing Then Report = P.CRV.ReportSource : Shown = Modal.Shown(P.CRV)
                    End Sub)
            End Sub, "admin")
        Dim Today As String = CYVOVO.GetDate(0)
        Assert.Contains(" WHERE ListFactorSell.Activ = 1 AND ListFactorSell.Stat = 3 AND KalaFactorSell.Activ = 1 AND ListFactorSell.D_date >= @AzDate AND ListFactorSell.D_date <= @TaDate AND ListFactorSell.IdName = @IdName AND KalaFactorSell.IdKala IN (@IdKala0,@IdKala1) ", Query.CommandText)
        ' Each line priced as SodKala's invoice query prices it: net of its line discount, no warehouse.
        Assert.Contains(" ,CASE WHEN KalaFactorSell.DarsadDiscount = 100 THEN KalaFactorSell.Fe ELSE ROUND((KalaFactorSell.Fe * CASE WHEN Define_Kala.DK = 1 THEN KalaFactorSell.JozCount ELSE KalaFactorSell.KolCount END - KalaFactorSell.DarsadMon) / ", Query.CommandText)
        Assert.DoesNotContain(" ,KalaFactorSell.IdAnbar ,", Query.CommandText)
        Assert.Equal({"@AzDate=" & Today, "@TaDate=" & Today, "@IdName=7", "@IdKala0=12", "@IdKala1=40"},
                     Query.Parameters.Cast(Of SqlClient.SqlParameter)().Select(Function(P) P.ParameterName & "=" & CStr(P.Value)))
        ' Line 101: 2 packs at 1200 over no cost; line 102: 3 pieces at a 100 percent discount.
        Assert.Equal({"101|2400|0|100|100", "102|0|0|0|0"}, Lines)
        Assert.Equal("1,500|0|2,400|2,400|100", Totals)
        Assert.Equal({"MessageBoxForm:کاربر گرامی:شماره فاکتور را وارد کنید"}, Refused)
        Assert.Equal("102|3|1403/05/02", Opened)
        Assert.IsType(Of CYVOVO.CrpKalaSod)(Report)
        Assert.Equal({"Str1=" & Today, "State=" & Today}, Shown.Skip(2))
        Assert.StartsWith("101|1403/05/01|12|چای|", Shown(0))
    End Sub

    ' FrmSodPart ("سود بچ کالا") hands FrmPrint a query that runs for each choice: the dated one is
    ' not a comment, a time limit with both date boxes off is the undated query (not the previous
    ' run's), and with no result box ticked no row passes. Without a server the trace write after
    ' the query is set fails, so the query is read from FrmPrint's default instance.
    <Fact>
    Public Sub SodPart_ReportQueryForEachChoice()
        Dim Sqls As New List(Of String)
        Using F As New CYVOVO.FrmSodPart
            F.TxtName.Text = "شربت" : F.TxtIdName.Text = "21"
            Dim Report = Sub()
                             Try
                                 Modal.Run(Sub() Modal.Invoke(F, "BtnReport_Click", F.BtnReport, EventArgs.Empty))
                             Catch ex As Reflection.TargetInvocationException When ex.InnerException.StackTrace.Contains("PublicFunction.TraceUser")
                             End Try
                             Sqls.Add(CYVOVO.My.MyProject.Forms.FrmPrint.PrintSQl)
                         End Sub
            F.ChkTime.Checked = True
            Report()
            F.ChkAzDate.Checked = False : F.ChkTaDate.Checked = False
            Report()
            F.ChkTime.Checked = False
            Report()
            F.ChkSod.Checked = False : F.ChkZyan.Checked = False : F.ChkZ.Checked = False
            Report()
        End Using
        Assert.Equal(4, Sqls.Count)
        Assert.StartsWith(" SELECT * FROM ", Sqls(0))
        Assert.NotEqual(Sqls(0), Sqls(1))
        Assert.Equal(Sqls(2), Sqls(1))
        Assert.Contains(" AS Sod  WHERE 1 = 0 GROUP BY ", Sqls(3))
    End Sub

    ' S_SodoZian ("صورت سود و زیان"): a date box whose check is off sends no date, as before the
    ' time limit was first ticked, so the totals are not cut to today's date; a ticked box still
    ' sends its date.
    <Fact>
    Public Sub SodoZian_DateBoxesTurnedOffSendNoDate()
        Dim Sent As New List(Of String), Failure As String = ""
        OperationTests.OpenFromMenu(Of CYVOVO.S_SodoZian)("S_SodoZian",
            Sub(F)
                Dim Params = Sub()
                                 Using C As New SqlClient.SqlCommand
                                     Modal.Invoke(F, "AddSodoZianParameters", C)
                                     Sent.Add(C.Parameters("@AzDate").Value & "|" & C.Parameters("@TaDate").Value)
                                 End Using
                             End Sub
                Try
                    F.ChkDate.Checked = True : F.ChkAzDate.Checked = False
                    Params()
                    F.ChkDate.Checked = False
                    Params()
                Catch ex As Exception
                    Failure = If(ex.InnerException, ex).Message
                End Try
            End Sub)
        Assert.Equal("", Failure)
        Assert.Equal({"|" & CYVOVO.GetDate(0), "|"}, Sent)
    End Sub
End Class
