' Wraps the CRP_ReportPorsant report as an ICachedReport component for Crystal's report caching.
' The caching layer reads the three fixed settings, calls CreateReport for a new document, and
' asks GetCustomizedCacheKey for a key. Nothing here keeps state between calls.
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.Shared
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class CachedCRP_ReportPorsant
    Inherits System.ComponentModel.Component
    Implements ICachedReport


    ''' <summary>
    ''' The getter always returns True and the setter discards its value, so assigning False does
    ''' not turn caching off.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(Value As Boolean)
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(Value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' The setter ignores its argument, so the timeout stays at the shared default.
    ''' </summary>
    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(Value As TimeSpan)
        End Set
    End Property

    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements ICachedReport.CreateReport
        Dim rpt As New CRP_ReportPorsant()
        ' Passes this component's Site to the new report so both sit in the same container, and
        ' returns a new instance on every call.
        rpt.Site = Site
        Return rpt
    End Function

    Public Overridable Function GetCustomizedCacheKey(request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        ' The default is to let CrystalreportviewerGenerate cache keys
        ' You can insert customized code here to return your own cache key
        Dim key As String = Nothing
        ' Stays Nothing for every request, and the request argument is never read.
        Return key
    End Function
End Class
