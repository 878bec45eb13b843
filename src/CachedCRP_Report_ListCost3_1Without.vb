' Cacheable component for the CRP_Report_ListCost3_1Without report: Crystal's cache reads the
' constant properties, then asks CreateReport for a new report document.
Imports System
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.ComponentModel
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")>  _
Public Class CachedCRP_Report_ListCost3_1Without
	Inherits Component
	Implements ICachedReport
	''' <summary>
	''' The getter returns True unconditionally, and the empty setter ignores writes.
	''' </summary>
	Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
		Get
			Return True
		End Get
		Set
		End Set
	End Property
	''' <summary>
	''' The getter returns False unconditionally, so logon details are not shared.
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
			' The timeout always equals CachedReportConstants.DEFAULT_TIMEOUT.
			Return CachedReportConstants.DEFAULT_TIMEOUT
		End Get
		Set
		End Set
	End Property
	Public Overridable Function CreateReport() As ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
		Dim rpt As New CRP_Report_ListCost3_1Without
		' The report is created anew per call and takes this component's Site.
		rpt.Site = Me.Site
		Return rpt
	End Function
	Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
		' The request is ignored, and Nothing is returned as the key in every case.
		Dim key As String = Nothing
		Return key
	End Function
End Class
