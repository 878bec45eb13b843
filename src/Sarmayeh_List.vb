''' <summary>Picker over Define_Sarmayeh with its main group (Define_OneSarmayeh): see GroupedItemList.</summary>
Public Class Sarmayeh_List
    Inherits GroupedItemList

    Public Sub New()
        MyBase.New("Sarmayeh", "نام سرمایه", "لیست سرمایه")
        Me.Name = "Sarmayeh_List"
    End Sub
End Class
