''' <summary>
''' Picks a city (Define_City): IdKala gets its Code and Tmp_Namkala its name. See TableItemList.
''' </summary>
Public Class City_List
    Inherits TableItemList

    Public Sub New()
        MyBase.New("Code", "NamCI", "DefineCity", "NamCI", "NamO", "Convert(Code, 'System.String')")
        InitializeComponent()
    End Sub

    Protected Overrides Function ListSql() As String
        Return "SELECT Define_City.Code, Define_City.NamCI, isnull(Define_Ostan.NamO, '') AS NamO FROM Define_City LEFT JOIN Define_Ostan ON Define_Ostan.Code = Define_City.IdOstan ORDER BY Define_City.Code"
    End Function
End Class
