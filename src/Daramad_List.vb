''' <summary>Picker over Define_Daramad with its main group (Define_OneDaramad): see GroupedItemList.</summary>
Public Class Daramad_List
    Inherits GroupedItemList

    Public Sub New()
        MyBase.New("Daramad", "نام درآمد", "لیست درآمدها")
        Me.Name = "Daramad_List"
    End Sub
End Class
