' Wraps one Crystal report in a cacheable component: the caching engine reads the fixed settings
' below, then calls CreateReport to get a fresh CRP_Report_ListCost3WithoutTow document.
Imports System
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.ComponentModel
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")>  _
Public Class CachedCRP_Report_ListCost3WithoutTow
	Inherits Component
	Implements ICachedReport
	''' <summary>
	''' The setter discards its value, so reads always return True whatever is assigned.
	''' </summary>
	Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
		Get
			Return True
		End Get
		Set
		End Set
	End Property
	Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
		Get
			Return False
		End Get
		Set
		End Set
	End Property
	''' <summary>
	''' The timeout comes from the shared DEFAULT_TIMEOUT constant, and assignments are ignored.
	''' </summary>
	Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
		Get
			Return CachedReportConstants.DEFAULT_TIMEOUT
		End Get
		Set
		End Set
	End Property
	Public Overridable Function CreateReport() As ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
		Dim rpt As New CRP_Report_ListCost3WithoutTow
		' Each call builds a new report and places it in this component's Site.
		rpt.Site = Me.Site
		Return rpt
	End Function
	Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
		' Nothing is returned for every request, so no customized cache key is supplied.
		Dim key As String = Nothing
		Return key
	End Function
End Class
