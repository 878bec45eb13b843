Imports System.ComponentModel
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports DevComponents.DotNetBar
Imports DevComponents.Editors
Imports DevComponents.AdvTree
Imports Janus.Windows.GridEX
''' <summary>
''' Same toolbox icon lookup as the other cached sources: "report.bmp" from the ExportOptions
''' assembly.
''' </summary>
<Global.System.Drawing.ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")>
Public Class CachedCRP_Report_rokesh_sanad
    Inherits Component
    Implements ICachedReport
    ''' <summary>
    ''' Caching is on by default; a derived class or caller can switch it off per instance.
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

    Private m_ShareDBLogonInfo As Boolean = False
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            Return m_ShareDBLogonInfo
        End Get
        Set(ByVal Value As Boolean)
            m_ShareDBLogonInfo = Value
        End Set
    End Property

    ''' <summary>
    ''' Starts at the library default timeout; any TimeSpan a caller assigns is stored as given.
    ''' </summary>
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
        ' A new report each call, so callers must not expect the same object back.
        Dim report As New CRP_Report_rokesh_sanad()
        ' The report inherits this component's Site, or Nothing when it is unsited.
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
        ' No request data reaches the key, so the report source derives the key itself.
        Return key
    End Function

End Class
