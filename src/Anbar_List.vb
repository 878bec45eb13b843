''' <summary>
''' Picks a warehouse (Define_Anbar): IdKala gets its id and Tmp_Namkala its name. See TableItemList.
''' </summary>
Public Class Anbar_List
    Inherits TableItemList

    Public Sub New()
        MyBase.New("Id", "Nam", "", "Nam", "Convert(Id, 'System.String')")
        InitializeComponent()
    End Sub

    Protected Overrides Function ListSql() As String
        Return "SELECT ID AS Id, Nam FROM Define_Anbar ORDER BY ID"
    End Function
End Class
