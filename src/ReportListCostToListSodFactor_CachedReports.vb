''' <summary>
''' Eight near-identical wrappers let a Crystal Reports cache build report documents on demand. Each
''' is a Component implementing ICachedReport, and its CreateReport constructs a fresh instance of
''' one specific report class and hands it the wrapper's own Site. Every wrapper gives fixed
''' answers: cacheable, the library's default timeout, no shared database logon and no customized
''' key. Every setter throws NotSupportedException. The classes share no state and differ only in
''' the report type they construct and the class name in their messages.
''' </summary>
<System.Drawing.ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")>
Public Class CachedCRP_Report_ListCost
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport
    ''' <summary>
    ''' Calls only the base Component constructor, so the wrapper starts unsited. Site stays Nothing
    ''' until a container or designer sites it, and CreateReport copies whatever Site holds when it
    ''' runs.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Overridable, like every member here, so a subclass is the only way to change this answer,
    ''' because assigning through the setter always fails.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            ' Constant True tells the cache it may keep and reuse documents produced by
            ' CreateReport.
            Return True
        End Get
        Set(ByVal Value As Boolean)
            ' Throwing makes the property read-only in practice, though the interface declares it
            ' read-write. Any designer or caller that assigns it, even with True, fails at run
            ' time.
            Throw New NotSupportedException("You can not set IsCacheable property on CachedCRP_Report_ListCost")
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            ' False means this wrapper does not opt into sharing database logon information.
            Return False
        End Get
        Set(ByVal Value As Boolean)
            Throw New NotSupportedException("You can not set ShareDBLogonInfo property on CachedCRP_Report_ListCost")
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As System.TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            ' Returns the library's constant rather than a local value, so the timeout follows
            ' whatever the referenced Crystal Reports assembly defines.
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As System.TimeSpan)
            Throw New NotSupportedException("You can not set CacheTimeOut property on CachedCRP_Report_ListCost")
        End Set
    End Property

    ''' <summary>
    ''' Each call builds a new report object, so any reuse comes from the caching layer, not from
    ''' this method.
    ''' </summary>
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim rpt As CRP_Report_ListCost = New CRP_Report_ListCost()
        ' Copying Site places the new report under the same container site as this wrapper, so
        ' services reached through the site are available to the report. An unsited wrapper passes
        ' Nothing.
        rpt.Site = Me.Site
        ' Returned as the base ReportDocument type that the interface requires, even though the
        ' concrete class is known here.
        Return rpt
    End Function

    ''' <summary>
    ''' The request argument is never read, so nothing about the request shapes the key.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' Nothing is returned for every request, so this wrapper supplies no customized key and
        ' any per-request distinction is left to the caching layer.
        Dim key As String = Nothing
        Return key
    End Function
End Class

''' <summary>
''' Same fixed contract as CachedCRP_Report_ListCost; only the constructed report and the names in
''' the messages differ.
''' </summary>
<System.Drawing.ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")>
Public Class CachedCRP_Report_ListCost2
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport
    Public Sub New()
        MyBase.New()
    End Sub

    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal Value As Boolean)
            ' The message names this class, so a failure points at the wrapper whose property was
            ' assigned.
            Throw New NotSupportedException("You can not set IsCacheable property on CachedCRP_Report_ListCost2")
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)
            Throw New NotSupportedException("You can not set ShareDBLogonInfo property on CachedCRP_Report_ListCost2")
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As System.TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            ' Same library default as the other wrappers; changing one class's timeout does not
            ' affect the others.
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As System.TimeSpan)
            Throw New NotSupportedException("You can not set CacheTimeOut property on CachedCRP_Report_ListCost2")
        End Set
    End Property

    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        ' The one behavioural difference: the document built here is CRP_Report_ListCost2.
        Dim rpt As CRP_Report_ListCost2 = New CRP_Report_ListCost2()
        ' Site is copied before returning, so the report is sited as soon as the cache receives
        ' it.
        rpt.Site = Me.Site
        Return rpt
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' No customized key, and the request is unused.
        Dim key As String = Nothing
        Return key
    End Function
End Class

''' <summary>
''' Identical contract again, wrapping CRP_Report_ListCost3.
''' </summary>
<System.Drawing.ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")>
Public Class CachedCRP_Report_ListCost3
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport
    Public Sub New()
        MyBase.New()
    End Sub

    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal Value As Boolean)
            ' Setting any of the three properties on this wrapper always throws, whatever the
            ' value.
            Throw New NotSupportedException("You can not set IsCacheable property on CachedCRP_Report_ListCost3")
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)
            Throw New NotSupportedException("You can not set ShareDBLogonInfo property on CachedCRP_Report_ListCost3")
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As System.TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As System.TimeSpan)
            Throw New NotSupportedException("You can not set CacheTimeOut property on CachedCRP_Report_ListCost3")
        End Set
    End Property

    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        ' Builds CRP_Report_ListCost3; a fresh object each time, never shared between calls.
        Dim rpt As CRP_Report_ListCost3 = New CRP_Report_ListCost3()
        rpt.Site = Me.Site
        Return rpt
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' Returns Nothing for every request, as the other wrappers do.
        Dim key As String = Nothing
        Return key
    End Function
End Class

