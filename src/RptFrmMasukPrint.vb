' Gives typed access to a second embedded Crystal Reports layout that has the same seven-section
' shape as the class above but exposes only two parameter fields. The base ReportClass loads the
' layout by resource name, and the properties then index into its sections and parameters by fixed
' position. Any reorder of sections or parameters in the .rpt therefore has to be mirrored in
' these indexes.
Imports System.ComponentModel

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared


Public Class RptFrmMasukPrint
   Inherits ReportClass

    ''' <summary>
    ''' Empty constructor; loading and section lookup are left entirely to ReportClass.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Short resource name of this layout. The setter keeps no value, so the name is fixed.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "RptFrmMasukPrint.rpt"
        End Get
        Set
             ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Section1 through Section5 and the group header and footer map to Sections(0) through
    ''' Sections(6) in declaration order. A layout with fewer sections makes the later properties
    ''' index past the end.
    ''' </summary>
    <Browsable(False), _
     DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return ReportDefinition.Sections(0)
        End Get
    End Property

    <Browsable(False), _
     DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return ReportDefinition.Sections(1)
        End Get
    End Property

    <Browsable(False), _
     DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return ReportDefinition.Sections(2)
        End Get
    End Property

    <Browsable(False), _
     DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return ReportDefinition.Sections(3)
        End Get
    End Property

    <Browsable(False), _
     DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return ReportDefinition.Sections(4)
        End Get
    End Property

    <Browsable(False), _
     DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return ReportDefinition.Sections(5)
        End Get
    End Property

    <Browsable(False), _
     DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return ReportDefinition.Sections(6)
        End Get
    End Property

    ''' <summary>
    ''' Only ParameterFields(3) and (4) are exposed, as strprinted and strconstanta. Inserting a
    ''' parameter ahead of them in the layout would shift both.
    ''' </summary>
    <Browsable(False), _
     DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_strprinted() As CrystalDecisions.Shared.IParameterField
        Get
            Return DataDefinition.ParameterFields(3)
        End Get
    End Property

    <Browsable(False), _
     DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_strconstanta() As CrystalDecisions.Shared.IParameterField
        Get
            Return DataDefinition.ParameterFields(4)
        End Get
    End Property

    ''' <summary>
    ''' Returns a fixed True no matter what the base class or callers assign.
    ''' </summary>
    Public Overrides Property NewGenerator() As Boolean
        Get
            ' Any value assigned through the setter is dropped.
            Return True
        End Get
        Set
        End Set
    End Property

    ''' <summary>
    ''' Qualified manifest name the layout is embedded under. Renaming the .rpt or its namespace
    ''' without updating this string stops the report from loading.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "WELTEVIK.RptFrmMasukPrint.rpt"
        End Get
        Set
        End Set
    End Property
End Class
