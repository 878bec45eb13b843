Imports System.ComponentModel
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
''' <summary>
''' This class takes a report document (CRP_Report_ListSod_Factor2) and turns it into a cached report.
''' </summary>
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class CachedCRP_Report_ListSod_Factor2
  Inherits System.ComponentModel.Component
  Implements ICachedReport
		
'default cache settings for turning caching: ON/OFF
#Region "Cache Settings"
	''' <summary>
	''' All three setters in this region store nothing, so these getters always return the fixed
	''' values. To change one, override its getter.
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
		Dim rpt As New CRP_Report_ListSod_Factor2()
		' A new report is built on every call and placed in this component's Site.
		rpt.Site = Site
		Return rpt
	End Function

  Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As [String] Implements ICachedReport.GetCustomizedCacheKey
    ' Returning Nothing means no custom cache key is given for any request.
    Dim key As [String] = Nothing

    Return key
  End Function

End Class
