' Exposes CRP_Report_Mojodi_Money_Anbar to the Crystal Reports caching layer. It reports constant
' cacheability, logon-sharing and timeout values and creates a new report on request.
Imports System.ComponentModel
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

<ToolboxBitmap(GetType(ExportOptions), "report.bmp")>
Public Class CachedCRP_Report_Mojodi_Money_Anbar
    Inherits Component
    Implements ICachedReport
    Public Sub New()
    End Sub

    ''' <summary>
    ''' IsCacheable is hard-wired to True. Because the setter body is empty, caching can only be
    ''' turned off by a subclass that overrides this getter.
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
        Dim report As New CRP_Report_Mojodi_Money_Anbar
        report.Site = Me.Site
        Return report
    End Function

    ''' <summary>
    ''' A subclass could override this to return a per-request key built from the RequestContext.
    ''' Returning Nothing, as here, keeps the default key.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing
        Return key
    End Function
End Class
