' Stand-in for the Infragistics WinForms controls, written for this project.
' Rows and cells of an UltraGrid (a DataGridView row and its bound item) or of an UltraCombo (an item of
' its list). A cell's Value reads and writes the bound DataRow.

Imports System.Collections.Generic
Imports System.ComponentModel
Imports WF = System.Windows.Forms

Namespace Infragistics.Win.UltraWinGrid

    ''' <summary>What a grid or a combo offers its rows collection.</summary>
    Friend Interface IRowsOwner
        ReadOnly Property RowCount As Integer
        Function RowAt(index As Integer) As UltraGridRow
    End Interface

    ''' <summary>Rows by index, in the order shown.</summary>
    Public Class RowsCollection
        Implements IEnumerable(Of UltraGridRow)

        Private ReadOnly _owner As IRowsOwner

        Friend Sub New(owner As IRowsOwner)
            _owner = owner
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return _owner.RowCount
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As UltraGridRow
            Get
                If index < 0 OrElse index >= _owner.RowCount Then Throw New ArgumentOutOfRangeException("index")
                Return _owner.RowAt(index)
            End Get
        End Property

        Public Function GetEnumerator() As RowEnumerator
            Return New RowEnumerator(Snapshot())
        End Function

        Private Function Snapshot() As List(Of UltraGridRow)
            Dim list As New List(Of UltraGridRow)
            For i = 0 To _owner.RowCount - 1
                list.Add(_owner.RowAt(i))
            Next
            Return list
        End Function

        Private Function GetEnumerator1() As IEnumerator(Of UltraGridRow) Implements IEnumerable(Of UltraGridRow).GetEnumerator
            Return GetEnumerator()
        End Function

        Private Function GetEnumerator2() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function
    End Class

    ''' <summary>Walks a snapshot of the rows.</summary>
    Public Class RowEnumerator
        Implements IEnumerator(Of UltraGridRow)

        Private ReadOnly _rows As List(Of UltraGridRow)
        Private _pos As Integer = -1

        Friend Sub New(rows As List(Of UltraGridRow))
            _rows = rows
        End Sub

        Public ReadOnly Property Current As UltraGridRow Implements IEnumerator(Of UltraGridRow).Current
            Get
                Return _rows(_pos)
            End Get
        End Property

        Private ReadOnly Property Current1 As Object Implements IEnumerator.Current
            Get
                Return Current
            End Get
        End Property

        Public Function MoveNext() As Boolean Implements IEnumerator.MoveNext
            _pos += 1
            Return _pos < _rows.Count
        End Function

        Public Sub Reset() Implements IEnumerator.Reset
            _pos = -1
        End Sub

        Private Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    ''' <summary>A row: a DataGridView row of a grid, or an item of a combo's list.</summary>
    Public Class UltraGridRow
        Friend ReadOnly Grid As UltraGridBase
        Friend ReadOnly Combo As UltraCombo
        Friend ReadOnly DgvRow As WF.DataGridViewRow
        Private ReadOnly _item As Object
        Private ReadOnly _comboIndex As Integer
        Private ReadOnly _cells As CellsCollection

        Friend Sub New(grid As UltraGridBase, row As WF.DataGridViewRow)
            Me.Grid = grid
            DgvRow = row
            _cells = New CellsCollection(Me)
        End Sub

        Friend Sub New(combo As UltraCombo, item As Object, index As Integer)
            Me.Combo = combo
            _item = item
            _comboIndex = index
            _cells = New CellsCollection(Me)
        End Sub

        ''' <summary>The bound item (a DataRowView for a DataTable or DataView).</summary>
        Friend ReadOnly Property ListObject As Object
            Get
                If DgvRow IsNot Nothing Then
                    If DgvRow.Index < 0 Then Return Nothing
                    Return DgvRow.DataBoundItem
                End If
                Return _item
            End Get
        End Property

        Public ReadOnly Property Index As Integer
            Get
                If DgvRow IsNot Nothing Then Return DgvRow.Index
                Return _comboIndex
            End Get
        End Property

        Public ReadOnly Property Cells As CellsCollection
            Get
                Return _cells
            End Get
        End Property

        Public ReadOnly Property Band As UltraGridBand
            Get
                ' This stub always gives band 0. In Infragistics a row of a child band returns
                ' that child band.
                Return Layout.Bands(0)
            End Get
        End Property

        Public Property CellAppearance As New Appearance()

        Friend ReadOnly Property Layout As UltraGridLayout
            Get
                If Grid IsNot Nothing Then Return Grid.DisplayLayout
                Return Combo.DisplayLayout
            End Get
        End Property


        ''' <summary>Makes this the active row (the DataGridView's current row; the combo's selected item).</summary>
        Public Function Activate() As Boolean
            If Grid IsNot Nothing Then Return Grid.ActivateRow(Me, Nothing)
            Combo.SelectedIndex = _comboIndex
            Return True
        End Function

        Public Property Activated As Boolean
            Get
                If Grid IsNot Nothing Then Return Grid.ActiveRow Is Me
                Return Combo.SelectedIndex = _comboIndex
            End Get
            Set(value As Boolean)
                If value Then Activate()
            End Set
        End Property

        ''' <summary>Deletes the row: BeforeRowsDeleted is raised first (it may cancel or turn the prompt off).</summary>
        Public Function Delete() As Boolean
            If Grid Is Nothing Then Return False
            Return Grid.DeleteRows(New UltraGridRow() {Me}, True)
        End Function

        ''' <summary>True when a cell of the row was changed since the row was last committed.</summary>
        Public ReadOnly Property DataChanged As Boolean
            Get
                If DgvRow IsNot Nothing AndAlso DgvRow.Index >= 0 AndAlso Grid.DataGridView.CurrentRow Is DgvRow AndAlso Grid.DataGridView.IsCurrentRowDirty Then Return True
                For Each c In _cells.Cached
                    If c.DataChanged Then Return True
                Next
                Dim drv = TryCast(ListObject, DataRowView)
                If drv IsNot Nothing AndAlso drv.Row.HasVersion(DataRowVersion.Proposed) AndAlso drv.Row.HasVersion(DataRowVersion.Current) Then
                    For Each col As DataColumn In drv.Row.Table.Columns
                        If Not Object.Equals(drv.Row(col, DataRowVersion.Proposed), drv.Row(col, DataRowVersion.Current)) Then Return True
                    Next
                End If
                Return False
            End Get
        End Property

        ''' <summary>Forgets the changes made since the last commit (the row was committed).</summary>
        Friend Sub ClearChanged()
            For Each c In _cells.Cached
                c.ClearChanged()
            Next
        End Sub

    End Class

    ''' <summary>The cells of a row, by column key (any case), index or column.</summary>
    Public Class CellsCollection
        Implements IEnumerable(Of UltraGridCell)

        Private ReadOnly _row As UltraGridRow
        Private ReadOnly _cache As New Dictionary(Of UltraGridColumn, UltraGridCell)

        Friend Sub New(row As UltraGridRow)
            _row = row
        End Sub

        Private ReadOnly Property Columns As ColumnsCollection
            Get
                ' Every row takes its cells from band 0's columns in this stub. In Infragistics a
                ' child row's cells follow the columns of its own band.
                Return _row.Layout.Bands(0).Columns
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return Columns.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(key As String) As UltraGridCell
            Get
                Return Item(Columns(key))
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As UltraGridCell
            Get
                Return Item(Columns(index))
            End Get
        End Property

        Default Public ReadOnly Property Item(column As UltraGridColumn) As UltraGridCell
            Get
                Dim c As UltraGridCell = Nothing
                If Not _cache.TryGetValue(column, c) Then
                    c = New UltraGridCell(_row, column)
                    _cache(column) = c
                End If
                Return c
            End Get
        End Property

        Friend ReadOnly Property Cached As IEnumerable(Of UltraGridCell)
            Get
                Return _cache.Values.ToList()
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator(Of UltraGridCell) Implements IEnumerable(Of UltraGridCell).GetEnumerator
            Dim list As New List(Of UltraGridCell)
            For Each col In Columns
                list.Add(Item(col))
            Next
            Return list.GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function
    End Class

    ''' <summary>A cell. Value reads and writes the bound item (a DataRow's field); Text is what is shown,
    ''' or what is being typed while the cell is in edit mode.</summary>
    Public Class UltraGridCell
        Private ReadOnly _row As UltraGridRow
        Private ReadOnly _column As UltraGridColumn
        Private _changed As Boolean
        Private _original As Object

        Friend Sub New(row As UltraGridRow, column As UltraGridColumn)
            _row = row
            _column = column
        End Sub

        Public ReadOnly Property Row As UltraGridRow
            Get
                Return _row
            End Get
        End Property

        Public ReadOnly Property Column As UltraGridColumn
            Get
                Return _column
            End Get
        End Property

        Public Property Appearance As New Appearance()

        Friend ReadOnly Property DgvCell As WF.DataGridViewCell
            Get
                Dim r = _row.DgvRow
                Dim dc = _column.DgvColumn
                If r Is Nothing OrElse dc Is Nothing OrElse r.Index < 0 OrElse dc.DataGridView IsNot r.DataGridView OrElse dc.Index < 0 Then Return Nothing
                Return r.Cells(dc.Index)
            End Get
        End Property

        Private Function BoundRow(ByRef column As String) As DataRow
            Dim drv = TryCast(_row.ListObject, DataRowView)
            If drv Is Nothing Then Return Nothing
            Dim t = drv.Row.Table
            Dim i = t.Columns.IndexOf(_column.Key)
            If i < 0 Then Return Nothing
            column = t.Columns(i).ColumnName
            Return drv.Row
        End Function

        Private ReadOnly Property IsBeingEdited As Boolean
            Get
                Dim g = _row.Grid
                If g Is Nothing Then Return False
                Dim c = DgvCell
                Return c IsNot Nothing AndAlso g.DataGridView.IsCurrentCellInEditMode AndAlso g.DataGridView.CurrentCell Is c
            End Get
        End Property

        Public Property Value As Object
            Get
                Dim name As String = Nothing
                Dim dr = BoundRow(name)
                If dr IsNot Nothing Then
                    If dr.RowState = DataRowState.Deleted Then Return dr(name, DataRowVersion.Original)
                    Return DirectCast(_row.ListObject, DataRowView)(name)
                End If
                Dim c = DgvCell
                If c IsNot Nothing Then Return If(c.Value, DBNull.Value)
                Dim o = _row.ListObject
                If o IsNot Nothing Then
                    Dim pd = TypeDescriptor.GetProperties(o).Find(_column.Key, True)
                    If pd IsNot Nothing Then Return pd.GetValue(o)
                End If
                Return DBNull.Value
            End Get
            Set(value As Object)
                If value Is Nothing Then value = DBNull.Value
                If IsBeingEdited AndAlso _row.Grid.ExitingEdit Then
                    _row.Grid.KeepAfterEdit(Me, value)
                ElseIf IsBeingEdited AndAlso Not _row.Grid.InValueChanged Then
                    _row.Grid.DataGridView.EndEdit()
                End If
                Dim old = Me.Value
                If Not _changed AndAlso Not Object.Equals(old, value) Then
                    _original = old
                    _changed = True
                End If
                Dim name As String = Nothing
                Dim dr = BoundRow(name)
                If dr IsNot Nothing Then
                    dr(name) = value
                    If _row.Grid IsNot Nothing AndAlso _row.DgvRow.Index >= 0 Then _row.Grid.DataGridView.InvalidateRow(_row.DgvRow.Index)
                    Return
                End If
                Dim c = DgvCell
                If c IsNot Nothing Then
                    c.Value = value
                    Return
                End If
                Dim o = _row.ListObject
                If o IsNot Nothing Then
                    Dim pd = TypeDescriptor.GetProperties(o).Find(_column.Key, True)
                    If pd IsNot Nothing Then pd.SetValue(o, value)
                End If
            End Set
        End Property

        Public ReadOnly Property Text As String
            Get
                Dim c = DgvCell
                If c IsNot Nothing Then
                    Try
                        Dim f = If(IsBeingEdited, c.EditedFormattedValue, c.FormattedValue)
                        If f IsNot Nothing AndAlso Not TypeOf f Is WF.CheckState Then Return f.ToString()
                    Catch ex As Exception
                    End Try
                End If
                Dim v = Value
                If v Is Nothing OrElse TypeOf v Is DBNull Then Return ""
                Dim list = TryCast(_column.ValueList, UltraCombo)
                If list IsNot Nothing Then
                    Dim shown = list.DisplayTextOf(v)
                    If shown IsNot Nothing Then Return shown
                End If
                Return Convert.ToString(v)
            End Get
        End Property

        Public Function Activate() As Boolean
            If _row.Grid IsNot Nothing Then Return _row.Grid.ActivateRow(_row, _column)
            Return _row.Activate()
        End Function

        ''' <summary>True when the cell was changed (by typing or by code) since its row was last committed.</summary>
        Public ReadOnly Property DataChanged As Boolean
            Get
                If _changed Then Return True
                If IsBeingEdited AndAlso _row.Grid.DataGridView.IsCurrentCellDirty Then Return True
                ' Mono's DataGridView doesn't mark the cell dirty while it is typed in: the typed text tells.
                If IsBeingEdited AndAlso Not Object.Equals(DgvCell.EditedFormattedValue, DgvCell.FormattedValue) Then Return True
                Dim name As String = Nothing
                Dim dr = BoundRow(name)
                If dr IsNot Nothing AndAlso dr.HasVersion(DataRowVersion.Proposed) AndAlso dr.HasVersion(DataRowVersion.Current) Then
                    Return Not Object.Equals(dr(name, DataRowVersion.Proposed), dr(name, DataRowVersion.Current))
                End If
                Return False
            End Get
        End Property

        ''' <summary>The value before the row's uncommitted changes.</summary>
        Public ReadOnly Property OriginalValue As Object
            Get
                If _changed Then Return _original
                Dim name As String = Nothing
                Dim dr = BoundRow(name)
                If dr IsNot Nothing AndAlso dr.HasVersion(DataRowVersion.Proposed) AndAlso dr.HasVersion(DataRowVersion.Current) Then Return dr(name, DataRowVersion.Current)
                Return Value
            End Get
        End Property

        ''' <summary>Cancels the cell's change: what is typed is dropped and the value before the change comes back.</summary>
        Public Sub CancelUpdate()
            If IsBeingEdited Then _row.Grid.DataGridView.CancelEdit()
            If DataChanged Then Value = OriginalValue
            ClearChanged()
        End Sub

        ''' <summary>True while the cell is being typed in.</summary>
        Public ReadOnly Property IsInEditMode As Boolean
            Get
                Return IsBeingEdited
            End Get
        End Property

        ''' <summary>The cell's editor: its Value is what is typed so far, read as the column's type.</summary>
        Public ReadOnly Property EditorResolved As EmbeddableEditorBase
            Get
                Return New EmbeddableEditorBase(Me)
            End Get
        End Property

        Friend ReadOnly Property EditedValue As Object
            Get
                If Not IsBeingEdited Then Return Value
                Dim c = DgvCell
                Try
                    Return c.ParseFormattedValue(c.EditedFormattedValue, c.InheritedStyle, Nothing, Nothing)
                Catch ex As Exception
                    Return c.EditedFormattedValue
                End Try
            End Get
        End Property

        Friend Sub ClearChanged()
            _changed = False
            _original = Nothing
        End Sub

        Public Overrides Function ToString() As String
            Return Text
        End Function
    End Class

    Public Class CellEventArgs
        Inherits EventArgs

        Public Sub New(cell As UltraGridCell)
            Me.Cell = cell
        End Sub

        Public ReadOnly Property Cell As UltraGridCell
    End Class

    Public Class BeforeRowsDeletedEventArgs
        Inherits CancelEventArgs

        Public Sub New(rows As UltraGridRow(), displayPromptMsg As Boolean)
            Me.Rows = rows
            Me.DisplayPromptMsg = displayPromptMsg
        End Sub

        Public ReadOnly Property Rows As UltraGridRow()
        Public Property DisplayPromptMsg As Boolean
    End Class

    Public Class InitializeRowEventArgs
        Inherits EventArgs

        Public Sub New(row As UltraGridRow)
            Me.Row = row
        End Sub

        Public ReadOnly Property Row As UltraGridRow
    End Class

    Public Class DoubleClickRowEventArgs
        Inherits EventArgs

        Public Sub New(row As UltraGridRow)
            Me.Row = row
        End Sub

        Public ReadOnly Property Row As UltraGridRow
    End Class

    Public Class RowSelectedEventArgs
        Inherits EventArgs

        Public Sub New(row As UltraGridRow)
            Me.Row = row
        End Sub

        Public ReadOnly Property Row As UltraGridRow
    End Class

End Namespace

Namespace Infragistics.Win

    ''' <summary>The editor of a grid cell (UltraGridCell.EditorResolved).</summary>
    Public Class EmbeddableEditorBase
        Private ReadOnly _cell As UltraWinGrid.UltraGridCell

        Friend Sub New(cell As UltraWinGrid.UltraGridCell)
            _cell = cell
        End Sub

        Public ReadOnly Property Value As Object
            Get
                Return _cell.EditedValue
            End Get
        End Property
    End Class

End Namespace