''' <summary>
''' Wraps CRP_Report_ListCost3_1 with the same fixed answers as its neighbours.
''' </summary>
<System.Drawing.ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")>
Public Class CachedCRP_Report_ListCost3_1
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport
    Public Sub New()
        MyBase.New()
    End Sub

    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal Value As Boolean)
            Throw New NotSupportedException("You can not set IsCacheable property on CachedCRP_Report_ListCost3_1")
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            ' False here as everywhere in the file, so no wrapper shares logon information.
            Return False
        End Get
        Set(ByVal Value As Boolean)
            Throw New NotSupportedException("You can not set ShareDBLogonInfo property on CachedCRP_Report_ListCost3_1")
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As System.TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As System.TimeSpan)
            Throw New NotSupportedException("You can not set CacheTimeOut property on CachedCRP_Report_ListCost3_1")
        End Set
    End Property

    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        ' The concrete report differs from CachedCRP_Report_ListCost3 only through the class
        ' constructed here.
        Dim rpt As CRP_Report_ListCost3_1 = New CRP_Report_ListCost3_1()
        ' If this wrapper was never sited, the report receives Nothing as its Site.
        rpt.Site = Me.Site
        Return rpt
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing
        Return key
    End Function
End Class

''' <summary>
''' Same pattern, constructing CRP_Report_ListCost4.
''' </summary>
<System.Drawing.ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")>
Public Class CachedCRP_Report_ListCost4
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport
    Public Sub New()
        MyBase.New()
    End Sub

    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal Value As Boolean)
            ' Only the class name in the text distinguishes this exception from the matching ones
            ' in the other wrappers.
            Throw New NotSupportedException("You can not set IsCacheable property on CachedCRP_Report_ListCost4")
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)
            Throw New NotSupportedException("You can not set ShareDBLogonInfo property on CachedCRP_Report_ListCost4")
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As System.TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As System.TimeSpan)
            Throw New NotSupportedException("You can not set CacheTimeOut property on CachedCRP_Report_ListCost4")
        End Set
    End Property

    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        ' New CRP_Report_ListCost4 per call; the cache decides whether it is kept.
        Dim rpt As CRP_Report_ListCost4 = New CRP_Report_ListCost4()
        rpt.Site = Me.Site
        Return rpt
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' No key is derived from the request.
        Dim key As String = Nothing
        Return key
    End Function
End Class

''' <summary>
''' Same pattern, constructing CRP_Report_ListCost5.
''' </summary>
<System.Drawing.ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")>
Public Class CachedCRP_Report_ListCost5
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport
    Public Sub New()
        MyBase.New()
    End Sub

    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal Value As Boolean)
            Throw New NotSupportedException("You can not set IsCacheable property on CachedCRP_Report_ListCost5")
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            ' Fixed False; the setter below refuses any change.
            Return False
        End Get
        Set(ByVal Value As Boolean)
            Throw New NotSupportedException("You can not set ShareDBLogonInfo property on CachedCRP_Report_ListCost5")
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As System.TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As System.TimeSpan)
            Throw New NotSupportedException("You can not set CacheTimeOut property on CachedCRP_Report_ListCost5")
        End Set
    End Property

    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        ' Builds CRP_Report_ListCost5, typed as ReportDocument on return.
        Dim rpt As CRP_Report_ListCost5 = New CRP_Report_ListCost5()
        rpt.Site = Me.Site
        Return rpt
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' Always Nothing, leaving keying to the caching layer.
        Dim key As String = Nothing
        Return key
    End Function
End Class

''' <summary>
''' Same pattern, constructing CRP_Report_ListCost6.
''' </summary>
<System.Drawing.ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")>
Public Class CachedCRP_Report_ListCost6
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport
    Public Sub New()
        MyBase.New()
    End Sub

    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            ' Constant True, the same for every wrapper here.
            Return True
        End Get
        Set(ByVal Value As Boolean)
            Throw New NotSupportedException("You can not set IsCacheable property on CachedCRP_Report_ListCost6")
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)
            Throw New NotSupportedException("You can not set ShareDBLogonInfo property on CachedCRP_Report_ListCost6")
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As System.TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As System.TimeSpan)
            Throw New NotSupportedException("You can not set CacheTimeOut property on CachedCRP_Report_ListCost6")
        End Set
    End Property

    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        ' Builds CRP_Report_ListCost6; the only line that sets this wrapper apart in behaviour.
        Dim rpt As CRP_Report_ListCost6 = New CRP_Report_ListCost6()
        rpt.Site = Me.Site
        Return rpt
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' Returns Nothing whatever the request holds.
        Dim key As String = Nothing
        Return key
    End Function
End Class

''' <summary>
''' The last wrapper, constructing CRP_Report_ListSod_Factor. The rest of its contract matches the
''' ListCost wrappers exactly.
''' </summary>
<System.Drawing.ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")>
Public Class CachedCRP_Report_ListSod_Factor
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport
    Public Sub New()
        MyBase.New()
    End Sub

    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal Value As Boolean)
            ' Thrown for any assigned value, so code that configures wrappers generically must
            ' skip these setters.
            Throw New NotSupportedException("You can not set IsCacheable property on CachedCRP_Report_ListSod_Factor")
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)
            Throw New NotSupportedException("You can not set ShareDBLogonInfo property on CachedCRP_Report_ListSod_Factor")
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As System.TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            ' Default library timeout, as in every other wrapper.
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As System.TimeSpan)
            Throw New NotSupportedException("You can not set CacheTimeOut property on CachedCRP_Report_ListSod_Factor")
        End Set
    End Property

    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        ' Builds CRP_Report_ListSod_Factor, the only report here outside the ListCost series.
        Dim rpt As CRP_Report_ListSod_Factor = New CRP_Report_ListSod_Factor()
        ' Shares the wrapper's Site with the new report, or Nothing if the wrapper is unsited.
        rpt.Site = Me.Site
        Return rpt
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' No customized key, and the request argument is not consulted.
        Dim key As String = Nothing
        Return key
    End Function
End Class
