' Provides the caching layer with a factory for CRP_Report_Sarmayeh, along with fixed answers for
' cacheability, logon sharing and cache timeout.
Imports System.ComponentModel
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

<ToolboxBitmap(GetType(ExportOptions), "report.bmp")>
Public Class CachedCRP_Report_Sarmayeh
    Inherits Component
    Implements ICachedReport
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Always True. Only an override, not an assignment, can change this, since the setter does
    ''' nothing.
    ''' </summary>
    Public Overridable Property IsCacheable As Boolean Implements ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set
        End Set
    End Property

    Public Overridable Property CacheTimeOut As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
        End Set
    End Property

    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        Dim report As New CRP_Report_Sarmayeh
        ' The new report inherits this component's site, so both sit in the same container and use
        ' the same services.
        report.Site = Me.Site
        Return report
    End Function

    ''' <summary>
    ''' Overriding this in a subclass is the way to vary the cache key by request. As written, it
    ''' returns Nothing, and the default key is used.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing
        Return key
    End Function
End Class
