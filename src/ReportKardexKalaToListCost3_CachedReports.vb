Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.ComponentModel

''' <summary>
''' Makes the CRP_Report_Kardex_Kala_Batch report available as a component that the Crystal Reports
''' caching layer can ask for report documents. The attribute takes the toolbox icon "report.bmp"
''' from the assembly that defines ExportOptions, so every wrapper in this file shows the same icon
''' in the designer.
''' </summary>
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class CachedCRP_Report_Kardex_Kala_Batch
	Inherits Component
	Implements ICachedReport

#Region " Component Designer generated code "

	''' <summary>
	''' Does nothing. All settings come from the field initializers below, so a new instance starts
	''' cacheable, with its own logon info and the shared default timeout.
	''' </summary>
	Public Sub New()

	End Sub

#End Region

	''' <summary>
	''' Starts as True, so documents from this wrapper can be cached until a caller or a subclass
	''' sets IsCacheable to False.
	''' </summary>
	Private IsCacheableValue As Boolean = True
	Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
		Get
			Return Me.IsCacheableValue
		End Get
		Set(ByVal value As Boolean)
			Me.IsCacheableValue = value
		End Set
	End Property

	''' <summary>
	''' Starts as False, so cached documents do not share database logon information unless a caller
	''' turns this on.
	''' </summary>
	Private ShareDBLogonInfoValue As Boolean = False
	Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
		Get
			Return Me.ShareDBLogonInfoValue
		End Get
		Set(ByVal value As Boolean)
			Me.ShareDBLogonInfoValue = value
		End Set
	End Property

	''' <summary>
	''' Set from the shared DEFAULT_TIMEOUT constant. Changing that constant changes the starting
	''' timeout of every wrapper in this file at once, while setting the property affects only this
	''' instance.
	''' </summary>
	Private CacheTimeOutValue As TimeSpan = CachedReportConstants.DEFAULT_TIMEOUT
	Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
		Get
			Return Me.CacheTimeOutValue
		End Get
		Set(ByVal value As TimeSpan)
			Me.CacheTimeOutValue = value
		End Set
	End Property

	''' <summary>
	''' Builds a new report object on each call and keeps no reference to it, so this class holds no
	''' cached copy itself.
	''' </summary>
	Public Overridable Function CreateReport() As ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
		Dim rpt As New CRP_Report_Kardex_Kala_Batch

		' Gives the report the same component site as the wrapper, so both reach the same
		' container services. If the wrapper is not sited, this copies Nothing.
		rpt.Site = Me.Site

		Return rpt

	End Function

	''' <summary>
	''' Ignores the request and returns Nothing every time, so this method adds no request-specific
	''' data to the cache key. A subclass can override it to key cached copies by request data.
	''' </summary>
	Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
		Dim key As String = Nothing
		Return key
	End Function

End Class

''' <summary>
''' Follows the same pattern as the Batch wrapper above, with the same defaults, but its documents
''' are CRP_Report_Kardex_Kala_WithoutFe reports.
''' </summary>
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class CachedCRP_Report_Kardex_Kala_WithoutFe
	Inherits Component
	Implements ICachedReport

#Region " Component Designer generated code "

	Public Sub New()

	End Sub

#End Region

	Private IsCacheableValue As Boolean = True
	Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
		Get
			Return Me.IsCacheableValue
		End Get
		Set(ByVal value As Boolean)
			Me.IsCacheableValue = value
		End Set
	End Property

	Private ShareDBLogonInfoValue As Boolean = False
	Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
		Get
			Return Me.ShareDBLogonInfoValue
		End Get
		Set(ByVal value As Boolean)
			Me.ShareDBLogonInfoValue = value
		End Set
	End Property

	''' <summary>
	''' The default timeout is shared with the other wrappers, so cached copies of this report
	''' expire on the same schedule unless this instance changes the timeout.
	''' </summary>
	Private CacheTimeOutValue As TimeSpan = CachedReportConstants.DEFAULT_TIMEOUT
	Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
		Get
			Return Me.CacheTimeOutValue
		End Get
		Set(ByVal value As TimeSpan)
			Me.CacheTimeOutValue = value
		End Set
	End Property

	''' <summary>
	''' Returns a new CRP_Report_Kardex_Kala_WithoutFe on each call. Overriding this is the way to
	''' hand back a differently prepared document while keeping the caching settings.
	''' </summary>
	Public Overridable Function CreateReport() As ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
		Dim rpt As New CRP_Report_Kardex_Kala_WithoutFe

		rpt.Site = Me.Site

		Return rpt

	End Function

	''' <summary>
	''' The request argument is unused, and every request gets Nothing from this method.
	''' </summary>
	Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
		Dim key As String = Nothing
		Return key
	End Function

End Class

''' <summary>
''' Cache wrapper for CRP_Report_Khales_Kala. It is cacheable by default, does not share logon info,
''' and uses the shared default timeout.
''' </summary>
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class CachedCRP_Report_Khales_Kala
	Inherits Component
	Implements ICachedReport

