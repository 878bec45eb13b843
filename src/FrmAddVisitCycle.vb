' Builds a list of visit dates from a Persian (Shamsi) date range and a weekly pattern. On load,
' DGV gets one row per weekday from Saturday to Friday, with five check columns for the first to
' fifth time that weekday falls within a Persian month. The day checklist and CmbSequence set
' those checks through ChekedGrid. BtnShow clears DGV1, and FilGrideCycle then walks the range day
' by day, adding each date whose weekday and occurrence are checked. BtnAdd or BtnClose closes the
' form and sets InsertStat to show which one was used.
Imports System.Globalization

Public Class FrmAddVisitCycle
    Dim myCulture As CultureInfo = CultureInfo.CurrentCulture
    Dim pc As PersianCalendar = New PersianCalendar()
    Dim Day() As String = New String() {"شنبه", "یکشنبه", "دوشنبه", "سه شنبه", "چهارشنبه", "پنج نشبه", "جمعه"}
    ''' <summary>
    ''' Per-weekday counter, with index 0 for Saturday, of how many times that weekday has already
    ''' occurred in the current Persian month.
    ''' </summary>
    Dim CountWeekInMount(6) As Integer
    ''' <summary>
    ''' Comma-separated Ids of the checked days, written by ChkComDay_CheckedValuesChanged and read
    ''' by ChekedGrid.
    ''' </summary>
    Dim StrDay As String = ""
    ''' <summary>
    ''' True only when the form was closed through BtnAdd; it is public so it can still be read
    ''' after Close.
    ''' </summary>
    Public InsertStat As Boolean = False
    Private Sub FrmAddVisitCycle_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FillGridDay()
        Fill_ChkComDay()
    End Sub
    Private Sub FillGridDay()
        Try
            ' The order of Day matches Weekday(..., FirstDayOfWeek.Saturday) - 1, so a row index
            ' equals the day Id used in Fill_ChkComDay.
            For Each ThisDay In Day
                DGV.Rows.Add()
                DGV.Rows(DGV.Rows.Count - 1).Cells(0).Value = ThisDay
                DGV.Rows(DGV.Rows.Count - 1).Cells(1).Value = False
                DGV.Rows(DGV.Rows.Count - 1).Cells(2).Value = False
                DGV.Rows(DGV.Rows.Count - 1).Cells(3).Value = False
                DGV.Rows(DGV.Rows.Count - 1).Cells(4).Value = False
                DGV.Rows(DGV.Rows.Count - 1).Cells(5).Value = False
            Next
        Catch ex As Exception
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "FrmDefineCycleVisit", "FillGridDay")
        End Try
    End Sub
    Private Sub Fill_ChkComDay()
        Try
            Dim DtDayList As DataTable = New DataTable
            DtDayList.Columns.Add("Id", GetType(Integer))
            DtDayList.Columns.Add("DayNam", GetType(String))
            ' The Ids 0 to 6 must match the DGV row indexes, because ChekedGrid uses each Id
            ' directly as a row number.
            DtDayList.Rows.Add(0, "شنبه")
            DtDayList.Rows.Add(1, "یکشنبه")
            DtDayList.Rows.Add(2, "دوشنبه")
            DtDayList.Rows.Add(3, "سه شنبه")
            DtDayList.Rows.Add(4, "چهارشنبه")
            DtDayList.Rows.Add(5, "پنج شنبه")
            DtDayList.Rows.Add(6, "جمعه")
            ChkComDay.DropDownDataSource = DtDayList
        Catch ex As Exception
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "FrmDefineCycleVisit", "Fill_ChkComDay")
        End Try
    End Sub
    Private Sub FilGrideCycle()
        Try
            ' The first day of the start month is the first 8 characters of the start text plus
            ' 01, so 1402/05/17 becomes 1402/05/01.
            Dim MonthDay As Date = FarsiDate1.ThisText.Substring(0, 8) + "01"
            Dim _DateB As Date = ShamsiToMiladi(FarsiDate1.ThisText)
            Dim _DateE As Date = ShamsiToMiladi(FarsiDate2.ThisText)
            CountWeekInMount(0) = 0
            CountWeekInMount(1) = 0
            CountWeekInMount(2) = 0
            CountWeekInMount(3) = 0
            CountWeekInMount(4) = 0
            CountWeekInMount(5) = 0
            CountWeekInMount(6) = 0
            Dim RowDay As Integer = 0
            ' Counts the weekdays that fall before the start date in its month, so the start date
            ' gets its true occurrence number. For example, a start on the third Saturday leaves a
            ' count of 2 for Saturday, which selects Cln3.
            While MonthDay < FarsiDate1.ThisText 'رسش از ابتدای ماه تا روزی که کار میخوایم کنیم
                RowDay = Weekday(ShamsiToMiladi(MonthDay), FirstDayOfWeek.Saturday)
                CountWeekInMount(RowDay - 1) += 1
                MonthDay = MonthDay.AddDays(1)
            End While
            RowDay = 0
            While _DateB <= _DateE
                RowDay = Weekday(_DateB, FirstDayOfWeek.Saturday)
                ' A count of k, from 0 to 4, means the current date is occurrence k+1 of its
                ' weekday, so it is kept only if column Cln(k+1) is checked in that weekday's row.
                If (CountWeekInMount(RowDay - 1) = 0 And DGV.Rows(RowDay - 1).Cells("Cln1").Value = True) Then
                    AddRowToDgv1(_DateB, RowDay)
                ElseIf (CountWeekInMount(RowDay - 1) = 1 And DGV.Rows(RowDay - 1).Cells("Cln2").Value = True) Then
                    AddRowToDgv1(_DateB, RowDay)
                ElseIf (CountWeekInMount(RowDay - 1) = 2 And DGV.Rows(RowDay - 1).Cells("Cln3").Value = True) Then
                    AddRowToDgv1(_DateB, RowDay)
                ElseIf (CountWeekInMount(RowDay - 1) = 3 And DGV.Rows(RowDay - 1).Cells("Cln4").Value = True) Then
                    AddRowToDgv1(_DateB, RowDay)
                ElseIf (CountWeekInMount(RowDay - 1) = 4 And DGV.Rows(RowDay - 1).Cells("Cln5").Value = True) Then
                    AddRowToDgv1(_DateB, RowDay)
                End If
                ' The count is raised after the test, so the next date with the same weekday is
                ' tested as the following occurrence.
                CountWeekInMount(RowDay - 1) += 1
                _DateB = _DateB.AddDays(1)
                ' The check runs after advancing, so every counter is zeroed as soon as the next
                ' date opens a new Persian month.
                If pc.GetDayOfMonth(_DateB) = 1 Then
                    CountWeekInMount(0) = 0
                    CountWeekInMount(1) = 0
                    CountWeekInMount(2) = 0
                    CountWeekInMount(3) = 0
                    CountWeekInMount(4) = 0
                    CountWeekInMount(5) = 0
                    CountWeekInMount(6) = 0
                End If
            End While
        Catch ex As Exception
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "FrmDefineCycleVisit", "Fill_ChkComDay")
        End Try
    End Sub
    Private Sub AddRowToDgv1(ByVal _Date As Date, ByVal _Day As Integer)
        ' The row is added only when duplicateDay returns True, meaning no row yet has the same
        ' Persian day-of-year and year.
        If duplicateDay(pc.GetDayOfYear(_Date), MiladiToShamsi(_Date).Substring(0, 4)) = True Then
            DGV1.Rows.Add()
            DGV1.Rows(DGV1.Rows.Count - 1).Cells("ClnDate").Value = MiladiToShamsi(_Date)
            DGV1.Rows(DGV1.Rows.Count - 1).Cells("ClnDayOfYear").Value = pc.GetDayOfYear(_Date)
            DGV1.Rows(DGV1.Rows.Count - 1).Cells("ClnDayName").Value = Day(_Day - 1)
            DGV1.Rows(DGV1.Rows.Count - 1).Cells("ClnYear").Value = MiladiToShamsi(_Date).ToString.Substring(0, 4)
            DGV1.Rows(DGV1.Rows.Count - 1).Cells("ClnSelect").Value = True
        End If
    End Sub
    ''' <summary>
    ''' Returns True when no DGV1 row matches the day and year, and False on the first match.
    ''' </summary>
    Private Function duplicateDay(ByVal _Day As Integer, ByVal _Year As String) As Boolean
        Dim StatDup As Boolean = True
        For Each Row As DataGridViewRow In DGV1.Rows
            If Row.Cells("ClnDayOfYear").Value = _Day And Row.Cells("ClnYear").Value = _Year Then
                StatDup = False
                Exit For
            End If
        Next
        Return StatDup
    End Function
    Private Sub BtnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdd.Click
        InsertStat = True
        Me.Close()
    End Sub
    Private Sub DGV1_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DGV1.RowPostPaint
        Using b As SolidBrush = New SolidBrush(DGV1.RowHeadersDefaultCellStyle.ForeColor)
            ' Draws the header label 40 pixels in from the grid's right edge, then the 1-based row
            ' number at the same offset on each row.
            e.Graphics.DrawString("رديف", DGV1.DefaultCellStyle.Font, b, DGV1.Size.Width - 40, 6)
            e.Graphics.DrawString((e.RowIndex + 1).ToString, DGV1.DefaultCellStyle.Font, b, e.RowBounds.Location.X + DGV1.Size.Width - 40, e.RowBounds.Location.Y)
        End Using
    End Sub
    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        DGV1.Rows.Clear()
        FilGrideCycle()
    End Sub
    Private Sub CmbSequence_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbSequence.SelectedIndexChanged
        ChekedGrid()
    End Sub
    Private Sub ChkComDay_CheckedValuesChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkComDay.CheckedValuesChanged
        StrDay = ""
        If ChkComDay.TextLength = 0 Then
            Exit Sub
        End If
        If ChkComDay.TextLength = 0 Then
            Exit Sub
        End If
        For I = 0 To ChkComDay.CheckedValues.Count - 1
            ' Each value is placed in front with a trailing comma, so checking 0 and then 2 builds
            ' "0," and then "2,0,".
            StrDay = ChkComDay.CheckedValues(I).ToString + "," + StrDay
        Next
        ' Removes the trailing comma, so "2,0," becomes "2,0". The empty case has already exited
        ' above.
        StrDay = Mid(StrDay, 1, Len(StrDay) - 1)
        ChekedGrid()
    End Sub
    Private Sub ChekedGrid()
        ' Clears every check column (index above 0) first, so only the current day and sequence
        ' choice stay marked.
        For Each row As DataGridViewRow In DGV.Rows
            For Each Cell As DataGridViewCell In row.Cells
                If Cell.ColumnIndex > 0 Then
                    Cell.Value = False
                End If
            Next
        Next
        ' Walks StrDay one character at a time. The Ids are single digits, so each character other
        ' than a comma is one Id, used as the DGV row index.
        For Each cc As String In StrDay
            If cc = "," Then
                Continue For
            End If
            If StrDay.Contains(cc) Then
                ' The sequence index picks the occurrence columns: 0 marks all five, 1 marks
                ' columns 1, 3 and 5, 2 marks 1 and 4, 3 marks 1 and 5, and 4 marks only column 1.
                If CmbSequence.SelectedIndex = 0 Then
                    DGV.Rows(cc).Cells(1).Value = True
                    DGV.Rows(cc).Cells(2).Value = True
                    DGV.Rows(cc).Cells(3).Value = True
                    DGV.Rows(cc).Cells(4).Value = True
                    DGV.Rows(cc).Cells(5).Value = True
                ElseIf CmbSequence.SelectedIndex = 1 Then
                    DGV.Rows(cc).Cells(1).Value = True
                    DGV.Rows(cc).Cells(3).Value = True
                    DGV.Rows(cc).Cells(5).Value = True
                ElseIf CmbSequence.SelectedIndex = 2 Then
                    DGV.Rows(cc).Cells(1).Value = True
                    DGV.Rows(cc).Cells(4).Value = True
                ElseIf CmbSequence.SelectedIndex = 3 Then
                    DGV.Rows(cc).Cells(1).Value = True
                    DGV.Rows(cc).Cells(5).Value = True
                ElseIf CmbSequence.SelectedIndex = 4 Then
                    DGV.Rows(cc).Cells(1).Value = True
                End If
            End If
        Next
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        InsertStat = False
        Me.Close()
    End Sub

    Private Sub ChkComDay_DropDownHide(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ComboDropDownHideEventArgs) Handles ChkComDay.DropDownHide
        Try
            ' Setting TopMost on and then off brings FrmMain to the front. If FrmMain is not open,
            ' the exception is swallowed below.
            Application.OpenForms("FrmMain").TopMost = True
            Application.OpenForms("FrmMain").TopMost = False
        Catch ex As Exception

        End Try
    End Sub

End Class
