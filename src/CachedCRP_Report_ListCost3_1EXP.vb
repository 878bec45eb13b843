' Registers the CRP_Report_ListCost3_1EXP report with Crystal's cache through ICachedReport,
' returning constant settings and a new document from CreateReport.
Imports System
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.ComponentModel
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")>  _
Public Class CachedCRP_Report_ListCost3_1EXP
	Inherits Component
	Implements ICachedReport
	''' <summary>
	''' Reads give True every time, because the setter stores nothing.
	''' </summary>
	Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
		Get
			Return True
		End Get
		Set
		End Set
	End Property
	''' <summary>
	''' Reads give False, so logon information is not shared, and setting it does nothing.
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
			' The timeout uses the project-wide DEFAULT_TIMEOUT, and assignments are ignored.
			Return CachedReportConstants.DEFAULT_TIMEOUT
		End Get
		Set
		End Set
	End Property
	Public Overridable Function CreateReport() As ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
		Dim rpt As New CRP_Report_ListCost3_1EXP
		' The fresh report is attached to the same Site as this component.
		rpt.Site = Me.Site
		Return rpt
	End Function
	Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
		' Nothing is returned for every request, so this wrapper supplies no customized key.
		Dim key As String = Nothing
		Return key
	End Function
End Class
