' Wraps one embedded report layout as a typed ReportClass, so callers reach its five sections and
' nine parameter fields through named properties instead of raw indexes. The overridden resource
' properties pin which embedded .rpt the base class uses, and every accessor below reads the
' report's definition purely by position. CachedCrpReportReciver.CreateReport constructs this
' class and copies its own Site onto it when the caching path is used.
Option Strict Off
Option Explicit On

Public Class CrpReportReciver
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
	
    ''' <summary>
    ''' The empty setter discards any assigned value, so the name stays constant; it has to stay in
    ''' step with the file name inside FullResourceName below.
    ''' </summary>
    Public Overrides Property ResourceName() As String 
        Get
            Return "CrpReportReciver.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
	
	
    ''' <summary>
    ''' Fixed at true whatever is assigned, because the setter does nothing.
    ''' </summary>
    Public Overrides Property NewGenerator() As Boolean 
        Get
            Return true
        End Get
        Set
            'Do nothing
        End Set
    End Property
	
    ''' <summary>
    ''' Carries the CYVOVO prefix in front of the .rpt file name; changing the project's root
    ''' namespace or renaming the file without updating this string leaves the base class looking
    ''' for a resource name that no longer exists.
    ''' </summary>
    Public Overrides Property FullResourceName() As String 
        Get
            Return "CYVOVO.CrpReportReciver.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
	
    ''' <summary>
    ''' Browsable(false) hides the property from the property grid and Hidden keeps designer
    ''' serialization from writing it out; the same pair decorates every accessor below. Section1 is
    ''' just position 0 of the layout's sections, so reordering sections in the report designer
    ''' silently changes what each SectionN returns.
    ''' </summary>
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
	Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property
	
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
	Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property
	
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
	Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property
	
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
	Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property
	
    ''' <summary>
    ''' Section5 reads index 4, so this accessor assumes the layout defines at least five sections.
    ''' </summary>
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
	Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property
	
    ''' <summary>
    ''' Parameter accessors bind by position in ParameterFields, not by the field's name, so the
    ''' property name is only a label; adding, removing or reordering a parameter in the layout
    ''' means every index from that point on must be updated together.
    ''' </summary>
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
	Public ReadOnly Property Parameter_ReciverOrCar() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property
	
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
	Public ReadOnly Property Parameter_AzDate() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(1)
        End Get
    End Property
	
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
	Public ReadOnly Property Parameter_TaDate() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(2)
        End Get
    End Property
	
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
	Public ReadOnly Property Parameter_DateNow() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(3)
        End Get
    End Property
	
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
	Public ReadOnly Property Parameter_Companyname() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(4)
        End Get
    End Property
	
    ''' <summary>
    ''' TellOrPlak sits at index 5 here, whereas in CrpReportReciver2 index 5 is ReciverOrCar1, so
    ''' code that sets parameters by position cannot treat the two classes interchangeably.
    ''' </summary>
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
	Public ReadOnly Property Parameter_TellOrPlak() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(5)
        End Get
    End Property
	
    ''' <summary>
    ''' Index 6 holds ReciverOrCar1, a distinct entry from ReciverOrCar at index 0.
    ''' </summary>
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
	Public ReadOnly Property Parameter_ReciverOrCar1() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(6)
        End Get
    End Property
	
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
	Public ReadOnly Property Parameter_PartOrPeople() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(7)
        End Get
    End Property
	
    ''' <summary>
    ''' Names at index 8 is the last parameter exposed, so the layout must define at least nine
    ''' parameter fields for every accessor here to resolve.
    ''' </summary>
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
	Public ReadOnly Property Parameter_Names() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(8)
        End Get
    End Property
	
End Class
