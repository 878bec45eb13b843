Imports System.Windows.Forms
Public Class NaturalStringComparer
    Implements IComparer(Of String)

    ' Used to sort string ascending or descending
    Private mySortFlipper As Integer = 1

    ''' <summary>
    ''' Sets up ascending/descending sort
    ''' </summary>
    Public Sub New()
    End Sub
    Public Sub New(ByVal sort As SortOrder)
        ' Any order other than Ascending, including None, sorts descending.
        If sort = Windows.Forms.SortOrder.Ascending Then
            mySortFlipper = 1
        Else
            mySortFlipper = -1
        End If
    End Sub

    ''' <summary>
    ''' Natural Sort compare
    ''' </summary>
    Public Function Compare(ByVal x As String, ByVal y As String) As Integer Implements IComparer(Of String).Compare
        ' Nothing is treated as an empty string, so null and empty compare equal and no null
        ' reaches the native comparison.
        Dim Sx As String = If(String.IsNullOrEmpty(x), String.Empty, x)
        Dim Sy As String = If(String.IsNullOrEmpty(y), String.Empty, y)
        ' Multiplying by -1 reverses the result for descending order.
        Return mySortFlipper * NativeMethods.NaturalStringCompare(Sx, Sy)
    End Function
End Class
