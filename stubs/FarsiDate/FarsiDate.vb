' Stand-in for the FarsiDate library's Persian (Jalali) date box, written from the forms' use of it.
' A masked yyyy/MM/dd box in a UserControl: ThisText holds the date (empty until a valid date is typed or set).
Imports System.ComponentModel
Imports System.Globalization
Imports System.Windows.Forms

Namespace FarsiDate
    Public Class FarsiDate
        Inherits UserControl

        ''' <summary>Raised on key down in the date box.</summary>
        Public Event KeyDowned(ByVal sender As Object, ByVal e As KeyEventArgs)
        ''' <summary>Raised whenever the text in the box changes, by typing or from code, with the new text.</summary>
        Public Event TextChanging(ByVal sender As Object, ByVal e As String)

        Private WithEvents Box As New MaskedTextBox
        Private Shared ReadOnly Jalali As New PersianCalendar

        Public Sub New()
            ' The slashes are escaped so they stay "/" whatever the culture's date separator is.
            Box.Mask = "0000\/00\/00"
            Box.Culture = CultureInfo.InvariantCulture
            Box.TextMaskFormat = MaskFormat.IncludeLiterals
            Box.TextAlign = HorizontalAlignment.Center
            Box.InsertKeyMode = InsertKeyMode.Overwrite
            Box.Dock = DockStyle.Fill
            Controls.Add(Box)
        End Sub

        ''' <summary>
        ''' The date as yyyy/MM/dd, or "" while the box is empty, incomplete or not a real Jalali date.
        ''' Setting it accepts yyyy/M/d (or yyyy-MM-dd); Nothing or "" empties the box.
        ''' </summary>
        <DefaultValue(CStr(Nothing))>
        Public Property ThisText As String
            Get
                If Not Box.MaskCompleted Then Return ""
                Dim t As String = LatinDigits(Box.Text)
                Try
                    Dim y As Integer = CInt(t.Substring(0, 4)), m As Integer = CInt(t.Substring(5, 2)), d As Integer = CInt(t.Substring(8, 2))
                    If y < 1 OrElse m < 1 OrElse m > 12 OrElse d < 1 OrElse d > Jalali.GetDaysInMonth(y, m) Then Return ""
                Catch ex As ArgumentException
                    Return ""
                End Try
                Return t
            End Get
            Set(ByVal value As String)
                Box.Text = Normalize(value)
                Box.Select(0, 0)
            End Set
        End Property

        Public Shadows ReadOnly Property Focused As Boolean
            Get
                Return Box.Focused OrElse MyBase.Focused
            End Get
        End Property

        Public Overrides Sub ResetText()
            MyBase.ResetText()
            ThisText = ""
        End Sub

        Protected Overrides Sub OnGotFocus(ByVal e As EventArgs)
            MyBase.OnGotFocus(e)
            Box.Focus()
        End Sub

        ''' <summary>Entering the box selects the whole date, so typing writes a new one from the start.</summary>
        Private Sub Box_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles Box.Enter
            Box.SelectAll()
        End Sub

        ''' <summary>
        ''' Keys in the box go to KeyDowned; forms that handle only the ordinary KeyDown get them there instead
        ''' (Kardex_Kala_Exp handles both with the same code, so they are not raised twice).
        ''' </summary>
        Private Sub Box_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Box.KeyDown
            If KeyDownedEvent Is Nothing Then OnKeyDown(e) Else RaiseEvent KeyDowned(Me, e)
        End Sub

        Private Sub Box_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Box.TextChanged
            RaiseEvent TextChanging(Me, Box.Text)
        End Sub

        ''' <summary>Brings "1402/5/3" or "1402-05-03" to "1402/05/03"; anything else goes in as its digits.</summary>
        Private Shared Function Normalize(ByVal value As String) As String
            If String.IsNullOrEmpty(value) Then Return ""
            value = LatinDigits(value.Trim())
            Dim parts() As String = value.Split("/"c, "-"c)
            Dim n As Integer
            If parts.Length = 3 AndAlso parts.All(Function(p) p.Length > 0 AndAlso Integer.TryParse(p, n)) Then
                Return parts(0).PadLeft(4, "0"c) & "/" & parts(1).PadLeft(2, "0"c) & "/" & parts(2).PadLeft(2, "0"c)
            End If
            Return New String(value.Where(Function(c) Char.IsDigit(c)).ToArray())
        End Function

        ''' <summary>Persian and Arabic-Indic digits become 0-9.</summary>
        Private Shared Function LatinDigits(ByVal s As String) As String
            Dim chars() As Char = s.ToCharArray()
            For i As Integer = 0 To chars.Length - 1
                Dim c As Integer = AscW(chars(i))
                If c >= &H6F0 AndAlso c <= &H6F9 Then
                    chars(i) = ChrW(c - &H6F0 + 48)
                ElseIf c >= &H660 AndAlso c <= &H669 Then
                    chars(i) = ChrW(c - &H660 + 48)
                End If
            Next
            Return New String(chars)
        End Function
    End Class
End Namespace
