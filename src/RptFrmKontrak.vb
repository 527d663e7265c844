' Ties the embedded RptFrmKontrak.rpt report to a typed class and pairs it with a cache component
' that builds that class on request. RptFrmSPKPrintNew fixes the resource path the report engine
' loads, and exposes five sections and two parameter fields by position. CachedRptFrmSPKPrintNew
' implements the report cache contract and hands out new RptFrmSPKPrintNew instances through
' CreateReport. Every setter in both classes discards its value, so the loaded file and the cache
' settings cannot be changed at run time.
Imports System.ComponentModel

''' <summary>
''' The report's content comes from the resource strings below, not from this class name: it loads
''' RptFrmKontrak.rpt.
''' </summary>
Public Class RptFrmSPKPrintNew
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Short file name of the embedded report; it must agree with the suffix in FullResourceName.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "RptFrmKontrak.rpt"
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

    ''' <summary>
    ''' Built from the class's namespace at run time, so moving the class changes the path looked
    ''' up: with namespace "App.Reports" this yields "App.Reports.RptFrmKontrak.rpt", and with no
    ''' namespace, Nothing &amp; the suffix gives ".RptFrmKontrak.rpt".
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return GetType(RptFrmSPKPrintNew).Namespace & ".RptFrmKontrak.rpt"
        End Get
        Set(ByVal value As String)
            'do nothing
        End Set
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Sections are taken by zero-based position, Section1 at index 0 through Section5 at
            ' index 4, so reordering sections in the .rpt shifts what each property returns.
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
            ' Parameters are read by position too: index 0 is exposed as strcons and index 1 as
            ' strprinted, so their order in the report must match these names.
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
''' Wrapper that lets a report cache create and reuse RptFrmSPKPrintNew instances.
''' </summary>
<ToolboxBitmapAttribute(GetType(CrystalDecisions.[Shared].ExportOptions), "report.bmp")> _
Public Class CachedRptFrmSPKPrintNew
    Inherits Component
    Implements CrystalDecisions.ReportSource.ICachedReport

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
            'do nothing
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            ' True lets cached copies of the report share one set of database logon details.
            Return True
        End Get
        Set(ByVal value As Boolean)
            'do nothing
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As TimeSpan)
            'do nothing
        End Set
    End Property

    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        ' Each call builds a fresh report, and the component's Site is passed on so the report
        ' joins the same container.
        Dim rpt As RptFrmSPKPrintNew = New RptFrmSPKPrintNew
        rpt.Site = Me.Site
        Return rpt
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.[Shared].RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' Returning Nothing leaves the cache key to the cache's own default instead of one derived
        ' from the request.
        Return Nothing
    End Function
End Class
