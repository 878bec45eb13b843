Imports System.Data.SqlClient

Partial Public Class ReportCompareSell
    Inherits System.Windows.Forms.Form

    ' The column of a sale or return line that names its report row, by Combo1's index (goods,
    ' main group, sub group, basket, customer, visitor).
    Private Shared ReadOnly RowNames() As String = {"KalaNam", "NamOne", "GroupName", "SabadName", "PeopleNam", "VisitorNam"}

    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        Try
            ' At least one goods row and one person must be ticked before the query runs.
            If TickedIds(DGV, "Cln_Id", "Cln_Select").Count = 0 Then
                MessageBox.Show("کالایی انتخاب نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If
            If TickedIds(DGV2, "Cln_IdP", "Cln_SelectP").Count = 0 Then
                MessageBox.Show("شخصی انتخاب نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If
            Dim Lines As New DataTable
            ' The query gets its own connection, closed by Using even on error. CompareSellCommand
            ' builds the command without any connection.
            Using Cn As New SqlConnection(DataSource), Cmd As SqlCommand = CompareSellCommand()
                Cmd.Connection = Cn
                ' A CommandTimeout of 0 lets the query run with no time limit.
                Cmd.CommandTimeout = 0
                Using Da As New SqlDataAdapter(Cmd)
                    Da.Fill(Lines)
                End Using
            End Using
            ShowCompareSell(Lines)
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "ReportCompareSell", "BtnPrint_Click")
        End Try
    End Sub

    ''' <summary>The ids of the ticked rows of a grid (its Id and tick columns named).</summary>
    Private Function TickedIds(Grid As DataGridView, IdColumn As String, SelectColumn As String) As List(Of Object)
        Dim Ids As New List(Of Object)
        For i As Integer = 0 To Grid.RowCount - 1
            ' A tick cell whose value is Nothing counts as unticked. The id cell's value is
            ' collected as it stands.
            If CBool(If(Grid.Item(SelectColumn, i).Value, False)) Then Ids.Add(Grid.Item(IdColumn, i).Value)
        Next
        Return Ids
    End Function

    ''' <summary>
    ''' " AND Column IN (@X0,@X1,...)" with one parameter per id; empty when Ids is Nothing (no
    ''' limit).
    ''' </summary>
    Private Shared Function InList(Cmd As SqlCommand, Column As String, Prefix As String, Ids As IList(Of Object)) As String
        ' Passing Nothing means no filter at all, which is how an all-ticked grid or an unchecked
        ' option is expressed.
        If Ids Is Nothing Then Return ""
        ' InParams adds the parameters to Cmd itself. For example, ids 5 and 8 with prefix "@K"
        ' limit R.IdKala to two parameters, one per id.
        Return " AND " & Column & " IN (" & InParams(Cmd, Prefix, Ids) & ")"
    End Function

    ''' <summary>
    ''' The active sale lines (Kind 0, of sale invoices: Stat 3) and sale-return lines (Kind 1) of the ticked
    ''' goods and people, within the chosen dates, users and visitors. A grid with every row ticked
    ''' sets no limit. The return lines are dated by the return, or by its sale invoice when
    ''' CmbBackType says so (a return without one then falls outside any date bound).
    ''' </summary>
    Private Function CompareSellCommand() As SqlCommand
        ' All parameters go on this one command, because the same Where and date text appear in
        ' both halves of the UNION.
        Dim Cmd As New SqlCommand
        Dim Kala As List(Of Object) = TickedIds(DGV, "Cln_Id", "Cln_Select")
        Dim People As List(Of Object) = TickedIds(DGV2, "Cln_IdP", "Cln_SelectP")
        ' If every grid row is ticked, no IN filter is added; for example, 10 of 10 rows ticked
        ' means no limit. User and visitor ids come from comma text, so "3,7" yields two
        ' parameters.
        Dim Where As String = " WHERE L.Activ = 1 AND R.Activ = 1" &
            InList(Cmd, "R.IdKala", "@K", If(Kala.Count = DGV.RowCount, Nothing, Kala)) &
            InList(Cmd, "L.IdName", "@P", If(People.Count = DGV2.RowCount, Nothing, People)) &
            InList(Cmd, "L.IdUser", "@U", If(ChkUser.Checked AndAlso TxtIdUser.Text <> "", TxtIdUser.Text.Split(","c), Nothing)) &
            InList(Cmd, "L.IdVisitor", "@V", If(ChkVisitor.Checked AndAlso TxtIdVisitor.Text <> "", TxtIdVisitor.Text.Split(","c), Nothing))
        Dim Dates As String = ""
        ' Dates keeps "{0}" in place of the table alias. Part fills it in, so Dated "L" gives "
        ' AND L.D_date >= @AzDate".
        If ChkTime.Checked AndAlso ChkAzDate.Checked Then Dates &= " AND {0}.D_date >= @AzDate" : Cmd.Parameters.AddWithValue("@AzDate", FarsiDate1.ThisText)
        If ChkTime.Checked AndAlso ChkTaDate.Checked Then Dates &= " AND {0}.D_date <= @TaDate" : Cmd.Parameters.AddWithValue("@TaDate", FarsiDate2.ThisText)
        ' Part builds one SELECT, with Kind 0 for sales and 1 for returns. AddedValue is (Mon -
        ' DarsadMon) * rate / 100, so 1000 less 100 at a rate of 9 gives 81. Porsant is Mon * rate
        ' / 100, so 1000 at 2 gives 20. Only the sale half adds Stat = 3.
        Dim Part = Function(Kind As Integer, List As String, Rows As String, Join As String, Dated As String) _
            "SELECT " & Kind & " AS Kind ,L.IdFactor ,R.IdKala ,K.Nam AS KalaNam ,G1.NamOne ,G1.NamOne + '-' + G2.NamTwo AS GroupName" &
            " ,ISNULL(( SELECT TOP 1 SabadName FROM Define_Sabad INNER JOIN DefineSabadKalaR ON DefineSabadKalaR.IdSabad = Define_Sabad.IdSabad WHERE DefineSabadKalaR.IdKala = R.IdKala ), '') AS SabadName" &
            " ,P.Nam AS PeopleNam ,ISNULL(V.Nam, '') AS VisitorNam ,R.KolCount ,R.JozCount ,R.Mon ,R.DarsadMon" &
            " ,(R.Mon - R.DarsadMon) * ISNULL(R.Darsad_AddedValue, 0) / 100 AS AddedValue ,R.Mon * ISNULL(Pr.Rate_lineporsant, 0) / 100 AS Porsant" &
            " FROM " & List & " AS L INNER JOIN " & Rows & " AS R ON R.IdFactor = L.IdFactor" & Join &
            " INNER JOIN Define_Kala AS K ON K.Id = R.IdKala INNER JOIN Define_OneGroup AS G1 ON G1.Id = K.IdCodeOne INNER JOIN Define_TwoGroup AS G2 ON G2.Id = K.IdCodeTwo" &
            " INNER JOIN Define_People AS P ON P.ID = L.IdName LEFT JOIN Define_Visitor AS V ON V.Id = L.IdVisitor LEFT JOIN Define_Porsant AS Pr ON Pr.IdKala = R.IdKala" &
            Where & If(Kind = 0, " AND L.Stat = 3", "") & String.Format(Dates, Dated)
        ' UNION ALL keeps every line of both kinds. With CmbBackType index 1, each return joins
        ' its sale invoice S and is dated by S.D_date. A return with no sale invoice then has a
        ' NULL date, which fails any date bound.
        Cmd.CommandText = Part(0, "ListFactorSell", "KalaFactorSell", "", "L") & " UNION ALL " &
            If(CmbBackType.SelectedIndex = 1,
               Part(1, "ListFactorBackSell", "KalaFactorBackSell", " LEFT JOIN ListFactorSell AS S ON S.IdFactor = L.IdFacSell", "S"),
               Part(1, "ListFactorBackSell", "KalaFactorBackSell", "", "L"))
        Return Cmd
    End Function

    ''' <summary>
    ''' Sums the sale and return lines (as CompareSellCommand gives them) into one DtCompareSell row
    ''' per goods, group, basket, customer or visitor (Combo1), each share in percent of all rows, in
    ''' CmbOrder's order, and shows them with Crp_ReportCompareSell2. Counts and shares keep
    ''' TxtRoundNumber decimals.
    ''' </summary>
    Private Sub ShowCompareSell(Lines As DataTable)
        ' Val turns empty or non-numeric text into 0 decimals.
        Dim Digits As Integer = CInt(Val(TxtRoundNumber.Text))
        ' Index 0, or no selection (-1), groups by IdKala. Any other index groups by a name
        ' column, so two customers with the same name merge into one row.
        Dim ByKala As Boolean = Combo1.SelectedIndex <= 0
        Dim Key As String = If(ByKala, "IdKala", RowNames(Combo1.SelectedIndex))
        Dim All As List(Of DataRow) = Lines.Rows.Cast(Of DataRow)().ToList()
        ' Sum adds only the lines of the given Kind. A DBNull value becomes "" and then 0.
        Dim Sum = Function(Rows As IEnumerable(Of DataRow), Kind As Integer, Col As String) Rows.Where(Function(R) CInt(R("Kind")) = Kind).Sum(Function(R) Val(R(Col) & ""))
        ' Invoice ids are counted once each, so an invoice with three lines in a group adds 1.
        Dim Factors = Function(Rows As IEnumerable(Of DataRow), Kind As Integer) CDbl(Rows.Where(Function(R) CInt(R("Kind")) = Kind).Select(Function(R) R("IdFactor")).Distinct().Count())
        ' For example, 25 of 200 gives 12.5, and a zero whole gives 0.
        Dim Share = Function(Part As Double, Whole As Double) If(Whole = 0, 0, Part * 100 / Whole)
        Dim Sums As New DataTable
        Sums.Columns.Add("Nam") : Sums.Columns.Add("GroupName")
        For Each C As String In {"Idkala", "SellMon", "SellKolCount", "SellJozCount", "CountFactorSell", "DarsadSell", "BackSellMon", "BackSellKolCount", "BackSellJozCount", "CountFactorBackSell", "DarsadBackSell",
                                 "DarsadMon", "ResultMon", "BackSellDarsadMon", "ResultKol", "ResultJoz", "AddedSell", "AddedBack", "SellPorsant", "BackSellPorsant", "DiscountSell", "DiscountBackSell"}
            ' These columns are typed Double so the DataView below sorts them as numbers.
            Sums.Columns.Add(C, GetType(Double))
        Next
        ' The totals over all lines that every row's shares divide by.
        Dim SellKol As Double = Sum(All, 0, "KolCount"), BackKol As Double = Sum(All, 1, "KolCount")
        Dim SellMon As Double = Sum(All, 0, "Mon"), BackMon As Double = Sum(All, 1, "Mon")
        ' Appending "" turns a null key into "", so lines with no name share one group.
        For Each G In All.GroupBy(Function(R) R(Key) & "")
            Dim First As DataRow = G.First()
            ' The name, group and id come from the group's first line. The values follow the Sums
            ' column order. DarsadMon holds the group's share of sale money, while DiscountSell
            ' and DiscountBackSell hold the summed DarsadMon of the lines.
            Sums.Rows.Add(First(RowNames(Math.Max(Combo1.SelectedIndex, 0))), If(ByKala, First("GroupName"), ""), If(ByKala, Val(First("IdKala") & ""), 0),
                          Sum(G, 0, "Mon"), Sum(G, 0, "KolCount"), Sum(G, 0, "JozCount"), Factors(G, 0), Share(Sum(G, 0, "KolCount"), SellKol),
                          Sum(G, 1, "Mon"), Sum(G, 1, "KolCount"), Sum(G, 1, "JozCount"), Factors(G, 1), Share(Sum(G, 1, "KolCount"), BackKol),
                          Share(Sum(G, 0, "Mon"), SellMon), Sum(G, 0, "Mon") - Sum(G, 1, "Mon"), Share(Sum(G, 1, "Mon"), BackMon),
                          Sum(G, 0, "KolCount") - Sum(G, 1, "KolCount"), Sum(G, 0, "JozCount") - Sum(G, 1, "JozCount"),
                          Sum(G, 0, "AddedValue"), Sum(G, 1, "AddedValue"), Sum(G, 0, "Porsant"), Sum(G, 1, "Porsant"), Sum(G, 0, "DarsadMon"), Sum(G, 1, "DarsadMon"))
        Next
        Dim Ds As New DataSetReportBuySell
        ' Only counts and shares pass through Rnd. With Digits 2, 3.14159 becomes "3.14".
        ' Math.Round rounds halves to even, so 2.5 at 0 digits gives "2".
        Dim Rnd = Function(V As Object) CStr(Math.Round(CDbl(V), Digits))
        ' The rows are copied in the sort order given by GetOrderBy for CmbOrder.
        For Each R As DataRowView In New DataView(Sums, "", GetOrderBy(CmbOrder.SelectedIndex), DataViewRowState.CurrentRows)
            Ds.DtCompareSell.AddDtCompareSellRow(R("Nam"), Combo1.Text, R("SellMon"), Rnd(R("SellKolCount")), Rnd(R("SellJozCount")), R("CountFactorSell"), Rnd(R("DarsadSell")),
                R("BackSellMon"), Rnd(R("BackSellKolCount")), Rnd(R("BackSellJozCount")), R("CountFactorBackSell"), Rnd(R("DarsadBackSell")), R("DarsadMon"), R("ResultMon"),
                R("BackSellDarsadMon"), Rnd(R("ResultKol")), Rnd(R("ResultJoz")), R("AddedSell"), R("AddedBack"), R("GroupName"), R("SellPorsant"), R("BackSellPorsant"),
                R("SellPorsant") - R("BackSellPorsant"), R("Idkala"), R("DiscountSell"), R("DiscountBackSell"))
        Next
        ' The ticked names are collected for the report heading. When every row is ticked, the
        ' heading text is used instead of the list.
        Dim People As List(Of Object) = TickedIds(DGV2, "Cln_NamP", "Cln_SelectP")
        Using Frm As New FrmPrint
            Frm.DtCompareSell = Ds.DtCompareSell
            Frm.Str1 = If(People.Count = DGV2.RowCount, "همه اشخاص", String.Join(" , ", People))
            Frm.Str2 = Combo1.Text
            Frm.Str3 = If(ChkTime.Checked, If(ChkAzDate.Checked, "از تاریخ: " & FarsiDate1.ThisText, "") & If(ChkTaDate.Checked, " تا تاریخ: " & FarsiDate2.ThisText, ""), "")
            Frm.Str4 = GetDate(0)
            ' Str5 is the count of sale invoices minus the count of return invoices over all
            ' lines.
            Frm.Str5 = Factors(All, 0) - Factors(All, 1)
            Frm.Str6 = Factors(All, 0)
            Frm.Str7 = Factors(All, 1)
            Frm.CHoose = "COMPARESELL"
            ' ShowDialog blocks until the report closes, and Using then disposes the form.
            Frm.ShowDialog()
        End Using
    End Sub
End Class
