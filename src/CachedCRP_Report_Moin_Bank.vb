Imports System.ComponentModel
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
''' <summary>
''' This class takes a report document (CRP_Report_Moin_Bank) and turns it into a cached report.
''' </summary>
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class CachedCRP_Report_Moin_Bank
  Inherits System.ComponentModel.Component
  Implements ICachedReport
		
'default cache settings for turning caching: ON/OFF
#Region "Cache Settings"
	''' <summary>
	''' Assignments to the properties in this region are ignored by their empty setters. The
	''' returned values are constant unless a subclass overrides them.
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
		' Each call yields a separate report carrying this component's Site.
		Dim rpt As New CRP_Report_Moin_Bank()
		rpt.Site = Site
		Return rpt
	End Function

  Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As [String] Implements ICachedReport.GetCustomizedCacheKey
    ' Returning Nothing supplies no customised cache key, whatever the request holds.
    Dim key As [String] = Nothing

    Return key
  End Function
End Class
