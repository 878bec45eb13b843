''' <summary>Picker over Define_Charge with its main group (Define_OneCharge): see GroupedItemList.</summary>
Public Class Charge_List
    Inherits GroupedItemList

    Public Sub New()
        MyBase.New("Charge", "نام هزینه", "لیست هزینه ها")
        Me.Name = "Charge_List"
    End Sub
End Class
