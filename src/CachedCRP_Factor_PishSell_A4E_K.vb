' Exposes one report type to the report engine's cache: CreateReport builds a fresh report on each
' call, and the properties below set whether it is cached, whether logon details are shared and
' how long it lives.
Imports System.Drawing.Printing
<System.Drawing.ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
    Public Class CachedCRP_Factor_PishSell_A4E_K
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport

    ''' <summary>
    ''' Each call yields a separate report instance that inherits this component's Site, so
    ''' container services reach the report.
    ''' </summary>
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim rptDoc As CRP_Factor_PishSell_A4E_K

        rptDoc = New CRP_Factor_PishSell_A4E_K
        rptDoc.Site = Me.Site

        Return rptDoc
    End Function

    ''' <summary>
    ''' No custom key is built: Nothing comes back whatever the request holds.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String
        key = Nothing


        Return key
    End Function

    Public Overridable Property IsCacheable As Boolean = True Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
    Public Overridable Property ShareDBLogonInfo As Boolean = False Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
    Public Overridable Property CacheTimeOut As TimeSpan = CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut

End Class
