' Implements ICachedReport for the CRP_Report_ListCost3Without_LevelThree report: its properties
' return constant values, and CreateReport hands the cache engine a freshly built document.
Imports System
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.ComponentModel
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")>  _
Public Class CachedCRP_Report_ListCost3Without_LevelThree
	Inherits Component
	Implements ICachedReport
	''' <summary>
	''' The getter is hard-wired to True, and the setter ignores any value it receives.
	''' </summary>
	Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
		Get
			Return True
		End Get
		Set
		End Set
	End Property
	''' <summary>
	''' Logon information is not shared, and an assignment cannot change that.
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
			' The timeout is the common default, the same one the sibling cached report components
			' return.
			Return CachedReportConstants.DEFAULT_TIMEOUT
		End Get
		Set
		End Set
	End Property
	Public Overridable Function CreateReport() As ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
		Dim rpt As New CRP_Report_ListCost3Without_LevelThree
		' Copying Site puts the report in the same container as this component.
		rpt.Site = Me.Site
		Return rpt
	End Function
	Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
		' No key is built from the request, so Nothing is returned every time.
		Dim key As String = Nothing
		Return key
	End Function
End Class
