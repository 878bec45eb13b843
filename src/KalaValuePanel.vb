Imports System.Collections.Generic
''' <summary>
''' Price variants of one product, as kept in DefineKalaPrice.value (a JSON array). The form that
''' edits a product's variants leaves them in _KalaValueList for FrmManageKalaPrice.
''' </summary>
Public Class KalaValuePanel
    Public Shared _KalaValueList As New List(Of KalaValue)

    Public Class KalaValue
        ''' <summary>Kept as the text written in the JSON; callers convert it with CDec.</summary>
        Public Property price As String
        ''' <summary>Customer levels 0 to 4 the price is for.</summary>
        Public Property level As List(Of Integer)
        Public Property exp As List(Of Exp)
    End Class

    Public Class Exp
        Public Property batch As String
        Public Property shamsiExp As String
    End Class
End Class
