' Supplies a report to a caching report host through ICachedReport. Its getters fix the cache
' settings: the report may be cached, does not share database logon info, and expires after the
' shared default timeout. CreateReport hands out a new report bound to this component's site.
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.ComponentModel

<System.Drawing.ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedCRP_Report_SUMKhales_Kala4
  Inherits Component 
  Implements ICachedReport
  ''' <summary>
  ''' This setting, like the two below, ignores assignment: the setter body is empty and the getter
  ''' returns a constant, so callers cannot turn caching off.
  ''' </summary>
  Public Overridable Property IsCacheable As Boolean Implements ICachedReport.IsCacheable
    Get
      Return True
    End Get
    Set
    End Set
  End Property

  Public Overridable Property ShareDBLogonInfo As Boolean Implements ICachedReport.ShareDBLogonInfo
    Get
      Return False
    End Get
    Set
    End Set
  End Property

  Public Overridable Property CacheTimeOut As TimeSpan Implements ICachedReport.CacheTimeOut
    Get
      Return CachedReportConstants.DEFAULT_TIMEOUT
    End Get
    Set
    End Set
  End Property

  Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
    Dim rpt As New CRP_Report_SUMKhales_Kala4

	  rpt.Site = Site
    Return rpt
  End Function

  Public Overridable Function GetCustomizedCacheKey(
    ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
    Dim key As String = Nothing
    Return key
  End Function

End Class
