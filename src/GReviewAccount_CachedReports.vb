Option Strict Off
Option Explicit On

Imports System.ComponentModel

''' <summary>
''' Wraps CRP_FormulSakht in the ICachedReport contract, so a Crystal report source can ask this
''' component for fresh report instances and for its caching settings. Every property below returns
''' a fixed value and ignores assignment. The toolbox attribute takes the report.bmp icon from the
''' assembly that holds ExportOptions.
''' </summary>
<System.Drawing.ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedCRP_FormulSakht
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport


    ''' <summary>
    ''' Builds a new CRP_FormulSakht on every call instead of keeping one, so any reuse of instances
    ''' is left to whatever caches the results of this method.
    ''' </summary>
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim report As CrystalDecisions.CrystalReports.Engine.ReportDocument
        report = New CRP_FormulSakht
        ' Copying Site puts the new report in the same container as this component; if this
        ' component was never sited, Site is Nothing and the report receives Nothing as well.
        report.Site = Me.Site
        Return report
    End Function

    ''' <summary>
    ''' The request argument is never read, so the result is identical for every request context
    ''' passed in.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String
        ' The following is the same as the default key.
        ' Write your own implementation if you don't want to use the request 
        ' context printer, application domain, application path and locale
        key = Nothing
        Return key
    End Function

    ''' <summary>
    ''' The getter always returns True and the setter body is empty, so assigning False has no
    ''' effect and caching cannot be switched off through this property.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' Fixed at False with an empty setter, so this component never declares that database logon
    ''' information is shared between cached copies of the report.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return false
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' Returns the library's default timeout constant; assigned values are dropped, so a different
    ''' timeout needs a change in this getter.
    ''' </summary>
    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut

        Get

            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT

        End Get

        Set(ByVal value As TimeSpan)
        End Set
    End Property

End Class

''' <summary>
''' Same ICachedReport wrapper pattern as the class above, but it creates CRP_Gardesh_Kala; all
''' settings are fixed and setters are no-ops.
''' </summary>
<System.Drawing.ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedCRP_Gardesh_Kala
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport


    ''' <summary>
    ''' A new CRP_Gardesh_Kala is constructed on each call, so callers never share an instance
    ''' through this method.
    ''' </summary>
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim report As CrystalDecisions.CrystalReports.Engine.ReportDocument
        report = New CRP_Gardesh_Kala
        ' Passes this component's Site on, which is Nothing when the component is not hosted in a
        ' container.
        report.Site = Me.Site
        Return report
    End Function

    ''' <summary>
    ''' Ignores request entirely, so every context yields the same key result.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String
        ' The following is the same as the default key.
        ' Write your own implementation if you don't want to use the request 
        ' context printer, application domain, application path and locale
        key = Nothing
        Return key
    End Function

    ''' <summary>
    ''' Always True; the empty setter means the value reported to the cache cannot be changed at run
    ''' time.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' Always False, whatever is assigned.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return false
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' Always the library default timeout; the setter discards its argument.
    ''' </summary>
    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut

        Get

            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT

        End Get

        Set(ByVal value As TimeSpan)
        End Set
    End Property

End Class

''' <summary>
''' Strongly typed handle on a report layout embedded in the assembly. The base ReportClass finds
''' the layout through the resource-name properties, and the read-only accessors below reach
''' sections and parameter fields by fixed position. Those positions only hold while the embedded
''' layout keeps the same section and parameter order.
''' </summary>
Public Class CRP_GNewReviewAccounting
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    ''' <summary>
    ''' Short file name of the embedded layout; the setter is empty, so the name cannot be
    ''' redirected at run time.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "CRP_GNewReviewAccounting.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Fixed at True with an empty setter, so the base class always sees this value.
    ''' </summary>
    Public Overrides Property NewGenerator() As Boolean
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Name used to look up the embedded layout, including the CYVOVO prefix; it must match the
    ''' resource name in the assembly exactly or the layout cannot be found.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "CYVOVO.CRP_GNewReviewAccounting.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property


    ''' <summary>
    ''' Section accessors are numbered from one while the Sections collection is zero-based, so
    ''' Section1 reads index 0. Browsable(False) keeps these out of the property grid, and Hidden
    ''' stops the designer from writing them into generated code.
    ''' </summary>
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 0 is the first section of the layout; a layout with no sections makes this
            ' lookup fail.
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Section2 maps to index 1, following the same offset of one.
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Worked example of the offset: Section3 is Sections(2).
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Section4 reads index 3.
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Section5 reads index 4, the highest section index used here, so the layout must have
            ' at least five sections for every accessor to work.
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

    ''' <summary>
    ''' Parameter accessors read ParameterFields by position, not by name, so reordering parameters
    ''' in the layout silently binds each property to a different field. Index 0 is the first
    ''' parameter.
    ''' </summary>
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_typeSanad1() As CrystalDecisions.Shared.IParameterField
        Get
            ' Position 0 of the parameter collection.
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_azDate() As CrystalDecisions.Shared.IParameterField
        Get
            ' Position 1; Parameter_azDate and Parameter_taDate sit next to each other at 1 and 2.
            Return Me.DataDefinition.ParameterFields(1)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_taDate() As CrystalDecisions.Shared.IParameterField
        Get
            ' Position 2 of the parameter collection.
            Return Me.DataDefinition.ParameterFields(2)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_azIdSanad() As CrystalDecisions.Shared.IParameterField
        Get
            ' Position 3; azIdSanad and taIdSanad occupy 3 and 4 in that order.
            Return Me.DataDefinition.ParameterFields(3)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_taIdSanad() As CrystalDecisions.Shared.IParameterField
        Get
            ' Position 4 of the parameter collection.
            Return Me.DataDefinition.ParameterFields(4)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_azSubHeading() As CrystalDecisions.Shared.IParameterField
        Get
            ' Position 5; the SubHeading pair takes 5 and 6.
            Return Me.DataDefinition.ParameterFields(5)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_taSubHeading() As CrystalDecisions.Shared.IParameterField
        Get
            ' Position 6 of the parameter collection.
            Return Me.DataDefinition.ParameterFields(6)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_nam1() As CrystalDecisions.Shared.IParameterField
        Get
            ' Position 7; nam1 and nam2 take 7 and 8.
            Return Me.DataDefinition.ParameterFields(7)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_nam2() As CrystalDecisions.Shared.IParameterField
        Get
            ' Position 8, the last index that this class shares with CRP_GReViewAccount below.
            Return Me.DataDefinition.ParameterFields(8)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Name() As CrystalDecisions.Shared.IParameterField
        Get
            ' Position 9 exists only in this report class; CRP_GReViewAccount stops at position 8.
            Return Me.DataDefinition.ParameterFields(9)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_LblGardesh() As CrystalDecisions.Shared.IParameterField
        Get
            ' Position 10 is the highest index read here, so the layout needs at least eleven
            ' parameters or this getter throws.
            Return Me.DataDefinition.ParameterFields(10)
        End Get
    End Property


