' Stand-in for the Infragistics WinForms controls, written for this project.
' UltraCombo: a WinForms ComboBox bound to the combo's DataSource; rows are the items of its list.

Imports System.Collections.Generic
Imports System.ComponentModel
Imports WF = System.Windows.Forms

Namespace Infragistics.Win.UltraWinGrid

    ''' <summary>A drop-down of rows. The text shown is the DisplayMember column (the first column when
    ''' none is set); Value is the ValueMember column of the picked row.</summary>
    Public Class UltraCombo
        Inherits WF.ComboBox
        Implements ISupportInitialize, IRowsOwner

        Private ReadOnly _layout As UltraGridLayout
        Private ReadOnly _rows As RowsCollection
        Private ReadOnly _rowCache As New Dictionary(Of Integer, UltraGridRow)
        Private _dataSource As Object
        Private _dataMember As String = ""
        Private _displayMember As String = ""
        Private _valueMember As String = ""
        Private _list As IList
        Private _binding As Integer

        Public Event RowSelected As EventHandler(Of RowSelectedEventArgs)
        Public Event ValueChanged As EventHandler

        Public Sub New()
            _layout = New UltraGridLayout(Me)
            _rows = New RowsCollection(Me)
            DropDownStyle = WF.ComboBoxStyle.DropDown
            ' Its own binding context: picking a row must not move the current row of a grid that is
            ' bound to the same table, and a combo that is on no form still gets its items.
            BindingContext = New WF.BindingContext()
        End Sub

        Public ReadOnly Property DisplayLayout As UltraGridLayout
            Get
                Return _layout
            End Get
        End Property

        Public Shadows Property DataSource As Object
            Get
                Return _dataSource
            End Get
            Set(value As Object)
                _dataSource = value
                DesignerBinding.WhenInitialized(value, AddressOf Bind)
                Bind()
            End Set
        End Property

        Public Property DataMember As String
            Get
                Return _dataMember
            End Get
            Set(value As String)
                _dataMember = If(value, "")
                Bind()
            End Set
        End Property

        Public Shadows Property DisplayMember As String
            Get
                Return _displayMember
            End Get
            Set(value As String)
                _displayMember = If(value, "")
                Bind()
            End Set
        End Property

        Public Shadows Property ValueMember As String
            Get
                Return _valueMember
            End Get
            Set(value As String)
                _valueMember = If(value, "")
                Bind()
            End Set
        End Property

        ''' <summary>The list the combo shows (a DataView for a DataTable).</summary>
        Friend ReadOnly Property BoundList As IList
            Get
                Return _list
            End Get
        End Property

        Private Function PropertyNames() As List(Of String)
            Dim names As New List(Of String)
            If _list Is Nothing Then Return names
            For Each pd As PropertyDescriptor In WF.ListBindingHelper.GetListItemProperties(_list)
                names.Add(pd.Name)
            Next
            Return names
        End Function

        Private Function Resolve(name As String) As String
            For Each n In PropertyNames()
                If String.Equals(n, name, StringComparison.OrdinalIgnoreCase) Then Return n
            Next
            Return ""
        End Function

        Friend ReadOnly Property DisplayKey As String
            Get
                Dim n = If(_displayMember <> "", Resolve(_displayMember), "")
                If n = "" Then
                    Dim names = PropertyNames()
                    If names.Count > 0 Then n = names(0)
                End If
                Return n
            End Get
        End Property

        Friend ReadOnly Property ValueKey As String
            Get
                Dim n = If(_valueMember <> "", Resolve(_valueMember), "")
                If n = "" Then n = DisplayKey
                Return n
            End Get
        End Property

        ' WinForms binding selects the first row when the form shows; the combo starts with none.
        Protected Overrides Sub OnBindingContextChanged(e As EventArgs)
            Dim keep = MyBase.SelectedIndex
            MyBase.OnBindingContextChanged(e)
            If keep = -1 AndAlso MyBase.SelectedIndex <> -1 Then MyBase.SelectedIndex = -1
        End Sub

        Private Sub Bind()
            _binding += 1
            Try
                Dim previous = Text
                If _list IsNot Nothing AndAlso TypeOf _list Is IBindingList Then RemoveHandler DirectCast(_list, IBindingList).ListChanged, AddressOf OnListChanged
                _rowCache.Clear()
                _list = Nothing
                If _dataSource IsNot Nothing Then
                    ' A DataSet gives the table named by DataMember (its first table when there is none such).
                    Dim member = ""
                    Dim ds = TryCast(_dataSource, DataSet)
                    If ds IsNot Nothing AndAlso ds.Tables.Count > 0 Then
                        member = If(ds.Tables.Contains(_dataMember), ds.Tables(_dataMember).TableName, ds.Tables(0).TableName)
                    End If
                    _list = TryCast(WF.ListBindingHelper.GetList(_dataSource, member), IList)
                End If
                If _list IsNot Nothing AndAlso TypeOf _list Is IBindingList Then AddHandler DirectCast(_list, IBindingList).ListChanged, AddressOf OnListChanged
                SyncColumns()
                MyBase.DataSource = Nothing
                MyBase.DisplayMember = DisplayKey
                MyBase.ValueMember = ValueKey
                MyBase.DataSource = _list
                MyBase.SelectedIndex = -1
                MyBase.SelectedIndex = -1
                MatchText(previous)
            Finally
                _binding -= 1
            End Try
        End Sub

        Private Sub OnListChanged(sender As Object, e As ListChangedEventArgs)
            _rowCache.Clear()
        End Sub

        Friend Sub SyncColumns()
            Dim band = _layout.Bands(0)
            Dim names = PropertyNames()
            For Each n In names
                If band.Columns.Find(n) Is Nothing Then band.Columns.AddInternal(New UltraGridColumn(n))
            Next
            Dim ordered = band.Columns.List.OrderBy(Function(c)
                                                        Dim i = names.FindIndex(Function(n) String.Equals(n, c.Key, StringComparison.OrdinalIgnoreCase))
                                                        Return If(i < 0, Integer.MaxValue, i)
                                                    End Function).ToList()
            band.Columns.List.Clear()
            band.Columns.List.AddRange(ordered)
        End Sub

        Private ReadOnly Property RowCount As Integer Implements IRowsOwner.RowCount
            Get
                If _list Is Nothing Then Return 0
                Return _list.Count
            End Get
        End Property

        Private Function RowAt(index As Integer) As UltraGridRow Implements IRowsOwner.RowAt
            Dim r As UltraGridRow = Nothing
            If Not _rowCache.TryGetValue(index, r) Then
                r = New UltraGridRow(Me, _list(index), index)
                _rowCache(index) = r
            End If
            Return r
        End Function

        ''' <summary>The display text of row i.</summary>
        Friend Function DisplayTextAt(index As Integer) As String
            Dim key = DisplayKey
            If key = "" Then Return Convert.ToString(_list(index))
            Return RowAt(index).Cells(key).Text
        End Function

        ''' <summary>The value of row i.</summary>
        Friend Function ValueAt(index As Integer) As Object
            Dim key = ValueKey
            If key = "" Then Return _list(index)
            Return RowAt(index).Cells(key).Value
        End Function

        ''' <summary>The display text of the row whose value is this one (Nothing when no row has it).</summary>
        Friend Function DisplayTextOf(value As Object) As String
            Dim s = Convert.ToString(value)
            For i = 0 To RowCount - 1
                If Convert.ToString(ValueAt(i)) = s Then Return DisplayTextAt(i)
            Next
            Return Nothing
        End Function

        Friend Function IndexOfDisplayText(text As String) As Integer
            For i = 0 To RowCount - 1
                If String.Equals(DisplayTextAt(i), text, StringComparison.OrdinalIgnoreCase) Then Return i
            Next
            Return -1
        End Function

        Public ReadOnly Property Rows As RowsCollection
            Get
                Return _rows
            End Get
        End Property

        ''' <summary>The picked row; when none is picked, the row whose text equals the typed text.</summary>
        Public Property ActiveRow As UltraGridRow
            Get
                If SelectedIndex >= 0 AndAlso SelectedIndex < RowCount Then Return RowAt(SelectedIndex)
                Dim t = Text
                If t <> "" Then
                    Dim i = FindStringExact(t)
                    If i >= 0 AndAlso i < RowCount Then Return RowAt(i)
                End If
                Return Nothing
            End Get
            Set(value As UltraGridRow)
                SelectedIndex = If(value Is Nothing, -1, value.Index)
            End Set
        End Property

        Public Property SelectedRow As UltraGridRow
            Get
                Return ActiveRow
            End Get
            Set(value As UltraGridRow)
                ActiveRow = value
            End Set
        End Property

        ''' <summary>The ValueMember value of the active row, or the typed text when no row matches.</summary>
        Public Property Value As Object
            Get
                Dim r = ActiveRow
                If r IsNot Nothing AndAlso ValueKey <> "" Then Return r.Cells(ValueKey).Value
                If Text = "" Then Return Nothing
                Return Text
            End Get
            Set(value As Object)
                If value Is Nothing OrElse TypeOf value Is DBNull Then
                    SelectedIndex = -1
                    MyBase.Text = ""
                    Return
                End If
                Dim key = ValueKey
                If key <> "" Then
                    For i = 0 To RowCount - 1
                        If Convert.ToString(RowAt(i).Cells(key).Value) = Convert.ToString(value) Then
                            SelectedIndex = i
                            Return
                        End If
                    Next
                End If
                Text = Convert.ToString(value)
            End Set
        End Property

        ''' <summary>Setting the text picks the row whose display text equals it (or none).</summary>
        Public Overrides Property Text As String
            Get
                Return MyBase.Text
            End Get
            Set(value As String)
                MatchText(value)
            End Set
        End Property

        Private Sub MatchText(value As String)
            value = If(value, "")
            If value = "" Then
                If SelectedIndex <> -1 Then SelectedIndex = -1
                MyBase.Text = ""
                Return
            End If
            Dim i = FindStringExact(value)
            If i >= 0 Then
                If SelectedIndex <> i Then SelectedIndex = i
            Else
                If SelectedIndex <> -1 Then SelectedIndex = -1
                MyBase.Text = value
            End If
        End Sub

        Public Property AlwaysInEditMode As Boolean
        Public Property AutoCompleteIgnoreDiacritics As Boolean
        ''' <summary>
        ''' Nothing here reads this value. It shadows the ComboBox's own AutoCompleteMode, so typed
        ''' text is never completed. The library's combo suggests or appends matching rows according
        ''' to this setting.
        ''' </summary>
        Public Shadows Property AutoCompleteMode As Infragistics.Win.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Default
        Public Property Appearance As New Appearance()

        Protected Overrides Sub OnSelectedIndexChanged(e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            If _binding = 0 AndAlso SelectedIndex >= 0 Then RaiseEvent RowSelected(Me, New RowSelectedEventArgs(ActiveRow))
        End Sub

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            If _binding = 0 Then RaiseEvent ValueChanged(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub OnLeave(e As EventArgs)
            If SelectedIndex < 0 AndAlso Text <> "" Then
                Dim i = FindStringExact(Text)
                If i >= 0 Then SelectedIndex = i
            End If
            MyBase.OnLeave(e)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>A drop-down list of rows for a grid column's ValueList; it works as an UltraCombo that is not shown.</summary>
    Public Class UltraDropDown
        Inherits UltraCombo
    End Class

End Namespace
