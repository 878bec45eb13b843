' Wraps eight Crystal Reports report classes in ICachedReport components, so that code working
' through that interface can create each report and read how it should be cached. Every wrapper
' works the same way: CreateReport builds a fresh ReportDocument of its own report type, hands it
' this component's Site, and returns it. The cache-policy properties are fixed constants in every
' class: cacheable, no shared database logon, the shared default timeout, and no customized cache
' key. No state is kept between calls. All members are Overridable, so a subclass can supply a
' different policy; the property setters here discard what they are given.
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.ComponentModel

''' <summary>
''' ToolboxBitmapAttribute takes the toolbox icon from the "report.bmp" resource in the assembly
''' that holds ExportOptions. It is the same for all eight wrappers.
''' </summary>
<ToolboxBitmapAttribute(GetType(ExportOptions), "report.bmp")> _
Public Class CachedCRP_Factor_sell_Epson130T_G
    Inherits Component
    Implements ICachedReport
    ''' <summary>
    ''' Returns a new report instance on every call, so two callers never share one document through
    ''' this method.
    ''' </summary>
    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        Dim rpt As CRP_Factor_Sell_Epson130T_G = New CRP_Factor_Sell_Epson130T_G
        ' Gives the report the same component site as this wrapper. When the wrapper sits on a
        ' designer surface or in a container, the report then resolves services from it too. If
        ' the wrapper has no site, Nothing is passed on.
        rpt.Site = Me.Site
        CreateReport = rpt
    End Function

    ''' <summary>
    ''' Ignores the request and always returns Nothing, so no request-specific key is added. Every
    ''' request for this report is keyed the same way as far as this method is concerned.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing
        GetCustomizedCacheKey = key
    End Function

    ''' <summary>
    ''' The getter always reports True. The setter drops its value, so assigning False has no
    ''' effect; override the property to make a report non-cacheable.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable

        Get
            IsCacheable = True
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' Always False, so this report's database logon details are not marked for sharing.
    ''' Assignments are discarded like the other setters.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo

        Get
            ShareDBLogonInfo = False
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' Reads the shared default from CachedReportConstants on every get. Changing that constant
    ''' changes the timeout of all eight wrappers at once, while setting this property changes
    ''' nothing.
    ''' </summary>
    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut

        Get
            CacheTimeOut = CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As TimeSpan)
        End Set
    End Property

End Class

''' <summary>
''' Same pattern as the G wrapper above, but CreateReport builds the K variant of the Epson report.
''' </summary>
<ToolboxBitmapAttribute(GetType(ExportOptions), "report.bmp")> _
Public Class CachedCRP_Factor_sell_Epson130T_K
    Inherits Component
    Implements ICachedReport
    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        Dim rpt As CRP_Factor_Sell_Epson130T_K = New CRP_Factor_Sell_Epson130T_K
        ' The new K report takes this wrapper's site, exactly as in the G wrapper.
        rpt.Site = Me.Site
        CreateReport = rpt
    End Function

    ''' <summary>
    ''' A Nothing key again: callers cannot tell requests for the K report apart by a customized
    ''' key.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing
        GetCustomizedCacheKey = key
    End Function

    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable

        Get
            IsCacheable = True
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo

        Get
            ShareDBLogonInfo = False
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' The same shared default timeout as every other wrapper, read fresh on each get.
    ''' </summary>
    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut

        Get
            CacheTimeOut = CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As TimeSpan)
        End Set
    End Property

End Class
''' <summary>
''' Wraps the CRP_Factor_Service_A4E_s report with the same fixed policy as the Epson wrappers.
''' </summary>
<ToolboxBitmapAttribute(GetType(ExportOptions), "report.bmp")> _
Public Class CachedCRP_Factor_Service_A4E_s
    Inherits Component
    Implements ICachedReport
    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        Dim rpt As CRP_Factor_Service_A4E_s = New CRP_Factor_Service_A4E_s
        rpt.Site = Me.Site
        CreateReport = rpt
    End Function

    ''' <summary>
    ''' The request argument is unused, so the key does not depend on the caller's context.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing
        GetCustomizedCacheKey = key
    End Function

    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable

        Get
            IsCacheable = True
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' Never shares logon information; writing True to this property is silently ignored.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo

        Get
            ShareDBLogonInfo = False
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut

        Get
            CacheTimeOut = CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As TimeSpan)
        End Set
    End Property