End Class

''' <summary>
''' ICachedReport wrapper that hands out CRP_GNewReviewAccounting instances with fixed caching
''' settings, like the other cached wrappers in this file.
''' </summary>
<System.Drawing.ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedCRP_GNewReviewAccounting
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport


    ''' <summary>
    ''' Each call builds a separate CRP_GNewReviewAccounting, so its parameter fields are not shared
    ''' between callers through this method.
    ''' </summary>
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim report As CrystalDecisions.CrystalReports.Engine.ReportDocument
        report = New CRP_GNewReviewAccounting
        ' The report takes this component's Site, or Nothing when unsited.
        report.Site = Me.Site
        Return report
    End Function

    ''' <summary>
    ''' request is unused; the same result comes back for every context.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String
        ' The following is the same as the default key.
        ' Write your own implementation if you don't want to use the request 
        ' context printer, application domain, application path and locale
        key = Nothing
        Return key
    End Function

    ''' <summary>
    ''' Always True; the setter ignores its value.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' Always False; the setter ignores its value.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return false
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' Always the library default timeout; the setter ignores its value.
    ''' </summary>
    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut

        Get

            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT

        End Get

        Set(ByVal value As TimeSpan)
        End Set
    End Property

End Class

''' <summary>
''' Typed handle on a second embedded layout with the same five-section accessor pattern as
''' CRP_GNewReviewAccounting. It exposes nine parameter accessors at positions 0 to 8, with the same
''' names and order as the first nine in that class.
''' </summary>
Public Class CRP_GReViewAccount
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    ''' <summary>
    ''' Short resource name of this layout; the setter is a no-op.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "CRP_GReViewAccount.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Fixed at True; assignments are ignored.
    ''' </summary>
    Public Overrides Property NewGenerator() As Boolean
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Full embedded-resource name that must match the layout's name in the assembly, CYVOVO prefix
    ''' included.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "CYVOVO.CRP_GReViewAccount.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property


    ''' <summary>
    ''' As in the other report class, SectionN reads Sections(N - 1), and the attributes hide these
    ''' from the designer and its generated code.
    ''' </summary>
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Section2 reads Sections(1).
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Section3 reads Sections(2).
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Section4 reads Sections(3).
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Section5 reads Sections(4), so the layout needs at least five sections.
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

    ''' <summary>
    ''' Parameters are bound by position, so the layout's parameter order has to stay the same as
    ''' these indexes.
    ''' </summary>
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_typeSanad1() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_azDate() As CrystalDecisions.Shared.IParameterField
        Get
            ' Position 1 of the parameter collection.
            Return Me.DataDefinition.ParameterFields(1)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_taDate() As CrystalDecisions.Shared.IParameterField
        Get
            ' Position 2 of the parameter collection.
            Return Me.DataDefinition.ParameterFields(2)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_azIdSanad() As CrystalDecisions.Shared.IParameterField
        Get
            ' Position 3 of the parameter collection.
            Return Me.DataDefinition.ParameterFields(3)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_taIdSanad() As CrystalDecisions.Shared.IParameterField
        Get
            ' Position 4 of the parameter collection.
            Return Me.DataDefinition.ParameterFields(4)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_azSubHeading() As CrystalDecisions.Shared.IParameterField
        Get
            ' Position 5 of the parameter collection.
            Return Me.DataDefinition.ParameterFields(5)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_taSubHeading() As CrystalDecisions.Shared.IParameterField
        Get
            ' Position 6 of the parameter collection.
            Return Me.DataDefinition.ParameterFields(6)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_nam1() As CrystalDecisions.Shared.IParameterField
        Get
            ' Position 7 of the parameter collection.
            Return Me.DataDefinition.ParameterFields(7)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_nam2() As CrystalDecisions.Shared.IParameterField
        Get
            ' Position 8 is the last accessor here, so this layout must define at least nine
            ' parameters.
            Return Me.DataDefinition.ParameterFields(8)
        End Get
    End Property

