Imports System.ComponentModel
Imports DevComponents.DotNetBar
Imports DevComponents.Editors
Imports DevComponents.AdvTree
Imports Janus.Windows.GridEX
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
''' <summary>
''' The toolbox bitmap comes from the assembly holding ExportOptions, under the name "report.bmp".
''' </summary>
<Global.System.Drawing.ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")>
Public Class CachedCRP_Report_Sarmayeh_Darsad
    Inherits Component
    Implements ICachedReport

    ''' <summary>
    ''' An explicit parameterless constructor, so designers and the toolbox can create this
    ''' component.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Every property is Overridable, so a subclass can change these defaults without touching this
    ''' class.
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
    ''' False by default, so the cache is not asked to share database logon details.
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
        ' Each call returns a new report; nothing is stored on this component.
        Dim report As New CRP_Report_Sarmayeh_Darsad()
        ' Passing the Site on keeps the report in the same container as this component, if any.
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
        ' The request parameter is ignored and Nothing is returned, leaving the key to the report
        ' source.
        Return key
    End Function

End Class
