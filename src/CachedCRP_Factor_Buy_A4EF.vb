' Exposes the CRP_Factor_Buy_A4EF report through ICachedReport so that a caching report source can
' create it and read its cache settings. Each CreateReport call makes a new document, while the
' key, timeout and flags stay constant.
Imports System
Imports System.ComponentModel
Imports CrystalDecisions
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class CachedCRP_Factor_Buy_A4EF
    Inherits Component
    Implements ICachedReport
    ''' <summary>
    ''' Returns Nothing for all requests, ignoring the request argument.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing
        Return key
    End Function
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements ICachedReport.CreateReport
        Dim reportDocument As CrystalDecisions.CrystalReports.Engine.ReportDocument = New CRP_Factor_Buy_A4EF
        ' Shares this component's Site with the report so both live in one container.
        reportDocument.Site = Me.Site
        Return reportDocument
    End Function

    ''' <summary>
    ''' The empty setter drops values, so reads always return CachedReportConstants.DEFAULT_TIMEOUT.
    ''' </summary>
    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As System.TimeSpan)
        End Set
    End Property

    ''' <summary>
    ''' Always True, and to change it a subclass has to override the getter.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' Always False, and assignments are discarded.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

End Class
