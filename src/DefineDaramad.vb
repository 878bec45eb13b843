''' <summary>
''' Main groups (Define_OneDaramad, TabPage2) and items (Define_Daramad, TabPage3) of the incomes (درآمد), each with its account code.
''' FrmShowItemWithoutRefrence opens it on one tab to give a row its code.
''' </summary>
Public Class DefineDaramad
    Inherits DefineGroupedItems

    Public Sub New()
        MyBase.New("Daramad", "F21", "F22", "F23", "درآمد", "تعریف درآمد")
        Me.Name = "DefineDaramad"
    End Sub
End Class
