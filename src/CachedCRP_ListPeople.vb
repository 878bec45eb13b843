' Wraps the CRP_ListPeople report as a cacheable Crystal Reports component. CreateReport hands out
' a new report each time, while the properties answer with fixed caching values since their
' setters store nothing.
Imports CrystalDecisions.ReportSource
Imports System.ComponentModel
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.[Shared]

<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class CachedCRP_ListPeople
    Inherits Component
    Implements ICachedReport

#Region " Infrastructure "

    ''' <summary>
    ''' Fixed at True; whatever is assigned is thrown away.
    ''' </summary>
    Public Overloads Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' Always False, as the setter keeps no value.
    ''' </summary>
    Public Overloads Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    Public Overloads Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As TimeSpan)
        End Set
    End Property

    ''' <summary>
    ''' Each call yields a fresh CRP_ListPeople sited in the same container as this component
    ''' through the copied Site.
    ''' </summary>
    Public Overloads Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        Dim report As CRP_ListPeople = New CRP_ListPeople()
        report.Site = Site
        Return report
    End Function

    ''' <summary>
    ''' The request argument is unused; the result is Nothing every time.
    ''' </summary>
    Public Overloads Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing
        Return key
    End Function

#End Region

End Class
