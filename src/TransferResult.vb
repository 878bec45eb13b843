''' <summary>
''' Bundles a success flag, an error message and a NewIdSanad integer into one result object.
''' </summary>
Public Class TransferResult
    Public Property Success As Boolean
    Public Property ErrorMessage As String
    Public Property NewIdSanad As Integer
End Class
