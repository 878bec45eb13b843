Imports CrystalDecisions
Imports CrystalDecisions.Shared
Imports System.ComponentModel
''' <summary>
''' Wraps CRP_Report_DiscountAll for cached report sources; every property setter below discards the
''' value it is given.
''' </summary>
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class CachedCRP_Report_DiscountAll
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport
    ' Return True or False to indicate whether report is cacheable
    Public Overridable Property IsCacheable() As [Boolean] _
    Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            ' Always True; assigning this property changes nothing.
            Return True
        End Get
        Set
        End Set
    End Property
    ' Return True or False to indicate whether the report is safe to use page/records cache, 
    ' and thus can avoid loading all records of the report
    Public Overridable Property ShareDBLogonInfo() As [Boolean] _
    Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set
        End Set
    End Property
    ' Return a positive timespan value to indicate when report cache should expire
    Public Overridable Property CacheTimeOut() As System.TimeSpan _
    Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            ' Expiry can only be changed here, since the setter is empty.
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
        End Set
    End Property
    ' This method returns a ReportDocument object with data and with saved data if any.
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument _
    Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        ' Each call builds a new report rather than reusing one.
        Dim rpt As CRP_Report_DiscountAll = New CRP_Report_DiscountAll()
        ' Passes on this component's site, which is Nothing when the component is not sited.
        rpt.Site = Site
        Return rpt
    End Function
    ' This method returns a string which is used as key of report cache
    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As [String] _
    Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' The request is never read, so the key never varies from one request to another.
        Dim key As [String] = Nothing
        ' Use the default cache key
        Return key
    End Function
End Class
