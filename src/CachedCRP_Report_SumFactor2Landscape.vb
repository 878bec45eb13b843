''' <summary>
''' Toolbox icon: "report.bmp", resolved in the assembly that declares ExportOptions.
''' </summary>
<Global.System.Drawing.ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedCRP_Report_SumFactor2Landscape
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport

    ''' <summary>
    ''' Parameterless constructor so the designer can instantiate this component.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' True by default, so the report source may reuse reports created here.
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
    ''' Stays False unless changed, so the cache is not asked to share logon information.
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
    ''' Library default timeout, replaced as it stands by any value a caller assigns.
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
        ' A fresh report on every call; it derives from ReportDocument to match the return type.
        Dim report As New CRP_Report_SumFactor2Landscape
        ' The report takes this component's Site, or Nothing if the component is unsited.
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
        ' Nothing is always returned and the request goes unread, so the report source supplies
        ' the key.
        Return key

    End Function

End Class
