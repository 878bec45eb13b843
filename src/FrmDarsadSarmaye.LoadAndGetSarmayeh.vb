' Checks the user's access when the form loads, then fills a grid with each capital account's net
' money and its share of Sarmaye by percentage. GetSarmayeh runs the query, adds a Result value to
' each row, binds the table to DGV and then calls SetGrid. SetGrid colours each Result cell by
' sign, totals the column into TxtSumResult and adds thousands separators. Sarmaye and DataSource
' are read from class state.
Imports System.Data.SqlClient

Partial Public Class FrmDarsadSarmaye
    Inherits System.Windows.Forms.Form

    Private Sub FrmDarsadSarmaye_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        Access_Form = Get_Access_Form("F204")
        ' A value of "-1" skips both checks, so the form opens. An empty value, or one whose first
        ' character is 0, closes the form before the sale type is loaded.
        If Not Access_Form = "-1" Then
            If String.IsNullOrEmpty(Access_Form) Then
                MessageBox.Show("حق دسترسی برای شما تعیین نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Close()
                Exit Sub
            ElseIf Access_Form.Substring(0, 1) = 0 Then

                MessageBox.Show("حق دسترسی به این بخش برای شما مسدود شده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Close()
                Exit Sub
            End If
        End If

        Get_SodType(RdoMozon, RdoFifo, RdoVizheh, RdoFifoWMA)
    End Sub

    Private Sub GetSarmayeh()
        Try
            Dim dt As New DataTable
            ' Result is added before Fill, so the query's columns are appended after it in the
            ' same table.
            If Not dt.Columns.Contains("Result") Then
                dt.Columns.Add("Result", GetType(String))
            End If
            ' Payment rows are signed by State (1 adds, 0 subtracts) and carry a percentage of 0.
            ' Definition rows are signed by STAT. Grouping by Id sums the money, and max keeps the
            ' defined percentage whenever it is not negative.
            Dim Adp As New SqlDataAdapter("select Id ,max(nam) as nam ,sum(AllMoney) as AllMoney ,max(DarsadSarmaye) as DarsadSarmaye from (SELECT Define_Sarmayeh.id ,Define_Sarmayeh.nam ,AllMoney = CASE " & _
" WHEN Get_Pay_Sarmayeh.[State]=1 then (Cash + MonHavaleh + MonPayChk + MonsellChk + Lend) " & _
"WHEN Get_Pay_Sarmayeh.[State]=0 then (Cash + MonHavaleh + MonPayChk + MonsellChk + Lend) * (- 1) else (Cash + MonHavaleh + MonPayChk + MonsellChk + Lend) " & _
"END ,DarsadSarmaye = 0 " & _
"FROM Get_Pay_Sarmayeh INNER JOIN Define_Sarmayeh ON Get_Pay_Sarmayeh.IdSarmayeh = Define_Sarmayeh.ID " & _
"INNER JOIN Define_OneSarmayeh ON Define_Sarmayeh.IdOne = Define_OneSarmayeh.Id " & _
"UNION ALL " & _
"SELECT Id ,nam ,AllMoney = CASE WHEN STAT = N'بستانکار' THEN AllMoney WHEN STAT = N'بدهکار' THEN AllMoney * (- 1) " & _
"ELSE AllMoney " & _
"END ,DarsadSarmaye = isnull(DarsadSarmaye, 0) " & _
"FROM Define_Sarmayeh ) as d group by Id", DataSource)
            Adp.Fill(dt)
            For Each item As DataRow In dt.Rows
                ' For example, Sarmaye 1,000,000 with DarsadSarmaye 25 gives 250000.
                item("Result") = (Sarmaye * item("DarsadSarmaye")) / 100
            Next
            DGV.DataSource = dt
            SetGrid()
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDarsadSarmaye", "GetSarmayeh")
        End Try
    End Sub
    Private Sub SetGrid()
        Dim SumResult As Double = 0
        For Each Dr As DataGridViewRow In DGV.Rows
            If CDbl(Dr.Cells("ClnResult").Value) = 0 Then
                Dr.Cells("ClnResult").Style.BackColor = Color.Yellow
            ElseIf CDbl(Dr.Cells("ClnResult").Value) > 0 Then
                Dr.Cells("ClnResult").Style.BackColor = Color.White
            ElseIf CDbl(Dr.Cells("ClnResult").Value) < 0 Then
                Dr.Cells("ClnResult").Style.BackColor = Color.Pink
            End If
            ' Summed before the cell is reformatted with separators. SumResult is Double, so each
            ' addition keeps the fractional part of the running total.
            SumResult += CDbl(Dr.Cells("ClnResult").Value)
            ' The check is on text length, so values of three characters or fewer, such as 999,
            ' keep their raw form. For example, 1234567 becomes 1,234,567.
            If Dr.Cells("ClnResult").Value.ToString.Length > 3 Then
                Dim str As String = ""
                str = Format(Dr.Cells("ClnResult").Value.ToString.Replace(",", ""), "")
                Dr.Cells("ClnResult").Value = Format(Val(str), "###,###,###")
            End If
        Next
        TxtSumResult.Text = SumResult
        If SumResult.ToString.Length > 3 Then
            TxtSumResult.Text = Format(Val(SumResult), "###,###,###")
        End If
    End Sub

End Class
