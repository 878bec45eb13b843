' Hands a report to a caching host by implementing ICachedReport. The getters return constants, so
' the report is always cacheable, never shares database logon info and uses the shared default
' timeout. CreateReport makes a new report and gives it this component's site.
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.ComponentModel

<System.Drawing.ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedCRP_Report_Translate_AnbarTwo
  Inherits Component 
  Implements ICachedReport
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
    ' A new instance is made on each call, so reports returned by earlier calls are neither reused
    ' nor shared from here.
    Dim rpt As New CRP_Report_Translate_AnbarTwo

	  rpt.Site = Site
    Return rpt
  End Function

  Public Overridable Function GetCustomizedCacheKey(
    ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
    Dim key As String = Nothing
    Return key
  End Function

End Class
