''' <summary>
''' Picker over Define_Visitor (Activ = 0 is an active visitor) (see ItemList). The pick comes back in IdKala and
''' Tmp_Namkala, or in AllSelectKala when the caller shows ChkAll and Cln_select.
''' </summary>
Public Class Visitor_List
    Inherits ItemList

    ''' <summary>Appended inside the WHERE as it is (it starts with Or), to offer more visitors.</summary>
    Public AppVisitor As String = ""
    ''' <summary>Appended after the WHERE as it is (it starts with and), to narrow the list.</summary>
    Public Conditions_Scientificvisitor As String = ""

    Public Sub New()
        MyBase.New("Cln_select", "DefineVisitor", False, "Nam", "Id")
        InitializeComponent()
    End Sub

    Protected Overrides Function ListSql() As String
        Return "SELECT Id ,Nam FROM Define_Visitor WHERE ((DefaultVisitor IS NULL AND Activ = 0) " & AppVisitor & ")" & Conditions_Scientificvisitor & " ORDER BY Nam"
    End Function
End Class
