''' <summary>
''' Writes an amount in Persian words, e.g. 1250 gives "یک هزار و دویست و پنجاه".
''' </summary>
Public Class NumberToString
    Private ReadOnly Yekan() As String = {"", "یک", "دو", "سه", "چهار", "پنج", "شش", "هفت", "هشت", "نه"}
    Private ReadOnly Dahgan() As String = {"", "", "بیست", "سی", "چهل", "پنجاه", "شصت", "هفتاد", "هشتاد", "نود"}
    Private ReadOnly Dah() As String = {"ده", "یازده", "دوازده", "سیزده", "چهارده", "پانزده", "شانزده", "هفده", "هجده", "نوزده"}
    Private ReadOnly Sadgan() As String = {"", "یکصد", "دویست", "سیصد", "چهارصد", "پانصد", "ششصد", "هفتصد", "هشتصد", "نهصد"}
    Private ReadOnly Basegan() As String = {"", " هزار", " میلیون", " میلیارد", " تریلیون", " کوادریلیون", " کوینتیلیون"}

    ''' <summary>
    ''' Number is the amount as text (CStr of the value). Only the whole part is written; a
    ''' negative amount starts with "منفی". Text that is not a number gives an empty string.
    ''' </summary>
    Public Function Num2Str(ByVal Number As String) As String
        Dim Value As Decimal
        If Not Decimal.TryParse(Number, Globalization.NumberStyles.Number, Globalization.CultureInfo.CurrentCulture, Value) AndAlso
           Not Decimal.TryParse(Number, Globalization.NumberStyles.Number, Globalization.CultureInfo.InvariantCulture, Value) Then
            Return ""
        End If
        Value = Decimal.Truncate(Value)
        If Value = 0 Then Return "صفر"
        Dim Negative As Boolean = Value < 0
        Dim Digits As String = Math.Abs(Value).ToString("0", Globalization.CultureInfo.InvariantCulture)
        ' Beyond the largest scale word there is no name for the group.
        If Digits.Length > 3 * Basegan.Length Then Return ""

        ' Groups of three digits from the right: units, thousands, millions, ...
        Dim Parts As New List(Of String)
        Dim GroupIndex As Integer = 0
        Dim EndPos As Integer = Digits.Length
        While EndPos > 0
            Dim StartPos As Integer = Math.Max(0, EndPos - 3)
            Dim Group As Integer = CInt(Digits.Substring(StartPos, EndPos - StartPos))
            If Group > 0 Then Parts.Insert(0, ThreeDigits(Group) & Basegan(GroupIndex))
            GroupIndex += 1
            EndPos = StartPos
        End While

        Return If(Negative, "منفی ", "") & String.Join(" و ", Parts)
    End Function

    ''' <summary>
    ''' 1 to 999 in words, e.g. 250 gives "دویست و پنجاه".
    ''' </summary>
    Private Function ThreeDigits(ByVal Group As Integer) As String
        Dim Words As New List(Of String)
        If Group \ 100 > 0 Then Words.Add(Sadgan(Group \ 100))
        Dim Rest As Integer = Group Mod 100
        If Rest >= 10 AndAlso Rest < 20 Then
            Words.Add(Dah(Rest - 10))
        Else
            If Rest \ 10 > 0 Then Words.Add(Dahgan(Rest \ 10))
            If Rest Mod 10 > 0 Then Words.Add(Yekan(Rest Mod 10))
        End If
        Return String.Join(" و ", Words)
    End Function
End Class
