' Stand-in for Crystal Reports, written for the WELTEVIK project: it is not the SAP Crystal Reports
' runtime and reads no .rpt file. This file holds the CrystalDecisions.CrystalReports.Engine members the
' program uses. A report here keeps what the code gives it - its data source (a DataSet, a DataTable or a
' list) and its parameter values under the names the caller used - so the viewer (and a test) can show what
' the code computed. Nothing is laid out or printed.

Imports System.Collections.Generic
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Data
Imports CrystalDecisions.Shared

Namespace CrystalDecisions.CrystalReports.Engine

    ''' <summary>A report: its data source and its parameter values, kept as the code set them.</summary>
    Public Class ReportDocument
        Inherits Component

        Private _dataSource As Object
        Private ReadOnly _parameters As New ParameterFields()
        Private ReadOnly _reportDefinition As New ReportDefinition()
        Private ReadOnly _dataDefinition As DataDefinition

        Public Sub New()
            MyBase.New()
            _dataDefinition = New DataDefinition(_parameters)
        End Sub

        ' ---- Crystal members the program calls ----

        Public Overridable Sub SetDataSource(ByVal dataSet As DataSet)
            _dataSource = dataSet
        End Sub

        Public Overridable Sub SetDataSource(ByVal dataTable As DataTable)
            _dataSource = dataTable
        End Sub

        ''' <summary>
        ''' A list (a DataView, a data reader or a list of objects) is copied into one DataTable.
        ''' </summary>
        Public Overridable Sub SetDataSource(ByVal enumerable As IEnumerable)
            _dataSource = ToDataTable(enumerable)
        End Sub

        ''' <summary>
        ''' Keeps the value under the name given (names compare without regard to case).
        ''' </summary>
        Public Overridable Sub SetParameterValue(ByVal name As String, ByVal val As Object)
            _parameters(name).Value = val
        End Sub

        ''' <summary>Sets the parameter at that position (see <see cref="ParameterFields"/>).</summary>
        Public Overridable Sub SetParameterValue(ByVal index As Integer, ByVal val As Object)
            _parameters(index).Value = val
        End Sub

        ''' <summary>Closes the report; the stand-in holds no print job or file to release.</summary>
        Public Overridable Sub Close()
        End Sub

        ''' <summary>Sections by position; any position gives a Section.</summary>
        Public ReadOnly Property ReportDefinition() As ReportDefinition
            Get
                Return _reportDefinition
            End Get
        End Property

        ''' <summary>Parameter fields by position or name.</summary>
        Public ReadOnly Property DataDefinition() As DataDefinition
            Get
                Return _dataDefinition
            End Get
        End Property

        ' ---- plain members for the viewer and for tests ----

        ''' <summary>
        ''' The object last given to SetDataSource (a DataSet or a DataTable), or Nothing.
        ''' </summary>
        Public ReadOnly Property DataSource() As Object
            Get
                Return _dataSource
            End Get
        End Property

        ''' <summary>
        ''' The tables of the data source, read when asked (a DataSet filled after SetDataSource shows
        ''' its rows).
        ''' </summary>
        Public ReadOnly Property DataSourceTables() As ReadOnlyCollection(Of DataTable)
            Get
                Dim list As New List(Of DataTable)
                If TypeOf _dataSource Is DataSet Then
                    For Each t As DataTable In CType(_dataSource, DataSet).Tables
                        list.Add(t)
                    Next
                ElseIf TypeOf _dataSource Is DataTable Then
                    list.Add(CType(_dataSource, DataTable))
                End If
                Return list.AsReadOnly()
            End Get
        End Property

        ''' <summary>
        ''' The parameter values set so far, keyed by the name the caller gave (case ignored).
        ''' </summary>
        Public ReadOnly Property ParameterValues() As Dictionary(Of String, Object)
            Get
                Dim d As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
                For Each f As ParameterField In _parameters
                    If f.HasValue Then d(f.Name) = f.Value
                Next
                Return d
            End Get
        End Property

        ''' <summary>All parameter fields in order, set or not.</summary>
        Public ReadOnly Property Parameters() As ParameterFields
            Get
                Return _parameters
            End Get
        End Property

        ''' <summary>The name the viewer shows for the report.</summary>
        Public Overridable ReadOnly Property ReportTitle() As String
            Get
                Return Me.GetType().Name
            End Get
        End Property

        Private Shared Function ToDataTable(ByVal source As IEnumerable) As DataTable
            If source Is Nothing Then Return Nothing
            If TypeOf source Is DataView Then Return CType(source, DataView).ToTable()
            Dim table As New DataTable("Table")
            If TypeOf source Is IDataReader Then
                table.Load(CType(source, IDataReader))
                Return table
            End If
            Dim props As PropertyDescriptorCollection = Nothing
            For Each item As Object In source
                If item Is Nothing Then Continue For
                If TypeOf item Is DataRow Then
                    Dim row As DataRow = CType(item, DataRow)
                    If table.Columns.Count = 0 Then table = row.Table.Clone()
                    table.ImportRow(row)
                    Continue For
                End If
                If props Is Nothing Then
                    props = TypeDescriptor.GetProperties(item)
                    If props.Count = 0 OrElse item.GetType().IsPrimitive OrElse TypeOf item Is String Then
                        props = New PropertyDescriptorCollection(New PropertyDescriptor() {})
                        table.Columns.Add("Value", GetType(Object))
                    Else
                        For Each p As PropertyDescriptor In props
                            table.Columns.Add(p.Name, GetType(Object))
                        Next
                    End If
                End If
                Dim r As DataRow = table.NewRow()
                If props.Count = 0 Then
                    r(0) = item
                Else
                    For Each p As PropertyDescriptor In props
                        If table.Columns.Contains(p.Name) Then r(p.Name) = If(p.GetValue(item), DBNull.Value)
                    Next
                End If
                table.Rows.Add(r)
            Next
            Return table
        End Function
    End Class

    ''' <summary>
    ''' The base of the generated report classes (RptXxx): a report named by its embedded resource.
    ''' </summary>
    Public Class ReportClass
        Inherits ReportDocument

        Public Sub New()
            MyBase.New()
        End Sub

        Public Overridable Property ResourceName() As String
            Get
                Return Me.GetType().Name & ".rpt"
            End Get
            Set(ByVal value As String)
            End Set
        End Property

        Public Overridable Property FullResourceName() As String
            Get
                Return ResourceName
            End Get
            Set(ByVal value As String)
            End Set
        End Property

        Public Overridable Property NewGenerator() As Boolean
            Get
                Return True
            End Get
            Set(ByVal value As Boolean)
            End Set
        End Property

        Public Overrides ReadOnly Property ReportTitle() As String
            Get
                Return Me.GetType().Name & " (" & ResourceName & ")"
            End Get
        End Property
    End Class

    ''' <summary>A section of the report layout. Holds only its name.</summary>
    Public Class Section
        Private ReadOnly _name As String

        Public Sub New(ByVal name As String)
            _name = name
        End Sub

        Public ReadOnly Property Name() As String
            Get
                Return _name
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Sections by position. No layout is read, so a position past the end adds sections up to it.
    ''' </summary>
    Public Class Sections
        Inherits Collection(Of Section)

        Default Public Overloads ReadOnly Property Item(ByVal index As Integer) As Section
            Get
                If index < 0 Then Throw New ArgumentOutOfRangeException("index")
                While Count <= index
                    Add(New Section("Section" & (Count + 1).ToString()))
                End While
                Return MyBase.Item(index)
            End Get
        End Property
    End Class

    Public Class ReportDefinition
        Private ReadOnly _sections As New Sections()

        Public ReadOnly Property Sections() As Sections
            Get
                Return _sections
            End Get
        End Property
    End Class

    Public Class DataDefinition
        Private ReadOnly _parameterFields As ParameterFields

        Friend Sub New(ByVal fields As ParameterFields)
            _parameterFields = fields
        End Sub

        ''' <summary>The report's parameter fields (the same ones SetParameterValue sets).</summary>
        Public ReadOnly Property ParameterFields() As ParameterFields
            Get
                Return _parameterFields
            End Get
        End Property
    End Class

End Namespace
