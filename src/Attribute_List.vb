''' <summary>
''' Picks a people attribute (Define_AttributePeople): IdKala gets its id and Tmp_Namkala its name. See TableItemList.
''' </summary>
Public Class Attribute_List
    Inherits TableItemList

    ''' <summary>A WHERE clause the caller may set before ShowDialog, for example "where Id in (4,7) ".</summary>
    Public Condition As String = ""

    Public Sub New()
        MyBase.New("Id", "NamA", "FrmAttributePeople", "NamA", "Convert(Id, 'System.String')")
        InitializeComponent()
    End Sub

    Protected Overrides Function ListSql() As String
        Return "SELECT Id, NamA FROM Define_AttributePeople " & Condition & " ORDER BY Id"
    End Function
End Class
