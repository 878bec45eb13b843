Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports CrystalDecisions.Windows.Forms
''' <summary>
''' Caches CRP_Report_ListCostEXP. The toolbox icon is looked up as the resource "report.bmp" in
''' the assembly that holds ExportOptions, not in this application's assembly, so a "report.bmp"
''' added to this project is not the one used.
''' </summary>
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")>
Public Class CachedCRP_Report_ListCostEXP
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport

    ''' <summary>
    ''' Each call builds a fresh CRP_Report_ListCostEXP, so two calls never hand back the same
    ''' document object.
    ''' </summary>
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim rptDoc As New CRP_Report_ListCostEXP
        ' The new report takes this component's Site, so it joins the same container and
        ' reaches the same hosting services as this component. When this component is not
        ' sited, Site is Nothing and the report is left unsited as well.
        rptDoc.Site = Me.Site
        Return rptDoc
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' Nothing is returned for every request, so no part of the key comes from the request
        ' and every caller gets the same customized key value. The request argument is never
        ' read.
        Dim key As String = Nothing
        Return key
    End Function

    ''' <summary>
    ''' The lifetime is always the engine constant DEFAULT_TIMEOUT. Assigned values are ignored,
    ''' so a different lifetime for this report needs an override of this property rather than a
    ''' set.
    ''' </summary>
    Public Overridable Property CacheTimeOut As System.TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As System.TimeSpan)
            'The default cache time is set in the CachedReportConstants.DEFAULT_TIMEOUT property
        End Set
    End Property

    ''' <summary>
    ''' Always True, so every instance of this report is offered to the cache. The setter
    ''' discards the value, so only an override of the getter can turn caching off for this
    ''' report.
    ''' </summary>
    Public Overridable Property IsCacheable As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
            'Change to False if you do not wish this report to be cached
        End Get
        Set(ByVal value As Boolean)
            'IsCacheable is set to always return True
        End Set
    End Property

    ''' <summary>
    ''' False keeps each document built by CreateReport from taking the database logon details
    ''' of the original report. The setter discards any assignment, so setting this to True at
    ''' run time has no effect and only an override of the getter can change it.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
            'Change to True if you want the ReportDocument created by the 
            'CreateReport method to share database login information with
            'the original report.
        End Get
        Set(ByVal Value As Boolean)
            'ShareDBLogonInfo is set to always return False
        End Set
    End Property
End Class

''' <summary>
''' Same caching rules as CachedCRP_Report_ListCostEXP, but CreateReport builds a new
''' CRP_Report_ListCost5EXP with this component's Site. Caching is always on with
''' DEFAULT_TIMEOUT, logon info is never shared, and the cache key is always Nothing.
''' </summary>
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")>
Public Class CachedCRP_Report_ListCost5EXP
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport

    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim rptDoc As New CRP_Report_ListCost5EXP
        rptDoc.Site = Me.Site
        Return rptDoc
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing
        Return key
    End Function

    Public Overridable Property CacheTimeOut As System.TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As System.TimeSpan)
            'The default cache time is set in the CachedReportConstants.DEFAULT_TIMEOUT property
        End Set
    End Property

    Public Overridable Property IsCacheable As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
            'Change to False if you do not wish this report to be cached
        End Get
        Set(ByVal value As Boolean)
            'IsCacheable is set to always return True
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
            'Change to True if you want the ReportDocument created by the 
            'CreateReport method to share database login information with
            'the original report.
        End Get
        Set(ByVal Value As Boolean)
            'ShareDBLogonInfo is set to always return False
        End Set
    End Property
End Class

''' <summary>
''' Same caching rules as CachedCRP_Report_ListCostEXP, but CreateReport builds a new
''' CRP_Report_ListCost6EXP with this component's Site. Setters here ignore their values, as in
''' every class in this file.
''' </summary>
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")>
Public Class CachedCRP_Report_ListCost6EXP
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport

    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim rptDoc As New CRP_Report_ListCost6EXP
        rptDoc.Site = Me.Site
        Return rptDoc
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing
        Return key
    End Function

    Public Overridable Property CacheTimeOut As System.TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As System.TimeSpan)
            'The default cache time is set in the CachedReportConstants.DEFAULT_TIMEOUT property
        End Set
    End Property

    Public Overridable Property IsCacheable As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
            'Change to False if you do not wish this report to be cached
        End Get
        Set(ByVal value As Boolean)
            'IsCacheable is set to always return True
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
            'Change to True if you want the ReportDocument created by the 
            'CreateReport method to share database login information with
            'the original report.
        End Get
        Set(ByVal Value As Boolean)
            'ShareDBLogonInfo is set to always return False
        End Set
    End Property
End Class

''' <summary>
''' Same caching rules as CachedCRP_Report_ListCostEXP, but CreateReport builds a new
''' CRP_Report_ListCostBATCH with this component's Site. Caching, timeout and logon sharing can
''' only change through overrides.
''' </summary>
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")>
Public Class CachedCRP_Report_ListCostBATCH
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport

    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim rptDoc As New CRP_Report_ListCostBATCH
        rptDoc.Site = Me.Site
        Return rptDoc
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing
        Return key
    End Function

    Public Overridable Property CacheTimeOut As System.TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As System.TimeSpan)
            'The default cache time is set in the CachedReportConstants.DEFAULT_TIMEOUT property
        End Set
    End Property

    Public Overridable Property IsCacheable As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
            'Change to False if you do not wish this report to be cached
        End Get
        Set(ByVal value As Boolean)
            'IsCacheable is set to always return True
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
            'Change to True if you want the ReportDocument created by the 
            'CreateReport method to share database login information with
            'the original report.
        End Get
        Set(ByVal Value As Boolean)
            'ShareDBLogonInfo is set to always return False
        End Set
    End Property
