Imports System.ComponentModel
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
''' <summary>
''' This class takes a report document (CRP_Report_ListSod_Factor3) and turns it into a cached report.
''' </summary>
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class CachedCRP_Report_ListSod_Factor3
  Inherits System.ComponentModel.Component
  Implements ICachedReport
		
'default cache settings for turning caching: ON/OFF
#Region "Cache Settings"
	''' <summary>
	''' The setters below are empty and assignments are dropped, so caching stays on and logon stays
	''' unshared. A subclass must override the getter instead.
	''' </summary>
	Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
		Get
			Return True
		End Get
		Set
		End Set
	End Property

	Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
		Get
			Return False
		End Get
		Set
		End Set
	End Property
	'default cache settings for expire time
	Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
		Get
			Return CachedReportConstants.DEFAULT_TIMEOUT
		End Get
		Set
		End Set
	End Property
#End Region

	Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
		' Each call returns a fresh report instance that takes this component's Site.
		Dim rpt As New CRP_Report_ListSod_Factor3()
		rpt.Site = Site
		Return rpt
	End Function

  Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As [String] Implements ICachedReport.GetCustomizedCacheKey
    ' The key stays Nothing, so the request contributes no custom cache key.
    Dim key As [String] = Nothing

    Return key
  End Function

End Class
