''' <summary>
''' Toolbox icon taken from "report.bmp" in the assembly that defines ExportOptions.
''' </summary>
<Global.System.Drawing.ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedCRP_Report_Sod_And_Zyan_Nakhales_EXP
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport

    ''' <summary>
    ''' Kept parameterless because designer-created components need a constructor with no arguments.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' True unless changed, so reports built here are eligible for caching.
    ''' </summary>
    Private m_IsCacheable As Boolean = True
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return m_IsCacheable
        End Get
        Set(ByVal Value As Boolean)
            m_IsCacheable = Value
        End Set
    End Property

    ''' <summary>
    ''' Left False by default, so logon information is not offered for sharing through the cache.
    ''' </summary>
    Private m_ShareDBLogonInfo As Boolean = False
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return m_ShareDBLogonInfo
        End Get
        Set(ByVal Value As Boolean)
            m_ShareDBLogonInfo = Value
        End Set
    End Property

    ''' <summary>
    ''' Initialised from the library constant; the setter accepts any TimeSpan as given.
    ''' </summary>
    Private m_CacheTimeOut As TimeSpan = CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return m_CacheTimeOut
        End Get
        Set(ByVal Value As TimeSpan)
            m_CacheTimeOut = Value
        End Set
    End Property

    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        ' The returned object must be a ReportDocument, so this report class derives from it.
        Dim report As New CRP_Report_Sod_And_Zyan_Nakhales_EXP
        ' When this component has no Site, Nothing is copied to the report.
        report.Site = Site
        Return report
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' The default is to let the ReportSource object provide a key, by returning a null reference (Nothing in Visual Basic).
        ' If you replace this with your own function, you can return your own string value.
        ' This value must uniquely identify the report – in other words, no two different reports (or the same report with
        ' different customized settings) should return the same string.
        ' If the Cache Key does not fully determine the report contents, strange results may be returned by the Report Page/Report Source.
        ' If you do not want to cache this particular page, return the guid value in CachedReportConstants.NO_CACHE_KEY –
        ' This GUID is virtually guaranteed not to collide with any Cache Keys you generate.
        Dim key As String = Nothing
        ' Always Nothing whatever the request, so the report source builds the cache key itself.
        Return key
    End Function

End Class
