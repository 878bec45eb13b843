''' <summary>
''' Picks a group of people attributes (Define_Group_Attribute): IdKala gets its id and Tmp_Namkala its name. See TableItemList.
''' </summary>
Public Class GroupAttribute_List
    Inherits TableItemList

    Public Sub New()
        MyBase.New("Id", "Nam", "FrmAttributePeople", "Nam", "Convert(Id, 'System.String')")
        InitializeComponent()
    End Sub

    Protected Overrides Function ListSql() As String
        Return "SELECT Id, Nam FROM Define_Group_Attribute ORDER BY Id"
    End Function
End Class
