''' <summary>
''' Picker over Define_Box (see ItemList). The pick comes back in IdKala and Tmp_Namkala, or in AllSelectKala when
''' the caller shows ChkAll and Cln_select.
''' </summary>
Public Class Box_List
    Inherits ItemList

    Public Sub New()
        MyBase.New("Cln_select", "DefineBox", True, "Nam", "Id", "refrence")
        InitializeComponent()
    End Sub

    Protected Overrides Function ListSql() As String
        Return "SELECT Id ,Nam ,isnull(refrence,'') AS refrence FROM Define_Box ORDER BY Nam"
    End Function
End Class