End Class
''' <summary>
''' Wrapper for CRP_Factor_Service_A4E, the counterpart of the _s class above. Only the report type
''' created differs.
''' </summary>
<ToolboxBitmapAttribute(GetType(ExportOptions), "report.bmp")> _
   Public Class CachedCRP_Factor_Service_A4E
    Inherits Component
    Implements ICachedReport
    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        ' A separate instance per call, distinct from any CRP_Factor_Service_A4E_s document.
        Dim rpt As CRP_Factor_Service_A4E = New CRP_Factor_Service_A4E
        rpt.Site = Me.Site
        CreateReport = rpt
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing
        GetCustomizedCacheKey = key
    End Function

    ''' <summary>
    ''' A hard-coded True; a subclass must override the getter to opt out of caching.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable

        Get
            IsCacheable = True
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo

        Get
            ShareDBLogonInfo = False
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut

        Get
            CacheTimeOut = CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As TimeSpan)
        End Set
    End Property

End Class

''' <summary>
''' Wrapper for CRP_Factor_Service_A4EL_s; its members behave identically to the other wrappers.
''' </summary>
<ToolboxBitmapAttribute(GetType(ExportOptions), "report.bmp")> _
Public Class CachedCRP_Factor_Service_A4EL_s
    Inherits Component
    Implements ICachedReport
    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        Dim rpt As CRP_Factor_Service_A4EL_s = New CRP_Factor_Service_A4EL_s
        ' Site is copied before the report is returned, so the caller receives a report already
        ' sited.
        rpt.Site = Me.Site
        CreateReport = rpt
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing
        GetCustomizedCacheKey = key
    End Function

    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable

        Get
            IsCacheable = True
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo

        Get
            ShareDBLogonInfo = False
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' The timeout cannot be set per instance: the setter is empty and the getter returns the
    ''' constant.
    ''' </summary>
    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut

        Get
            CacheTimeOut = CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As TimeSpan)
        End Set
    End Property

End Class
''' <summary>
''' Wrapper for CRP_Factor_Service_A4EL, paired with the _s variant above.
''' </summary>
<ToolboxBitmapAttribute(GetType(ExportOptions), "report.bmp")> _
   Public Class CachedCRP_Factor_Service_A4EL
    Inherits Component
    Implements ICachedReport
    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        Dim rpt As CRP_Factor_Service_A4EL = New CRP_Factor_Service_A4EL
        rpt.Site = Me.Site
        CreateReport = rpt
    End Function

    ''' <summary>
    ''' Returns Nothing like every other wrapper in this set.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing
        GetCustomizedCacheKey = key
    End Function

    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable

        Get
            IsCacheable = True
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' The getter is fixed at False regardless of earlier assignments.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo

        Get
            ShareDBLogonInfo = False
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut

        Get
            CacheTimeOut = CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As TimeSpan)
        End Set
    End Property

End Class

''' <summary>
''' Wrapper for CRP_Factor_Service_A4EL_G_s, keeping the same fixed cache policy.
''' </summary>
<ToolboxBitmapAttribute(GetType(ExportOptions), "report.bmp")> _
Public Class CachedCRP_Factor_Service_A4EL_G_s
    Inherits Component
    Implements ICachedReport
    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        ' The report type is the only line that differs from its sibling wrappers; changing it
        ' changes which document every caller receives.
        Dim rpt As CRP_Factor_Service_A4EL_G_s = New CRP_Factor_Service_A4EL_G_s
        rpt.Site = Me.Site
        CreateReport = rpt
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing
        GetCustomizedCacheKey = key
    End Function

    ''' <summary>
    ''' Cacheable unconditionally, like all the wrappers here.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable

        Get
            IsCacheable = True
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo

        Get
            ShareDBLogonInfo = False
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut

        Get
            CacheTimeOut = CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As TimeSpan)
        End Set
    End Property

End Class
''' <summary>
''' Wrapper for CRP_Factor_Service_A4EL_G, the last of the eight and the pair of the _G_s class
''' above.
''' </summary>
<ToolboxBitmapAttribute(GetType(ExportOptions), "report.bmp")> _
   Public Class CachedCRP_Factor_Service_A4EL_G
    Inherits Component
    Implements ICachedReport
    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        ' A fresh CRP_Factor_Service_A4EL_G per call, sited like the others before it is returned.
        Dim rpt As CRP_Factor_Service_A4EL_G = New CRP_Factor_Service_A4EL_G
        rpt.Site = Me.Site
        CreateReport = rpt
    End Function

    ''' <summary>
    ''' No customized key; the request is not inspected.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing
        GetCustomizedCacheKey = key
    End Function

    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable

        Get
            IsCacheable = True
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo

        Get
            ShareDBLogonInfo = False
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' Same shared default timeout; editing CachedReportConstants.DEFAULT_TIMEOUT is the only way
    ''' to change it without a subclass.
    ''' </summary>
    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut

        Get
            CacheTimeOut = CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As TimeSpan)
        End Set
    End Property

End Class
