''' <summary>
''' Picker over Define_Bank (see ItemList). The pick comes back in IdKala and Tmp_Namkala, or in AllSelectKala when
''' the caller shows ChkAll and Cln_select.
''' LState is a mode label the caller may set; the list reads it nowhere else.
''' </summary>
Public Class bank_List
    Inherits ItemList

    Public Sub New()
        MyBase.New("Cln_select", "DefineBank", True, "Nam", "Id", "shobeh", "number_n", "refrence")
        InitializeComponent()
    End Sub

    Protected Overrides Function ListSql() As String
        Return "SELECT Id ,n_bank AS Nam ,isnull(shobeh,'') AS shobeh ,isnull(number_n,'') AS number_n ,isnull(refrence,'') AS refrence FROM Define_Bank ORDER BY n_bank"
    End Function
End Class
