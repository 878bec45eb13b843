''' <summary>
''' Picker over Define_User (see ItemList). The pick comes back in IdKala and Tmp_Namkala, or in AllSelectKala when
''' the caller shows ChkAll and Cln_select.
''' </summary>
Public Class User_List
    Inherits ItemList

    Public Sub New()
        MyBase.New("Cln_select", "", False, "Nam", "Id")
        InitializeComponent()
    End Sub

    Protected Overrides Function ListSql() As String
        Return "SELECT Id ,Nam FROM Define_User ORDER BY Nam"
    End Function
End Class
