''' <summary>
''' Carries a unit price, weight and total price together; the values are stored as given, and the
''' total is not checked against price times weight.
''' </summary>
Public Class ScaleDataArgument
    Public Property UnitPrice As Decimal
    Public Property Weight As Decimal
    Public Property TotalPrice As Decimal
    Sub New()

    End Sub
    Sub New(UnitPrice As Decimal, Weight As Decimal, TotalPrice As Decimal)
        Me.UnitPrice = UnitPrice
        Me.Weight = Weight
        Me.TotalPrice = TotalPrice
    End Sub
End Class
