''' <summary>
''' Picker over Define_Reciver (see ItemList). The pick comes back in IdKala and Tmp_Namkala, or in AllSelectKala when
''' the caller shows ChkAll and Cln_Select.
''' </summary>
Public Class Reciver_List
    Inherits ItemList

    Public Sub New()
        MyBase.New("Cln_Select", "", False, "Nam", "Id")
        InitializeComponent()
    End Sub

    Protected Overrides Function ListSql() As String
        Return "SELECT Id ,Nam ,isnull(Tell,'') AS Tell FROM Define_Reciver ORDER BY Nam"
    End Function
End Class