#Region " Component Designer generated code "

	Public Sub New()

	End Sub

#End Region

	Private IsCacheableValue As Boolean = True
	Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
		Get
			Return Me.IsCacheableValue
		End Get
		Set(ByVal value As Boolean)
			Me.IsCacheableValue = value
		End Set
	End Property

	Private ShareDBLogonInfoValue As Boolean = False
	Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
		Get
			Return Me.ShareDBLogonInfoValue
		End Get
		Set(ByVal value As Boolean)
			Me.ShareDBLogonInfoValue = value
		End Set
	End Property

	Private CacheTimeOutValue As TimeSpan = CachedReportConstants.DEFAULT_TIMEOUT
	Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
		Get
			Return Me.CacheTimeOutValue
		End Get
		Set(ByVal value As TimeSpan)
			Me.CacheTimeOutValue = value
		End Set
	End Property

	''' <summary>
	''' Copies the site into the new document before returning it, as the other wrappers do, so the
	''' report sees the same container as this component.
	''' </summary>
	Public Overridable Function CreateReport() As ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
		Dim rpt As New CRP_Report_Khales_Kala

		rpt.Site = Me.Site

		Return rpt

	End Function

	''' <summary>
	''' Always returns Nothing, so nothing about the request adds to the key from here.
	''' </summary>
	Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
		Dim key As String = Nothing
		Return key
	End Function

End Class

''' <summary>
''' Cache wrapper for CRP_Report_ListCost3BATCH. Its properties are Overridable, so a subclass can
''' change the caching defaults without touching the backing fields.
''' </summary>
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class CachedCRP_Report_ListCost3BATCH
	Inherits Component
	Implements ICachedReport

#Region " Component Designer generated code "

	Public Sub New()

	End Sub

#End Region

	''' <summary>
	''' Because this starts True, the batch cost list is cached unless this is switched off. Set it
	''' to False when each view must be built from scratch.
	''' </summary>
	Private IsCacheableValue As Boolean = True
	Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
		Get
			Return Me.IsCacheableValue
		End Get
		Set(ByVal value As Boolean)
			Me.IsCacheableValue = value
		End Set
	End Property

	Private ShareDBLogonInfoValue As Boolean = False
	Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
		Get
			Return Me.ShareDBLogonInfoValue
		End Get
		Set(ByVal value As Boolean)
			Me.ShareDBLogonInfoValue = value
		End Set
	End Property

	Private CacheTimeOutValue As TimeSpan = CachedReportConstants.DEFAULT_TIMEOUT
	Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
		Get
			Return Me.CacheTimeOutValue
		End Get
		Set(ByVal value As TimeSpan)
			Me.CacheTimeOutValue = value
		End Set
	End Property

	''' <summary>
	''' A fresh CRP_Report_ListCost3BATCH is created on every call. The site copy links it to the
	''' wrapper's container.
	''' </summary>
	Public Overridable Function CreateReport() As ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
		Dim rpt As New CRP_Report_ListCost3BATCH

		rpt.Site = Me.Site

		Return rpt

	End Function

	Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
		Dim key As String = Nothing
		Return key
	End Function

End Class

''' <summary>
''' Cache wrapper for CRP_Report_ListCost3EXP, built on the same defaults and site handling as the
''' classes above.
''' </summary>
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class CachedCRP_Report_ListCost3EXP
	Inherits Component
	Implements ICachedReport

#Region " Component Designer generated code "

	Public Sub New()

	End Sub

#End Region

	Private IsCacheableValue As Boolean = True
	Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
		Get
			Return Me.IsCacheableValue
		End Get
		Set(ByVal value As Boolean)
			Me.IsCacheableValue = value
		End Set
	End Property

	Private ShareDBLogonInfoValue As Boolean = False
	Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
		Get
			Return Me.ShareDBLogonInfoValue
		End Get
		Set(ByVal value As Boolean)
			Me.ShareDBLogonInfoValue = value
		End Set
	End Property

	''' <summary>
	''' Starts at the shared default timeout. Only a setter call on this instance moves it away from
	''' the value the other wrappers use.
	''' </summary>
	Private CacheTimeOutValue As TimeSpan = CachedReportConstants.DEFAULT_TIMEOUT
	Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
		Get
			Return Me.CacheTimeOutValue
		End Get
		Set(ByVal value As TimeSpan)
			Me.CacheTimeOutValue = value
		End Set
	End Property

	''' <summary>
	''' Returns a new CRP_Report_ListCost3EXP each time, sited like this component.
	''' </summary>
	Public Overridable Function CreateReport() As ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
		Dim rpt As New CRP_Report_ListCost3EXP

		rpt.Site = Me.Site

		Return rpt

	End Function

	''' <summary>
	''' Returns Nothing for every request, like the other wrappers.
	''' </summary>
	Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
		Dim key As String = Nothing
		Return key
	End Function

End Class

''' <summary>
''' Cache wrapper for CRP_Report_ListCost3Without. Only the report type created in CreateReport
''' differs from the neighbouring classes.
''' </summary>
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class CachedCRP_Report_ListCost3Without
	Inherits Component
	Implements ICachedReport

#Region " Component Designer generated code "

	Public Sub New()

	End Sub

#End Region

	Private IsCacheableValue As Boolean = True
	Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
		Get
			Return Me.IsCacheableValue
		End Get
		Set(ByVal value As Boolean)
			Me.IsCacheableValue = value
		End Set
	End Property

	''' <summary>
	''' Stays False unless set, so logon details are not shared between cached copies of this report
	''' by default.
	''' </summary>
	Private ShareDBLogonInfoValue As Boolean = False
	Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
		Get
			Return Me.ShareDBLogonInfoValue
		End Get
		Set(ByVal value As Boolean)
			Me.ShareDBLogonInfoValue = value
		End Set
	End Property

	Private CacheTimeOutValue As TimeSpan = CachedReportConstants.DEFAULT_TIMEOUT
	Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
		Get
			Return Me.CacheTimeOutValue
		End Get
		Set(ByVal value As TimeSpan)
			Me.CacheTimeOutValue = value
		End Set
	End Property

	''' <summary>
	''' A new CRP_Report_ListCost3Without is created and given this component's site on each call.
	''' </summary>
	Public Overridable Function CreateReport() As ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
		Dim rpt As New CRP_Report_ListCost3Without

		rpt.Site = Me.Site

		Return rpt

	End Function

	Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
		Dim key As String = Nothing
		Return key
	End Function

