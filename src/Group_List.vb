''' <summary>
''' Picks a people group (Define_Group_P): IdKala gets its id and Tmp_Namkala its name. See TableItemList.
''' </summary>
Public Class Group_List
    Inherits TableItemList

    Public Sub New()
        MyBase.New("Id", "Nam", "DefineGroupP", "Nam", "Convert(Id, 'System.String')")
        InitializeComponent()
    End Sub

    Protected Overrides Function ListSql() As String
        Return "SELECT Id, Nam FROM Define_Group_P ORDER BY Id"
    End Function
End Class
