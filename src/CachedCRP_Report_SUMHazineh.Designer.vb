<Global.System.Drawing.ToolboxBitmap(GetType(Global.CrystalDecisions.[Shared].ExportOptions), "report.bmp")> _
Public Class CachedCRP_Report_SUMHazineh
  Inherits System.ComponentModel.Component
  Implements CrystalDecisions.ReportSource.ICachedReport

#Region "ICachedReport Members"

  Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
    Get
      Return True    'Change to False if you do not wish this report to be cached
    End Get
    Set(ByVal Value As Boolean)
    End Set
  End Property

  Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
    Get
      Return False    '/ Change to True if you wish to use the same database log on info 
    End Get               '/ as that used in the main report
    Set(ByVal Value As Boolean)
    End Set
  End Property

  Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
    Get
      Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
    End Get
    Set(ByVal Value As TimeSpan)
    End Set
  End Property

  Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
    Dim rptDoc As CRP_Report_SUMHazineh
    rptDoc = New CRP_Report_SUMHazineh
    rptDoc.Site = Me.Site
    Return rptDoc
  End Function

  Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.[Shared].RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
    'The default cache key would be generated if you return nothing here
    'Compose and return a custom cache key from the 'request' if needed. 
    'Formating options can be chosen by the 'request.FormatOptions' property
    Dim Key As String
    Key = Nothing
    Return Key
  End Function

#End Region

End Class
