' Prints a receipt for one Get_Pay_Sanad record through Crystal Reports. PrintGetpay reads the
' record, its person, and the current user's company and settings into the typed DataSetGetPay. It
' adds caption, amount-text and balance columns, and when MultiHavaleh is set it loads the
' record's transfers into DataSetHavaleh for the subreport. When the record carries a cheque
' amount, it loads the cheques and expands the single row into one row per cheque. It then picks
' one of four report classes by cheque presence and the A5 setting, and prints as many copies as
' GetCountPrint returns, using the shared form state Id_User, ConectionBank, OldSanad, CurSanad
' and IdKala.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Partial Public Class FrmGetPayMobile
    Inherits Form

    ''' <summary>
    ''' Id is the Get_Pay_Sanad key. The method returns nothing and prints as a side effect; when no
    ''' row matches Id, nothing is printed and no error is reported.
    ''' </summary>
    Private Sub PrintGetpay(ByVal Id As Long)
        ' Every failure below, whether in a query, a missing cheque row, a report or the printer,
        ' jumps to the single Catch at the end. The steps after the failing one are skipped.
        Try
            Dim Query As String

            ' The query yields at most one row, since it filters on the primary Id and joins one
            ' person. Chk adds the two cheque amounts, and AllMon adds cash, discount, transfer
            ' and both cheque amounts. For example, Cash 1000, Discount 0, MonHavaleh 500,
            ' MonPayChk 200 and MonSellChk 0 give Chk 200 and AllMon 1700. Tell puts a dash before
            ' Tell2 only when Tell2 is not NULL, so "111" and "222" give "111-222", while "111"
            ' and NULL give "111". The box name is left empty when cash is 0.
            Query = " SELECT Get_Pay_Sanad.[State] ," _
                   & " Get_Pay_Sanad.Id AS IdSanad ," _
                   & " D_date ," _
                   & " Discount ," _
                   & " Cash ," _
                   & " MonHavaleh AS Havaleh ," _
                   & " (MonPayChk + MonSellChk) AS Chk ," _
                   & " AllDisc AS Disc ," _
                   & " ISNULL(Define_People.NamFac, '') + ' ' + Define_People.Nam AS Nam ," _
                   & " (ISNULL(Define_People.Tell1, '') + ISNULL(+ '-' + Define_People.Tell2," _
                   & " '')) AS Tell ," _
                   & " Define_People.[Address] AS Addres ," _
                   & " (Cash + Discount + MonHavaleh + MonPayChk + MonSellChk) AS AllMon ," _
                   & " ( SELECT TOP (1) ISNULL(Max(CompanyName), '')" _
                   & " FROM Define_Company" _
                   & " WHERE IdUser = @IdUser ) AS CompanyNam ," _
                   & " ( SELECT TOP (1) ISNULL(Max(Header), '')" _
                   & " FROM Define_Company" _
                   & " WHERE IdUser = @IdUser ) AS HeaderText ," _
                   & " ( SELECT TOP 1 ISNULL([Address], '') + '  ' + ISNULL(TelFax, '')" _
                   & " FROM Define_Company" _
                   & " WHERE IdUser = @IdUser ) AS CompanyOnfo ," _
                   & " ( SELECT TOP (1) CompanyImage FROM Define_Company WHERE IdUser = @IdUser ) AS ImageFactor ," _
                   & " FollowUpIdHavale AS FollowHavale ," _
                   & " HavaleBank =" _
                   & " ( SELECT n_bank FROM Define_Bank WHERE Define_Bank.ID = Get_Pay_Sanad.IdBankHavaleh )" _
                   & " ,Get_Pay_Sanad.IdBox" _
                   & " ,box = case when cash =0 then N'' else " _
                   & " ( SELECT Nam FROM Define_Box WHERE Define_Box.ID = Get_Pay_Sanad.IdBox )" _
                   & " end" _
                   & " ,( SELECT TOP 1 ResidGetpaySanadA5 FROM SettingProgram WHERE IdUser = @IdUser ) AS ResidGetpaySanadA5" _
                   & " FROM Get_Pay_Sanad" _
                   & " INNER JOIN Define_People ON Get_Pay_Sanad.IdName = Define_People.ID" _
                   & " WHERE Get_Pay_Sanad.Id = @Id"

            ' DataSetGetPay feeds the main report and DataSetHavaleh feeds its first subreport.
            ' Dt2 stays empty unless MultiHavaleh is set.
            Dim Dt As New DataSetGetPay
            Dim Dt2 As New DataSetHavaleh
            Dt.Clear()
            Dt2.Clear()

            Using Da As New SqlDataAdapter(Query, DataSource)
                ' @IdUser is shared by the four company subqueries and the SettingProgram
                ' subquery. The two subqueries that wrap Max in ISNULL return an empty string when
                ' the user has no Define_Company row, because an aggregate without GROUP BY still
                ' yields one row. CompanyOnfo and ImageFactor have no aggregate, so they come back
                ' as DBNull in that case.
                Da.SelectCommand.Parameters.AddWithValue("@IdUser", Id_User)
                Da.SelectCommand.Parameters.AddWithValue("@Id", Id)
                ' Fill writes into the typed DataTable1 by matching column names, so the aliases
                ' in the query must match that table's columns.
                Da.Fill(Dt.DataTable1)
                ' DoEvents lets the form process pending window messages between the database read
                ' and the report work.
                Application.DoEvents()
            End Using
            With Dt.DataTable1
                ' All later work uses Rows(0), so this check is the only guard against an unknown
                ' Id.
                If .Rows.Count > 0 Then
                    ' Each extra column is added only when the typed table does not already define
                    ' it. Either way, the assignments below find the column.
                    If .Columns.Contains("TypeSanad") = False Then .Columns.Add("TypeSanad", Type.GetType("System.String"))
                    If .Columns.Contains("DiscMon") = False Then .Columns.Add("DiscMon", Type.GetType("System.String"))
                    If .Columns.Contains("OldMoein") = False Then .Columns.Add("OldMoein", Type.GetType("System.Double"))
                    If .Columns.Contains("NewMoein") = False Then .Columns.Add("NewMoein", Type.GetType("System.Double"))

                    ' A State of 0 selects the first fixed caption, and any other value selects
                    ' the second. The same State value later decides which cheque query runs.
                    .Rows(0)("TypeSanad") = If(.Rows(0)("State") = 0, "رسید دریافت از طرف حساب", "رسید پرداخت به طرف حساب")
                    Dim Num2Str As New NumberToString
                    ' AllMon is passed to Num2Str as a string, and the returned text is stored in
                    ' DiscMon for the report.
                    .Rows(0)("DiscMon") = Num2Str.Num2Str(CStr(.Rows(0)("AllMon")))
                    ' The description is prefixed with a fixed label. A DBNull description leaves
                    ' only the label.
                    .Rows(0)("Disc") = "توضیحات : " & If(.Rows(0)("Disc") Is DBNull.Value, "", .Rows(0)("Disc"))

                    ' These three shared fields are reset before SetMoeinPeopleVaribleGetpay runs,
                    ' so values from an earlier print do not carry into the GetMoeinPeople calls
                    ' below.
                    OldSanad = 0
                    CurSanad = 0
                    IdKala = 0
                    SetMoeinPeopleVaribleGetpay(Id)

                    ' Both balances come from the same IdKala. The old one uses OldSanad with
                    ' False, and the new one uses CurSanad plus one with True; for example, a
                    ' CurSanad of 40 passes 41.
                    .Rows(0)("OldMoein") = GetMoeinPeople(IdKala, OldSanad, False)
                    .Rows(0)("NewMoein") = GetMoeinPeople(IdKala, CurSanad + 1, True)
                    ' Transfers are read only when MultiHavaleh is set; otherwise the subreport is
                    ' bound to the empty Dt2.
                    If MultiHavaleh Then

                        ' The expression parses as (State = Open) = False, so the shared
                        ' connection is opened only when it is not already open. It is closed
                        ' again right after the read.
                        If ConectionBank.State = ConnectionState.Open = False Then ConectionBank.Open()
                        Using CmdBank As New SqlCommand("SELECT (select n_bank from Define_Bank where Define_Bank.id=Idbank) as Namebank ,havaleh_Id.Idbank ,havaleh_Id.MonHavaleh ,FollowUpId as FollowId  ,HavalehDesc,havaleh_Id.IdsanadRelation" _
                                                                          & " FROM havaleh_Id" _
                        & " INNER JOIN Get_Pay_Sanad ON Get_Pay_Sanad.ID = havaleh_Id.IdsanadRelation" _
                 & " WHERE havaleh_Id.Type_R = 12 And Get_Pay_Sanad.ID = @IdSanad", ConectionBank)
                            ' The key is taken from the fetched row rather than the Id argument.
                            ' Type_R = 12 restricts the rows to transfers tied to this kind of
                            ' record.
                            CmdBank.Parameters.AddWithValue("@IdSanad", .Rows(0)("IdSanad"))
                            ' A CommandTimeout of 0 lets the command run without a time limit.
                            CmdBank.CommandTimeout = 0
                            Dt2.DataTable1.Load(CmdBank.ExecuteReader)
                        End Using
                        If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
                    End If


                    ' A cheque total of zero or less selects the plain receipt layouts. Any
                    ' positive cheque amount selects the cheque layouts in the Else branch, which
                    ' first load the cheque rows.
                    If .Rows(0)("Chk") <= 0 Then
                        ' The per-user A5 flag chooses between the A5 and A4 report classes. Each
                        ' class also gets the matching paper size.
                        If .Rows(0)("ResidGetpaySanadA5") = True Then
                            Using Rp As New CRP_Resid_Pardakht_TarrafHesabA5
                            Rp.PrintOptions.PaperSize = PaperSize.PaperA5
                            Application.DoEvents()
                            ' The main data source must be set before the subreport is bound.
                            Rp.SetDataSource(Dt)

                            ' Both branches bind Dt2 to the first subreport, so an empty transfer
                            ' set still replaces the subreport's own data. Any exception here,
                            ' such as a report without a subreport, is swallowed, and printing
                            ' continues.
                            If Dt2.DataTable1.Rows.Count > 0 Then
                                Try
                                    Rp.Subreports(0).SetDataSource(Dt2)
                                Catch ex As Exception
                                End Try
                            Else
                                Try
                                    Rp.Subreports(0).SetDataSource(Dt2)
                                Catch ex As Exception
                                End Try
                            End If
                            ' The loop prints one copy per pass, covering pages 1 through the
                            ' last, for GetCountPrint("GETPAY", -1) passes. A count of 0 or less
                            ' prints nothing.
                            Dim CountPrint As Integer = GetCountPrint("GETPAY", -1)
                            For I As Integer = 1 To CountPrint
                                Rp.PrintToPrinter(1, False, 1, Integer.MaxValue)
                            Next
                            Application.DoEvents()
                            End Using
                        Else
                            ' This is the A4 counterpart of the branch above, with the same
                            ' binding and copy-count steps.
                            Using Rp As New CRP_Resid_Pardakht_TarrafHesab
                            Rp.PrintOptions.PaperSize = PaperSize.PaperA4
                            Application.DoEvents()
                            Rp.SetDataSource(Dt)

                            If Dt2.DataTable1.Rows.Count > 0 Then
                                Try
                                    Rp.Subreports(0).SetDataSource(Dt2)
                                Catch ex As Exception
                                End Try
                            Else
                                Try
                                    Rp.Subreports(0).SetDataSource(Dt2)
                                Catch ex As Exception
                                End Try
                            End If
                            ' The copy count is read the same way as in the A5 branch, so both
                            ' layouts honour one setting.
                            Dim CountPrint As Integer = GetCountPrint("GETPAY", -1)
                            For I As Integer = 1 To CountPrint
                                Rp.PrintToPrinter(1, False, 1, Integer.MaxValue)
                            Next
                            Application.DoEvents()
                            End Using
                        End If
                    Else

                        ' For State 0, the cheques are the Kind 0 rows recorded directly against
                        ' this record, with Type 12. The other State values use the broader union
                        ' query below.
                        If .Rows(0)("State") = 0 Then
                            ' DtChk is an untyped table whose columns come from the query aliases.
                            ' Row 0 must exist, because it is read unconditionally afterwards.
                            Dim DtChk As New DataTable
                            If ConectionBank.State = ConnectionState.Open = False Then ConectionBank.Open()
                            Using CmdBank As New SqlCommand("SELECT PayDate As ChkDate,MoneyChk As ChkMon,NumChk As ChkS,N_Bank As ChkBank,Number_N As ChkNum,Shobeh,SayadiNumber" _
                                                            & " FROM Chk_Get_Pay" _
                                                            & " INNER JOIN Chk_Id ON Chk_Get_Pay.ID = Chk_Id.Id " _
                                                            & "WHERE Chk_Get_Pay.[Type]=12 AND Chk_Get_Pay.[Number_Type]=@IdSanad" _
                                                            & " AND Chk_Get_Pay.Kind=0", ConectionBank)
                                ' The parameter comes from IdSanad in the fetched row, the same
                                ' key as the transfer query.
                                CmdBank.Parameters.AddWithValue("@IdSanad", .Rows(0)("IdSanad"))
                                CmdBank.CommandTimeout = 0
                                DtChk.Load(CmdBank.ExecuteReader)
                            End Using
                            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()

                            ' The first cheque fills the existing row. If the query returned no
                            ' cheques, Rows(0) throws and the outer Catch reports it, so nothing
                            ' is printed.
                            .Rows(0)("ChkDate") = DtChk.Rows(0)("ChkDate")
                            .Rows(0)("ChkS") = DtChk.Rows(0)("ChkS")
                            .Rows(0)("ChkMon") = DtChk.Rows(0)("ChkMon")
                            .Rows(0)("ChkBank") = DtChk.Rows(0)("ChkBank")
                            .Rows(0)("ChkNum") = DtChk.Rows(0)("ChkNum")
                            .Rows(0)("shobeh") = DtChk.Rows(0)("shobeh")
                            .Rows(0)("SayadiNumber") = DtChk.Rows(0)("SayadiNumber")
                            ' Each further cheque adds a copy of the header row carrying that
                            ' cheque's fields, so the report repeats the receipt data per cheque.
                            ' Three cheques give row 0 plus two added rows.
                            For i = 1 To DtChk.Rows.Count - 1
                                ' The arguments must follow the column order of the typed
                                ' DataTable1. Text columns that may hold DBNull are replaced with
                                ' an empty string, and the trailing 0 and empty strings fill the
                                ' remaining columns with fixed values.
                                Dt.DataTable1.AddDataTable1Row(If(.Rows(0)("CompanyOnfo") Is DBNull.Value, "", .Rows(0)("CompanyOnfo")), If(.Rows(0)("CompanyNam") Is DBNull.Value, "", .Rows(0)("CompanyNam")), If(.Rows(0)("HeaderText") Is DBNull.Value, "", .Rows(0)("HeaderText")), .Rows(0)("D_date"), CLng(.Rows(0)("IdSanad")), .Rows(0)("TypeSanad"), .Rows(0)("Nam"), If(.Rows(0)("Tell") Is DBNull.Value, "", .Rows(0)("Tell")), If(.Rows(0)("Addres") Is DBNull.Value, "", .Rows(0)("Addres")), .Rows(0)("AllMon"), .Rows(0)("DiscMon"), .Rows(0)("Cash"), .Rows(0)("Chk"), .Rows(0)("Havaleh"), .Rows(0)("Discount"), .Rows(0)("OldMoein"), .Rows(0)("NewMoein"), If(.Rows(0)("Disc") Is DBNull.Value, "", .Rows(0)("Disc")), .Rows(0)("ImageFactor"), DtChk.Rows(i)("ChkDate"), DtChk.Rows(i)("Chks"), DtChk.Rows(i)("ChkMon"), DtChk.Rows(i)("ChkBank"), DtChk.Rows(i)("ChkNum"), .Rows(0)("State"), DtChk.Rows(i)("shobeh"), 0, "", "", DtChk.Rows(i)("SayadiNumber"), "")
                            Next
                        Else
                            Dim DtChk As New DataTable
                            If ConectionBank.State = ConnectionState.Open = False Then ConectionBank.Open()
                            ' The query gathers five groups of cheques. The first holds Kind 1
                            ' cheques recorded against this record, with bank data from
                            ' Define_Bank. The next two hold Kind 0 cheques whose Current_Kind is
                            ' 1 and whose current record is this one. The fourth holds such
                            ' cheques linked to Define_Sarmayeh but not to a person or
                            ' Define_Daramad. The fifth holds such cheques linked to Define_Amval,
                            ' excluding those linked to a person, Define_Daramad or that Sarmayeh
                            ' set. The outer DISTINCT collapses identical rows returned by more
                            ' than one group.
                            Using CmdBank As New SqlCommand("SELECT DISTINCT" _
 & " * " _
 & "FROM " _
& "( SELECT PayDate AS ChkDate" _
 & " ,MoneyChk AS ChkMon" _
 & " ,NumChk AS ChkS" _
 & " ,Define_Bank.N_Bank AS ChkBank" _
 & " ,Define_Bank.Number_N AS ChkNum" _
 & " ,Define_Bank.Shobeh" _
& " ,SayadiNumber" _
& " FROM Chk_Get_Pay" _
& " INNER JOIN Chk_Id ON Chk_Get_Pay.ID = Chk_Id.Id" _
& " INNER JOIN Define_Bank ON Define_Bank.ID = Chk_Id.IdBank" _
 & " WHERE Chk_Get_Pay.[Type] = 12" _
 & " AND Chk_Get_Pay.[Number_Type] = @IdSanad" _
 & " AND Chk_Get_Pay.Kind = 1" _
  & " UNION ALL" _
  & " SELECT PayDate AS ChkDate," _
  & " MoneyChk AS ChkMon," _
  & " NumChk AS ChkS," _
  & " N_Bank AS ChkBank," _
  & " Number_N AS ChkNum," _
  & " Shobeh," _
& " SayadiNumber" _
 & " FROM Chk_Get_Pay" _
 & " INNER JOIN Chk_Id ON Chk_Get_Pay.ID = Chk_Id.Id" _
& " WHERE ( Chk_Get_Pay.Kind = 0" _
& " AND Chk_Get_Pay.Current_Kind = 1 )" _
 & " AND (Chk_Get_Pay.Current_Type = 12)" _
 & " AND (Chk_Get_Pay.Current_Number_Type = @IdSanad)" _
& " UNION ALL" _
 & " SELECT PayDate AS ChkDate," _
 & " MoneyChk AS ChkMon," _
 & " NumChk AS ChkS," _
 & " N_Bank AS ChkBank," _
 & " Number_N AS ChkNum," _
 & " Shobeh," _
& " SayadiNumber" _
 & " FROM Chk_Get_Pay" _
 & " INNER JOIN Chk_Id ON Chk_Get_Pay.ID = Chk_Id.Id" _
& " WHERE ( Chk_Get_Pay.Kind = 0" _
& " AND Chk_Get_Pay.Current_Kind = 1 )" _
 & " AND (Chk_Get_Pay.Current_Type = 12)" _
 & " AND (Chk_Get_Pay.Current_Number_Type = @IdSanad)" _
& " UNION ALL" _
 & " SELECT PayDate AS ChkDate," _
  & " MoneyChk AS ChkMon," _
  & " NumChk AS ChkS," _
  & " N_Bank AS ChkBank," _
  & " Number_N AS ChkNum," _
  & " Shobeh," _
& " SayadiNumber" _
  & " FROM Chk_Get_Pay" _
  & " INNER JOIN Chk_Id ON Chk_Get_Pay.ID = Chk_Id.Id" _
& " INNER JOIN Define_Sarmayeh ON ( CASE WHEN ( Kind = 0" _
& " AND Current_Kind = 0 )" _
        & " OR ( Kind = 1" _
        & " AND Current_Kind = 1 ) THEN Chk_Id.Idsarmayeh" _
        & " ELSE( SELECT Idsarmayeh" _
       & " FROM Get_Pay_Sarmayeh" _
       & " WHERE Id = Number_Type )" _
      & " END ) = Define_Sarmayeh.ID" _
  & " WHERE ( Chk_Get_Pay.Kind = 0" _
& " AND Chk_Get_Pay.Current_Kind = 1 )" _
 & " AND (Chk_Get_Pay.Current_Type = 12)" _
 & " AND (Chk_Get_Pay.Current_Number_Type = @IdSanad)" _
 & " AND Chk_Get_Pay.ID NOT IN" _
& "( SELECT Chk_Get_Pay.ID" _
& " FROM Chk_Get_Pay" _
 & " INNER JOIN Chk_Id ON Chk_Get_Pay.ID = Chk_Id.Id" _
& " INNER JOIN Define_People ON Chk_Id.IdPeople = Define_People.ID" _
 & " WHERE ( Chk_Get_Pay.Kind = 0" _
 & " AND Chk_Get_Pay.Current_Kind = 1 )" _
& " AND (Chk_Get_Pay.Current_Type = 12)" _
& " AND (Chk_Get_Pay.Current_Number_Type = @IdSanad)" _
& " UNION ALL" _
& " SELECT Chk_Get_Pay.ID" _
 & " FROM Chk_Get_Pay" _
 & " INNER JOIN Chk_Id ON Chk_Get_Pay.ID = Chk_Id.Id" _
 & " INNER JOIN Define_Daramad ON Chk_Id.IdDaramad = Define_Daramad.ID" _
& " WHERE ( Chk_Get_Pay.Kind = 0" _
& " AND Chk_Get_Pay.Current_Kind = 1 )" _
 & " AND (Chk_Get_Pay.Current_Type = 12)" _
 & " AND (Chk_Get_Pay.Current_Number_Type = @IdSanad) )" _
& " UNION ALL" _
& " SELECT PayDate AS ChkDate," _
  & " MoneyChk AS ChkMon," _
  & " NumChk AS ChkS," _
  & " N_Bank AS ChkBank," _
  & " Number_N AS ChkNum," _
& " Shobeh" _
& " ,SayadiNumber" _
  & " FROM Chk_Get_Pay" _
& " INNER JOIN Chk_Id ON Chk_Get_Pay.ID = Chk_Id.Id" _
& " INNER JOIN Define_Amval ON ( CASE WHEN ( Kind = 0" _
& " AND Current_Kind = 0 )" _
  & " OR ( Kind = 1" _
   & " AND Current_Kind = 1 )" _
  & " THEN Chk_Id.IdAmval ELSE ( SELECT IdAmval FROM Get_Pay_Amval" _
  & " WHERE Id = Number_Type ) END ) = Define_Amval.ID" _
  & " WHERE ( Chk_Get_Pay.Kind = 0" _
  & " AND Chk_Get_Pay.Current_Kind = 1 )" _
  & " AND (Chk_Get_Pay.Current_Type = 12)" _
  & " AND (Chk_Get_Pay.Current_Number_Type = @IdSanad)" _
& " AND Chk_Get_Pay.ID NOT IN" _
 & " ( SELECT Chk_Get_Pay.ID" _
 & " FROM Chk_Get_Pay" _
 & " INNER JOIN Chk_Id ON Chk_Get_Pay.ID = Chk_Id.Id" _
 & " INNER JOIN Define_People ON Chk_Id.IdPeople = Define_People.ID" _
 & " WHERE ( Chk_Get_Pay.Kind = 0" _
 & " AND Chk_Get_Pay.Current_Kind = 1 )" _
 & " AND (Chk_Get_Pay.Current_Type = 12)" _
 & " AND (Chk_Get_Pay.Current_Number_Type = @IdSanad)" _
 & " UNION ALL" _
 & " SELECT Chk_Get_Pay.ID" _
 & " FROM Chk_Get_Pay" _
 & " INNER JOIN Chk_Id ON Chk_Get_Pay.ID = Chk_Id.Id" _
 & " INNER JOIN Define_Daramad ON Chk_Id.IdDaramad = Define_Daramad.ID" _
 & " WHERE ( Chk_Get_Pay.Kind = 0" _
 & " AND Chk_Get_Pay.Current_Kind = 1 )" _
 & " AND (Chk_Get_Pay.Current_Type = 12)" _
 & " AND (Chk_Get_Pay.Current_Number_Type = @IdSanad)" _
 & " UNION ALL" _
 & " SELECT Chk_Get_Pay.ID" _
 & " FROM Chk_Get_Pay" _
 & " INNER JOIN Chk_Id ON Chk_Get_Pay.ID = Chk_Id.Id" _
 & " INNER JOIN Define_Sarmayeh ON ( CASE WHEN ( Kind = 0" _
 & " AND Current_Kind = 0 )" _
 & " OR ( Kind = 1" _
 & " AND Current_Kind = 1 ) THEN Chk_Id.Idsarmayeh ELSE ( SELECT Idsarmayeh FROM Get_Pay_Sarmayeh" _
 & " WHERE Id = Number_Type ) END ) = Define_Sarmayeh.ID" _
 & " WHERE ( Chk_Get_Pay.Kind = 0" _
 & " AND Chk_Get_Pay.Current_Kind = 1 )" _
 & " AND (Chk_Get_Pay.Current_Type = 12)" _
 & " AND (Chk_Get_Pay.Current_Number_Type = @IdSanad)" _
 & " AND Chk_Get_Pay.ID NOT IN" _
 & "( SELECT Chk_Get_Pay.ID" _
 & " FROM Chk_Get_Pay" _
 & " INNER JOIN Chk_Id ON Chk_Get_Pay.ID = Chk_Id.Id" _
 & " INNER JOIN Define_People ON Chk_Id.IdPeople = Define_People.ID" _
 & " WHERE ( Chk_Get_Pay.Kind = 0" _
   & " AND Chk_Get_Pay.Current_Kind = 1 )" _
 & " AND (Chk_Get_Pay.Current_Type = 12)" _
 & " AND (Chk_Get_Pay.Current_Number_Type = @IdSanad)" _
  & " UNION ALL" _
  & " SELECT Chk_Get_Pay.ID" _
  & " FROM Chk_Get_Pay" _
 & " INNER JOIN Chk_Id ON Chk_Get_Pay.ID = Chk_Id.Id" _
 & " INNER JOIN Define_Daramad ON Chk_Id.IdDaramad = Define_Daramad.ID" _
 & " WHERE ( Chk_Get_Pay.Kind = 0" _
& " AND Chk_Get_Pay.Current_Kind = 1 )" _
 & " AND (Chk_Get_Pay.Current_Type = 12)" _
 & " AND (Chk_Get_Pay.Current_Number_Type = @IdSanad) )" _
 & " ) ) AS AllChk", ConectionBank)
                                ' A single @IdSanad parameter serves every occurrence in the
                                ' union.
                                CmdBank.Parameters.AddWithValue("@IdSanad", .Rows(0)("IdSanad"))
                                ' As with the other reads, there is no time limit on this command.
                                CmdBank.CommandTimeout = 0
                                DtChk.Load(CmdBank.ExecuteReader)
                            End Using
                            ' The shared connection is closed here, so the next caller finds it
                            ' closed and opens it again.
                            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()

                            ' This uses the same fill pattern as the State 0 branch: the first
                            ' cheque goes into the existing row, and an empty result throws into
                            ' the outer Catch.
                            .Rows(0)("ChkDate") = DtChk.Rows(0)("ChkDate")
                            .Rows(0)("ChkS") = DtChk.Rows(0)("ChkS")
                            .Rows(0)("ChkMon") = DtChk.Rows(0)("ChkMon")
                            .Rows(0)("ChkBank") = DtChk.Rows(0)("ChkBank")
                            .Rows(0)("ChkNum") = DtChk.Rows(0)("ChkNum")
                            .Rows(0)("shobeh") = DtChk.Rows(0)("shobeh")
                            .Rows(0)("SayadiNumber") = DtChk.Rows(0)("SayadiNumber")
                            ' Each extra cheque becomes its own row. It repeats the header fields
                            ' from row 0 and takes only the cheque fields from row i.
                            For i = 1 To DtChk.Rows.Count - 1
                                Dt.DataTable1.AddDataTable1Row(If(.Rows(0)("CompanyOnfo") Is DBNull.Value, "", .Rows(0)("CompanyOnfo")), If(.Rows(0)("CompanyNam") Is DBNull.Value, "", .Rows(0)("CompanyNam")), If(.Rows(0)("HeaderText") Is DBNull.Value, "", .Rows(0)("HeaderText")), .Rows(0)("D_date"), CLng(.Rows(0)("IdSanad")), .Rows(0)("TypeSanad"), .Rows(0)("Nam"), If(.Rows(0)("Tell") Is DBNull.Value, "", .Rows(0)("Tell")), If(.Rows(0)("Addres") Is DBNull.Value, "", .Rows(0)("Addres")), .Rows(0)("AllMon"), .Rows(0)("DiscMon"), .Rows(0)("Cash"), .Rows(0)("Chk"), .Rows(0)("Havaleh"), .Rows(0)("Discount"), .Rows(0)("OldMoein"), .Rows(0)("NewMoein"), If(.Rows(0)("Disc") Is DBNull.Value, "", .Rows(0)("Disc")), .Rows(0)("ImageFactor"), DtChk.Rows(i)("ChkDate"), DtChk.Rows(i)("Chks"), DtChk.Rows(i)("ChkMon"), DtChk.Rows(i)("ChkBank"), DtChk.Rows(i)("ChkNum"), .Rows(0)("State"), DtChk.Rows(i)("shobeh"), 0, "", "", DtChk.Rows(i)("SayadiNumber"), "")
                            Next
                        End If
                        ' Both State branches meet here. The cheque layouts are chosen by the same
                        ' A5 flag, again with the matching paper size.
                        If .Rows(0)("ResidGetpaySanadA5") = True Then
                            Using Rp As New CRP_Resid_Pardakht_TarrafHesab2_A5
                            Rp.PrintOptions.PaperSize = PaperSize.PaperA5
                            Application.DoEvents()
                            ' Dt now holds one row per cheque, which the report lists.
                            Rp.SetDataSource(Dt)

                            ' The subreport is bound exactly as in the plain layouts, and its
                            ' exceptions are likewise ignored.
                            If Dt2.DataTable1.Rows.Count > 0 Then
                                Try
                                    Rp.Subreports(0).SetDataSource(Dt2)
                                Catch ex As Exception
                                End Try
                            Else
                                Try
                                    Rp.Subreports(0).SetDataSource(Dt2)
                                Catch ex As Exception
                                End Try
                            End If
                            ' The copy count comes from the same GETPAY setting as the plain
                            ' layouts.
                            Dim CountPrint As Integer = GetCountPrint("GETPAY", -1)
                            For I As Integer = 1 To CountPrint
                                Rp.PrintToPrinter(1, False, 1, Integer.MaxValue)
                            Next
                            Application.DoEvents()
                            End Using
                        Else
                            ' This A4 cheque layout mirrors the A5 one above.
                            Using Rp As New CRP_Resid_Pardakht_TarrafHesab2
                            Rp.PrintOptions.PaperSize = PaperSize.PaperA4
                            Application.DoEvents()
                            Rp.SetDataSource(Dt)

                            If Dt2.DataTable1.Rows.Count > 0 Then
                                Try
                                    Rp.Subreports(0).SetDataSource(Dt2)
                                Catch ex As Exception
                                End Try
                            Else
                                Try
                                    Rp.Subreports(0).SetDataSource(Dt2)
                                Catch ex As Exception
                                End Try
                            End If
                            ' Again, a count of 0 or less skips printing entirely.
                            Dim CountPrint As Integer = GetCountPrint("GETPAY", -1)
                            For I As Integer = 1 To CountPrint
                                Rp.PrintToPrinter(1, False, 1, Integer.MaxValue)
                            Next
                            Application.DoEvents()
                            End Using
                        End If
                    End If
                End If
            End With
        Catch ex As Exception
            ' The message, the stack trace, the form name and the method name are passed to
            ' GetError. The method then returns normally, and any copies already sent to the
            ' printer stay printed.
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmGetPayMobile", "PrintGetpay")
        End Try

    End Sub


End Class
