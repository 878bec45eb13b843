Imports System.ComponentModel
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
''' <summary>
''' This class takes a report document (CRP_Report_Maly_Kalaee) and turns it into a cached report.
''' </summary>
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class CachedCRP_Report_Maly_Kalaee
  Inherits System.ComponentModel.Component
  Implements ICachedReport

		
'default cache settings for turning caching: ON/OFF
#Region "Cache Settings"
	''' <summary>
	''' These three setters keep nothing, so the values returned here are fixed. Override the getter
	''' in a subclass to change caching or logon sharing.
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
		' A new report is created on each call and given the Site of this component.
		Dim rpt As New CRP_Report_Maly_Kalaee()
		rpt.Site = Site
		Return rpt
	End Function

  Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As [String] Implements ICachedReport.GetCustomizedCacheKey
    ' The key is left as Nothing for every request, so no custom cache key is used.
    Dim key As [String] = Nothing

    Return key
  End Function
End Class
