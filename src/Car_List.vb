''' <summary>
''' Picks a vehicle (Define_Car): IdKala gets its id and Tmp_Namkala its name. See TableItemList.
''' </summary>
Public Class Car_List
    Inherits TableItemList

    Public Sub New()
        MyBase.New("Id", "Nam", "", "Nam", "Plak", "Convert(Id, 'System.String')")
        InitializeComponent()
    End Sub

    Protected Overrides Function ListSql() As String
        Return "SELECT Id, Nam, isnull(Plak, '') AS Plak FROM Define_Car ORDER BY Id"
    End Function
End Class
