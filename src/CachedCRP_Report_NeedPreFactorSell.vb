Imports System.ComponentModel
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
''' <summary>
''' The icon is "report.bmp", looked up in the assembly that defines ExportOptions.
''' </summary>
<Global.System.Drawing.ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")>
Public Class CachedCRP_Report_NeedPreFactorSell
    Inherits Component
    Implements ICachedReport
    ''' <summary>
    ''' Defaults to True, so the report source may cache reports built here.
    ''' </summary>
    Private m_IsCacheable As Boolean = True
    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            Return m_IsCacheable
        End Get
        Set(ByVal Value As Boolean)
            m_IsCacheable = Value
        End Set
    End Property

    ''' <summary>
    ''' Stays False unless a caller sets it, so the cache is not asked to share logon information.
    ''' </summary>
    Private m_ShareDBLogonInfo As Boolean = False
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            Return m_ShareDBLogonInfo
        End Get
        Set(ByVal Value As Boolean)
            m_ShareDBLogonInfo = Value
        End Set
    End Property

    Private m_CacheTimeOut As TimeSpan = CachedReportConstants.DEFAULT_TIMEOUT
    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            Return m_CacheTimeOut
        End Get
        Set(ByVal Value As TimeSpan)
            m_CacheTimeOut = Value
        End Set
    End Property

    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements ICachedReport.CreateReport
        ' Builds a new report on every call; this class keeps no instance of its own.
        Dim report As New CRP_Report_NeedPreFactorSell()
        ' Site is Nothing when this component is not sited, so the report then gets none.
        report.Site = Site
        Return report
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        ' The default is to let the ReportSource object provide a key, by returning a null reference (Nothing in Visual Basic).
        ' If you replace this with your own function, you can return your own string value.
        ' This value must uniquely identify the report – in other words, no two different reports (or the same report with
        ' different customized settings) should return the same string.
        ' If the Cache Key does not fully determine the report contents, strange results may be returned by the Report Page/Report Source.
        ' If you do not want to cache this particular page, return the guid value in CachedReportConstants.NO_CACHE_KEY –
        ' This GUID is virtually guaranteed not to collide with any Cache Keys you generate.
        Dim key As String = Nothing
        ' Always Nothing, and the request is never read, so the report source picks the key.
        Return key
    End Function

End Class
