''' <summary>
''' Picks a service (Define_Service): IdKala gets its id and Tmp_Namkala its name. See TableItemList.
''' </summary>
Public Class Service_List
    Inherits TableItemList

    Public Sub New()
        MyBase.New("Id", "Nam", "", "Nam", "Convert(Id, 'System.String')")
        InitializeComponent()
    End Sub

    Protected Overrides Function ListSql() As String
        Return "SELECT ID AS Id, Nam FROM Define_Service ORDER BY ID"
    End Function
End Class
