' Wraps an embedded Crystal Reports layout in a strongly typed ReportClass, so callers load it by
' creating this class instead of opening a file path. The base class locates the layout through
' ResourceName and FullResourceName, and each property below returns a section or parameter field
' by its fixed position in the loaded definition. These positions are correct only while the .rpt
' keeps its sections and parameters in the same order, so any edit to the layout means rechecking
' every index here.
Imports System.ComponentModel

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared


Public Class RptFrmKeluarPrint
   Inherits ReportClass

    ''' <summary>
    ''' Performs no setup of its own; all state comes from ReportClass and the embedded layout it
    ''' loads.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Short name of the embedded layout. The setter ignores assignments, so this name cannot be
    ''' redirected at run time.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "RptFrmKeluarPrint.rpt"
        End Get
        Set
             ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Section properties are positional: Section1 is Sections(0), GroupHeaderSection1 is
    ''' Sections(2) and Section5 is Sections(6). A layout with fewer than seven sections leaves the
    ''' higher indexes out of range. The attributes hide these properties from the property grid and
    ''' keep designer serialization from writing them out.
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
    ''' Parameter properties start at ParameterFields(3), not 0. Here strprinted is index 3 and
    ''' strgtotal is index 6, so adding or reordering parameters in the layout changes which field
    ''' each property returns.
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

    <Browsable(False), _
     DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_strbranch() As CrystalDecisions.Shared.IParameterField
        Get
            Return DataDefinition.ParameterFields(5)
        End Get
    End Property

    <Browsable(False), _
     DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_strgtotal() As CrystalDecisions.Shared.IParameterField
        Get
            Return DataDefinition.ParameterFields(6)
        End Get
    End Property

    ''' <summary>
    ''' The getter is a constant, so callers of the base class always see True here.
    ''' </summary>
    Public Overrides Property NewGenerator() As Boolean
        Get
            ' Any value assigned through the setter is discarded.
            Return True
        End Get
        Set
        End Set
    End Property

    ''' <summary>
    ''' Namespace-qualified name of the manifest resource that holds the .rpt. It has to match the
    ''' name the layout is embedded under in the assembly, or loading fails. Like ResourceName, it
    ''' ignores assignments.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "WELTEVIK.RptFrmKeluarPrint.rpt"
        End Get
        Set
        End Set
    End Property
End Class
