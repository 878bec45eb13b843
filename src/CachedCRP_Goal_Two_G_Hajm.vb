' Wraps the CRP_Goal_Two_G_Hajm report as a cacheable Crystal Reports component. A report source
' calls CreateReport for a fresh instance and reads fixed caching settings from the properties,
' whose setters discard any assigned value.
Imports CrystalDecisions.ReportSource
Imports System.ComponentModel
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.[Shared]

<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class CachedCRP_Goal_Two_G_Hajm
    Inherits Component
    Implements ICachedReport

#Region " Infrastructure "

    ''' <summary>
    ''' Always True; assignments are ignored, so only an override can change it.
    ''' </summary>
    Public Overloads Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    Public Overloads Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' Uses the shared default from CachedReportConstants, not a per-report timeout.
    ''' </summary>
    Public Overloads Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As TimeSpan)
        End Set
    End Property

    ''' <summary>
    ''' Each call builds a new report and hands it this component's Site, placing it in the same
    ''' container.
    ''' </summary>
    Public Overloads Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        Dim report As CRP_Goal_Two_G_Hajm = New CRP_Goal_Two_G_Hajm()
        report.Site = Site
        Return report
    End Function

    ''' <summary>
    ''' The request is never read; every call yields Nothing.
    ''' </summary>
    Public Overloads Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing
        Return key
    End Function

#End Region

End Class
