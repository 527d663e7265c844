' Stand-in for the Infragistics WinForms controls, written for this project.
' UltraGrid: a control that holds a WinForms DataGridView (property DataGridView) and hands the grid's
' binding, rows, cells, active row and events on to it.

Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Drawing
Imports WF = System.Windows.Forms

Namespace Infragistics.Win.UltraWinGrid

    ''' <summary>The grid. All of the work is done by the DataGridView it holds.</summary>
    Public Class UltraGridBase
        Inherits WF.Control
        Implements ISupportInitialize, IRowsOwner

        Private ReadOnly _dgv As WF.DataGridView
        Private ReadOnly _layout As UltraGridLayout
        Private ReadOnly _rows As RowsCollection
        Private ReadOnly _selected As Selected
        Private ReadOnly _rowCache As New Dictionary(Of WF.DataGridViewRow, UltraGridRow)
        Private _dataSource As Object
        Private _dataMember As String = ""
        Private _syncing As Boolean
        Private _binding As Integer
        Private _lastRow As WF.DataGridViewRow
        Private _lastCell As WF.DataGridViewCell
        Private _editControl As WF.Control
        Private _focusFromInner As Boolean
        Private _inCurrentCellChanged As Boolean
        Private ReadOnly _valueListMenu As New WF.ContextMenuStrip()
        Private _valueListCell As UltraGridCell
        Private _exitingEdit As Boolean
        Private _keepCell As UltraGridCell
        Private _keepValue As Object

        Public Event CellChange As EventHandler(Of CellEventArgs)
        Public Event AfterCellListCloseUp As EventHandler(Of CellEventArgs)
        Public Event ClickCellButton As EventHandler(Of CellEventArgs)
        Public Event BeforeRowsDeleted As EventHandler(Of BeforeRowsDeletedEventArgs)
        Public Event AfterRowActivate As EventHandler
        Public Event AfterCellActivate As EventHandler
        Public Event InitializeRow As EventHandler(Of InitializeRowEventArgs)
        Public Event DoubleClickRow As EventHandler(Of DoubleClickRowEventArgs)
        Public Event BeforeExitEditMode As EventHandler(Of CancelEventArgs)

        Public Sub New()
            _layout = New UltraGridLayout(Me)
            _rows = New RowsCollection(Me)
            _selected = New Selected(Me)
            _dgv = New InnerGrid() With {.Owner = Me}
            _dgv.Dock = WF.DockStyle.Fill
            _dgv.AllowUserToAddRows = False
            _dgv.AllowUserToDeleteRows = False
            _dgv.AutoGenerateColumns = True
            _dgv.MultiSelect = True
            _dgv.SelectionMode = WF.DataGridViewSelectionMode.RowHeaderSelect
            _dgv.EditMode = WF.DataGridViewEditMode.EditOnKeystrokeOrF2
            _dgv.BackgroundColor = SystemColors.Window
            ' Its own binding context, so the rows are there as soon as the data source is set, even
            ' before the form is shown (no control of the program binds to the same lists).
            _dgv.BindingContext = New WF.BindingContext()
            Controls.Add(_dgv)

            AddHandler _dgv.ColumnAdded, Sub(s, e) SyncColumns(False)
            AddHandler _dgv.ColumnRemoved, Sub(s, e) SyncColumns(False)
            AddHandler _dgv.DataBindingComplete, Sub(s, e) SyncColumns(True)
            AddHandler _dgv.RowsAdded, AddressOf OnDgvRowsAdded
            AddHandler _dgv.CurrentCellChanged, AddressOf OnDgvCurrentCellChanged
            AddHandler _dgv.EditingControlShowing, AddressOf OnDgvEditingControlShowing
            AddHandler _dgv.CurrentCellDirtyStateChanged, AddressOf OnDgvDirtyStateChanged
            AddHandler _dgv.CellClick, AddressOf OnDgvCellClick
            AddHandler _dgv.CellContentClick, AddressOf OnDgvCellContentClick
            AddHandler _dgv.CellDoubleClick, AddressOf OnDgvCellDoubleClick
            ' Every DataGridView data error is dropped without notice here. The library's grid
            ' raises its Error event for bad cell input and shows an error message unless that
            ' event cancels it.
            AddHandler _dgv.DataError, Sub(s, e) e.ThrowException = False
            AddHandler _dgv.CellFormatting, AddressOf OnDgvCellFormatting
            AddHandler _dgv.CellParsing, AddressOf OnDgvCellParsing
            AddHandler _dgv.CellValueChanged, AddressOf OnDgvCellValueChanged
            AddHandler _dgv.CellValidating, AddressOf OnDgvCellValidating
            AddHandler _dgv.CellEndEdit, AddressOf OnDgvCellEndEdit
            AddHandler _dgv.KeyDown, AddressOf OnDgvKeyDown
            AddHandler _dgv.KeyUp, Sub(s, e) OnKeyUp(e)
            AddHandler _dgv.KeyPress, Sub(s, e) OnKeyPress(e)
            AddHandler _dgv.MouseClick, Sub(s, e) OnMouseClick(e)
            AddHandler _dgv.MouseDown, Sub(s, e) OnMouseDown(e)
            AddHandler _dgv.MouseUp, Sub(s, e) OnMouseUp(e)
            AddHandler _dgv.Click, Sub(s, e) OnClick(e)
            AddHandler _dgv.DoubleClick, Sub(s, e) OnDoubleClick(e)
            AddHandler _dgv.GotFocus, AddressOf OnInnerGotFocus
            ApplyLayout()
        End Sub

        ''' <summary>The WinForms DataGridView that shows and edits the rows.</summary>
        Public ReadOnly Property DataGridView As WF.DataGridView
            Get
                ' The library's grid has no DataGridView member, so code that reaches the rows
                ' through it works only against these files.
                Return _dgv
            End Get
        End Property

        Public ReadOnly Property DisplayLayout As UltraGridLayout
            Get
                Return _layout
            End Get
        End Property

        ''' <summary>A DataTable, DataView, DataSet (with DataMember, or its first table) or any list.</summary>
        Public Property DataSource As Object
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

        Private Sub Bind()
            _binding += 1
            Try
                ' A DataSet shows the table named by DataMember (its first table when there is none such);
                ' any other source is shown as it is and DataMember does not apply.
                Dim member = ""
                Dim ds = TryCast(_dataSource, DataSet)
                If ds IsNot Nothing AndAlso ds.Tables.Count > 0 Then
                    member = If(ds.Tables.Contains(_dataMember), ds.Tables(_dataMember).TableName, ds.Tables(0).TableName)
                End If
                If _dgv.DataSource IsNot _dataSource OrElse Not String.Equals(_dgv.DataMember, member) Then
                    _rowCache.Clear()
                    _dgv.DataSource = Nothing
                    _dgv.DataMember = member
                    _dgv.DataSource = _dataSource
                    If Not String.Equals(_dgv.DataMember, member) Then _dgv.DataMember = member
                End If
                SyncColumns(True)
                _lastRow = _dgv.CurrentRow
                _lastCell = _dgv.CurrentCell
            Finally
                _binding -= 1
            End Try
        End Sub

        Public ReadOnly Property Rows As RowsCollection
            Get
                Return _rows
            End Get
        End Property

        Public ReadOnly Property Selected As Selected
            Get
                Return _selected
            End Get
        End Property

        ''' <summary>The row of the DataGridView's current cell.</summary>
        Public Property ActiveRow As UltraGridRow
            Get
                Dim r = _dgv.CurrentRow
                If r Is Nothing OrElse r.IsNewRow OrElse r.Index < 0 Then Return Nothing
                Return RowFor(r)
            End Get
            Set(value As UltraGridRow)
                If value Is Nothing Then
                    _dgv.CurrentCell = Nothing
                Else
                    value.Activate()
                End If
            End Set
        End Property

        ''' <summary>The DataGridView's current cell.</summary>
        Public Property ActiveCell As UltraGridCell
            Get
                Dim c = _dgv.CurrentCell
                If c Is Nothing OrElse c.RowIndex < 0 OrElse c.ColumnIndex < 0 Then Return Nothing
                Dim r = RowFor(_dgv.Rows(c.RowIndex))
                Return r.Cells(KeyOf(_dgv.Columns(c.ColumnIndex)))
            End Get
            Set(value As UltraGridCell)
                If value Is Nothing Then
                    _dgv.CurrentCell = Nothing
                Else
                    value.Activate()
                End If
            End Set
        End Property

        ''' <summary>
        ''' Only stored; nothing here reads it. The library's grid uses it to decide when an edited
        ''' cell's value is written to the data source. Here UpdateData commits at once whatever the
        ''' setting holds.
        ''' </summary>
        Public Property UpdateMode As UpdateMode = UpdateMode.Default
        ''' <summary>
        ''' Only stored; nothing here reads it. In the library it chooses whether the grid is drawn
        ''' with the operating system's themes.
        ''' </summary>
        Public Property UseOsThemes As DefaultableBoolean = DefaultableBoolean.Default

        ''' <summary>Commits the current cell's typed text and ends the row's edit, so the values reach the data source; the cell being typed in stays in edit mode.</summary>
        Public Sub UpdateData()
            If _dgv.IsCurrentCellInEditMode Then _dgv.CommitEdit(WF.DataGridViewDataErrorContexts.Commit)
            For Each r In _rowCache.Values
                r.ClearChanged()
            Next
            If _dgv.DataSource IsNot Nothing AndAlso _dgv.BindingContext IsNot Nothing Then
                Try
                    Dim cm = TryCast(_dgv.BindingContext(_dgv.DataSource, _dgv.DataMember), WF.CurrencyManager)
                    If cm IsNot Nothing Then cm.EndCurrentEdit()
                Catch ex As ArgumentException
                End Try
            End If
        End Sub

        Public Overrides Sub Refresh()
            MyBase.Refresh()
            _dgv.Refresh()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            SyncColumns(True)
        End Sub

        ' ---- rows and columns -------------------------------------------------------------------

        Friend Function RowFor(r As WF.DataGridViewRow) As UltraGridRow
            Dim u As UltraGridRow = Nothing
            If Not _rowCache.TryGetValue(r, u) Then
                u = New UltraGridRow(Me, r)
                _rowCache(r) = u
            End If
            Return u
        End Function

        Private ReadOnly Property RowCount As Integer Implements IRowsOwner.RowCount
            Get
                Dim n = _dgv.Rows.Count
                If n > 0 AndAlso _dgv.Rows(n - 1).IsNewRow Then n -= 1
                Return n
            End Get
        End Property

        Private Function RowAt(index As Integer) As UltraGridRow Implements IRowsOwner.RowAt
            Return RowFor(_dgv.Rows(index))
        End Function

        ''' <summary>Makes a cell of the row current: the column's, else the current column, else the first shown.</summary>
        Friend Function ActivateRow(row As UltraGridRow, column As UltraGridColumn) As Boolean
            Dim r = row.DgvRow
            If r Is Nothing OrElse r.DataGridView IsNot _dgv OrElse r.Index < 0 OrElse Not r.Visible Then Return False
            Dim colIndex = -1
            If column IsNot Nothing AndAlso column.DgvColumn IsNot Nothing AndAlso column.DgvColumn.DataGridView Is _dgv AndAlso column.DgvColumn.Visible Then colIndex = column.DgvColumn.Index
            If colIndex < 0 AndAlso _dgv.CurrentCell IsNot Nothing AndAlso _dgv.Columns(_dgv.CurrentCell.ColumnIndex).Visible Then colIndex = _dgv.CurrentCell.ColumnIndex
            If colIndex < 0 Then
                Dim first = _dgv.Columns.Cast(Of WF.DataGridViewColumn)().Where(Function(c) c.Visible).OrderBy(Function(c) c.DisplayIndex).FirstOrDefault()
                If first Is Nothing Then Return False
                colIndex = first.Index
            End If
            Dim target = r.Cells(colIndex)
            If _inCurrentCellChanged AndAlso IsHandleCreated Then
                ' Setting the current cell from inside its own change event is refused by the
                ' DataGridView; it is done right after the event instead.
                BeginInvoke(New Action(Sub() SetCurrentCell(target)))
                Return True
            End If
            Return SetCurrentCell(target)
        End Function

        Private Function SetCurrentCell(target As WF.DataGridViewCell) As Boolean
            If target.DataGridView IsNot _dgv OrElse target.RowIndex < 0 Then Return False
            If _dgv.CurrentCell IsNot target Then _dgv.CurrentCell = target
            Return _dgv.CurrentCell Is target
        End Function

        Friend Shared Function KeyOf(dc As WF.DataGridViewColumn) As String
            If Not String.IsNullOrEmpty(dc.DataPropertyName) Then Return dc.DataPropertyName
            Return dc.Name
        End Function

        Friend ReadOnly Property Band0 As UltraGridBand
            Get
                Return _layout.Bands(0)
            End Get
        End Property

        ''' <summary>Attaches band 0's columns to the DataGridView's columns (creating what is missing).</summary>
        Friend Sub SyncColumns(allowReplace As Boolean)
            If _syncing Then Return
            _syncing = True
            Try
                Dim band = Band0
                Dim seen As New Dictionary(Of String, WF.DataGridViewColumn)(StringComparer.OrdinalIgnoreCase)
                For Each dc As WF.DataGridViewColumn In New List(Of WF.DataGridViewColumn)(_dgv.Columns.Cast(Of WF.DataGridViewColumn)())
                    Dim key = KeyOf(dc)
                    If seen.ContainsKey(key) Then
                        ' A column that the stand-in put in place and one the DataGridView generated again.
                        If allowReplace Then
                            If dc.IsDataBound AndAlso Not TypeOf dc Is WF.DataGridViewTextBoxColumn Then
                                _dgv.Columns.Remove(seen(key))
                                seen(key) = dc
                            Else
                                _dgv.Columns.Remove(dc)
                                Continue For
                            End If
                        End If
                    Else
                        seen(key) = dc
                    End If
                    Dim col = band.Columns.Find(key)
                    If col Is Nothing Then
                        col = New UltraGridColumn(key)
                        band.Columns.AddInternal(col)
                    End If
                    Dim target = dc
                    If allowReplace Then target = ReplaceIfNeeded(col, dc)
                    If col.DgvColumn IsNot target Then col.Attach(target) Else col.ApplyToDgv()
                Next
                For Each c In band.Columns.List
                    If c.DgvColumn IsNot Nothing AndAlso c.DgvColumn.DataGridView IsNot _dgv Then c.DgvColumn = Nothing
                Next
                Dim ordered = band.Columns.List.OrderBy(Function(c) If(c.DgvColumn Is Nothing, Integer.MaxValue, c.DgvColumn.Index)).ToList()
                band.Columns.List.Clear()
                band.Columns.List.AddRange(ordered)
                ApplyPositions()
                ApplyLayout()
            Finally
                _syncing = False
            End Try
        End Sub

        ''' <summary>A column of Style Button becomes a DataGridView button column (its value is the button's text).</summary>
        Private Function ReplaceIfNeeded(col As UltraGridColumn, dc As WF.DataGridViewColumn) As WF.DataGridViewColumn
            ' Of all the column styles, only Button changes the DataGridView column. EditButton,
            ' DropDown, DropDownList and the rest keep the generated column, while the library's
            ' grid shows the matching editor, such as an edit button or a drop-down, for each.
            If col.Style <> ColumnStyle.Button OrElse TypeOf dc Is WF.DataGridViewButtonColumn Then Return dc
            Dim result As New WF.DataGridViewButtonColumn()
            result.Name = dc.Name
            result.DataPropertyName = dc.DataPropertyName
            result.HeaderText = dc.HeaderText
            result.Width = dc.Width
            result.Visible = dc.Visible
            Dim idx = dc.Index
            _dgv.Columns.RemoveAt(idx)
            _dgv.Columns.Insert(idx, result)
            Return result
        End Function

        ''' <summary>Puts the columns in the order of their Header.VisiblePosition.</summary>
        Friend Sub ApplyPositions()
            Dim cols = Band0.Columns.List.Where(Function(c) c.DgvColumn IsNot Nothing AndAlso c.DgvColumn.DataGridView Is _dgv).ToList()
            If Not cols.Any(Function(c) c.Header.VisiblePositionSet >= 0) Then Return
            Dim ordered = cols.OrderBy(Function(c) If(c.Header.VisiblePositionSet >= 0, c.Header.VisiblePositionSet, 100000 + c.DgvColumn.Index)).ToList()
            For i = 0 To ordered.Count - 1
                If ordered(i).DgvColumn.DisplayIndex <> i Then ordered(i).DgvColumn.DisplayIndex = i
            Next
        End Sub

        Private Function EffectiveOverride(Of T)(pick As Func(Of UltraGridOverride, T), isDefault As Func(Of T, Boolean)) As T
            Dim bo As UltraGridOverride = Nothing
            If _layout.Bands.Count > 0 Then bo = _layout.Bands(0).OverrideOrNothing
            If bo IsNot Nothing AndAlso Not isDefault(pick(bo)) Then Return pick(bo)
            Return pick(_layout.Override)
        End Function

        Friend ReadOnly Property EffectiveCellClickAction As CellClickAction
            Get
                Return EffectiveOverride(Function(o) o.CellClickAction, Function(v) v = CellClickAction.Default)
            End Get
        End Property

        Friend ReadOnly Property DeleteAllowed As Boolean
            Get
                Return EffectiveOverride(Function(o) o.AllowDelete, Function(v) v = DefaultableBoolean.Default) <> DefaultableBoolean.False
            End Get
        End Property

        ''' <summary>Hands the override settings on to the DataGridView.</summary>
        Friend Sub ApplyLayout()
            If _dgv Is Nothing Then Return
            Dim allowUpdate = EffectiveOverride(Function(o) o.AllowUpdate, Function(v) v = DefaultableBoolean.Default)
            Dim rowSel = EffectiveOverride(Function(o) o.RowSelectors, Function(v) v = DefaultableBoolean.Default)
            Dim selType = EffectiveOverride(Function(o) o.SelectTypeRow, Function(v) v = SelectType.Default)
            Dim headerClick = EffectiveOverride(Function(o) o.HeaderClickAction, Function(v) v = HeaderClickAction.Default)
            Dim cellClick = EffectiveCellClickAction
            _dgv.ReadOnly = (allowUpdate = DefaultableBoolean.False)
            _dgv.RowHeadersVisible = (rowSel <> DefaultableBoolean.False)
            _dgv.MultiSelect = Not (selType = SelectType.None OrElse selType = SelectType.Single)
            Dim mode = If(cellClick = CellClickAction.RowSelect, WF.DataGridViewSelectionMode.FullRowSelect, WF.DataGridViewSelectionMode.RowHeaderSelect)
            If _dgv.SelectionMode <> mode Then _dgv.SelectionMode = mode
            _dgv.EditMode = If(cellClick = CellClickAction.RowSelect, WF.DataGridViewEditMode.EditProgrammatically, WF.DataGridViewEditMode.EditOnKeystrokeOrF2)
            ' SortSingle and SortMulti both give the DataGridView's automatic sort, which orders
            ' by one column at a time. The library's SortMulti can also sort by several columns.
            ' Select, like Default and None, only turns sorting off here and selects no column.
            Dim sortMode = If(headerClick = HeaderClickAction.SortSingle OrElse headerClick = HeaderClickAction.SortMulti, WF.DataGridViewColumnSortMode.Automatic, WF.DataGridViewColumnSortMode.NotSortable)
            For Each dc As WF.DataGridViewColumn In _dgv.Columns
                If dc.SortMode <> sortMode Then dc.SortMode = sortMode
            Next
        End Sub

        ' ---- deleting --------------------------------------------------------------------------

        ''' <summary>Raises BeforeRowsDeleted; unless cancelled (or the prompt is answered No) deletes the rows.</summary>
        Friend Function DeleteRows(rows As UltraGridRow(), prompt As Boolean) As Boolean
            If rows.Length = 0 Then Return False
            Dim e As New BeforeRowsDeletedEventArgs(rows, prompt)
            RaiseEvent BeforeRowsDeleted(Me, e)
            If e.Cancel Then Return False
            If e.DisplayPromptMsg Then
                Dim answer = WF.MessageBox.Show("You have selected " & rows.Length & " row(s) for deletion." & vbCrLf & "Choose Yes to delete the row(s) or No to exit.", "Delete Rows", WF.MessageBoxButtons.YesNo, WF.MessageBoxIcon.Exclamation)
                If answer <> WF.DialogResult.Yes Then Return False
            End If
            If _dgv.IsCurrentCellInEditMode Then _dgv.CancelEdit()
            For Each r In rows
                Dim drv = TryCast(r.ListObject, DataRowView)
                If drv IsNot Nothing Then
                    drv.Delete()
                ElseIf r.DgvRow IsNot Nothing AndAlso r.DgvRow.DataGridView Is _dgv AndAlso r.DgvRow.Index >= 0 Then
                    _dgv.Rows.Remove(r.DgvRow)
                End If
                If r.DgvRow IsNot Nothing Then _rowCache.Remove(r.DgvRow)
            Next
            Return True
        End Function

        ' ---- events handed on from the DataGridView ----------------------------------------------

        Private Sub OnDgvKeyDown(sender As Object, e As WF.KeyEventArgs)
            OnKeyDown(e)
            If e.Handled Then Return
            If e.KeyCode = WF.Keys.Down AndAlso e.Alt AndAlso OpenValueList() Then
                e.Handled = True
                Return
            End If
            If e.KeyCode = WF.Keys.Delete AndAlso e.Modifiers = WF.Keys.None AndAlso Not _dgv.IsCurrentCellInEditMode AndAlso DeleteAllowed Then
                Dim rows = _selected.Rows.ToArray()
                If rows.Length > 0 Then
                    DeleteRows(rows, True)
                    e.Handled = True
                End If
            End If
        End Sub

        Private Sub OnDgvRowsAdded(sender As Object, e As WF.DataGridViewRowsAddedEventArgs)
            ' InitializeRow is raised only as rows are added to the DataGridView. The library's
            ' grid raises it again when a row's values change (with ReInitialize set), which never
            ' happens here.
            For i = e.RowIndex To Math.Min(e.RowIndex + e.RowCount, _dgv.Rows.Count) - 1
                Dim r = _dgv.Rows(i)
                If Not r.IsNewRow Then RaiseEvent InitializeRow(Me, New InitializeRowEventArgs(RowFor(r)))
            Next
        End Sub

        Private Sub OnDgvCurrentCellChanged(sender As Object, e As EventArgs)
            Dim cell = _dgv.CurrentCell
            Dim row = If(cell Is Nothing OrElse cell.RowIndex < 0, Nothing, _dgv.Rows(cell.RowIndex))
            Dim rowChanged = row IsNot _lastRow
            Dim cellChanged = cell IsNot _lastCell
            If rowChanged AndAlso _lastRow IsNot Nothing Then
                Dim left As UltraGridRow = Nothing
                If _rowCache.TryGetValue(_lastRow, left) Then left.ClearChanged()
            End If
            _lastRow = row
            _lastCell = cell
            If _binding > 0 Then Return
            _inCurrentCellChanged = True
            Try
                If rowChanged AndAlso row IsNot Nothing Then RaiseEvent AfterRowActivate(Me, EventArgs.Empty)
                If cellChanged AndAlso cell IsNot Nothing Then RaiseEvent AfterCellActivate(Me, EventArgs.Empty)
            Finally
                _inCurrentCellChanged = False
            End Try
        End Sub

        Private Sub OnDgvCellClick(sender As Object, e As WF.DataGridViewCellEventArgs)
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Return
            If ValueListOf(e.ColumnIndex) IsNot Nothing AndAlso _dgv.CurrentCell IsNot Nothing AndAlso _dgv.CurrentCell.ColumnIndex = e.ColumnIndex AndAlso _dgv.CurrentCell.RowIndex = e.RowIndex Then
                OpenValueList()
                Return
            End If
            Dim act = EffectiveCellClickAction
            Dim colAct = Band0.Columns.Find(KeyOf(_dgv.Columns(e.ColumnIndex)))
            If colAct IsNot Nothing AndAlso colAct.CellClickAction <> CellClickAction.Default Then act = colAct.CellClickAction
            If act = CellClickAction.Default OrElse act = CellClickAction.Edit OrElse act = CellClickAction.EditAndSelectText Then
                Dim c = _dgv(e.ColumnIndex, e.RowIndex)
                If Not c.ReadOnly AndAlso Not _dgv.IsCurrentCellInEditMode AndAlso c Is _dgv.CurrentCell AndAlso TypeOf c Is WF.DataGridViewTextBoxCell Then
                    _dgv.BeginEdit(act = CellClickAction.EditAndSelectText)
                End If
            End If
        End Sub

        Private Sub OnDgvCellContentClick(sender As Object, e As WF.DataGridViewCellEventArgs)
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Return
            If TypeOf _dgv.Columns(e.ColumnIndex) Is WF.DataGridViewButtonColumn Then
                RaiseEvent ClickCellButton(Me, New CellEventArgs(CellAt(e.RowIndex, e.ColumnIndex)))
            End If
        End Sub

        Private Sub OnDgvCellDoubleClick(sender As Object, e As WF.DataGridViewCellEventArgs)
            If e.RowIndex < 0 OrElse e.RowIndex >= _dgv.Rows.Count Then Return
            RaiseEvent DoubleClickRow(Me, New DoubleClickRowEventArgs(RowFor(_dgv.Rows(e.RowIndex))))
        End Sub

        Friend Function CellAt(rowIndex As Integer, columnIndex As Integer) As UltraGridCell
            Return RowFor(_dgv.Rows(rowIndex)).Cells(KeyOf(_dgv.Columns(columnIndex)))
        End Function

        Private Sub OnDgvDirtyStateChanged(sender As Object, e As EventArgs)
            Dim c = _dgv.CurrentCell
            If c Is Nothing OrElse Not _dgv.IsCurrentCellDirty Then Return
            If TypeOf c Is WF.DataGridViewCheckBoxCell Then
                _dgv.CommitEdit(WF.DataGridViewDataErrorContexts.Commit)
                RaiseEvent CellChange(Me, New CellEventArgs(CellAt(c.RowIndex, c.ColumnIndex)))
            End If
        End Sub

        Private Sub OnDgvEditingControlShowing(sender As Object, e As WF.DataGridViewEditingControlShowingEventArgs)
            If _editControl IsNot Nothing Then
                RemoveHandler _editControl.TextChanged, AddressOf OnEditTextChanged
                RemoveHandler _editControl.KeyDown, AddressOf OnEditKeyDown
                RemoveHandler _editControl.KeyUp, AddressOf OnEditKeyUp
                RemoveHandler _editControl.KeyPress, AddressOf OnEditKeyPress
            End If
            _editControl = e.Control
            If _editControl Is Nothing Then Return
            Dim tb = TryCast(_editControl, WF.TextBox)
            If tb IsNot Nothing AndAlso _dgv.CurrentCell IsNot Nothing Then
                Dim col = Band0.Columns.Find(KeyOf(_dgv.Columns(_dgv.CurrentCell.ColumnIndex)))
                tb.CharacterCasing = If(col Is Nothing, WF.CharacterCasing.Normal, col.CharacterCasing)
            End If
            AddHandler _editControl.TextChanged, AddressOf OnEditTextChanged
            AddHandler _editControl.KeyDown, AddressOf OnEditKeyDown
            AddHandler _editControl.KeyUp, AddressOf OnEditKeyUp
            AddHandler _editControl.KeyPress, AddressOf OnEditKeyPress
        End Sub

        Private Sub OnEditTextChanged(sender As Object, e As EventArgs)
            Dim c = _dgv.CurrentCell
            If c Is Nothing OrElse Not _dgv.IsCurrentCellInEditMode Then Return
            RaiseEvent CellChange(Me, New CellEventArgs(CellAt(c.RowIndex, c.ColumnIndex)))
        End Sub

        Private Sub OnEditKeyDown(sender As Object, e As WF.KeyEventArgs)
            OnKeyDown(e)
            If Not e.Handled AndAlso e.KeyCode = WF.Keys.Down AndAlso e.Alt AndAlso OpenValueList() Then e.Handled = True
        End Sub

        Private Sub OnEditKeyUp(sender As Object, e As WF.KeyEventArgs)
            OnKeyUp(e)
        End Sub

        Private Sub OnEditKeyPress(sender As Object, e As WF.KeyPressEventArgs)
            OnKeyPress(e)
        End Sub

        ' ---- value lists: an UltraCombo (or UltraDropDown) set as a column's ValueList --------------

        Friend Function ValueListOf(columnIndex As Integer) As UltraCombo
            If columnIndex < 0 OrElse columnIndex >= _dgv.Columns.Count Then Return Nothing
            Dim col = Band0.Columns.Find(KeyOf(_dgv.Columns(columnIndex)))
            If col Is Nothing Then Return Nothing
            Return TryCast(col.ValueList, UltraCombo)
        End Function

        ''' <summary>The cell shows the list's display text for its value.</summary>
        Private Sub OnDgvCellFormatting(sender As Object, e As WF.DataGridViewCellFormattingEventArgs)
            Dim list = ValueListOf(e.ColumnIndex)
            If list Is Nothing OrElse e.Value Is Nothing OrElse TypeOf e.Value Is DBNull Then Return
            Dim text = list.DisplayTextOf(e.Value)
            If text IsNot Nothing Then
                e.Value = text
                e.FormattingApplied = True
            End If
        End Sub

        ''' <summary>A display text typed into the cell is stored as the list's value for it.</summary>
        Private Sub OnDgvCellParsing(sender As Object, e As WF.DataGridViewCellParsingEventArgs)
            Dim list = ValueListOf(e.ColumnIndex)
            If list Is Nothing OrElse e.Value Is Nothing Then Return
            Dim i = list.IndexOfDisplayText(Convert.ToString(e.Value))
            If i >= 0 Then
                e.Value = list.ValueAt(i)
                e.ParsingApplied = True
            End If
        End Sub

        ''' <summary>Where the DataGridView did not parse it, a display text that reached the cell is
        ''' replaced by the list's value for it.</summary>
        Private Sub OnDgvCellValueChanged(sender As Object, e As WF.DataGridViewCellEventArgs)
            If e.RowIndex < 0 OrElse InValueChanged Then Return
            Dim list = ValueListOf(e.ColumnIndex)
            If list Is Nothing Then Return
            Dim v = _dgv(e.ColumnIndex, e.RowIndex).Value
            If v Is Nothing OrElse TypeOf v Is DBNull OrElse list.DisplayTextOf(v) IsNot Nothing Then Return
            Dim i = list.IndexOfDisplayText(Convert.ToString(v))
            If i < 0 Then Return
            InValueChanged = True
            Try
                CellAt(e.RowIndex, e.ColumnIndex).Value = list.ValueAt(i)
            Finally
                InValueChanged = False
            End Try
        End Sub

        ''' <summary>True while the grid itself corrects a committed value (no further edit ending then).</summary>
        Friend Property InValueChanged As Boolean

        ''' <summary>Raises BeforeExitEditMode when the cell being typed in is about to leave edit mode (another
        ''' cell made current, EndEdit); Cancel keeps the cell in edit mode with its text.</summary>
        Private Sub OnDgvCellValidating(sender As Object, e As WF.DataGridViewCellValidatingEventArgs)
            If _exitingEdit OrElse Not _dgv.IsCurrentCellInEditMode Then Return
            ' A plain CancelEventArgs is passed here. The library raises BeforeExitEditMode with
            ' its own arguments type, which also tells whether the exit is forced or the edit is
            ' being cancelled.
            Dim args As New CancelEventArgs()
            _exitingEdit = True
            Try
                RaiseEvent BeforeExitEditMode(Me, args)
            Finally
                _exitingEdit = False
            End Try
            e.Cancel = args.Cancel
            If e.Cancel Then _keepCell = Nothing
        End Sub

        ''' <summary>True while BeforeExitEditMode runs: a value given then to the cell being left is kept
        ''' for it, where the DataGridView would write the typed text over it on leaving edit mode.</summary>
        Friend ReadOnly Property ExitingEdit As Boolean
            Get
                Return _exitingEdit
            End Get
        End Property

        Friend Sub KeepAfterEdit(cell As UltraGridCell, value As Object)
            _keepCell = cell
            _keepValue = value
        End Sub

        Private Sub OnDgvCellEndEdit(sender As Object, e As WF.DataGridViewCellEventArgs)
            Dim cell = _keepCell
            If cell Is Nothing Then Return
            _keepCell = Nothing
            InValueChanged = True
            Try
                cell.Value = _keepValue
            Finally
                InValueChanged = False
            End Try
        End Sub

        ''' <summary>The drop-down of the active cell's value list (its items are the list's rows).</summary>
        Public ReadOnly Property ValueListMenu As WF.ContextMenuStrip
            Get
                ' Not a member of the library's grid. Here the value list drops down as a context
                ' menu of display texts, one item per row. The library shows a drop-down grid of
                ' the list's rows and columns instead.
                Return _valueListMenu
            End Get
        End Property

        ''' <summary>Opens the active cell's value list (a click on such a cell or Alt+Down does it too).
        ''' Picking an item sets the cell's value, makes that row the list's ActiveRow, then raises
        ''' CellChange and AfterCellListCloseUp. False when the active cell has no value list.</summary>
        Public Function OpenValueList() As Boolean
            ' Like ValueListMenu, OpenValueList is not part of the library's grid.
            Dim c = _dgv.CurrentCell
            If c Is Nothing OrElse c.RowIndex < 0 Then Return False
            Dim list = ValueListOf(c.ColumnIndex)
            If list Is Nothing OrElse c.ReadOnly Then Return False
            _valueListCell = CellAt(c.RowIndex, c.ColumnIndex)
            _valueListMenu.Items.Clear()
            For i = 0 To list.Rows.Count - 1
                Dim item As New WF.ToolStripMenuItem(list.DisplayTextAt(i))
                item.Tag = i
                AddHandler item.Click, AddressOf OnValueListPick
                _valueListMenu.Items.Add(item)
            Next
            If IsHandleCreated AndAlso _dgv.Visible AndAlso _valueListMenu.Items.Count > 0 Then
                Dim r = _dgv.GetCellDisplayRectangle(c.ColumnIndex, c.RowIndex, False)
                _valueListMenu.Show(_dgv, New Point(r.Left, r.Bottom))
            End If
            Return True
        End Function

        Private Sub OnValueListPick(sender As Object, e As EventArgs)
            Dim cell = _valueListCell
            If cell Is Nothing Then Return
            Dim list = TryCast(cell.Column.ValueList, UltraCombo)
            If list Is Nothing Then Return
            Dim i = CInt(DirectCast(sender, WF.ToolStripItem).Tag)
            If _dgv.IsCurrentCellInEditMode Then _dgv.CancelEdit()
            cell.Value = list.ValueAt(i)
            list.SelectedIndex = i
            RaiseEvent CellChange(Me, New CellEventArgs(cell))
            RaiseEvent AfterCellListCloseUp(Me, New CellEventArgs(cell))
        End Sub

        Private Sub OnInnerGotFocus(sender As Object, e As EventArgs)
            _focusFromInner = True
            Try
                OnGotFocus(e)
            Finally
                _focusFromInner = False
            End Try
        End Sub

        Protected Overrides Sub OnGotFocus(e As EventArgs)
            If _focusFromInner Then
                MyBase.OnGotFocus(e)
            Else
                _dgv.Focus()
            End If
        End Sub

        ''' <summary>
        ''' The DataGridView, except that Tab stays on the cell for the form's key handlers (they move along
        ''' a line themselves on KeyUp) unless the layout's TabNavigation is NextCell.
        ''' </summary>
        Private Class InnerGrid
            Inherits WF.DataGridView
            Friend Owner As UltraGridBase

            Private Function LeavesTab(keyCode As WF.Keys) As Boolean
                Return keyCode = WF.Keys.Tab AndAlso Owner.DisplayLayout.TabNavigation <> TabNavigation.NextCell
            End Function

            Protected Overrides Function ProcessDialogKey(keyData As WF.Keys) As Boolean
                If LeavesTab(keyData And WF.Keys.KeyCode) Then Return True
                Return MyBase.ProcessDialogKey(keyData)
            End Function

            Protected Overrides Function ProcessDataGridViewKey(e As WF.KeyEventArgs) As Boolean
                If LeavesTab(e.KeyCode) Then Return True
                Return MyBase.ProcessDataGridViewKey(e)
            End Function
        End Class
    End Class

    ''' <summary>The grid control of the forms.</summary>
    Public Class UltraGrid
        Inherits UltraGridBase
    End Class

    ''' <summary>Selected rows of a grid.</summary>
    Public Class Selected
        Private ReadOnly _grid As UltraGridBase

        Friend Sub New(grid As UltraGridBase)
            _grid = grid
        End Sub

        Public ReadOnly Property Rows As SelectedRowsCollection
            Get
                ' Each call builds a new read-only snapshot of the DataGridView's selection, so
                ' adding or clearing has no effect on the grid. The library's Selected.Rows also
                ' accepts changes such as Clear.
                Return New SelectedRowsCollection(_grid)
            End Get
        End Property
    End Class

    ''' <summary>The DataGridView's selected rows, in row order.</summary>
    Public Class SelectedRowsCollection
        Implements IEnumerable(Of UltraGridRow)

        Private ReadOnly _list As New List(Of UltraGridRow)

        Friend Sub New(grid As UltraGridBase)
            Dim dgv = grid.DataGridView
            Dim rows = dgv.SelectedRows.Cast(Of WF.DataGridViewRow)().Where(Function(r) Not r.IsNewRow AndAlso r.Index >= 0).OrderBy(Function(r) r.Index)
            For Each r In rows
                _list.Add(grid.RowFor(r))
            Next
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return _list.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As UltraGridRow
            Get
                Return _list(index)
            End Get
        End Property

        Friend Function ToArray() As UltraGridRow()
            Return _list.ToArray()
        End Function

        Public Function GetEnumerator() As IEnumerator(Of UltraGridRow) Implements IEnumerable(Of UltraGridRow).GetEnumerator
            Return _list.GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _list.GetEnumerator()
        End Function
    End Class

    ''' <summary>
    ''' A designer's DataSet gets its tables, and each table its columns, at their own EndInit, after the
    ''' grid's or combo's: the control binds again then.
    ''' </summary>
    Friend Module DesignerBinding
        Friend Sub WhenInitialized(source As Object, bind As Action)
            Dim init = TryCast(source, ISupportInitializeNotification)
            If init Is Nothing OrElse init.IsInitialized Then Return
            AddHandler init.Initialized, Sub()
                                             bind()
                                             Dim ds = TryCast(source, DataSet)
                                             If ds Is Nothing Then Return
                                             For Each t As DataTable In ds.Tables
                                                 WhenInitialized(t, bind)
                                             Next
                                         End Sub
        End Sub
    End Module
End Namespace
