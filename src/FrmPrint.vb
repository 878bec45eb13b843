Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

''' <summary>
''' Report window. The caller sets CHoose (which report), and the data: PrintSQl (a query run
''' here), or a ready table (DtPeopleList, DtMoeinKardex, DtTraz, DtsSetFactor, DtCompareSell), or IdFactor and
''' State for one invoice; Str1..Str7, str9 and State carry the titles and bounds printed on it.
''' With CHoose empty the caller has already given CRV its ReportSource.
''' </summary>
Public Class FrmPrint

    Public CHoose As String = ""
    Public PrintSQl As String = ""
    Public Str1 As String = ""
    Public Str2 As String = ""
    Public Str3 As String = ""
    Public Str4 As String = ""
    Public Str5 As String = ""
    Public Str6 As String = ""
    Public Str7 As String = ""
    Public str9 As String = ""
    Public State As String = ""
    Public IdFactor As Long = 0
    Public DtPeopleList As DataTable = Nothing
    Public DtMoeinKardex As DataTable = Nothing
    Public DtTraz As New DataTable("DtTraz")
    Public DtsSetFactor As DataSetFactor = Nothing
    Public DtCompareSell As DataTable = Nothing

    ' Built each time the window is shown: callers that use the default instance (FrmPrint.CHoose
    ' = ... : FrmPrint.ShowDialog()) show the same form again with new values.
    Private Sub FrmPrint_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        If Not Me.Visible Then Exit Sub
        Try
            If String.IsNullOrEmpty(CHoose) Then Exit Sub
            Dim Rpt As ReportDocument = MakeReport()
            If Rpt Is Nothing Then
                MessageBox.Show("گزارش انتخاب شده تعریف نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign Or MessageBoxOptions.RtlReading)
                Exit Sub
            End If
            CRV.ReportSource = Rpt
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmPrint", "FrmPrint_VisibleChanged")
        Finally
            Pic1.Visible = False
        End Try
    End Sub

    ''' <summary>The report class that goes with each CHoose key; Nothing for an unknown key.</summary>
    Public Shared Function ReportFor(ByVal Key As String, Optional ByVal Kind As String = "") As ReportDocument
        Select Case UCase(Key)
            Case "PORSANT" : Return New CRP_ReportPorsant
            Case "MOJODYMONEYKALAEXP" : Return New CRP_Report_Mojodi_Money_KalaEXP
            Case "FACTOR" : Return FactorReport(Kind)
            Case "REPORTSERVICEDATE" : Return New CRP_Report_Service_Kala
            Case "TARAZ8DOBL6", "TARAZ8DOBL8" : Return New CRP_TrazNew
            Case "TRAZDOBLEXPERIMENTAL" : Return New CRP_TarazExperiment
            Case "DOUBLEDAFTARKOL" : Return New CRP_Report_rokesh_sanad
            Case "DOUBLEDAFTARKOLCIRCULATION" : Return New CRP_Report_Multi_Rokesh_Sanad
            Case "REPORTVISITPEOPLE" : Return New CRP_ReportNewPeopleVisit
            Case "KALABATCH" : Return New CRP_Report_Kardex_Kala_Batch
            Case "KARDEXKALA_EXP" : Return New CRP_Report_Kardex_Kala_Exp
            Case "SABADRDISCOUNT" : Return New CRP_Report_Discount
            Case "KALARDISCOUNT" : Return New CRP_Report_KalaDiscount
            Case "GARDESHKALA" : Return New CRP_Gardesh_Kala
            Case "REPORTRECIVER", "REPORTRECIVER2" : Return New CRP_FactorDeliveryStatus
            Case "DARSADSARMAYE" : Return New CRP_Report_Sarmayeh_Darsad
            Case "SODPART" : Return New CRP_SODPART
            Case "KALASOD" : Return New CrpKalaSod
            Case "COMPARESELL" : Return New Crp_ReportCompareSell2
        End Select
        Return Nothing
    End Function

    ''' <summary>
    ''' The invoice layout for a factor kind (the CmbFac index of FrmFactor): sell and consignment
    ''' sell, buy, consignment buy and supply receipt, damage, pre-invoice, service.
    ''' </summary>
    Public Shared Function FactorReport(ByVal Kind As String) As ReportDocument
        Select Case Val(Kind)
            Case 0, 2, 9, 10 : Return New CRP_Factor_Buy_A4EF
            Case 6 : Return New CRP_Factor_Damage_A4E_K
            Case 7 : Return New CRP_Factor_PishSell_A4E_K
            Case 8 : Return New CRP_Factor_Service_A4E
            Case Else : Return New CRP_Factor_sell_A4ES3
        End Select
    End Function

    Private Function MakeReport() As ReportDocument
        Dim Rpt As ReportDocument = ReportFor(CHoose, State)
        If Rpt Is Nothing Then Return Nothing
        Select Case UCase(CHoose)
            Case "PORSANT"
                Dim Ds As New DataSetMojodyKala
                FillTable(Ds.DataTable1)
                Rpt.SetDataSource(Ds)
            Case "MOJODYMONEYKALAEXP"
                Dim Ds As New DataSetMojodyMoney
                FillTable(Ds.DataTable1)
                Rpt.SetDataSource(Ds)
            Case "FACTOR"
                Rpt.SetDataSource(FactorData(IdFactor, CInt(Val(State))))
                Rpt.SetParameterValue("IdPeople", str9)
            Case "REPORTSERVICEDATE"
                Rpt.SetDataSource(DtsSetFactor)
                Rpt.SetParameterValue("Str1", Str1)
            Case "DOUBLEDAFTARKOL", "DOUBLEDAFTARKOLCIRCULATION"
                Dim Ds As New DataSetDaftarKol
                FillTable(Ds.DataTable2)
                Rpt.SetDataSource(Ds)
            Case "REPORTVISITPEOPLE"
                Rpt.SetDataSource(DtPeopleList)
            Case "KALABATCH", "KARDEXKALA_EXP"
                ' The caller leaves the header and the totals of the kardex in the shared Tmp* fields.
                Rpt.SetDataSource(DtMoeinKardex)
                Rpt.SetParameterValue("NamKala", Tmp_Namkala)
                Rpt.SetParameterValue("KolMandeh", TmpTell1)
                Rpt.SetParameterValue("JozMandeh", TmpTell2)
                Rpt.SetParameterValue("InKol", Tmp_String1)
                Rpt.SetParameterValue("InJoz", TmpAddress)
                Rpt.SetParameterValue("OutKol", TmpVahed)
                Rpt.SetParameterValue("OutJoz", Tmp_String2)
                Rpt.SetParameterValue("Discount", Tmp_Mon)
                Rpt.SetParameterValue("AzDate", Tmp_OneGroup)
                Rpt.SetParameterValue("TaDate", Tmp_TwoGroup)
            Case "REPORTRECIVER", "REPORTRECIVER2"
                Dim Ds As New DataSetFroshAllUser
                FillTable(Ds.DtReportReciver)
                Rpt.SetDataSource(Ds)
            Case "DARSADSARMAYE", "KALASOD"
                Rpt.SetDataSource(DtTraz)
            Case "COMPARESELL"
                ' Str1..Str7 are the people, the grouping, the dates, the print date and the net, sale and return invoice counts.
                Rpt.SetDataSource(DtCompareSell)
                For Each P In {"StrPerson", "StrType", "StrDate", "PrintDate", "CountFactorNet", "CountNKhalesFactor", "countbackFactor"}.Zip({Str1, Str2, Str3, Str4, Str5, Str6, Str7}, Function(N, V) New With {N, V})
                    Rpt.SetParameterValue(P.N, P.V)
                Next
                Return Rpt
            Case Else
                Dim Dt As New DataTable(CHoose)
                FillTable(Dt)
                Rpt.SetDataSource(Dt)
        End Select
        If UCase(CHoose) <> "FACTOR" AndAlso UCase(CHoose) <> "KALABATCH" AndAlso UCase(CHoose) <> "KARDEXKALA_EXP" AndAlso UCase(CHoose) <> "REPORTSERVICEDATE" Then
            ' Str1/State are the from/to dates of the date-bounded reports; Str2..Str7 the other titles.
            If Str1 <> "" Then Rpt.SetParameterValue("Str1", Str1)
            If State <> "" Then Rpt.SetParameterValue("State", State)
            If Str2 <> "" Then Rpt.SetParameterValue("Str2", Str2)
            If Str3 <> "" Then Rpt.SetParameterValue("Str3", Str3)
            If Str4 <> "" Then Rpt.SetParameterValue("Str4", Str4)
            If Str5 <> "" Then Rpt.SetParameterValue("Str5", Str5)
            If Str6 <> "" Then Rpt.SetParameterValue("Str6", Str6)
            If Str7 <> "" Then Rpt.SetParameterValue("Str7", Str7)
        End If
        Return Rpt
    End Function

    ''' <summary>Runs the caller's PrintSQl into the report's table.</summary>
    Private Sub FillTable(ByVal Dt As DataTable)
        Using Da As New SqlDataAdapter(PrintSQl, DataSource)
            Da.SelectCommand.CommandTimeout = 0
            Da.Fill(Dt)
        End Using
    End Sub

    ''' <summary>
    ''' One invoice (header, customer and rows) in the DataSetFactor table the invoice layouts read.
    ''' </summary>
    Public Shared Function FactorData(ByVal Id As Long, ByVal Kind As Integer) As DataSetFactor
        Dim Ds As New DataSetFactor
        Dim T As FrmFactor.FactorTables = FrmFactor.TablesOf(Kind)
        ' Columns a kind's tables do not have are given as 0 or empty.
        Dim Query As String = "SELECT R.KolCount ," & If(Kind = 8, "0", "R.JozCount") & " AS JozCount ,R.Fe" &
            If(Kind = 6, " ,0 AS DarsadDiscount ,0 AS DarsadMon", " ,R.DarsadDiscount ,R.DarsadMon") & " ,R.Mon ,R.KalaDisc ,K.Nam AS NamKala" &
            " ,L.IdFactor ,L.D_date AS d_date ," & If(T.HasPeople, "P.Nam AS People ,P.Address ,P.Tell1 AS Tell", "N'' AS People ,N'' AS Address ,N'' AS Tell") &
            " ,L.Disc ,N'" & FrmFactor.KindNames(Kind) & "' AS TypeFac" &
            If(T.HasMoney, " ,L.Discount AS DiscountC ,L.MonAdd AS [Add] ,L.MonDec AS [Dec]", " ,0 AS DiscountC ,0 AS [Add] ,0 AS [Dec]") &
            " ,( SELECT TOP 1 CompanyName FROM Define_Company WHERE IdUser = @IdUser ) AS CompanyName" &
            " FROM " & T.List & " AS L INNER JOIN " & T.Rows & " AS R ON R.IdFactor = L.IdFactor" &
            " INNER JOIN " & T.Item & " AS K ON K.ID = R." & T.ItemId & If(T.HasPeople, " LEFT JOIN Define_People AS P ON P.ID = L.IdName", "") &
            " WHERE L.IdFactor = @IdFactor"
        Using Da As New SqlDataAdapter(Query, DataSource)
            Da.SelectCommand.Parameters.AddWithValue("@IdFactor", Id)
            Da.SelectCommand.Parameters.AddWithValue("@IdUser", Id_User)
            Da.Fill(Ds.DataTable1)
        End Using
        Return Ds
    End Function

End Class
