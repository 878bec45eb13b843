' Exposes nine Crystal Reports document classes through the ICachedReport interface, so a report
' viewer or caching layer can get a report without knowing its concrete type. Each class is a
' designer Component. Its CreateReport builds a fresh typed ReportDocument and passes it the
' component's Site. Its other members return fixed caching settings: cacheable, no shared database
' logon, the library's default timeout and no custom cache key. The classes share no state, and no
' call order is needed beyond creating the component before asking it for a report. The property
' setters accept values but store nothing, so settings can only be changed by overriding the
' members.
Imports System.ComponentModel
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

#Region "CachedCRP_Report_FroshUser3"

''' <summary>
''' The toolbox icon comes from the "report.bmp" resource in the assembly that defines
''' ExportOptions, so all nine wrappers show the same icon in the designer.
''' </summary>
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")>
Public Class CachedCRP_Report_FroshUser3
    Inherits Component
    Implements ICachedReport

#Region "#GetNewDocument"

    ''' <summary>
    ''' Every call builds a new CRP_Report_FroshUser3, so two callers never receive the same
    ''' document instance from this method. Reuse across requests is left to whatever cache calls
    ''' it.
    ''' </summary>
    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        Dim newReport As New CRP_Report_FroshUser3()
        ' Passes the wrapper's design-time container and services on to the report. If the
        ' component was never sited, Site is Nothing and the report gets Nothing as well.
        newReport.Site = Me.Site
        Return newReport
    End Function

#End Region

#Region "#ISCachedReport Implementation"

    ''' <summary>
    ''' The getter is constant. The setter discards its value, so assigning False does not turn
    ''' caching off.
    ''' </summary>
    Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' Always reports False. An assignment is ignored just like the one on IsCacheable.
    ''' </summary>
    Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' The value is read from CachedReportConstants on every get and is never stored here, so
    ''' changing the timeout means overriding this property.
    ''' </summary>
    Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As TimeSpan)
        End Set
    End Property

    ''' <summary>
    ''' The request is not inspected, so every request produces the same result.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing

        ' Returning Nothing supplies no custom key, which leaves the choice of cache key to the
        ' caller.
        Return key
    End Function

#End Region

End Class

#End Region

#Region "CachedCRP_Report_FroshUser4"

''' <summary>
''' Same pattern as the wrapper above, but it builds CRP_Report_FroshUser4.
''' </summary>
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")>
Public Class CachedCRP_Report_FroshUser4
    Inherits Component
    Implements ICachedReport

#Region "#GetNewDocument"

    ''' <summary>
    ''' Constructs a new document on each call rather than keeping one in a field, so this component
    ''' holds no report state between calls.
    ''' </summary>
    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        Dim newReport As New CRP_Report_FroshUser4()
        ' Copying Site must happen before the document is returned, because the caller receives
        ' the report already tied to this component's container.
        newReport.Site = Me.Site
        Return newReport
    End Function

#End Region

#Region "#ISCachedReport Implementation"

    ''' <summary>
    ''' A fixed True. A setter that drops its value keeps the setting the same no matter what a
    ''' designer or caller assigns.
    ''' </summary>
    Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' Uses the shared default timeout constant, so all nine wrappers expire on the same schedule
    ''' unless one of them overrides this.
    ''' </summary>
    Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As TimeSpan)
        End Set
    End Property

    ''' <summary>
    ''' Ignores the request context and yields Nothing.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing

        Return key
    End Function

#End Region

End Class

#End Region

#Region "CachedCRP_Report_FroshUser5"

''' <summary>
''' Wrapper for CRP_Report_FroshUser5, with the same fixed cache settings as the others.
''' </summary>
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")>
Public Class CachedCRP_Report_FroshUser5
    Inherits Component
    Implements ICachedReport

#Region "#GetNewDocument"

    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        Dim newReport As New CRP_Report_FroshUser5()
        ' The new report takes this component's Site, which may be Nothing outside a designer
        ' container.
        newReport.Site = Me.Site
        Return newReport
    End Function

#End Region

#Region "#ISCachedReport Implementation"

    Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' The setter is empty, so the reported timeout is always DEFAULT_TIMEOUT.
    ''' </summary>
    Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As TimeSpan)
        End Set
    End Property

    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing

        Return key
    End Function

#End Region

End Class

#End Region

#Region "CachedCRP_Report_Hazineh"

''' <summary>
''' Wrapper for CRP_Report_Hazineh. Only the report type built in CreateReport differs from the
''' other classes.
''' </summary>
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")>
Public Class CachedCRP_Report_Hazineh
    Inherits Component
    Implements ICachedReport

#Region "#GetNewDocument"

    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        ' A fresh CRP_Report_Hazineh per call. The caller owns the returned document.
        Dim newReport As New CRP_Report_Hazineh()
        newReport.Site = Me.Site
        Return newReport
    End Function

#End Region

#Region "#ISCachedReport Implementation"

    Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' False on every read, and writes have no effect.
    ''' </summary>
    Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As TimeSpan)
        End Set
    End Property

    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing

        Return key
    End Function

