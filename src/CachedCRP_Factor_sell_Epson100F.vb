' Lets the Crystal Reports cache produce and reuse one report type through ICachedReport. The
' cache reads the constant policy properties, calls CreateReport for a fresh document on each
' request it cannot serve from cache, and uses GetCustomizedCacheKey for the key. No instance data
' is held.
Imports System.ComponentModel
Imports CrystalDecisions
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

<System.Drawing.ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedCRP_Factor_sell_Epson100F
    Inherits System.ComponentModel.Component

    Implements CrystalDecisions.ReportSource.ICachedReport

    ''' <summary>
    ''' The getter always returns True. Since the setter drops its value, callers cannot opt out of
    ''' caching.
    ''' </summary>
    Public Overridable Overloads Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    Public Overridable Overloads Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            ' The getter returns False, so database logon details are never shared between cached
            ' copies. The setter stores nothing.
            Return False
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    Public Overridable Overloads Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            ' Expiry follows CachedReportConstants.DEFAULT_TIMEOUT for every instance. Assigned
            ' values are not retained.
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As TimeSpan)
        End Set
    End Property

    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim rptDoc As CRP_Factor_sell_Epson100F = New CRP_Factor_sell_Epson100F
        ' The report inherits this component's Site, so it uses the same container as the
        ' component.
        rptDoc.Site = Me.Site
        Return rptDoc
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' No custom key is returned, so the cache uses its default key.
        Dim key As String = Nothing

        ' Default implementation (if you do not override) is to use
        ' the record selection and group selection formula as the key.
        ' Define your own key here to customize

        Return key
    End Function
End Class
