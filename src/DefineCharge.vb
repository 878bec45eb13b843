''' <summary>
''' Main groups (Define_OneCharge, TabPage2) and items (Define_Charge, TabPage3) of the costs (هزینه), each with its account code.
''' FrmShowItemWithoutRefrence opens it on one tab to give a row its code.
''' </summary>
Public Class DefineCharge
    Inherits DefineGroupedItems

    Public Sub New()
        MyBase.New("Charge", "F24", "F25", "F26", "هزینه", "تعریف هزینه")
        Me.Name = "DefineCharge"
    End Sub
End Class
