' Supplies a caching report source to the Crystal Reports engine: the engine calls CreateReport
' for a fresh CRP_Factor_sell_Epson100P_test document and reads the fixed-value properties to
' decide how to cache it. The property setters discard their values, so these settings cannot be
' changed from outside without overriding them in a subclass.
Option Strict On
Option Explicit On

Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Imports System.ComponentModel

<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class CachedCRP_Factor_sell_Epson100P_test
    Inherits Component
    Implements ICachedReport


#Region " Constructors "

    Public Sub New()

    End Sub

#End Region

    ''' <summary>
    ''' The setter ignores assignments, so the getter always returns True; override the property to
    ''' make caching conditional.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal Value As Boolean)

        End Set
    End Property

    ''' <summary>
    ''' Returns False regardless of any assignment, so database logon details are not shared with
    ''' the cached report.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)

        End Set
    End Property

    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As TimeSpan)

        End Set
    End Property

    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim oRpt As New CRP_Factor_sell_Epson100P_test
        ' Passing on this component's Site gives the new report the same hosting container
        ' services.
        oRpt.Site = Me.Site
        Return oRpt
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing

        Return key
    End Function

End Class
