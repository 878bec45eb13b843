' Supplies the CRP_Report_ListCost3_1BATCH report to Crystal's caching layer: fixed property
' answers decide the caching behaviour, and CreateReport produces each new document.
Imports System
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.ComponentModel
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")>  _
Public Class CachedCRP_Report_ListCost3_1BATCH
	Inherits Component
	Implements ICachedReport
	''' <summary>
	''' It always reports cacheable, and the setter is a no-op.
	''' </summary>
	Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
		Get
			Return True
		End Get
		Set
		End Set
	End Property
	''' <summary>
	''' It never shares database logon info, whatever is assigned.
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
			' The shared default timeout is returned on every read.
			Return CachedReportConstants.DEFAULT_TIMEOUT
		End Get
		Set
		End Set
	End Property
	Public Overridable Function CreateReport() As ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
		' Each call yields a distinct report instance, which is then given this component's Site
		' so both sit in one container.
		Dim rpt As New CRP_Report_ListCost3_1BATCH
		rpt.Site = Me.Site
		Return rpt
	End Function
	Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
		' No custom key is produced for any request.
		Dim key As String = Nothing
		Return key
	End Function
End Class