End Class

''' <summary>
''' Cached wrapper that produces CRP_GReViewAccount instances with the same fixed caching answers as
''' its siblings.
''' </summary>
<System.Drawing.ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedCRP_GReViewAccount
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport


    ''' <summary>
    ''' A fresh CRP_GReViewAccount is built per call.
    ''' </summary>
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim report As CrystalDecisions.CrystalReports.Engine.ReportDocument
        report = New CRP_GReViewAccount
        ' Site is copied from this component and is Nothing when the component is not hosted.
        report.Site = Me.Site
        Return report
    End Function

    ''' <summary>
    ''' request is not consulted, so the result is the same for all contexts.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String
        ' The following is the same as the default key.
        ' Write your own implementation if you don't want to use the request 
        ' context printer, application domain, application path and locale
        key = Nothing
        Return key
    End Function

    ''' <summary>
    ''' Always True; the setter does nothing.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' Always False; the setter does nothing.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return false
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' Returns the library default timeout regardless of any assignment.
    ''' </summary>
    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut

        Get

            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT

        End Get

        Set(ByVal value As TimeSpan)
        End Set
    End Property

End Class

''' <summary>
''' Cached wrapper for CRP_HoghoghSahebanSaham with fixed settings and no-op setters.
''' </summary>
<System.Drawing.ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedCRP_HoghoghSahebanSaham
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport


    ''' <summary>
    ''' Creates a new CRP_HoghoghSahebanSaham each time it is called.
    ''' </summary>
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim report As CrystalDecisions.CrystalReports.Engine.ReportDocument
        report = New CRP_HoghoghSahebanSaham
        ' Hands this component's Site, possibly Nothing, to the report.
        report.Site = Me.Site
        Return report
    End Function

    ''' <summary>
    ''' request is ignored, so the outcome never varies by context.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String
        ' The following is the same as the default key.
        ' Write your own implementation if you don't want to use the request 
        ' context printer, application domain, application path and locale
        key = Nothing
        Return key
    End Function

    ''' <summary>
    ''' Fixed True; assigning to it changes nothing.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' Fixed False; assigning to it changes nothing.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return false
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' Fixed library default timeout; assigning to it changes nothing.
    ''' </summary>
    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut

        Get

            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT

        End Get

        Set(ByVal value As TimeSpan)
        End Set
    End Property

End Class

''' <summary>
''' Cached wrapper for CRP_BedehiGheyrJary with the same constant caching answers as the other
''' wrappers.
''' </summary>
<System.Drawing.ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedCRP_BedehiGheyrJary
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport


    ''' <summary>
    ''' Builds a separate CRP_BedehiGheyrJary on every call.
    ''' </summary>
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim report As CrystalDecisions.CrystalReports.Engine.ReportDocument
        report = New CRP_BedehiGheyrJary
        ' Shares this component's Site with the report, Nothing if unsited.
        report.Site = Me.Site
        Return report
    End Function

    ''' <summary>
    ''' request is unused, so all contexts get the same result.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String
        ' The following is the same as the default key.
        ' Write your own implementation if you don't want to use the request 
        ' context printer, application domain, application path and locale
        key = Nothing
        Return key
    End Function

    ''' <summary>
    ''' Reports True whatever is assigned.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' Reports False whatever is assigned.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return false
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' Reports the library default timeout whatever is assigned.
    ''' </summary>
    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut

        Get

            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT

        End Get

        Set(ByVal value As TimeSpan)
        End Set
    End Property

End Class

''' <summary>
''' Cached wrapper for CRP_BedehiJary, the last of the identical wrapper classes in this file.
''' </summary>
<System.Drawing.ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedCRP_BedehiJary
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport


    ''' <summary>
    ''' Each call produces a new CRP_BedehiJary.
    ''' </summary>
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim report As CrystalDecisions.CrystalReports.Engine.ReportDocument
        report = New CRP_BedehiJary
        ' The report inherits this component's Site, which may be Nothing.
        report.Site = Me.Site
        Return report
    End Function

    ''' <summary>
    ''' request is not read; the result is the same for every context.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String
        ' The following is the same as the default key.
        ' Write your own implementation if you don't want to use the request 
        ' context printer, application domain, application path and locale
        key = Nothing
        Return key
    End Function

    ''' <summary>
    ''' Always True, since the setter discards its value.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' Always False, since the setter discards its value.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return false
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' Always the library default timeout, since the setter discards its value.
    ''' </summary>
    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut

        Get

            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT

        End Get

        Set(ByVal value As TimeSpan)
        End Set
    End Property

End Class
