' Builds an opening-balance listing for the chart of accounts and shows it in DGVSanadList.
' SetQuery returns one SQL text that stacks eight UNION ALL branches (banks, cash boxes, people,
' goods, property, capital and two cheque groups). Each branch yields a debit (MonBed) amount, a
' credit (MonBes) amount and an account code, and the kol, moein and tafsil names are looked up
' from Define_Coding. On load, FillDGV runs that text on the shared ConectionBank, binds the
' result through dv, and CalculateMon totals both amount columns into the sum boxes. The
' trial-balance button gives FrmPrint a grouped copy of the same union, and the opening-document
' button compares the two totals.
Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports Newtonsoft
Imports Newtonsoft.Json
Imports Bytescout.BarCode
Imports ClosedXML
Imports ClosedXML.Excel
Imports SibeSadrServer.SadrGroup.ir
Imports DevComponents.DotNetBar
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Public Class FrmAccountingListOne
    ''' <summary>
    ''' Holds the rows of the latest query; FillDGV clears it before each load so a reload replaces
    ''' the old rows instead of adding to them.
    ''' </summary>
    Dim ds As New DataTable
    ''' <summary>
    ''' View over ds that the grid is bound to; FillDGV replaces it with ds.DefaultView on every
    ''' fill.
    ''' </summary>
    Dim dv As New DataView
    ''' <summary>
    ''' Returns the full listing query; on an exception it closes the form and returns an empty
    ''' string, which FillDGV takes as the signal not to query.
    ''' </summary>
    Private Function SetQuery() As String
        Try
            ' Every branch of the inner union must give the same ten columns in the same order
            ' (name, reference, date, Part label, MonBed, MonBes, group, kol, moein, tafsil),
            ' because UNION ALL matches by position and keeps duplicate rows. People and capital
            ' rows send AllMoney to MonBed or MonBes by their state text, and any other state puts
            ' 0 in both. The cheque branches keep only accounts 1/03/004 and 3/02/007 and take
            ' their date from DB_Info, whose scalar subqueries fail if that table holds more than
            ' one row. DescKol matches the row with idmoein 0, and DescMoein matches the row with
            ' IdTafsil 0.
            Dim Query = "SELECT * " +
                        ",DescKol = ( SELECT nam FROM Define_Coding WHERE Idgroup = d.idgroup AND idkol = d.idkol AND idmoein = 0 ) " +
                        ",DescMoein = ( SELECT nam FROM Define_Coding WHERE Idgroup = d.idgroup AND idkol = d.idkol AND idmoein = d.idmoein AND IdTafsil = 0000 ) " +
                        ",DescTafsil = ( SELECT nam FROM Define_Coding WHERE Idgroup = d.idgroup AND idkol = d.idkol AND idmoein = d.idmoein AND IdTafsil = d.IdTafsil ) FROM ( SELECT (n_bank + ' _ ' + shobeh + ' _ ' + define_bank.nam) AS Nam " +
                        ",define_bank.Refrence ,define_bank.D_date ,N'موجودی اولیه بانک' AS Part ,MonBed = AllMoney ,MonBes = 0 ,Define_Coding.Idgroup " +
                        ",Define_Coding.idKol ,Define_Coding.Idmoein ,Define_Coding.idtafsil FROM define_bank INNER JOIN Define_Coding ON define_coding.refrence = define_bank.refrence WHERE define_bank.refrence IS NOT NULL UNION ALL SELECT Define_Box.Nam ,Define_Box.Refrence " +
                        ",Define_Box.D_date ,N'موجودی اولیه صندوق' AS Part ,MonBed = AllMoney ,MonBes = 0 ,Define_Coding.Idgroup ,Define_Coding.idKol ,Define_Coding.Idmoein " +
                        ",Define_Coding.idtafsil FROM Define_Box INNER JOIN Define_Coding ON define_coding.refrence = Define_Box.refrence WHERE Define_Box.refrence IS NOT NULL UNION ALL SELECT Define_People.Nam " +
                        ",Define_People.refrence " +
                        ",d_dat ,(case when STATE = N'بدهکار' then N'بدهکاری اول دوره' when STATE = N'بستانکار' then N'بستانکاری اول دوره' end) AS Part ,MonBed = ( CASE WHEN STATE = N'بدهکار' THEN AllMoney " +
                        "ELSE 0 " +
                        "END ) " +
                        ",MonBes = ( CASE WHEN STATE = N'بستانکار' THEN AllMoney " +
                        "ELSE 0 " +
                        "END ) " +
                        ",Define_Coding.Idgroup ,Define_Coding.idKol " +
                        ",Define_Coding.Idmoein ,Define_Coding.idtafsil FROM Define_People INNER JOIN Define_Coding ON define_coding.refrence = Define_People.refrence WHERE Define_People.refrence IS NOT NULL UNION ALL SELECT define_kala.nam ,define_kala.refrence " +
                        ",Define_PrimaryKala.D_date ,N'موجودی اولیه کالا' AS Part ,MonBed = Mon ,MonBes = 0 ,Define_Coding.Idgroup ,Define_Coding.idKol ,Define_Coding.Idmoein ,Define_Coding.idtafsil FROM define_kala INNER JOIN Define_PrimaryKala ON Define_PrimaryKala.IdKala = Define_Kala.Id INNER JOIN Define_Coding ON define_coding.refrence = define_kala.refrence WHERE define_kala.refrence IS NOT NULL " +
                        "UNION ALL SELECT define_amval.Nam ,define_amval.refrence ,define_amval.d_date ,N'موجودی اولیه اموال' AS Part ,MonBed = AllMoney ,MonBes = 0 ,Define_Coding.Idgroup ,Define_Coding.idKol ,Define_Coding.Idmoein ,Define_Coding.idtafsil FROM define_amval " +
                        "INNER JOIN Define_Coding ON define_coding.refrence = define_amval.refrence WHERE define_amval.refrence IS NOT NULL UNION ALL SELECT define_sarmayeh.nam ,define_sarmayeh.refrence ,define_sarmayeh.d_date ,N'ارزش اسمی سهام دار' AS Part " +
                        ",MonBed = ( CASE WHEN stat = N'بدهکار' THEN AllMoney ELSE 0 END ) ,MonBes = ( CASE WHEN stat = N'بستانکار' THEN AllMoney ELSE 0 END )" +
                        " ,Define_Coding.Idgroup ,Define_Coding.idKol ,Define_Coding.Idmoein ,Define_Coding.idtafsil FROM define_sarmayeh INNER JOIN Define_Coding ON define_coding.refrence = define_sarmayeh.refrence WHERE define_sarmayeh.refrence IS NOT NULL " +
                        "UNION ALL" +
                        " SELECT (N_Bank+' _ ' + Shobeh + ' _ ' + Define_People.Nam ) as Nam ,Chk_Get_Pay.refrence ,(select StartDateGetChk from DB_Info ) as d_date ,N'اسناد دریافتی نزد صندوق' as Part " +
                        ",MonBed=ISNULL((MoneyChk), 0) ,MonBes=0 ,Define_Coding.Idgroup ,Define_Coding.idKol ,Define_Coding.Idmoein ,Define_Coding.idtafsil" +
                        " FROM Chk_Get_Pay INNER JOIN Define_Coding ON Define_Coding.refrence = Chk_Get_Pay.refrence " +
                        "	INNER JOIN Chk_Id ON Chk_Id.ID = Chk_Get_Pay.id INNER JOIN Define_People ON Define_People.ID = Chk_Id.IdPeople WHERE Define_Coding.Idgroup = 1" +
                        " AND idkol = 03 AND idmoein = 004 UNION ALL " +
                        "SELECT (N_Bank+' _ ' + Shobeh + ' _ ' + Define_People.Nam ) as Nam ,Chk_Get_Pay.refrence ,(select StartDatePayChk from DB_Info )as d_date ,N'اسناد پرداختنی نزد صندوق' as Part " +
                        ",MonBed=0 ,MonBes=ISNULL((MoneyChk), 0) ,Define_Coding.Idgroup ,Define_Coding.idKol ,Define_Coding.Idmoein ,Define_Coding.idtafsil" +
                        " FROM Chk_Get_Pay INNER JOIN Define_Coding ON Define_Coding.refrence = Chk_Get_Pay.refrence " +
                        "	INNER JOIN Chk_Id ON Chk_Id.ID = Chk_Get_Pay.id INNER JOIN Define_People ON Define_People.ID = Chk_Id.IdPeople WHERE Define_Coding.Idgroup = 3" +
                        " AND idkol = 02 AND Idmoein = 007 " +
                        ") AS d"
            Return Query
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "ManageFactor", "SetQuery")
            ' Closing the form and returning an empty string stops FillDGV from running a query.
            Me.Close()
            Return ""

        End Try
    End Function
    ''' <summary>
    ''' Totals the debit and credit grid columns into TxtSumBed and TxtSumBes, then formats each
    ''' with thousands separators; it reads the bound grid rows, not ds, so it must run after
    ''' binding.
    ''' </summary>
    Private Sub CalculateMon()
        Try
            ' Both boxes start at 0. Because Text is a String and the added value is a Double, +=
            ' below adds the two as numbers and stores the result back as text.
            TxtSumBed.Text = 0
            TxtSumBes.Text = 0
            For i As Integer = 0 To DGVSanadList.RowCount - 1
                ' A DBNull amount would make CDbl throw, so it is skipped and adds nothing to
                ' the sums.
                If Not IsDBNull(DGVSanadList.Item("Cln_Bedehkar", i).Value) Then TxtSumBed.Text += CDbl(DGVSanadList.Item("Cln_Bedehkar", i).Value)
                If Not IsDBNull(DGVSanadList.Item("Cln_Bestankar", i).Value) Then TxtSumBes.Text += CDbl(DGVSanadList.Item("Cln_Bestankar", i).Value)
            Next

            ' Only totals longer than three characters get grouped. For example, 1234567 becomes
            ' "1,234,567", while 250 and 0 stay as they are. The pattern has no decimal places, so
            ' fractions are rounded to whole units.
            If TxtSumBed.Text.Length > 3 Then
                Dim G As String
                ' Existing commas are removed first so that Val reads the whole number and does
                ' not stop at the first comma.
                G = Format(TxtSumBed.Text.Replace(",", ""), "")
                TxtSumBed.Text = Format(Val(G), "###,###,###")
            End If

            If TxtSumBes.Text.Length > 3 Then
                Dim G As String
                G = Format(TxtSumBes.Text.Replace(",", ""), "")
                TxtSumBes.Text = Format(Val(G), "###,###,###")
            End If

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Reloads ds from SetQuery, binds it to the grid through dv and recomputes the totals; the
    ''' connection is closed again on success and on error.
    ''' </summary>
    Private Sub FillDGV()
        Try
            ds.Clear()
            Dim query As String = SetQuery()
            ' An empty query only comes from SetQuery's error path, so the grid is unbound instead
            ' of running an empty command.
            If query = "" Then
                DGVSanadList.DataSource = Nothing
                Exit Sub
            End If
            ' ConectionBank is shared, so it is opened only if it is not already open, and it is
            ' closed again after loading.
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            Using cmd As New SqlClient.SqlCommand(query, ConectionBank)
                ' A timeout of 0 makes SqlCommand wait with no time limit, since the union can be
                ' slow on large tables.
                cmd.CommandTimeout = 0
                ' Load reads the whole reader into ds, and ds gets its columns from the query
                ' result.
                ds.Load(cmd.ExecuteReader())
                ' Lets the window handle pending messages once the possibly long read has
                ' finished.
                Windows.Forms.Application.DoEvents()
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            ' With autogeneration off, the grid shows only its designer columns; CalculateMon
            ' reads Cln_Bedehkar and Cln_Bestankar by name, so those columns must stay in the
            ' grid.
            DGVSanadList.AutoGenerateColumns = False
            dv = ds.DefaultView
            DGVSanadList.DataSource = dv
            ' Totals are computed after binding because CalculateMon walks the grid rows.
            CalculateMon()
        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "ManageFactor", "GetFactor")
        End Try
    End Sub
    ''' <summary>
    ''' The only fill in this form happens here, when it first loads.
    ''' </summary>
    Private Sub FrmAccountingListOne_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FillDGV()
    End Sub

    ''' <summary>
    ''' Opens FrmPrint with a trial balance at kol level. CHoose selects the report, and PrintSQl
    ''' supplies its rows.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles BtnTaraz.Click
        Using frm As New FrmPrint
            frm.CHoose = "TRAZDOBLEXPERIMENTAL"
            ' The innermost union repeats SetQuery's branches (plus DescGroup), so any change to
            ' one must also be made to the other to keep the printout in line with the grid. Rows
            ' with idkol 0 are dropped, and the rest are summed per Idgroup, idKol and DescKol
            ' into BED and BES. For example, two rows of group 1, kol 3 with MonBed 100 and 50
            ' give one row with BED 150 and BES 0. Accounts whose BED and BES are both zero are
            ' removed, every row carries the CompanyName of Define_Company where iduser is 1, and
            ' the result is ordered by group, then kol.
            frm.PrintSQl = "select *,(select CompanyName from Define_Company where iduser=1) as CompanyName from" +
                            "(SELECT sum(MonBed) AS BED ,sum(MonBes) AS BES ,idKol ,DescKol AS AccountingName ,idgroup ,(Idgroup + idKol) AS AccountingCode " +
                            "FROM ( SELECT * ,DescGroup = ( SELECT nam FROM Define_Coding WHERE Idgroup = d.idgroup AND idkol = 0 AND idmoein = 0 ) " +
                            ",DescKol = ( SELECT nam FROM Define_Coding WHERE Idgroup = d.idgroup AND idkol = d.idkol AND idmoein = 0 ) " +
                            ",DescMoein = ( SELECT nam FROM Define_Coding WHERE Idgroup = d.idgroup AND idkol = d.idkol AND idmoein = d.idmoein AND IdTafsil = 0000 ) " +
                            ",DescTafsil = ( SELECT nam FROM Define_Coding WHERE Idgroup = d.idgroup AND idkol = d.idkol AND idmoein = d.idmoein AND IdTafsil = d.IdTafsil ) " +
                            "FROM ( SELECT (n_bank + ' _ ' + shobeh + ' _ ' + define_bank.nam) AS Nam ,define_bank.Refrence ,define_bank.D_date ,N'موجودی اولیه بانک' AS Part ,MonBed = AllMoney ,MonBes = 0 " +
                            ",Define_Coding.Idgroup ,Define_Coding.idKol ,Define_Coding.Idmoein ,Define_Coding.idtafsil FROM define_bank INNER JOIN Define_Coding ON define_coding.refrence = define_bank.refrence WHERE define_bank.refrence IS NOT NULL " +
                            "UNION ALL SELECT Define_Box.Nam ,Define_Box.Refrence ,Define_Box.D_date ,N'موجودی اولیه صندوق' AS Part ,MonBed = AllMoney ,MonBes = 0 " +
                            ",Define_Coding.Idgroup ,Define_Coding.idKol ,Define_Coding.Idmoein ,Define_Coding.idtafsil FROM Define_Box INNER JOIN Define_Coding ON define_coding.refrence = Define_Box.refrence WHERE Define_Box.refrence IS NOT NULL " +
                            "UNION ALL SELECT Define_People.Nam ,Define_People.refrence ,d_dat ,( CASE WHEN STATE = N'بدهکار' THEN N'بدهکاری اول دوره' WHEN STATE = N'بستانکار' THEN N'بستانکاری اول دوره' END ) AS Part " +
                            ",MonBed = ( CASE WHEN STATE = N'بدهکار' THEN AllMoney ELSE 0 END ) ,MonBes = ( CASE WHEN STATE = N'بستانکار' THEN AllMoney ELSE 0 END ) " +
                            ",Define_Coding.Idgroup ,Define_Coding.idKol ,Define_Coding.Idmoein ,Define_Coding.idtafsil FROM Define_People INNER JOIN Define_Coding ON define_coding.refrence = Define_People.refrence WHERE Define_People.refrence IS NOT NULL " +
                            "UNION ALL SELECT define_kala.nam ,define_kala.refrence ,Define_PrimaryKala.D_date ,N'موجودی اولیه کالا' AS Part ,MonBed = Mon ,MonBes = 0 " +
                            ",Define_Coding.Idgroup ,Define_Coding.idKol ,Define_Coding.Idmoein ,Define_Coding.idtafsil FROM define_kala INNER JOIN Define_PrimaryKala ON Define_PrimaryKala.IdKala = Define_Kala.Id INNER JOIN Define_Coding ON define_coding.refrence = define_kala.refrence WHERE define_kala.refrence IS NOT NULL " +
                            "UNION ALL SELECT define_amval.Nam ,define_amval.refrence ,define_amval.d_date ,N'موجودی اولیه اموال' AS Part ,MonBed = AllMoney ,MonBes = 0 " +
                            ",Define_Coding.Idgroup ,Define_Coding.idKol ,Define_Coding.Idmoein ,Define_Coding.idtafsil FROM define_amval INNER JOIN Define_Coding ON define_coding.refrence = define_amval.refrence WHERE define_amval.refrence IS NOT NULL " +
                            "UNION ALL SELECT define_sarmayeh.nam ,define_sarmayeh.refrence ,define_sarmayeh.d_date ,N'ارزش اسمی سهام دار' AS Part " +
                            ",MonBed = ( CASE WHEN stat = N'بدهکار' THEN AllMoney ELSE 0 END ) ,MonBes = ( CASE WHEN stat = N'بستانکار' THEN AllMoney ELSE 0 END ) " +
                            ",Define_Coding.Idgroup ,Define_Coding.idKol ,Define_Coding.Idmoein ,Define_Coding.idtafsil FROM define_sarmayeh INNER JOIN Define_Coding ON define_coding.refrence = define_sarmayeh.refrence WHERE define_sarmayeh.refrence IS NOT NULL " +
                            "UNION ALL SELECT (N_Bank + ' _ ' + Shobeh + ' _ ' + Define_People.Nam) AS Nam ,Chk_Get_Pay.refrence ,( SELECT StartDateGetChk FROM DB_Info ) AS d_date ,N'اسناد دریافتی نزد صندوق' AS Part " +
                            ",MonBed = ISNULL((MoneyChk), 0) ,MonBes = 0 ,Define_Coding.Idgroup ,Define_Coding.idKol ,Define_Coding.Idmoein ,Define_Coding.idtafsil " +
                            "FROM Chk_Get_Pay INNER JOIN Define_Coding ON Define_Coding.refrence = Chk_Get_Pay.refrence INNER JOIN Chk_Id ON Chk_Id.ID = Chk_Get_Pay.id INNER JOIN Define_People ON Define_People.ID = Chk_Id.IdPeople " +
                            "WHERE Define_Coding.Idgroup = 1 AND idkol = 03 AND idmoein = 004 " +
                            "UNION ALL SELECT (N_Bank + ' _ ' + Shobeh + ' _ ' + Define_People.Nam) AS Nam ,Chk_Get_Pay.refrence ,( SELECT StartDatePayChk FROM DB_Info ) AS d_date ,N'اسناد پرداختنی نزد صندوق' AS Part " +
                            ",MonBed = 0 ,MonBes = ISNULL((MoneyChk), 0) ,Define_Coding.Idgroup ,Define_Coding.idKol ,Define_Coding.Idmoein ,Define_Coding.idtafsil " +
                            "FROM Chk_Get_Pay INNER JOIN Define_Coding ON Define_Coding.refrence = Chk_Get_Pay.refrence INNER JOIN Chk_Id ON Chk_Id.ID = Chk_Get_Pay.id INNER JOIN Define_People ON Define_People.ID = Chk_Id.IdPeople " +
                            "WHERE Define_Coding.Idgroup = 3 AND idkol = 02 AND Idmoein = 007 ) AS d ) AS dd WHERE idkol <> 0 " +
                            "GROUP BY idKol ,DescKol ,Idgroup ) as ddd where (bed<>0 or bes<>0) ORDER BY idgroup ,idKol"
            ' ShowDialog blocks until the print form closes, and then Using disposes it.
            frm.ShowDialog()
        End Using
    End Sub

    ''' <summary>
    ''' Reads the formatted totals back as numbers. When debit and credit differ, it shows a yes/no
    ''' warning, and answering No leaves the handler.
    ''' </summary>
    Private Sub BtnOpeningSanad_Click(sender As Object, e As EventArgs) Handles BtnOpeningSanad.Click
        If CDbl(TxtSumBed.Text) <> CDbl(TxtSumBes.Text) Then
            If MessageBox.Show(" جمع بدهکاران و بستانکاران در سند افتتاحیه نابرابر است " & vbCrLf & "     آیا می خواهید این سند به صورت پیش نویس ذخیره می شود ", "هشدار", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Exit Sub
        End If

    End Sub
End Class
