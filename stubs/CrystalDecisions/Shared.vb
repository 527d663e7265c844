' Stand-in for Crystal Reports, written for the WELTEVIK project: it is not the SAP Crystal Reports
' runtime. This file holds the CrystalDecisions.Shared members the program uses: parameter fields (name and
' value, kept as the code sets them), the export options type and the request context of the cache contract.

Imports System.Collections.Generic

Namespace CrystalDecisions.Shared

    ''' <summary>A report parameter: its name and the value the code gave it.</summary>
    Public Interface IParameterField
        ReadOnly Property Name() As String
        Property Value() As Object
        ReadOnly Property HasValue() As Boolean
    End Interface

    ''' <summary>
    ''' A report parameter kept by the stand-in: the name as the caller gave it and the value set.
    ''' </summary>
    Public Class ParameterField
        Implements IParameterField

        Private ReadOnly _name As String
        Private _value As Object
        Private _hasValue As Boolean

        Public Sub New(ByVal name As String)
            _name = name
        End Sub

        Public ReadOnly Property Name() As String Implements IParameterField.Name
            Get
                Return _name
            End Get
        End Property

        ''' <summary>The value last set (Nothing until one is set).</summary>
        Public Property Value() As Object Implements IParameterField.Value
            Get
                Return _value
            End Get
            Set(ByVal v As Object)
                _value = v
                _hasValue = True
            End Set
        End Property

        Public ReadOnly Property HasValue() As Boolean Implements IParameterField.HasValue
            Get
                Return _hasValue
            End Get
        End Property

        ''' <summary>The value as the viewer shows it.</summary>
        Public Function DisplayText() As String
            If Not _hasValue Then Return "(not set)"
            Return FormatValue(_value)
        End Function

        Friend Shared Function FormatValue(ByVal v As Object) As String
            If v Is Nothing Then Return "(Nothing)"
            If TypeOf v Is DBNull Then Return ""
            If TypeOf v Is String Then Return CStr(v)
            If TypeOf v Is Array Then
                Dim parts As New List(Of String)
                For Each item As Object In CType(v, Array)
                    parts.Add(FormatValue(item))
                Next
                Return String.Join(", ", parts.ToArray())
            End If
            Return Convert.ToString(v, System.Globalization.CultureInfo.CurrentCulture)
        End Function

        Public Overrides Function ToString() As String
            Return _name & " = " & DisplayText()
        End Function
    End Class

    ''' <summary>
    ''' The report's parameters in the order they were first named. Reached by position or by name (names
    ''' compare without regard to case); a position past the end adds unnamed fields ("Parameter" and the
    ''' position) up to it, as no .rpt file says which fields exist.
    ''' </summary>
    Public Class ParameterFields
        Inherits System.Collections.ObjectModel.Collection(Of ParameterField)

        Default Public Overloads ReadOnly Property Item(ByVal index As Integer) As ParameterField
            Get
                If index < 0 Then Throw New ArgumentOutOfRangeException("index")
                While Count <= index
                    Add(New ParameterField("Parameter" & Count.ToString()))
                End While
                Return MyBase.Item(index)
            End Get
        End Property

        Default Public Overloads ReadOnly Property Item(ByVal name As String) As ParameterField
            Get
                Dim f As ParameterField = Find(name)
                If f Is Nothing Then
                    f = New ParameterField(name)
                    Add(f)
                End If
                Return f
            End Get
        End Property

        ''' <summary>The field of that name (case ignored), or Nothing.</summary>
        Public Function Find(ByVal name As String) As ParameterField
            For Each f As ParameterField In Me
                If String.Equals(f.Name, name, StringComparison.OrdinalIgnoreCase) Then Return f
            Next
            Return Nothing
        End Function
    End Class

    ''' <summary>
    ''' Export settings. Only named by the Cached* companions' toolbox attribute; nothing is exported.
    ''' </summary>
    Public Class ExportOptions
    End Class

    ''' <summary>The request passed to a cached report for its cache key.</summary>
    Public Class RequestContext
    End Class

End Namespace
