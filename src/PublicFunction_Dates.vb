Imports System.Globalization
''' <summary>
''' Persian (Shamsi) and Gregorian (Miladi) date helpers. Persian dates are strings yyyy/MM/dd.
''' </summary>
Partial Public Module PublicFunction
    Private Function ShamsiOf(ByVal d As Date) As String
        Dim pc As New PersianCalendar
        Return pc.GetYear(d).ToString("0000") & "/" & pc.GetMonth(d).ToString("00") & "/" & pc.GetDayOfMonth(d).ToString("00")
    End Function

    ''' <summary>The Gregorian date of a Persian date yyyy/MM/dd (y/M/d is accepted).</summary>
    Public Function ShamsiToMiladi(ByVal Shamsi As String) As Date
        Dim s() As String = Shamsi.Trim.Split("/"c)
        Dim pc As New PersianCalendar
        Return pc.ToDateTime(CInt(s(0)), CInt(s(1)), CInt(s(2)), 0, 0, 0, 0)
    End Function

    ''' <summary>The Persian date yyyy/MM/dd of a Gregorian date, given as a Date or as text.</summary>
    Public Function MiladiToShamsi(ByVal Miladi As Object) As String
        Dim d As Date
        If TypeOf Miladi Is Date Then
            d = CDate(Miladi)
        Else
            Dim s As String = CStr(Miladi).Trim
            If Not Date.TryParseExact(s, New String() {"yyyy/M/d", "yyyy-M-d", "yyyy/M/d H:m:s", "yyyy-M-d H:m:s", "yyyy-MM-ddTHH:mm:ss"}, CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then
                If Not Date.TryParse(s, CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then d = Date.Parse(s, CultureInfo.CurrentCulture)
            End If
        End If
        Return ShamsiOf(d)
    End Function

    ''' <summary>The Persian date one day before Dat.</summary>
    Public Function DECDAY(ByVal Dat As String) As String
        Return ShamsiOf(ShamsiToMiladi(Dat).AddDays(-1))
    End Function

    ''' <summary>The Persian date one day after Dat.</summary>
    Public Function ADDDAY(ByVal Dat As String) As String
        Return ShamsiOf(ShamsiToMiladi(Dat).AddDays(1))
    End Function

    ''' <summary>Number of days from Dat2 to Dat1 (both Persian dates); 0 when either is not a date.</summary>
    Public Function SUBDAY(ByVal Dat1 As String, ByVal Dat2 As String) As Long
        If Not CheckDate(Dat1) Or Not CheckDate(Dat2) Then Return 0
        Return CLng((ShamsiToMiladi(Dat1) - ShamsiToMiladi(Dat2)).TotalDays)
    End Function

    ''' <summary>Year of the period: that of StartDate, or this year when the period start is not known.</summary>
    Private Function PeriodYear() As Integer
        If CheckDate(StartDate) Then Return CInt(StartDate.Split("/"c)(0))
        Return CInt(GetDate(0).Substring(0, 4))
    End Function

    ''' <summary>First day of month MonthIndex (0 = Farvardin) of the period's year.</summary>
    Public Function GetStartDateMonth(ByVal MonthIndex As Integer) As String
        Return PeriodYear().ToString("0000") & "/" & (MonthIndex + 1).ToString("00") & "/01"
    End Function

    ''' <summary>Last day of month MonthIndex (0 = Farvardin) of the period's year.</summary>
    Public Function GetEndDateMonth(ByVal MonthIndex As Integer) As String
        Dim pc As New PersianCalendar
        Dim y As Integer = PeriodYear()
        Return y.ToString("0000") & "/" & (MonthIndex + 1).ToString("00") & "/" & pc.GetDaysInMonth(y, MonthIndex + 1).ToString("00")
    End Function

    ''' <summary>
    ''' Writes a typed date in full: y/M/d becomes yyyy/MM/dd, and a two-digit year yy becomes the
    ''' Persian year 13yy (yy of 50 or more) or 14yy. Kind is kept for the callers, which pass 0.
    ''' Text that is not three numbers comes back as it was.
    ''' </summary>
    Public Function CurrectDateFormat(ByVal Dat As String, Optional ByVal Kind As Integer = 0) As String
        If String.IsNullOrEmpty(Dat) Then Return ""
        Dim s() As String = Dat.Trim.Replace("-", "/").Split("/"c)
        If s.Length <> 3 Then Return Dat
        Dim y, m, d As Integer
        If Not Integer.TryParse(s(0), y) Or Not Integer.TryParse(s(1), m) Or Not Integer.TryParse(s(2), d) Then Return Dat
        If s(0).Length <= 2 Then
            If y >= 50 Then y += 1300 Else y += 1400
        End If
        Return y.ToString("0000") & "/" & m.ToString("00") & "/" & d.ToString("00")
    End Function

    ''' <summary>
    ''' Checks a typed date y/M/d with a two- or four-digit year; when it is wrong, says so naming the
    ''' field (Title, for example "انقضای") and returns False.
    ''' </summary>
    Public Function ShortFormDateFormat(ByVal Dat As String, ByVal Title As String) As Boolean
        Dim ok As Boolean = True
        Try
            Dim s() As String = Dat.Trim.Replace("-", "/").Split("/"c)
            If s.Length <> 3 Then
                ok = False
            ElseIf Not (s(0).Length = 2 Or s(0).Length = 4) Then
                ok = False
            Else
                Dim y As Integer = CInt(s(0)), m As Integer = CInt(s(1)), d As Integer = CInt(s(2))
                If m < 1 Or m > 12 Or d < 1 Or d > 31 Then ok = False
            End If
        Catch ex As Exception
            ok = False
        End Try
        If Not ok Then MessageBox.Show("تاریخ " & Title & " وارد شده صحیح نمی باشد", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Return ok
    End Function
End Module
