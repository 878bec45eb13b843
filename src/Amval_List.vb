''' <summary>Picker over Define_Amval with its main group (Define_OneAmval): see GroupedItemList.</summary>
Public Class Amval_List
    Inherits GroupedItemList

    Public Sub New()
        MyBase.New("Amval", "نام اموال", "لیست اموال")
        Me.Name = "Amval_List"
    End Sub
End Class