End Class

''' <summary>
''' Cache wrapper for CRP_Report_ListCost3WithoutBATCH, with the same cacheable, separate-logon and
''' default-timeout starting state.
''' </summary>
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class CachedCRP_Report_ListCost3WithoutBATCH
	Inherits Component
	Implements ICachedReport

#Region " Component Designer generated code "

	Public Sub New()

	End Sub

#End Region

	Private IsCacheableValue As Boolean = True
	Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
		Get
			Return Me.IsCacheableValue
		End Get
		Set(ByVal value As Boolean)
			Me.IsCacheableValue = value
		End Set
	End Property

	Private ShareDBLogonInfoValue As Boolean = False
	Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
		Get
			Return Me.ShareDBLogonInfoValue
		End Get
		Set(ByVal value As Boolean)
			Me.ShareDBLogonInfoValue = value
		End Set
	End Property

	Private CacheTimeOutValue As TimeSpan = CachedReportConstants.DEFAULT_TIMEOUT
	Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
		Get
			Return Me.CacheTimeOutValue
		End Get
		Set(ByVal value As TimeSpan)
			Me.CacheTimeOutValue = value
		End Set
	End Property

	''' <summary>
	''' Each call yields a separate CRP_Report_ListCost3WithoutBATCH document that carries this
	''' wrapper's site.
	''' </summary>
	Public Overridable Function CreateReport() As ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
		Dim rpt As New CRP_Report_ListCost3WithoutBATCH

		rpt.Site = Me.Site

		Return rpt

	End Function

	''' <summary>
	''' The request is not read. Nothing is the only value this method returns.
	''' </summary>
	Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
		Dim key As String = Nothing
		Return key
	End Function

End Class

''' <summary>
''' Cache wrapper for CRP_Report_ListCost3WithoutEXP, the last of the eight wrappers in this file
''' that share one layout.
''' </summary>
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class CachedCRP_Report_ListCost3WithoutEXP
	Inherits Component
	Implements ICachedReport

#Region " Component Designer generated code "

	Public Sub New()

	End Sub

#End Region

	''' <summary>
	''' Starts True like the others. Setting False here affects only this wrapper's report.
	''' </summary>
	Private IsCacheableValue As Boolean = True
	Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
		Get
			Return Me.IsCacheableValue
		End Get
		Set(ByVal value As Boolean)
			Me.IsCacheableValue = value
		End Set
	End Property

	Private ShareDBLogonInfoValue As Boolean = False
	Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
		Get
			Return Me.ShareDBLogonInfoValue
		End Get
		Set(ByVal value As Boolean)
			Me.ShareDBLogonInfoValue = value
		End Set
	End Property

	Private CacheTimeOutValue As TimeSpan = CachedReportConstants.DEFAULT_TIMEOUT
	Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
		Get
			Return Me.CacheTimeOutValue
		End Get
		Set(ByVal value As TimeSpan)
			Me.CacheTimeOutValue = value
		End Set
	End Property

	''' <summary>
	''' Creates a new CRP_Report_ListCost3WithoutEXP on each call and passes it this component's
	''' site, which may be Nothing if the wrapper is not sited.
	''' </summary>
	Public Overridable Function CreateReport() As ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
		Dim rpt As New CRP_Report_ListCost3WithoutEXP

		rpt.Site = Me.Site

		Return rpt

	End Function

	''' <summary>
	''' Returns Nothing whatever the request holds, so overriding this method is the way to add
	''' custom data to the cache key.
	''' </summary>
	Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
		Dim key As String = Nothing
		Return key
	End Function

End Class
