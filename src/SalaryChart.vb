' Builds five salary charts on a form from totals of active salary items read from SQL Server.
' When the form loads, an access code is checked first, and then the loader is called once per
' chart name. The loader picks the matching aggregate query, runs it on the shared ConectionBank
' connection, fills a table of a new DatasetSalaryChart and binds that chart to it. Each call
' opens and closes the connection and catches its own errors, so a failing query leaves only its
' own chart unfilled while the later calls still run.
Imports System.Data.SqlClient
Imports System.Windows.Forms.DataVisualization.Charting

Public Class SalaryChart

    ''' <summary>
    ''' The access code is checked before any query runs, so a user who is refused never touches the
    ''' database.
    ''' </summary>
    Private Sub SalaryChart_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Access_Form = Get_Access_Form("F284")
        ' The code "-1" skips both checks and goes straight to loading the charts.
        If Access_Form <> "-1" Then
            ' A Nothing or empty code is treated as having no rights assigned: a warning is shown
            ' and the form is closed.
            If String.IsNullOrEmpty(Access_Form) Then
                MessageBox.Show("حق دسترسی برای شما تعیین نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Exit Sub is needed because Close does not stop this handler; without it the
                ' charts below would still be queried and bound for a refused user.
                Me.Close()
                Exit Sub
            Else
                ' Only the first character of the code decides access here, and it is compared
                ' with the number 0 through Visual Basic's implicit conversion, so a code starting
                ' with "0" blocks the form.
                If Access_Form.Substring(0, 1) = 0 Then
                    MessageBox.Show("حق دسترسی به این بخش برای شما مسدود شده است", "هشدار",
                                    MessageBoxButtons.OK,
                                    MessageBoxIcon.Information)
                    Me.Close()
                    Exit Sub
                End If
            End If
        End If

        ' The five calls are independent and run in this order. Each one opens and closes the
        ' connection itself, so there are five separate round trips.
        GetDatasetChart("SalaryGroupChart")
        GetDatasetChart("SalaryParameterChart")
        GetDatasetChart("SalarySumParameterChart")
        GetDatasetChart("SalaryMonthChart")
        GetDatasetChart("SalaryPayChart")
    End Sub
    ''' <summary>
    ''' Maps a chart name to one query and one dataset table of the same name, then binds the chart
    ''' control of that name. A name that matches no branch opens and closes the connection and
    ''' binds nothing.
    ''' </summary>
    Private Sub GetDatasetChart(ChartName As String)
        Try
            ' A new dataset is made on every call, so each chart holds only its own fresh rows and
            ' nothing is kept from earlier calls.
            Dim Projet As New DatasetSalaryChart
            Projet.Clear()
            ' The connection is opened only if it is not already open, so an open connection left
            ' by another caller is reused rather than opened twice.
            If Not ConectionBank.State = ConnectionState.Open Then ConectionBank.Open()

            If ChartName = "SalaryGroupChart" Then
                ' Per occupational group, items with SubSystemType 1 add to SalaryPay and items
                ' with 0 add to SalaryDec, in millions, rounded after summing. For example, items
                ' of 400,000, 400,000 and 400,000 sum to 1.2 and round to 1. An item is counted
                ' once for each group row that links its parameter, and the join to
                ' SalaryParameter drops items whose parameter has no row there. PayKhales is the
                ' plain difference of the rounded values, so it can be negative.
                Using cmd As New SqlCommand("SELECT * ,PayKhales = (SalaryPay - SalaryDec) " &
                                            "FROM ( " &
                                            "SELECT DefineOccupationalGroup.Id AS IdSeries " &
                                            ",DefineOccupationalGroup.GroupName AS SeriesName " &
                                            ",SalaryPay = Round(sum(CASE " &
                                            "WHEN SubSystemType = 1 " &
                                            "THEN cast(mon AS FLOAT)/1000000 " &
                                            "ELSE 0 " &
                                            "END),0) " &
                                            ",SalaryDec = round(sum(CASE " &
                                            "WHEN SubSystemType = 0 " &
                                            "THEN cast(mon AS FLOAT)/1000000 " &
                                            "ELSE 0 " &
                                            "END),0) " &
                                            "FROM SalaryList " &
                                            "INNER JOIN SalaryItem ON SalaryList.IdSalary = SalaryItem.IdSalary " &
                                            "INNER JOIN SalaryGroupRParameter ON SalaryGroupRParameter.ParameterId = SalaryItem.ParametrId " &
                                            "INNER JOIN DefineOccupationalGroup ON DefineOccupationalGroup.Id = SalaryGroupRParameter.GroupId " &
                                            "INNER JOIN SalaryParameter ON SalaryParameter.ParameterId = SalaryItem.ParametrId " &
                                            "WHERE SalaryList.ActiveList = 1 " &
                                            "AND SalaryItem.ActiveItem = 1 " &
                                            "GROUP BY DefineOccupationalGroup.Id " &
                                            ",DefineOccupationalGroup.GroupName " &
                                            ") AS List", ConectionBank)
                    ' A CommandTimeout of 0 makes the command wait with no time limit, so a slow
                    ' aggregate is never cut off.
                    cmd.CommandTimeout = 0
                    ' DataTable.Load reads every row the reader returns into the typed table.
                    Projet.SalaryGroupChart.Load(cmd.ExecuteReader)
                End Using
                ' DataBind applies the table just loaded to the chart's series. The chart and the
                ' table share a name, and a new table is bound on every call.
                SalaryGroupChart.DataSource = Projet.SalaryGroupChart
                SalaryGroupChart.DataBind()

            ElseIf ChartName = "SalaryParameterChart" Then
                ' The figures are the same as in the group chart, but grouped per salary
                ' parameter. Here PayKhales is the absolute difference, so pay 2 and deduction 5
                ' gives 3, not -3.
                Using cmd As New SqlCommand("SELECT list.ParameterId AS IdSeries " &
                                            ",ParameterName AS SeriesName " &
                                            ",SalaryPay " &
                                            ",SalaryDec " &
                                            ",PayKhales = abs(SalaryPay - SalaryDec) " &
                                            "FROM ( " &
                                            "SELECT SalaryParameter.ParameterId " &
                                            ",SalaryParameter.ParameterName " &
                                            ",SalaryPay = round(sum(CASE " &
                                            "WHEN SubSystemType = 1 " &
                                            "THEN cast(mon AS FLOAT)/1000000 " &
                                            "ELSE 0 " &
                                            "END),0) " &
                                            ",SalaryDec = Round(sum(CASE " &
                                            "WHEN SubSystemType = 0 " &
                                            "THEN cast(mon AS FLOAT)/1000000 " &
                                            "ELSE 0 " &
                                            "END),0) " &
                                            "FROM SalaryList " &
                                            "INNER JOIN SalaryItem ON SalaryList.IdSalary = SalaryItem.IdSalary " &
                                            "INNER JOIN SalaryParameter ON SalaryParameter.ParameterId = SalaryItem.ParametrId " &
                                            "WHERE SalaryList.ActiveList = 1 " &
                                            "AND SalaryItem.ActiveItem = 1 " &
                                            "GROUP BY SalaryParameter.ParameterId " &
                                            ",SalaryParameter.ParameterName " &
                                            ") AS List", ConectionBank)
                    cmd.CommandTimeout = 0
                    Projet.SalaryParameterChart.Load(cmd.ExecuteReader)
                End Using
                SalaryParameterChart.DataSource = Projet.SalaryParameterChart
                SalaryParameterChart.DataBind()

            ElseIf ChartName = "SalarySumParameterChart" Then
                ' Despite its name, this query groups per person from Define_People using the same
                ' pay and deduction sums. It orders by the absolute difference, largest first, so
                ' the people with the greatest gap between pay and deductions come first. For
                ' example, a person at pay 3 and deduction 9 (6) is listed before one at 10 and 5
                ' (5).
                Using cmd As New SqlCommand("SELECT * ,PayKhales = abs(SalaryPay - SalaryDec) " &
                                            "FROM ( " &
                                            "SELECT Define_People.ID AS IdSeries " &
                                            ",Define_People.Nam AS SeriesName " &
                                            ",SalaryPay = Round(sum(CASE " &
                                            "WHEN SubSystemType = 1 " &
                                            "THEN cast(mon AS FLOAT)/1000000 " &
                                            "ELSE 0 " &
                                            "END),0) " &
                                            ",SalaryDec = Round(sum(CASE " &
                                            "WHEN SubSystemType = 0 " &
                                            "THEN cast(mon AS FLOAT)/1000000 " &
                                            "ELSE 0 " &
                                            "END),0) " &
                                            "FROM SalaryList " &
                                            "INNER JOIN SalaryItem ON SalaryList.IdSalary = SalaryItem.IdSalary " &
                                            "INNER JOIN SalaryParameter ON SalaryParameter.ParameterId = SalaryItem.ParametrId " &
                                            "INNER JOIN Define_People ON Define_People.ID = SalaryItem.IdPersonnel " &
                                            "WHERE SalaryList.ActiveList = 1 " &
                                            "AND SalaryItem.ActiveItem = 1 " &
                                            "GROUP BY Define_People.ID " &
                                            ",Define_People.Nam " &
                                            ") AS List " &
                                            "ORDER BY PayKhales DESC", ConectionBank)
                    ' No timeout applies here either, because this query scans and joins the same
                    ' salary tables as the others.
                    cmd.CommandTimeout = 0
                    Projet.SalarySumParameterChart.Load(cmd.ExecuteReader)
                End Using
                SalarySumParameterChart.DataSource = Projet.SalarySumParameterChart
                SalarySumParameterChart.DataBind()
            ElseIf ChartName = "SalaryMonthChart" Then
                ' IdMonth 1 to 11 get their own names, and every other value falls to the ELSE
                ' name. The rows are ordered by IdMonth, because the series is X-indexed and the
                ' line's points follow the order the rows come back in.
                Using cmd As New SqlCommand("SELECT IdMonth AS IdSeries " &
                                            ",SeriesName = ( " &
                                            "CASE " &
                                            "WHEN IdMonth = 1 " &
                                            "THEN N'فروردین' " &
                                            "WHEN IdMonth = 2 " &
                                            "THEN N'اردیبهشت' " &
                                            "WHEN IdMonth = 3 " &
                                            "THEN N'خرداد' " &
                                            "WHEN IdMonth = 4 " &
                                            "THEN N'تیر' " &
                                            "WHEN IdMonth = 5 " &
                                            "THEN N'مرداد' " &
                                            "WHEN IdMonth = 6 " &
                                            "THEN N'شهریور' " &
                                            "WHEN IdMonth = 7 " &
                                            "THEN N'مهر' " &
                                            "WHEN IdMonth = 8 " &
                                            "THEN N'آبان' " &
                                            "WHEN IdMonth = 9 " &
                                            "THEN N'آذر' " &
                                            "WHEN IdMonth = 10 " &
                                            "THEN N'دی' " &
                                            "WHEN IdMonth = 11 " &
                                            "THEN N'بهمن' " &
                                            "ELSE N'اسفند' " &
                                            "END " &
                                            ") " &
                                            ",SalaryPay " &
                                            ",SalaryDec " &
                                            ",PayKhales = (SalaryPay - SalaryDec) " &
                                            "FROM ( " &
                                            "SELECT SalaryList.IdMonth " &
                                            ",SalaryPay =Round( sum(CASE " &
                                            "WHEN SubSystemType = 1 " &
                                            "THEN cast(mon AS FLOAT)/1000000 " &
                                            "ELSE 0 " &
                                            "END),0) " &
                                            ",SalaryDec =ROUND( sum(CASE " &
                                            "WHEN SubSystemType = 0 " &
                                            "THEN cast(mon AS FLOAT)/1000000 " &
                                            "ELSE 0 " &
                                            "END),0) " &
                                            "FROM SalaryList " &
                                            "INNER JOIN SalaryItem ON SalaryList.IdSalary = SalaryItem.IdSalary " &
                                            "INNER JOIN SalaryParameter ON SalaryParameter.ParameterId = SalaryItem.ParametrId " &
                                            "WHERE SalaryList.ActiveList = 1 " &
                                            "AND SalaryItem.ActiveItem = 1 " &
                                            "GROUP BY SalaryList.IdMonth " &
                                            ") AS List " &
                                            "ORDER BY IdSeries", ConectionBank)
                    ' The sums are computed per IdMonth inside the subquery, so each month yields
                    ' exactly one row and one point.
                    cmd.CommandTimeout = 0
                    Projet.SalaryMonthChart.Load(cmd.ExecuteReader)
                End Using
                SalaryMonthChart.DataSource = Projet.SalaryMonthChart
                SalaryMonthChart.DataBind()
            ElseIf ChartName = "SalaryPayChart" Then
                ' Two rows are stacked with UNION ALL and neither has a GROUP BY, so each half
                ' returns one row even when no items match, with NULL sums in that case. Row 1
                ' holds the total pay and deduction. In row 2, SalaryPay holds the net amount,
                ' rounded once after subtracting, so it can differ from row 1's rounded pay minus
                ' its rounded deduction. For example, sums of 10.6 and 3.3 give row 1 values of 11
                ' and 3, but row 2 gets round(7.3) = 7, not 8. This query has no PayKhales column.
                Using cmd As New SqlCommand("SELECT 1 AS IdSeries " &
                                            ",SeriesName = N'پرداختی' " &
                                            ",SalaryPay = round(sum(CASE " &
                                            "WHEN SubSystemType = 1 " &
                                            "THEN cast(mon AS FLOAT)/1000000 " &
                                            "ELSE 0 " &
                                            "END),0) " &
                                            ",SalaryDec = round(sum(CASE " &
                                            "WHEN SubSystemType = 0 " &
                                            "THEN cast(mon AS FLOAT)/1000000 " &
                                            "ELSE 0 " &
                                            "END),0) " &
                                            "FROM SalaryList " &
                                            "INNER JOIN SalaryItem ON SalaryList.IdSalary = SalaryItem.IdSalary " &
                                            "INNER JOIN SalaryParameter ON SalaryParameter.ParameterId = SalaryItem.ParametrId " &
                                            "WHERE SalaryList.ActiveList = 1 " &
                                            "AND SalaryItem.ActiveItem = 1 " &
                                            " UNION ALL " &
                                            " SELECT 2 AS IdSeries " &
                                            ",SeriesName = N'پرداختی خالص' " &
                                            ",SalaryPay = Round(sum(CASE " &
                                            "WHEN SubSystemType = 1 " &
                                            "THEN cast(mon AS FLOAT)/1000000 " &
                                            "ELSE 0 " &
                                            "END) " &
                                            "- sum(CASE " &
                                            "WHEN SubSystemType = 0 " &
                                            "THEN cast(mon AS FLOAT)/1000000 " &
                                            "ELSE 0 " &
                                            "END),0) " &
                                            ",SalaryDec = Round(sum(CASE " &
                                            "WHEN SubSystemType = 0 " &
                                            "THEN cast(mon AS FLOAT)/1000000 " &
                                            "ELSE 0 " &
                                            "END),0) " &
                                            "FROM SalaryList " &
                                            "INNER JOIN SalaryItem ON SalaryList.IdSalary = SalaryItem.IdSalary " &
                                            "INNER JOIN SalaryParameter ON SalaryParameter.ParameterId = SalaryItem.ParametrId " &
                                            "WHERE SalaryList.ActiveList = 1 " &
                                            "AND SalaryItem.ActiveItem = 1 " &
                                            "", ConectionBank)
                    ' The command waits with no time limit, and the reader is loaded into the
                    ' table of the same name.
                    cmd.CommandTimeout = 0
                    Projet.SalaryPayChart.Load(cmd.ExecuteReader)
                End Using
                SalaryPayChart.DataSource = Projet.SalaryPayChart
                SalaryPayChart.DataBind()
            End If

            ' The connection is closed on success so the next loader call finds it closed and
            ' opens it again.
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
        Catch ex As Exception
            ' The connection is also closed on failure, before the error is reported, so a failed
            ' query does not leave the shared connection open for the next chart.
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            ' The error is passed to GetError together with the form and method names and is not
            ' thrown again, so the Load handler goes on to the remaining charts.
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "SalaryChart", "GetDatasetChart")
        End Try
    End Sub

End Class
