' Lists active, still-pending cheques (Current_State 0) from Chk_Get_Pay in a grid. Received rows
' (Kind and Current_Kind both 0) and paid rows (both 1) are joined with UNION ALL, then filtered
' by kind and by a date range on PayDate or GetDate. Every filter control's change handler calls
' GetChk, which rebuilds the SQL and rebinds the grid. The first query ignores those controls and
' instead uses GetFirstFilter, which builds a window around the date from GetDate(0) out of digits
' in S27. Double-clicking a row opens Manage_Get_Pay_Chk preset to that cheque.
Imports System.Data.SqlClient

Public Class FrmShowTodayChk

    ''' <summary>
    ''' Stays False until the Load event, so change events raised before Load make GetChk return
    ''' without querying.
    ''' </summary>
    Dim LoadTime As Boolean = False
    ''' <summary>
    ''' Stays True until a query fills without an exception. While it is True, GetChk drops the kind
    ''' and date-range choices in favour of GetFirstFilter.
    ''' </summary>
    Dim FirstFilter As Boolean = True

    Private Sub FrmShowTodayChk_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' Must be set before GetChk, which exits at once while LoadTime is False.
        LoadTime = True
        GetChk()

    End Sub

    Private Sub GetChk()

        If LoadTime = False Then Exit Sub

        Using dt As New DataTable

            Try

                ' The form stays disabled while the query runs so no further control changes
                ' arrive; both the success path and the Catch re-enable it.
                Me.Enabled = False
                ' When neither RdoGet nor RdoPay is checked, WhereState stays empty and both kinds
                ' are listed. It is applied to the outer query, where Current_Kind is a column of
                ' the derived table.
                Dim WhereState As String = ""
                If RdoGet.Checked Then
                    WhereState = "And  Current_Kind = 0"
                ElseIf RdoPay.Checked Then
                    WhereState = "And  Current_Kind = 1"
                End If

                ' The chosen column drives both the range filter and the final Order By, so
                ' switching RdoSodor changes the sort as well.
                Dim WhereDate As String = " [PayDate] "
                If RdoSodor.Checked Then WhereDate = " [GetDate] "


                Dim WhereDate1 As String = ""
                ' With both boxes checked this gives " And ( [PayDate] >=@AzDate AND  [PayDate]
                ' <=@TaDate)". With one box checked it gives a one-sided bound, and with neither
                ' checked it gives no date condition at all.
                If ChkAzDate.Checked And ChkTaDate.Checked Then
                    WhereDate1 = " And (" & WhereDate & ">=@AzDate AND " & WhereDate & "<=@TaDate)"
                ElseIf ChkAzDate.Checked And ChkTaDate.Checked = False Then
                    WhereDate1 = " And (" & WhereDate & " >=@AzDate)"
                ElseIf ChkAzDate.Checked = False And ChkTaDate.Checked Then
                    WhereDate1 = " And (" & WhereDate & " <=@TaDate)"
                End If

                Dim FilterShow As String = ""
                ' On the first load the kind and range conditions are cleared, and only the
                ' S27-based filter for the side picked by RdoGet applies.
                If FirstFilter Then
                    WhereState = ""
                    WhereDate1 = ""
                    FilterShow = GetFirstFilter(RdoGet.Checked)
                End If

                ' WhereDate1 goes inside each half of the UNION, and the outer "Where 1=1" lets
                ' the appended filters start with "And". Received rows take N_Bank and Shobeh from
                ' Chk_Get_Pay itself, while paid rows look them up in Define_Bank through
                ' Chk_Id.IdBank. PrimitivePeopleName is the name of Chk_Id.idpeople when it
                ' differs from Current_IdPeople, otherwise the name from define_bank by IdBank. It
                ' is an empty string when there is no Chk_Id row. TypeChk holds one of two fixed
                ' labels, chosen by whether Current_Kind is 0.
                Using adp As New SqlDataAdapter("SELECT TypeChk = CASE WHEN Current_Kind = 0 " & _
                                                "THEN N'دریافتی' " & _
                                                "ELSE N'پرداختی' " & _
                                                "END " & _
                                                ",Id " & _
                                                ",MoneyChk " & _
                                                ",N_Bank " & _
                                                ",Shobeh " & _
                                                ",Nam " & _
                                                ",PrimitivePeopleName " & _
                                                ",Current_Kind" & _
                                                ",[PayDate]" & _
                                                ",[GetDate]" & _
                                                ",Current_State " & _
                                                "FROM ( " & _
                                                "SELECT Current_Kind " & _
                                                ",Id " & _
                                                ",MoneyChk " & _
                                                ",N_Bank " & _
                                                ",Shobeh " & _
                                                ",( " & _
                                                "SELECT TOP 1 Nam FROM Define_People INNER JOIN Chk_Id ON Chk_Id.Current_IdPeople = Define_People.ID WHERE Chk_Id.Id = Chk_Get_Pay.ID " & _
                                                ") AS Nam " & _
                                                ",PrimitivePeopleName = isnull(( " & _
                                                "SELECT CASE WHEN idpeople <> Current_IdPeople THEN ( " & _
                                                "SELECT TOP 1 nam FROM define_people WHERE id = Chk_Id.idpeople ) " & _
                                                "ELSE ( SELECT TOP 1 nam FROM define_bank WHERE Id = Chk_Id.IdBank ) " & _
                                                "END FROM Chk_Id WHERE id = Chk_Get_Pay.ID " & _
                                                "), '')" & _
                                                ",Chk_Get_Pay.[PayDate]" & _
                                                ",Chk_Get_Pay.[GetDate]" & _
                                                ",Chk_Get_Pay.Current_State " & _
                                                "FROM Chk_Get_Pay " & _
                                                "WHERE ( " & _
                                                "Chk_Get_Pay.Kind = 0 " & _
                                                "AND Chk_Get_Pay.Current_Kind = 0 " & _
                                                ") " & _
                                                "AND (Chk_Get_Pay.Activ = 1) " & _
                                                "AND (Chk_Get_Pay.Current_State = 0) " & WhereDate1 & "" & _
                                                " UNION ALL " & _
                                                "SELECT Current_Kind " & _
                                                ",Id " & _
                                                ",MoneyChk " & _
                                                ",N_Bank = (Select top 1 Define_Bank.n_bank From Define_Bank INNER JOIN Chk_Id ON Chk_Id.IdBank = Define_Bank.Id Where Chk_Id.Id = Chk_Get_Pay.ID) " & _
                                                ",Shobeh = (Select top 1 Define_Bank.shobeh From Define_Bank INNER JOIN Chk_Id ON Chk_Id.IdBank = Define_Bank.Id Where Chk_Id.Id = Chk_Get_Pay.ID) " & _
                                                ",( " & _
                                                "SELECT TOP 1 Nam FROM Define_People INNER JOIN Chk_Id ON Chk_Id.Current_IdPeople = Define_People.ID WHERE Chk_Id.Id = Chk_Get_Pay.ID " & _
                                                ") AS Nam " & _
                                                ",PrimitivePeopleName = isnull(( " & _
                                                "SELECT CASE WHEN idpeople <> Current_IdPeople THEN ( " & _
                                                "SELECT TOP 1 nam FROM define_people WHERE id = Chk_Id.idpeople ) " & _
                                                "ELSE ( SELECT TOP 1 nam FROM define_bank WHERE Id = Chk_Id.IdBank ) " & _
                                                "END FROM Chk_Id WHERE id = Chk_Get_Pay.ID " & _
                                                "), '')" & _
                                                ",Chk_Get_Pay.[PayDate]" & _
                                                ",Chk_Get_Pay.[GetDate]" & _
                                                ",Chk_Get_Pay.Current_State " & _
                                                "FROM Chk_Get_Pay " & _
                                                "WHERE ( " & _
                                                "Chk_Get_Pay.Kind = 1 " & _
                                                "AND Chk_Get_Pay.Current_Kind = 1 " & _
                                                ") " & _
                                                "AND (Chk_Get_Pay.Activ = 1) " & _
                                                "AND (Chk_Get_Pay.Current_State = 0) " & WhereDate1 & "" & _
                                                " ) AS AllChk Where 1=1" & (If(FirstFilter = True And Not String.IsNullOrEmpty(FilterShow), (FilterShow), (WhereState))) & " Order By " & WhereDate & " Desc", DataSource)
                    ' Both parameters are always added, even when WhereDate1 does not reference
                    ' them. If(...) turns a Nothing text into an empty string.
                    adp.SelectCommand.Parameters.AddWithValue("@AzDate", If(FarsiDate1.ThisText, ""))
                    adp.SelectCommand.Parameters.AddWithValue("@TaDate", If(FarsiDate2.ThisText, ""))
                    adp.Fill(dt)
                End Using

                DGV.DataSource = dt.DefaultView
                ' This is reached only after a successful fill, so a failed first query keeps the
                ' S27 filter for the next call.
                FirstFilter = False
                Me.Enabled = True

            Catch ex As Exception
                Me.Enabled = True
                Call GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmShowTodayChk", "GetChk")
            End Try

        End Using

    End Sub

    Private Sub DGV_RowPostPaint(sender As Object, e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DGV.RowPostPaint
        ' Draws the 1-based row number 40 pixels in from the grid's right edge, at the top of the
        ' row.
        Using b As New SolidBrush(DGV.RowHeadersDefaultCellStyle.ForeColor)
            e.Graphics.DrawString(CStr(e.RowIndex + 1), DGV.DefaultCellStyle.Font, b, e.RowBounds.Location.X + DGV.Size.Width - 40, e.RowBounds.Location.Y)
        End Using
        ' The type cell is green for Current_Kind 0 and red otherwise. Any exception here is
        ' swallowed so that painting carries on.
        Try
            If DGV.Rows(e.RowIndex).Cells("ClnCurrent_Kind").Value = 0 Then
                DGV.Rows(e.RowIndex).Cells("ClnTypeChk").Style.BackColor = Color.Green
            Else
                DGV.Rows(e.RowIndex).Cells("ClnTypeChk").Style.BackColor = Color.Red
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ChkAzDate_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ChkAzDate.CheckedChanged
        ' Unchecking clears and disables the picker, so WhereDate1 drops that bound. Checking it
        ' refills the picker from GetDate(0). Either way the list is requeried.
        If ChkAzDate.Checked = False Then
            FarsiDate1.Enabled = False
            FarsiDate1.ThisText = ""
        Else
            FarsiDate1.Enabled = True
            FarsiDate1.ThisText = GetDate(0)
        End If
        GetChk()
    End Sub

    Private Sub ChkTaDate_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ChkTaDate.CheckedChanged
        ' Mirrors ChkAzDate for the upper bound, @TaDate.
        If ChkTaDate.Checked = False Then
            FarsiDate2.Enabled = False
            FarsiDate2.ThisText = ""
        Else
            FarsiDate2.Enabled = True
            FarsiDate2.ThisText = GetDate(0)
        End If
        GetChk()
    End Sub

    Private Sub RdoAll_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RdoAll.CheckedChanged
        ' A switch inside a radio group raises CheckedChanged on both buttons, so each handler
        ' queries only for the button that became checked. This makes the switch query once.
        If RdoAll.Checked Then
            GetChk()
        End If
    End Sub

    Private Sub RdoGet_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RdoGet.CheckedChanged
        If RdoGet.Checked Then
            GetChk()
        End If
    End Sub

    Private Sub RdoPay_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RdoPay.CheckedChanged
        If RdoPay.Checked Then
            GetChk()
        End If
    End Sub

    Private Sub RdoSodor_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RdoSodor.CheckedChanged
        If RdoSodor.Checked Then
            GetChk()
        End If
    End Sub

    Private Sub RdSarResid_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RdSarResid.CheckedChanged
        ' GetChk does not read RdSarResid. When it is checked, RdoSodor is unchecked and the date
        ' column falls back to PayDate.
        If RdSarResid.Checked Then
            GetChk()
        End If
    End Sub

    Private Sub FarsiDate1_TextChanging(ByVal sender As Object, ByVal e As System.String) Handles FarsiDate1.TextChanging
        ' Any text change in either picker requeries with the new @AzDate or @TaDate value.
        GetChk()
    End Sub

    Private Sub FarsiDate2_TextChanging(ByVal sender As Object, ByVal e As System.String) Handles FarsiDate2.TextChanging
        GetChk()
    End Sub

    Private Sub DGV_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGV.CellFormatting
        ' Sets the same fixed tooltip prompt on each cell as it is formatted.
        DGV.Rows(e.RowIndex).Cells(e.ColumnIndex).ToolTipText = "برای نمایش دبل کلیک کنید"
    End Sub
    Private Sub DGV_CellDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV.CellDoubleClick
        Try
            If DGV.CurrentRow Is Nothing = False Then
                Using Frm As New Manage_Get_Pay_Chk

                    ' Current_Kind 0 selects RdoGet, and any other value selects RdoPay.
                    Frm.RdoGet.Checked = DGV.CurrentRow.Cells("ClnCurrent_Kind").Value = 0
                    Frm.RdoPay.Checked = Not (DGV.CurrentRow.Cells("ClnCurrent_Kind").Value = 0)

                    ' States 0 to 4 map to Rdo0 to Rdo4. Because the query returns only
                    ' Current_State 0, rows from this grid select Rdo0.
                    If DGV.CurrentRow.Cells("ClnCurrentState").Value = 0 Then
                        Frm.Rdo0.Checked = True
                    ElseIf DGV.CurrentRow.Cells("ClnCurrentState").Value = 1 Then
                        Frm.Rdo1.Checked = True
                    ElseIf DGV.CurrentRow.Cells("ClnCurrentState").Value = 2 Then
                        Frm.Rdo2.Checked = True
                    ElseIf DGV.CurrentRow.Cells("ClnCurrentState").Value = 3 Then
                        Frm.Rdo3.Checked = True
                    ElseIf DGV.CurrentRow.Cells("ClnCurrentState").Value = 4 Then
                        Frm.Rdo4.Checked = True
                    End If
                    ' The cheque Id goes into TxtSanad together with RdoSanad and ShowSpecialSanad
                    ' before the modal dialog opens. The grid is not requeried after the dialog
                    ' closes.
                    Frm.TxtSanad.Text = DGV.CurrentRow.Cells("Cln_Id").Value
                    Frm.RdoSanad.Checked = True
                    Frm.ShowSpecialSanad = True
                    Frm.ShowDialog()
                    Frm.Dispose()
                End Using
            End If
        Catch ex As Exception
            Call GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmShowTodayChk", "DGV_CellDoubleClick")
        End Try
    End Sub

    ''' <summary>
    ''' Returns an extra outer-query condition, or "" when none applies. GetStat True reads digits 0
    ''' to 2 of S27 for received cheques, and False reads digits 3 to 5 for paid ones.
    ''' </summary>
    Private Function GetFirstFilter(GetStat As Boolean) As String
        Try
            Dim FDate As String = GetDate(0)
            ' A null S27, or one shorter than 3 characters, becomes eleven zeros. A length of 3 to
            ' 5 is padded with zeros to 6, so the Chars calls below stay in range.
            If String.IsNullOrEmpty(S27) Then S27 = "00000000000"
            If S27.Length < 3 Then S27 = "00000000000"
            If S27.Length < 6 Then S27 = S27.PadRight(6, "0"c)

            If GetStat Then
                ' All three digits zero means no window, so GetChk falls back to WhereState, which
                ' is empty on the first load.
                If S27.Chars(0).ToString = "0" And S27.Chars(1).ToString = "0" And S27.Chars(2).ToString = "0" Then
                    Return ""
                Else
                    Dim FromDate As String = ""
                    Dim ToDate As String = ""
                    Dim Td As String = ""
                    Dim WhereSanad As String = ""

                    ' A first digit of "1" matches PayDate equal to FDate exactly.
                    If S27.Chars(0).ToString = "1" Then
                        ToDate = "(PayDate ='" & FDate & "')"
                    End If
                    ' A digit n in the second place starts from FDate and applies DECDAY n times,
                    ' matching PayDate from that result up to but not including FDate. A
                    ' non-numeric digit makes CLng throw, and the Catch returns "".
                    If S27.Chars(1).ToString <> "0" Then
                        FromDate = FDate
                        For i As Integer = 1 To CLng(S27.Chars(1).ToString)
                            FromDate = DECDAY(FromDate)
                        Next
                        Td = "(PayDate <'" & FDate & "' AND PayDate >='" & FromDate & "')"
                    End If

                    ' A digit n in the third place starts from FDate and applies ADDDAY n times,
                    ' matching PayDate after FDate up to and including that result.
                    If S27.Chars(2).ToString <> "0" Then
                        FromDate = FDate
                        For i As Integer = 1 To CLng(S27.Chars(2).ToString)
                            FromDate = ADDDAY(FromDate)
                        Next
                        WhereSanad = "(PayDate >'" & FDate & "' AND PayDate <='" & FromDate & "')"
                    End If
                    ' The present parts are joined with " OR " in digit order. For example, "013"
                    ' gives "(Td OR WhereSanad)" and "130" gives "(ToDate OR Td)". Dates are
                    ' compared as string literals built from GetDate(0).
                    Return " And Id in (SELECT Chk_Get_Pay.ID FROM Chk_Get_Pay WHERE " & _
                     " (Chk_Get_Pay.Kind =0 AND Chk_Get_Pay.Current_Kind =0) AND (Chk_Get_Pay.Activ =1) AND (Chk_Get_Pay.Current_State  =0) AND " & _
                     "(" & ToDate & (If(String.IsNullOrEmpty(ToDate), Td, If(String.IsNullOrEmpty(Td), "", " OR " & Td))) & (If(String.IsNullOrEmpty(ToDate) = True And String.IsNullOrEmpty(Td), WhereSanad, If(String.IsNullOrEmpty(WhereSanad), "", " OR " & WhereSanad))) & "" & "))"
                End If
            Else
                ' The paid-cheque triple follows the same rules, but the subquery restricts to
                ' Kind and Current_Kind 1.
                If S27.Chars(3).ToString = "0" And S27.Chars(4).ToString = "0" And S27.Chars(5).ToString = "0" Then
                    Return ""
                Else
                    Dim FromDate As String = ""
                    Dim ToDate As String = ""
                    Dim Td As String = ""
                    Dim WhereSanad As String = ""

                    If S27.Chars(3).ToString = "1" Then
                        ToDate = "(PayDate ='" & FDate & "')"
                    End If
                    If S27.Chars(4).ToString <> "0" Then
                        FromDate = FDate
                        For i As Integer = 1 To CLng(S27.Chars(4).ToString)
                            FromDate = DECDAY(FromDate)
                        Next
                        Td = "(PayDate <'" & FDate & "' AND PayDate >='" & FromDate & "')"
                    End If

                    If S27.Chars(5).ToString <> "0" Then
                        FromDate = FDate
                        For i As Integer = 1 To CLng(S27.Chars(5).ToString)
                            FromDate = ADDDAY(FromDate)
                        Next
                        WhereSanad = "(PayDate >'" & FDate & "' AND PayDate <='" & FromDate & "')"
                    End If
                    Return " And Id in (SELECT Chk_Get_Pay.ID FROM Chk_Get_Pay WHERE " & _
                     " (Chk_Get_Pay.Kind =1 AND Chk_Get_Pay.Current_Kind =1) AND (Chk_Get_Pay.Activ =1) AND (Chk_Get_Pay.Current_State  =0) AND " & _
                     "(" & ToDate & (If(String.IsNullOrEmpty(ToDate), Td, If(String.IsNullOrEmpty(Td), "", " OR " & Td))) & (If(String.IsNullOrEmpty(ToDate) = True And String.IsNullOrEmpty(Td), WhereSanad, If(String.IsNullOrEmpty(WhereSanad), "", " OR " & WhereSanad))) & "" & "))"
                End If
            End If
        Catch ex As Exception
            Call GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmShowTodayChk", "DGV_CellDoubleClick")
            ' On any exception the first load runs with no S27 window.
            Return ""
        End Try
    End Function

End Class
