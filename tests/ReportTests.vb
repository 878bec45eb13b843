Imports CrystalDecisions.CrystalReports.Engine

' Reports: the Cached* wrappers hand out their report class, and a form of the program hands its
' figures to FrmPrint, whose viewer shows them; the trial-balance forms build their queries.
Public Class ReportTests
    <Fact>
    Public Sub CachedWrapper_CreateReport_GivesItsOwnReport()
        Using C As New System.ComponentModel.Container, W As New CYVOVO.CachedCRP_Report_ListCostEXP
            C.Add(W)
            Dim R As ReportDocument = W.CreateReport()
            Assert.IsType(Of CYVOVO.CRP_Report_ListCostEXP)(R)
            Assert.Same(W.Site, R.Site)
            Assert.NotSame(R, W.CreateReport())
        End Using
    End Sub

    ' FrmDarsadSarmaye's print button puts each partner's share and the chosen dates into
    ' FrmPrint's DARSADSARMAYE report, shown in its viewer.
    <Fact>
    Public Sub DarsadSarmaye_Print_ShowsTheSharesAndDatesInTheViewer()
        Using F As New CYVOVO.FrmDarsadSarmaye
            F.DGV.Rows.Add(1, "علی", "4000000", 25, "1,250,000")
            F.DGV.Rows.Add(2, "رضا", "6000000", 75, "3,750,000")
            F.ChkAzDate.Checked = True
            F.FarsiDate1.ThisText = "1403/12/30"
            F.TxtSarmayeh.Text = "5000000"
            Dim Shown As List(Of String) = Nothing
            Dim Report As Object = Nothing
            Dim Seen = Modal.Run(Sub() Modal.Invoke(F, "BtnPrint_Click", F.BtnPrint, EventArgs.Empty),
                Sub(W)
                    Dim P As CYVOVO.FrmPrint = TryCast(W, CYVOVO.FrmPrint)
                    If P Is Nothing Then Exit Sub
                    Report = P.CRV.ReportSource
                    Shown = Modal.Shown(P.CRV)
                End Sub)
            Assert.Equal({"FrmPrint:" & New CYVOVO.FrmPrint().Text}, Seen)
            Assert.IsType(Of CYVOVO.CRP_Report_Sarmayeh_Darsad)(Report)
            Assert.Equal({"علی|4000000|25|1250000", "رضا|6000000|75|3750000", "Str1=1403/12/30", "Str2=--", "Str3=5,000,000"}, Shown)
        End Using
    End Sub

    ' Typed DataSets: FrmServiceDateReport puts the ticked service rows into DataSetFactor's
    ' DataTable2 for FrmPrint's service report, headed by the chosen customer and dates.
    <Fact>
    Public Sub ServiceDateReport_PrintList_FillsDataSetFactorWithTickedRows()
        Using F As New CYVOVO.FrmServiceDateReport
            For Each T In {({"7", "علی", "سرویس کولر", "2", "150000", "1403/12/30", "0912", "تهران", True}),
                           ({"8", "رضا", "تعمیر", "1", "90000", "1404/01/05", "0913", "قم", False}),
                           ({"9", "علی", "شارژ گاز", "1", "70000", "1404/01/07", "0912", "تهران", True})}
                Dim R As DataGridViewRow = F.DGV.Rows(F.DGV.Rows.Add())
                For Each C In {"ClnIdFactor", "ClnPeopleName", "ClnKalaName", "ClnCount", "ClnMon", "ClnServiceDate", "ClnTell", "ClnAddress", "ClnSelect"}.Select(Function(N, I) New With {N, I})
                    R.Cells(C.N).Value = T(C.I)
                Next
            Next
            F.ChkPeople.Checked = True
            F.TxtPeople.Text = "علی"
            F.ChkDate.Checked = True
            F.FarsiDate1.ThisText = "1403/12/01"
            F.FarsiDate2.ThisText = "1404/01/31"
            Dim Data As CYVOVO.DataSetFactor = Nothing, Report As Object = Nothing, Shown As List(Of String) = Nothing
            Dim Seen = Modal.Run(Sub() Modal.Invoke(F, "BtnPrintList_Click", F.BtnPrintList, EventArgs.Empty),
                Sub(W)
                    Dim P As CYVOVO.FrmPrint = TryCast(W, CYVOVO.FrmPrint)
                    If P Is Nothing Then Exit Sub
                    Data = P.DtsSetFactor : Report = P.CRV.ReportSource : Shown = Modal.Shown(P.CRV)
                End Sub)
            Assert.Single(Seen)
            Assert.IsType(Of CYVOVO.CRP_Report_Service_Kala)(Report)
            Assert.Equal({"7 سرویس کولر 2 150000 1403/12/30 تهران", "9 شارژ گاز 1 70000 1404/01/07 تهران"},
                         Data.DataTable2.Rows.Cast(Of CYVOVO.DataSetFactor.DataTable2Row)().Select(Function(R) R.IdFactor & " " & R.NamKala & " " & R.KolCount & " " & R.Mon & " " & R.D_date & " " & R.Disc))
            Assert.Equal(" طرف حساب: علی///" & " از تاریخ: 1403/12/01 تا تاریخ: 1404/01/31", Shown.Last().Substring(5))
            Assert.Equal(3, Shown.Count)
            Assert.True(F.Enabled)
        End Using
    End Sub

    ' FrmPrint's choice of report: every key its callers set (FrmDarsadSarmaye, FrmPilotTaraz,
    ' FrmNewDaftarKol, Kardex_Kala_Exp, ...) has a layout, each invoice kind its own, and an
    ' unknown key is refused with a message instead of an empty window.
    <Fact>
    Public Sub FrmPrint_ReportFor_KnowsEveryCallersKey()
        For Each Code As String In {"DARSADSARMAYE", "FACTOR", "GARDESHKALA", "KALABATCH", "KALARDISCOUNT", "KARDEXKALA_EXP", "MOJODYMONEYKALAEXP", "PORSANT",
                         "REPORTSERVICEDATE", "REPORTVISITPEOPLE", "SABADRDISCOUNT", "SODPART", "TRAZDOBLEXPERIMENTAL", "DOUBLEDAFTARKOL",
                         "DOUBLEDAFTARKOLCIRCULATION", "TARAZ8DOBL6", "TARAZ8DOBL8", "ReportReciver"}
            Assert.True(CYVOVO.FrmPrint.ReportFor(Code) IsNot Nothing, Code)
        Next
        Assert.Equal({"CRP_Factor_Buy_A4EF", "CRP_Factor_sell_A4ES3", "CRP_Factor_Damage_A4E_K", "CRP_Factor_PishSell_A4E_K", "CRP_Factor_Service_A4E", "CRP_Factor_Buy_A4EF"},
                     {0, 3, 6, 7, 8, 10}.Select(Function(K) CYVOVO.FrmPrint.ReportFor("FACTOR", CStr(K)).GetType().Name))
        Assert.Null(CYVOVO.FrmPrint.ReportFor("NOSUCH"))
        Using P As New CYVOVO.FrmPrint With {.CHoose = "NOSUCH"}
            Assert.Equal({"MessageBoxForm:هشدار:گزارش انتخاب شده تعریف نشده است"}, Modal.Run(Sub() P.Show()))
            Assert.Null(P.CRV.ReportSource)
            P.Close()
        End Using
    End Sub

    ' FrmReportReciver's per-driver report counts each driver's exits by ExitFactor.IdDriver and
    ' keeps only the invoices holding the goods ticked in the list.
    <Fact>
    Public Sub ReportReciver_DriverReport_CountsByDriverAndTickedGoods()
        Dim Sql As String = ""
        Using F As New CYVOVO.FrmReportReciver
            F.DGV.Rows.Add("گروه", "چای", 5, False, True)
            F.DGV.Rows.Add("گروه", "قند", 6, False, False)
            F.RdoDriver.Checked = True
            F.TxtDriver.Text = "حسین" : F.TxtIdDriver.Text = "3"
            Modal.Run(Sub() Modal.Invoke(F, "BtnReport_Click", F.BtnReport, EventArgs.Empty), Sub(W) If TypeOf W Is CYVOVO.FrmPrint Then Sql = CType(W, CYVOVO.FrmPrint).PrintSQl)
        End Using
        Assert.Contains("FROM ExitFactor WHERE ExitFactor.IdDriver = AllData.Id ) AS CountExit", Sql)
        Assert.Contains("From KalaFactorSell Where 1 = 1  And IdKala in (5) ))", Sql)
    End Sub

    ' FrmNewDaftarKol's "کل / معین" level: the four-column query keeps the chosen date, and the
    ' six-column query's outer account filter names only the columns its derived table has.
    <Fact>
    Public Sub NewDaftarKol_KolMoeinLevelKeepsItsFilters()
        Using F As New CYVOVO.FrmNewDaftarKol
            F.ChkDouble.Checked = True : F.ChkGroupCoding.Checked = True : F.ChkKolCoding.Checked = True : F.ChkMoeinCoding.Checked = True
            F.TxtIdGroupDouble.Text = "1" : F.TxtIdkol.Text = "2" : F.TxtIdmoein.Text = "3"
            F.ChkDate.Checked = True : F.ChkAzDate.Checked = True : F.FarsiDateaz.ThisText = "1403/01/01"
            F.CmbSarFasl.Text = F.CmbSarFasl.Items(4)
            F.RBtTaraz4.Checked = True
            Dim Four As String = Modal.Invoke(F, "GetQuery", 0, 0)
            F.RBtTaraz6.Checked = True
            Dim Six As String = Modal.Invoke(F, "GetQuery", 0, 0)
            Assert.Contains("D_Date>=N'1403/01/01'", Four)
            Assert.DoesNotContain("define_coding.Idmoein=", Six.Substring(Six.LastIndexOf(") AS d ")))
        End Using
    End Sub

    ' FrmPilotTaraz at "کل / معین", six columns: every posting line it sums is of a posted
    ' document, and a from-date ticked without the date filter is not put in the header.
    <Fact>
    Public Sub PilotTaraz_KolMoeinSixColumnsPostedOnlyAndHeaderDate()
        Using F As New CYVOVO.FrmPilotTaraz
            F.CmbSarFasl.Text = F.CmbSarFasl.Items(4)
            F.RBtTaraz6.Checked = True
            F.ChkDate.Checked = False : F.ChkAzDate.Checked = True : F.FarsiDateaz.ThisText = "1403/01/01"
            Dim Sql As String = Nothing, Str1 As String = Nothing
            Modal.Run(Sub() Modal.Invoke(F, "BtnSave_Click", F.BtnSave, EventArgs.Empty),
                Sub(W)
                    Dim P As CYVOVO.FrmPrint = TryCast(W, CYVOVO.FrmPrint)
                    If P IsNot Nothing Then Sql = P.PrintSQl : Str1 = P.Str1
                End Sub)
            Dim Count = Function(S As String) (Sql.Length - Sql.Replace(S, "").Length) \ S.Length
            Assert.Equal(Count("INNER JOIN ItemSanadDouble"), Count("SanadState>0"))
            Assert.Equal("", Str1)
        End Using
    End Sub

    ' FrmPilotTaraz's query builder: at every level and in every layout the lines it sums keep the
    ' chosen date range.
    <Fact>
    Public Sub PilotTaraz_GetQuery_EveryLevelKeepsTheDateRange()
        Using F As New CYVOVO.FrmPilotTaraz
            F.ChkDate.Checked = True : F.ChkAzDate.Checked = True : F.FarsiDateaz.ThisText = "1403/01/01"
            Dim Missing As New List(Of String)
            For I = 0 To 7
                F.CmbSarFasl.Text = F.CmbSarFasl.Items(I)
                For Each R In {F.RBtTaraz4, F.RBtTaraz6, F.RBtTaraz8}
                    R.Checked = True
                    If Not CStr(Modal.Invoke(F, "GetQuery", 0, 0)).Contains("D_Date>=N'1403/01/01'") Then Missing.Add(I & R.Name)
                Next
            Next
            Assert.Empty(Missing)
        End Using
    End Sub

    ' FrmPilotTaraz's query builder at "کل / معین / تفصیلی", four columns: each line's name starts
    ' with its kol's name (the row with Idmoein = 0), as in the six- and eight-column forms.
    <Fact>
    Public Sub PilotTaraz_GetQuery_KolMoeinTafsilFourColumnsNamesTheKolFirst()
        Using F As New CYVOVO.FrmPilotTaraz
            F.CmbSarFasl.Text = F.CmbSarFasl.Items(7)
            F.RBtTaraz4.Checked = True
            Dim Sql As String = Text.RegularExpressions.Regex.Replace(CStr(Modal.Invoke(F, "GetQuery", 0, 0)), "\s+", " ")
            Assert.Contains("END ,( ( SELECT nam FROM Define_Coding WHERE Idgroup = d.Idgroup AND idKol = d.IdKol AND Idmoein = 0 AND IdTafsil = 0 ) + '/'", Sql)
        End Using
    End Sub
End Class
