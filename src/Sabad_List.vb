''' <summary>
''' Picks a goods basket (Define_Sabad): IdKala gets its IdSabad and Tmp_Namkala its name. See TableItemList.
''' </summary>
Public Class Sabad_List
    Inherits TableItemList

    ''' <summary>A condition the caller may add before ShowDialog, starting with " and ".</summary>
    Public Condition As String = ""

    Public Sub New()
        MyBase.New("IdSabad", "SabadName", "", "SabadName", "Convert(IdSabad, 'System.String')")
        InitializeComponent()
    End Sub

    Protected Overrides Function ListSql() As String
        Return "SELECT IdSabad, SabadName FROM Define_Sabad WHERE 1 = 1 " & Condition & " ORDER BY IdSabad"
    End Function
End Class
