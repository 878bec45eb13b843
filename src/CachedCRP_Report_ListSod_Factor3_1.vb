Imports System.ComponentModel
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
''' <summary>
''' This class takes a report document (CRP_Report_ListSod_Factor3_1) and turns it into a cached report.
''' </summary>
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class CachedCRP_Report_ListSod_Factor3_1
  Inherits System.ComponentModel.Component
  Implements ICachedReport
		
'default cache settings for turning caching: ON/OFF
#Region "Cache Settings"
	''' <summary>
	''' Setting IsCacheable, ShareDBLogonInfo or CacheTimeOut has no effect, because the setters are
	''' empty. These getters always give the same answer unless overridden.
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
		' Every call creates its own report object and hands it this component's Site.
		Dim rpt As New CRP_Report_ListSod_Factor3_1()
		rpt.Site = Site
		Return rpt
	End Function

  Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As [String] Implements ICachedReport.GetCustomizedCacheKey
    ' Nothing is returned for every request, meaning no customised cache key is supplied.
    Dim key As [String] = Nothing

    Return key
  End Function

End Class
