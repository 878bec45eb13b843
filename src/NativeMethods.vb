''' <summary>
''' Natural ("logical") string order for NaturalStringComparer, written in Visual Basic in place
''' of the Windows shell's StrCmpLogicalW: runs of digits compare by their value, everything else
''' character by character without regard to case.
''' </summary>
Friend NotInheritable Class NativeMethods
    Private Sub New()
    End Sub

    ''' <summary>
    ''' Returns -1, 0 or 1. For example "Item2" comes before "Item10", and "a" equals "A".
    ''' </summary>
    Public Shared Function NaturalStringCompare(ByVal x As String, ByVal y As String) As Integer
        x = If(x, String.Empty)
        y = If(y, String.Empty)
        Dim i As Integer = 0
        Dim j As Integer = 0
        While i < x.Length AndAlso j < y.Length
            If Char.IsDigit(x(i)) AndAlso Char.IsDigit(y(j)) Then
                Dim Nx As String = ReadNumber(x, i)
                Dim Ny As String = ReadNumber(y, j)
                ' Leading zeros are dropped, so the longer run is the larger value.
                If Nx.Length <> Ny.Length Then Return If(Nx.Length < Ny.Length, -1, 1)
                Dim c As Integer = String.CompareOrdinal(Nx, Ny)
                If c <> 0 Then Return Math.Sign(c)
            Else
                Dim c As Integer = String.Compare(x(i).ToString(), y(j).ToString(), StringComparison.CurrentCultureIgnoreCase)
                If c <> 0 Then Return Math.Sign(c)
                i += 1
                j += 1
            End If
        End While
        ' One string is the start of the other: the shorter one comes first.
        Return Math.Sign((x.Length - i) - (y.Length - j))
    End Function

    ''' <summary>
    ''' Reads the digit run at Pos (Latin or Persian digits) as ASCII digits without leading zeros
    ''' and moves Pos past it.
    ''' </summary>
    Private Shared Function ReadNumber(ByVal s As String, ByRef Pos As Integer) As String
        Dim Sb As New System.Text.StringBuilder
        While Pos < s.Length AndAlso Char.IsDigit(s(Pos))
            Dim d As Integer = CInt(Char.GetNumericValue(s(Pos)))
            If Not (Sb.Length = 0 AndAlso d = 0) Then Sb.Append(ChrW(AscW("0"c) + d))
            Pos += 1
        End While
        Return Sb.ToString()
    End Function
End Class
