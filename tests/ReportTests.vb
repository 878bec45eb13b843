Imports CrystalDecisions.CrystalReports.Engine

' Reports: the Cached* wrappers hand out their report class, and a form of the program hands its
' figures to FrmPrint, whose viewer shows them.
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
            Dim Shown As New List(Of String)
            Dim Report As Object = Nothing
            Dim Seen = Modal.Run(Sub() Modal.Invoke(F, "BtnPrint_Click", F.BtnPrint, EventArgs.Empty),
                Sub(W)
                    Dim P As CYVOVO.FrmPrint = TryCast(W, CYVOVO.FrmPrint)
                    If P Is Nothing Then Exit Sub
                    Report = P.CRV.ReportSource
                    For Each Page As TabPage In CType(P.CRV.Controls(0), TabControl).TabPages
                        Dim Dt As DataTable = CType(CType(Page.Controls(0), DataGridView).DataSource, DataTable)
                        If Dt IsNot Nothing Then
                            For Each R As DataRow In Dt.Rows
                                Shown.Add(String.Join("|", R.ItemArray))
                            Next
                        Else
                            For Each R As DataGridViewRow In CType(Page.Controls(0), DataGridView).Rows
                                Shown.Add(R.Cells(0).Value & "=" & R.Cells(1).Value)
                            Next
                        End If
                    Next
                End Sub)
            Assert.Equal({"FrmPrint:" & New CYVOVO.FrmPrint().Text}, Seen)
            Assert.IsType(Of CYVOVO.CRP_Report_Sarmayeh_Darsad)(Report)
            Assert.Equal({"علی|4000000|25|1250000", "رضا|6000000|75|3750000", "Str1=1403/12/30", "Str2=--", "Str3=5,000,000"}, Shown)
        End Using
    End Sub
End Class
