' Supplies Crystal Reports with new instances of one report class and with fixed caching settings
' for that report. Every setting is hard-coded, so each getter returns a constant and each setter
' keeps nothing. The only state involved is the inherited Site.
Imports System.ComponentModel
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class CachedCRP_Resid_Anbar_Exp
    Inherits Component
    Implements ICachedReport
    Public Overridable Function CreateReport() As ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        ' Every call returns a new report object carrying this component's Site, placing it in the
        ' wrapper's container.
        Dim report As New CRP_Resid_Anbar_Exp
        report.Site = Me.Site
        Return report
    End Function


    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            ' The value passed to the setter is ignored, so this report is always reported as
            ' cacheable.
            Return True
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As TimeSpan)
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' Returning Nothing for all requests leaves the cache key without any request-specific
        ' part.
        Dim key As String = Nothing

        Return key
    End Function
End Class
