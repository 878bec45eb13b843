''' <summary>
''' Picks a driver (Define_Driver): IdKala gets its id and Tmp_Namkala its name. See TableItemList.
''' </summary>
Public Class Driver_List
    Inherits TableItemList

    Public Sub New()
        MyBase.New("Id", "Nam", "Define_Driver", "Nam", "Tell", "Convert(Id, 'System.String')")
        InitializeComponent()
    End Sub

    Protected Overrides Function ListSql() As String
        Return "SELECT Id, Nam, isnull(Tell, '') AS Tell FROM Define_Driver ORDER BY Id"
    End Function
End Class
