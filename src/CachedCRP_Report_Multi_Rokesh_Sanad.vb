Imports System.ComponentModel
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

''' <summary>
''' Builds CRP_Report_Multi_Rokesh_Sanad documents for the viewer; the cache settings are fixed by
''' the getters below.
''' </summary>
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class CachedCRP_Report_Multi_Rokesh_Sanad
    Inherits Component
    Implements ICachedReport
    
#Region " CachedCRP_Report_Multi_Rokesh_Sanad Constructor "

    Public Sub New()
    End Sub

#End Region

#Region " ICachedReport Methods "


    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String
        'The key used by this method will be used by subclasses
        'If you do not add anything to the base key, you should simply use the Base implementation.
        'The easiest thing to do is make sure that any subclasses call MyBase.GetCustomizedCacheKey and then modify that key.
        'This will ensure that we never get key collisions when we store the report.
        Return key
    End Function

    ''' <summary>
    ''' Each call returns a new document carrying this component's Site, so both share one
    ''' container.
    ''' </summary>
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim doc As New CRP_Report_Multi_Rokesh_Sanad
        doc.Site = Me.Site
        Return doc
    End Function

#Region " ICachedReport Properties - These determine cache behavior "


    ''' <summary>
    ''' The setter drops its value, so this stays True; override the property to change it.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' Stays False whatever is assigned, so each report keeps its own database logon.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' Always the shared default timeout; an assigned value is dropped.
    ''' </summary>
    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As TimeSpan)
        End Set
    End Property
#End Region
#End Region

End Class
