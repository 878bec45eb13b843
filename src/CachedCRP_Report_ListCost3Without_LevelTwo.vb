' Cache wrapper for the CRP_Report_ListCost3Without_LevelTwo report: the engine queries the
' constant properties and calls CreateReport whenever it needs a new instance.
Imports System
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.ComponentModel
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")>  _
Public Class CachedCRP_Report_ListCost3Without_LevelTwo
	Inherits Component
	Implements ICachedReport
	''' <summary>
	''' The value is fixed at True, and setting it has no effect.
	''' </summary>
	Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
		Get
			Return True
		End Get
		Set
		End Set
	End Property
	''' <summary>
	''' The value is fixed at False, so logon details stay separate, and the setter is empty.
	''' </summary>
	Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
		Get
			Return False
		End Get
		Set
		End Set
	End Property
	Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
		Get
			' The timeout is taken from CachedReportConstants.DEFAULT_TIMEOUT, and assigned values
			' are dropped.
			Return CachedReportConstants.DEFAULT_TIMEOUT
		End Get
		Set
		End Set
	End Property
	Public Overridable Function CreateReport() As ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
		' A separate report object is created on every call rather than reused.
		Dim rpt As New CRP_Report_ListCost3Without_LevelTwo
		' The report shares this component's Site.
		rpt.Site = Me.Site
		Return rpt
	End Function
	Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
		' The request is not examined, and the key is always Nothing.
		Dim key As String = Nothing
		Return key
	End Function
End Class