End Class

''' <summary>
''' Same caching rules as CachedCRP_Report_ListCostEXP, but CreateReport builds a new
''' CRP_Report_ListCost6BATCH with this component's Site. The cache key is always Nothing
''' whatever the request holds.
''' </summary>
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")>
Public Class CachedCRP_Report_ListCost6BATCH
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport

    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim rptDoc As New CRP_Report_ListCost6BATCH
        rptDoc.Site = Me.Site
        Return rptDoc
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing
        Return key
    End Function

    Public Overridable Property CacheTimeOut As System.TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As System.TimeSpan)
            'The default cache time is set in the CachedReportConstants.DEFAULT_TIMEOUT property
        End Set
    End Property

    Public Overridable Property IsCacheable As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
            'Change to False if you do not wish this report to be cached
        End Get
        Set(ByVal value As Boolean)
            'IsCacheable is set to always return True
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
            'Change to True if you want the ReportDocument created by the 
            'CreateReport method to share database login information with
            'the original report.
        End Get
        Set(ByVal Value As Boolean)
            'ShareDBLogonInfo is set to always return False
        End Set
    End Property
End Class

''' <summary>
''' Same caching rules as CachedCRP_Report_ListCostEXP, but CreateReport builds a new
''' CRP_Report_Listkala with this component's Site. Caching is always on with DEFAULT_TIMEOUT
''' and logon info is never shared.
''' </summary>
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")>
Public Class CachedCRP_Report_Listkala
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport

    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim rptDoc As New CRP_Report_Listkala
        rptDoc.Site = Me.Site
        Return rptDoc
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing
        Return key
    End Function

    Public Overridable Property CacheTimeOut As System.TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As System.TimeSpan)
            'The default cache time is set in the CachedReportConstants.DEFAULT_TIMEOUT property
        End Set
    End Property

    Public Overridable Property IsCacheable As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
            'Change to False if you do not wish this report to be cached
        End Get
        Set(ByVal value As Boolean)
            'IsCacheable is set to always return True
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
            'Change to True if you want the ReportDocument created by the 
            'CreateReport method to share database login information with
            'the original report.
        End Get
        Set(ByVal Value As Boolean)
            'ShareDBLogonInfo is set to always return False
        End Set
    End Property
End Class

''' <summary>
''' Same caching rules as CachedCRP_Report_ListCostEXP, but CreateReport builds a new
''' CRP_Report_ListkalaMojody with this component's Site. Setters here ignore their values, so
''' overrides are the only way to change its caching.
''' </summary>
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")>
Public Class CachedCRP_Report_ListkalaMojody
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport

    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim rptDoc As New CRP_Report_ListkalaMojody
        rptDoc.Site = Me.Site
        Return rptDoc
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing
        Return key
    End Function

    Public Overridable Property CacheTimeOut As System.TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As System.TimeSpan)
            'The default cache time is set in the CachedReportConstants.DEFAULT_TIMEOUT property
        End Set
    End Property

    Public Overridable Property IsCacheable As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
            'Change to False if you do not wish this report to be cached
        End Get
        Set(ByVal value As Boolean)
            'IsCacheable is set to always return True
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
            'Change to True if you want the ReportDocument created by the 
            'CreateReport method to share database login information with
            'the original report.
        End Get
        Set(ByVal Value As Boolean)
            'ShareDBLogonInfo is set to always return False
        End Set
    End Property
End Class

''' <summary>
''' Same caching rules as CachedCRP_Report_ListCostEXP, but CreateReport builds a new
''' CRP_Report_Maly_Kalaee2 with this component's Site. The cache key is always Nothing and
''' logon info is never shared.
''' </summary>
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")>
Public Class CachedCRP_Report_Maly_Kalaee2
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport

    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim rptDoc As New CRP_Report_Maly_Kalaee2
        rptDoc.Site = Me.Site
        Return rptDoc
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing
        Return key
    End Function

    Public Overridable Property CacheTimeOut As System.TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As System.TimeSpan)
            'The default cache time is set in the CachedReportConstants.DEFAULT_TIMEOUT property
        End Set
    End Property

    Public Overridable Property IsCacheable As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
            'Change to False if you do not wish this report to be cached
        End Get
        Set(ByVal value As Boolean)
            'IsCacheable is set to always return True
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
            'Change to True if you want the ReportDocument created by the 
            'CreateReport method to share database login information with
            'the original report.
        End Get
        Set(ByVal Value As Boolean)
            'ShareDBLogonInfo is set to always return False
        End Set
    End Property
End Class
