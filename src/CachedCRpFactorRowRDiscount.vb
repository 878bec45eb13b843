Imports CrystalDecisions.[Shared]
Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' This class supports report caching.  To enable report caching, set the IsCacheable property to true in Page_Load event of your asp.net page.
''' E.g.
'''      my_report.IsCacheable = true
'''      my_report.ReportSource = my_report.CreateReport()
''' </summary>
<System.Drawing.ToolboxBitmap(GetType(Global.CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedCRpFactorRowRDiscount
	Inherits System.ComponentModel.Component
	Implements CrystalDecisions.ReportSource.ICachedReport
	''' <summary>
	''' Return true in this function if the report is cacheable, otherwise return false.  By default, the report is cacheable.
	''' </summary>
	' Note: modify the code in the property get accessor to specify reports which are cacheable.
	Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
		Get
			' The setter ignores its value, so caching stays on unless a subclass overrides
			' this getter.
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
			' This always returns False, and the setter drops any assignment. Logon info is
			' never offered as shareable across sessions from here.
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
			' The value is always the library default. A TimeSpan assigned by a caller is
			' thrown away.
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
		Dim rpt As CRpFactorRowRDiscount = New CRpFactorRowRDiscount
		' A fresh report is created on every call and joins this component's Site. No instance
		' is reused between calls.
		rpt.Site = Me.Site
		Return rpt
	End Function

	''' <summary>
	''' This function returns a customized cache key based on the incoming request context. This function must be overridden if the report 
	''' is cached by parameter.
	''' </summary>
	Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
		' The result is Nothing whatever the request holds, and the request argument is
		' unused.
		Dim key As String = Nothing
		Return key
	End Function
End Class
