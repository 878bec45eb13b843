' Report class generated from the layout CRP_Report_KalaDiscount.rpt (the layout is not in the files).
Public Class CRP_Report_KalaDiscount
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            Return "CRP_Report_KalaDiscount.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing. The ResourceName for this report is derived from the class name.
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
            ' Do nothing
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "CYVOVO.CRP_Report_KalaDiscount.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing. The ResourceName for this report is derived from the class name.
        End Set
    End Property
End Class
