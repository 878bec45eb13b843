''' <summary>
''' Cache wrapper for CRP_Report_ListCost3_1WithoutEXP. Its properties return fixed values and
''' ignore anything assigned to them.
''' </summary>
<Global.System.Drawing.ToolboxBitmapAttribute(GetType(Global.CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedCRP_Report_ListCost3_1WithoutEXP
    Inherits System.ComponentModel.Component
    Implements Global.CrystalDecisions.ReportSource.ICachedReport

    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            ' Setting False does nothing here. To stop caching, change this getter.
            Return True
        End Get
        Set(ByVal Value As Boolean)
            ' do nothing
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)
            ' do nothing
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As System.TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return Global.CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As System.TimeSpan)
            ' do nothing
        End Set
    End Property

    Public Overridable Function CreateReport() As Global.CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim oRpt As New CRP_Report_ListCost3_1WithoutEXP
        ' Each call builds a fresh report and hands it this wrapper's site. If the wrapper has no
        ' site, the report's site is Nothing.
        oRpt.Site = Me.Site
        Return oRpt
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As Global.CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String
        'Default implementation. Views will be identified as the same if the name and parameters are the same
        'If you decide to implement this method, make sure that you always return a unique key for each 
        'report/view. To allow the system to provide you with a default key by calling the base class's method.
        key = Nothing
        ' The request is never read. Returning Nothing leaves the key to the cache's default.
        Return key
    End Function

End Class
