''' <summary>
''' Picker over DefineOccupationalGroup (see ItemList). The pick comes back in IdKala and Tmp_Namkala.
''' </summary>
Public Class occupationalgroup_list
    Inherits ItemList

    ''' <summary>True lists every group; False (the default) only groups that have parameters in SalaryGroupRParameter.</summary>
    Public condition_State As Boolean

    Public Sub New()
        MyBase.New("Cln_select", "", False, "Nam", "Id")
        InitializeComponent()
    End Sub

    Protected Overrides Function ListSql() As String
        Return "SELECT Id ,GroupName AS Nam FROM DefineOccupationalGroup" & If(condition_State, "", " WHERE Id IN (SELECT GroupId FROM SalaryGroupRParameter)") & " ORDER BY GroupName"
    End Function
End Class
