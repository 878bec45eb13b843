Imports System.ComponentModel
Imports CrystalDecisions
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

''' <summary>
''' The toolbox icon comes from the report.bmp resource beside ExportOptions and only affects the
''' designer.
''' </summary>
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class CachedCRP_Factor_sell_A4EA3GKB
    Inherits Component
    Implements ICachedReport

#Region "Constructor"

    ''' <summary>
    ''' Default constructor
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

#End Region

#Region "Properties"

    ''' <summary>
    ''' Indicates if this report should be cached on the server. Default value is true.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            ' Always True, and the setter discards its value, so only a derived class that
            ' overrides this property can turn caching off.
            Return True
        End Get
        Set(ByVal value As Boolean)
            ' do nothing
        End Set
    End Property

    ''' <summary>
    ''' Indicates if the database logon info is shared. Default value is false.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            ' Always False; assignments are ignored in the same way.
            Return False
        End Get
        Set(ByVal value As Boolean)
            ' do nothing
        End Set
    End Property

    ''' <summary>
    ''' Specifies the length of time that the report should stay in the cache.
    ''' </summary>
    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            ' The setter ignores assignments, so a different timeout needs an override of this
            ' getter.
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As TimeSpan)
            ' do nothing
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Create the ReportDocument
    ''' </summary>
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        ' A new document is built on every call, and this wrapper keeps no reference to it.
        Dim doc As New CRP_Factor_sell_A4EA3GKB()

        ' set the site on the report document so that it can 
        ' log errors.
        doc.Site = Site
        Return doc
    End Function

    ''' <summary>
    ''' The request argument is never read, and the result is always Nothing.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing

        ' The following is the initial default formula and can be modified
        ' Generally key should contain only the settings that differentiates
        ' One report/user/preferences from another 

        ' For example: If the report rendered depends on a database logon
        ' it is important that the key contains the userID to ensure that 
        ' The report is not shared between users. If you are not using integrated
        ' security or your report has no dependency on the database user name do not add the
        ' userid to the cache.

        Return key
    End Function

End Class
