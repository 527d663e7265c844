' Ties the embedded RptFrmMasterPrices.rpt report to the typed class RptFrmSPKPrint and adds a
' cache component that creates it. The report class pins the resource path the engine loads and
' gives typed access to five sections and two parameter fields, all picked by index.
' CachedRptFrmSPKPrint implements the report cache contract with fixed settings and returns a new
' RptFrmSPKPrint from CreateReport. Assignments to the overridden properties are ignored
' throughout, so neither the loaded file nor the cache behaviour can be changed from outside.
Imports System.ComponentModel

''' <summary>
''' Despite its name, this class loads RptFrmMasterPrices.rpt, as fixed by its resource properties.
''' </summary>
Public Class RptFrmSPKPrint
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            ' This is the resource name used to load the report. It must match the file name in FullResourceName
            ' and the embedded .rpt. Assigned values are dropped.
            Return "RptFrmMasterPrices.rpt"
        End Get
        Set(ByVal value As String)
            'do nothing
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            Return False
        End Get
        Set(ByVal value As Boolean)
            'do nothing
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            ' The namespace part is read from the type at run time: in namespace "App.Reports"
            ' this returns "App.Reports.RptFrmMasterPrices.rpt", and with no namespace the Nothing
            ' prefix leaves ".RptFrmMasterPrices.rpt", so the class must stay in the namespace the
            ' resource was embedded under.
            Return GetType(RptFrmSPKPrint).Namespace & ".RptFrmMasterPrices.rpt"
        End Get
        Set(ByVal value As String)
            'do nothing
        End Set
    End Property


    <Browsable(False)> _
    <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 0 of the report's section list; Section2 to Section5 follow at indexes 1 to 4,
            ' so these names track section order, not section content.
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_strcons() As CrystalDecisions.[Shared].IParameterField
        Get
            ' First parameter field, index 0; strprinted below is index 1, so swapping parameters
            ' in the report swaps what these two return.
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property
    <Browsable(False)> _
    <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_strprinted() As CrystalDecisions.[Shared].IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(1)
        End Get
    End Property
End Class

''' <summary>
''' Component form of the report for a report cache: it creates RptFrmSPKPrint instances on demand.
''' </summary>
<ToolboxBitmapAttribute(GetType(CrystalDecisions.[Shared].ExportOptions), "report.bmp")> _
Public Class CachedRptFrmSPKPrint
    Inherits Component
    Implements CrystalDecisions.ReportSource.ICachedReport

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            ' Always allows caching; an assigned False has no effect.
            Return True
        End Get
        Set(ByVal value As Boolean)
            'do nothing
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
            'do nothing
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            ' The library's default timeout is used; the setter cannot shorten or lengthen it.
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As TimeSpan)
            'do nothing
        End Set
    End Property

    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        ' A new instance per call, so each cache entry owns its own report object.
        Dim rpt As RptFrmSPKPrint = New RptFrmSPKPrint
        ' Hands the component's Site to the report so it shares the same hosting container.
        rpt.Site = Me.Site
        Return rpt
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.[Shared].RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' No custom key: Nothing makes the cache fall back on its own default key.
        Return Nothing
    End Function
End Class