#End Region

End Class

#End Region

#Region "CachedCRP_Report_hesabe_banky"

''' <summary>
''' Wrapper for CRP_Report_hesabe_banky, with identical caching behaviour.
''' </summary>
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")>
Public Class CachedCRP_Report_hesabe_banky
    Inherits Component
    Implements ICachedReport

#Region "#GetNewDocument"

    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        ' Builds the typed document anew and then shares this component's Site with it.
        Dim newReport As New CRP_Report_hesabe_banky()
        newReport.Site = Me.Site
        Return newReport
    End Function

#End Region

#Region "#ISCachedReport Implementation"

    Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As TimeSpan)
        End Set
    End Property

    ''' <summary>
    ''' No key is derived from the request, so this wrapper never distinguishes one request from
    ''' another.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing

        Return key
    End Function

#End Region

End Class

#End Region

#Region "CachedCRP_Report_hesabe_Box"

''' <summary>
''' Wrapper for CRP_Report_hesabe_Box.
''' </summary>
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")>
Public Class CachedCRP_Report_hesabe_Box
    Inherits Component
    Implements ICachedReport

#Region "#GetNewDocument"

    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        Dim newReport As New CRP_Report_hesabe_Box()
        newReport.Site = Me.Site
        Return newReport
    End Function

#End Region

#Region "#ISCachedReport Implementation"

    ''' <summary>
    ''' Constant True. The setter below stores nothing.
    ''' </summary>
    Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As TimeSpan)
        End Set
    End Property

    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing

        Return key
    End Function

#End Region

End Class

#End Region

#Region "CachedCRP_Report_Kardex_Anbar"

''' <summary>
''' Wrapper for CRP_Report_Kardex_Anbar, following the same create-and-site pattern.
''' </summary>
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")>
Public Class CachedCRP_Report_Kardex_Anbar
    Inherits Component
    Implements ICachedReport

#Region "#GetNewDocument"

    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        ' A new CRP_Report_Kardex_Anbar per call, sited like the others.
        Dim newReport As New CRP_Report_Kardex_Anbar()
        newReport.Site = Me.Site
        Return newReport
    End Function

#End Region

#Region "#ISCachedReport Implementation"

    Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' The value comes from the shared constant and cannot be changed by assignment.
    ''' </summary>
    Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As TimeSpan)
        End Set
    End Property

    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing

        Return key
    End Function

#End Region

End Class

#End Region

#Region "CachedCRP_Report_Kardex_Kala"

''' <summary>
''' Wrapper for CRP_Report_Kardex_Kala.
''' </summary>
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")>
Public Class CachedCRP_Report_Kardex_Kala
    Inherits Component
    Implements ICachedReport

#Region "#GetNewDocument"

    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        Dim newReport As New CRP_Report_Kardex_Kala()
        newReport.Site = Me.Site
        Return newReport
    End Function

#End Region

#Region "#ISCachedReport Implementation"

    Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' Always False, matching every other wrapper in this file.
    ''' </summary>
    Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As TimeSpan)
        End Set
    End Property

    ''' <summary>
    ''' Returns Nothing for any request, including a request that is Nothing, since the argument is
    ''' never read.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing

        Return key
    End Function

#End Region

End Class

#End Region

#Region "CachedCRP_Report_Kharid_Kala"

''' <summary>
''' Wrapper for CRP_Report_Kharid_Kala, the last of the nine. Its settings match the rest, so
''' changing caching for one report means overriding members in that wrapper only.
''' </summary>
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")>
Public Class CachedCRP_Report_Kharid_Kala
    Inherits Component
    Implements ICachedReport

#Region "#GetNewDocument"

    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        Dim newReport As New CRP_Report_Kharid_Kala()
        ' The Site is shared rather than a new container being created, so the report and this
        ' component resolve designer services from the same place.
        newReport.Site = Me.Site
        Return newReport
    End Function

#End Region

#Region "#ISCachedReport Implementation"

    Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As TimeSpan)
        End Set
    End Property

    ''' <summary>
    ''' Like every wrapper here, it offers no custom key and lets the caller build its own.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing

        Return key
    End Function

#End Region

End Class

#End Region
