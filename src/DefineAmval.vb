''' <summary>
''' Main groups (Define_OneAmval, TabPage2) and items (Define_Amval, TabPage3) of the assets (اموال), each with its account code.
''' FrmShowItemWithoutRefrence opens it on one tab to give a row its code.
''' </summary>
Public Class DefineAmval
    Inherits DefineGroupedItems

    Public Sub New()
        MyBase.New("Amval", "F27", "F28", "F29", "اموال", "تعریف اموال")
        Me.Name = "DefineAmval"
    End Sub
End Class
