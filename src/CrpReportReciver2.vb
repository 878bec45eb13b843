' Wraps a second embedded report layout whose five sections and first five parameter fields line
' up position by position with CrpReportReciver, followed by one more parameter. Each typed
' accessor returns an entry of the report's definition by numeric index, and the overridden
' resource properties pin which embedded .rpt the base ReportClass uses.
' CachedCrpReportReciver2.CreateReport builds instances of this class and hands them its Site for
' the caching path.
Option Strict Off
Option Explicit On

Public Class CrpReportReciver2
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
	
    ''' <summary>
    ''' The empty setter keeps this name constant; it must stay in step with the file name inside
    ''' FullResourceName below.
    ''' </summary>
    Public Overrides Property ResourceName() As String 
        Get
            Return "CrpReportReciver2.rpt"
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
    ''' Same CYVOVO prefix as CrpReportReciver; only the trailing 2 tells the two embedded resources
    ''' apart, so dropping it here would make this class load the other layout.
    ''' </summary>
    Public Overrides Property FullResourceName() As String 
        Get
            Return "CYVOVO.CrpReportReciver2.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
	
    ''' <summary>
    ''' Hidden from the property grid and from designer serialization, as are all accessors here;
    ''' Section1 through Section5 map to indexes 0 through 4 of the layout's sections, in that
    ''' order.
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
    ''' Index 4 is the last section with a typed accessor, so this assumes at least five sections.
    ''' </summary>
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
	Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property
	
    ''' <summary>
    ''' Parameter accessors resolve by position, so indexes 0 to 4 must keep the same order as the
    ''' layout's parameter list; the property names are never checked against the fields' own names.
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
    ''' ReciverOrCar1 is at index 5 here but at index 6 in CrpReportReciver, which puts TellOrPlak
    ''' at 5; this class has no accessors for TellOrPlak, PartOrPeople or Names, so it exposes six
    ''' parameters in all.
    ''' </summary>
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
	Public ReadOnly Property Parameter_ReciverOrCar1() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(5)
        End Get
    End Property
	
End Class
