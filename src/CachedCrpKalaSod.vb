Imports CrystalDecisions.[Shared]
Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' This class supports report caching.  To enable report caching, set the IsCacheable property to true in Page_Load event of your asp.net page.
''' E.g.
'''      my_report.IsCacheable = true
'''      my_report.ReportSource = my_report.CreateReport()
''' </summary>
<System.Drawing.ToolboxBitmap(GetType(Global.CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedCrpKalaSod
	Inherits System.ComponentModel.Component
	Implements CrystalDecisions.ReportSource.ICachedReport
	''' <summary>
	''' Return true in this function if the report is cacheable, otherwise return false.  By default, the report is cacheable.
	''' </summary>
	' Note: modify the code in the property get accessor to specify reports which are cacheable.
	Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
		Get
			' Assigning this property does nothing because the setter discards the value. Only
			' an override of the getter can make the report uncacheable.
			Return true
		End Get
		Set
			'Do nothing
		End Set
	End Property

	''' <summary>
	''' Return true in the function if the report results can be shared between sessions. By default, the report results are not sharable between sessions
	''' </summary>
	Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
		Get
			' This is fixed at False with a no-op setter, so session sharing of logon info is
			' never enabled here.
			Return False
		End Get
		Set
			'Do nothing
		End Set
	End Property

	''' <summary>
	''' Sets the timeout value for both client and server side cache expiration
	''' </summary>
	Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
		Get
			' This always returns the library default timeout. Writes are silently discarded.
			Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
		End Get
		Set
			'Do nothing
		End Set
	End Property

	''' <summary>
	''' This function is used by the cache server to create the report and set initial report properties.
	''' </summary>
	Public Overridable Function CreateReport() As ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
		Dim rpt As CrpKalaSod = New CrpKalaSod
		' Every call returns a newly built report that takes this component's Site. No earlier
		' instance is handed out again.
		rpt.Site = Me.Site
		Return rpt
	End Function

	''' <summary>
	''' This function returns a customized cache key based on the incoming request context. This function must be overridden if the report 
	''' is cached by parameter.
	''' </summary>
	Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
		' This yields Nothing for any request, and the argument is never inspected.
		Dim key As String = Nothing
		Return key
	End Function
End Class
