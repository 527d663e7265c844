' Stand-in for the Infragistics WinForms controls, written for this project.
' Grid layout: DisplayLayout, bands, columns, headers and overrides. A column that is attached to a
' DataGridView column hands its settings on to it (Hidden, Width, caption, position, read-only, format).

Imports System.Collections.Generic
Imports System.Drawing
Imports WF = System.Windows.Forms

Namespace Infragistics.Win.UltraWinGrid

    ''' <summary>The grid's DisplayLayout: bands, the layout-wide override and look settings.</summary>
    Public Class UltraGridLayout
        Private ReadOnly _bands As BandsCollection
        Private ReadOnly _override As UltraGridOverride
        Friend ReadOnly Owner As Object

        Friend Sub New(owner As Object)
            Me.Owner = owner
            _bands = New BandsCollection(Me)
            _override = New UltraGridOverride(Me)
        End Sub

        Public ReadOnly Property Bands As BandsCollection
            Get
                Return _bands
            End Get
        End Property

        ''' <summary>Where the designer hands its bands; the first one added is band 0.</summary>
        Public ReadOnly Property BandsSerializer As BandsCollection
            Get
                Return _bands
            End Get
        End Property

        Public ReadOnly Property [Override] As UltraGridOverride
            Get
                Return _override
            End Get
        End Property

        Public Property Appearance As New Appearance()
        Public Property GroupByBox As New GroupByBox()
        Public Property BorderStyle As UIElementBorderStyle = UIElementBorderStyle.Default
        Public Property CaptionVisible As DefaultableBoolean = DefaultableBoolean.Default
        Public Property MaxColScrollRegions As Integer = 10
        Public Property MaxRowScrollRegions As Integer = 10
        Public Property ScrollBounds As ScrollBounds = ScrollBounds.Default
        Public Property ScrollStyle As ScrollStyle = ScrollStyle.Default
        Public Property ViewStyleBand As ViewStyleBand = ViewStyleBand.Vertical
        Public Property ViewStyle As ViewStyle = ViewStyle.MultiBand
        Public Property TabNavigation As TabNavigation = TabNavigation.Default
        Public Property CaptionAppearance As New Appearance()
        Public Property InterBandSpacing As Integer
        Public Property RowConnectorStyle As RowConnectorStyle = RowConnectorStyle.Default
        Public Property RowConnectorColor As Color = Color.Empty

        ''' <summary>Attaches the bands' columns again (after a band was added).</summary>
        Friend Sub Sync()
            Dim g = TryCast(Owner, UltraGridBase)
            If g IsNot Nothing Then g.SyncColumns(True)
            Dim c = TryCast(Owner, UltraCombo)
            If c IsNot Nothing Then c.SyncColumns()
        End Sub

        ''' <summary>Applies the settings to the DataGridView behind the grid (nothing for a combo).</summary>
        Friend Sub Apply()
            Dim g = TryCast(Owner, UltraGridBase)
            If g IsNot Nothing Then g.ApplyLayout()
        End Sub
    End Class

    ''' <summary>The group-by box settings (kept, not shown).</summary>
    Public Class GroupByBox
        Public Property Appearance As New Appearance()
        Public Property BandLabelAppearance As New Appearance()
        Public Property PromptAppearance As New Appearance()
        Public Property BorderStyle As UIElementBorderStyle = UIElementBorderStyle.Default
    End Class

    ''' <summary>Behaviour settings for a band or the whole layout. The ones a DataGridView can do are applied.</summary>
    Public Class UltraGridOverride
        Private ReadOnly _layout As UltraGridLayout
        Private _allowUpdate As DefaultableBoolean = DefaultableBoolean.Default
        Private _allowDelete As DefaultableBoolean = DefaultableBoolean.Default
        Private _allowAddNew As AllowAddNew = AllowAddNew.Default
        Private _cellClickAction As CellClickAction = CellClickAction.Default
        Private _headerClickAction As HeaderClickAction = HeaderClickAction.Default
        Private _rowSelectors As DefaultableBoolean = DefaultableBoolean.Default
        Private _selectTypeRow As SelectType = SelectType.Default

        Friend Sub New(layout As UltraGridLayout)
            _layout = layout
        End Sub

        Private Sub Changed()
            If _layout IsNot Nothing Then _layout.Apply()
        End Sub

        Public Property AllowUpdate As DefaultableBoolean
            Get
                Return _allowUpdate
            End Get
            Set(value As DefaultableBoolean)
                _allowUpdate = value
                Changed()
            End Set
        End Property

        Public Property AllowDelete As DefaultableBoolean
            Get
                Return _allowDelete
            End Get
            Set(value As DefaultableBoolean)
                _allowDelete = value
                Changed()
            End Set
        End Property

        Public Property AllowAddNew As AllowAddNew
            Get
                Return _allowAddNew
            End Get
            Set(value As AllowAddNew)
                _allowAddNew = value
                Changed()
            End Set
        End Property

        Public Property CellClickAction As CellClickAction
            Get
                Return _cellClickAction
            End Get
            Set(value As CellClickAction)
                _cellClickAction = value
                Changed()
            End Set
        End Property

        Public Property HeaderClickAction As HeaderClickAction
            Get
                Return _headerClickAction
            End Get
            Set(value As HeaderClickAction)
                _headerClickAction = value
                Changed()
            End Set
        End Property

        Public Property RowSelectors As DefaultableBoolean
            Get
                Return _rowSelectors
            End Get
            Set(value As DefaultableBoolean)
                _rowSelectors = value
                Changed()
            End Set
        End Property

        Public Property SelectTypeRow As SelectType
            Get
                Return _selectTypeRow
            End Get
            Set(value As SelectType)
                _selectTypeRow = value
                Changed()
            End Set
        End Property

        Public Property ActiveCellAppearance As New Appearance()
        Public Property ActiveRowAppearance As New Appearance()
        Public Property CardAreaAppearance As New Appearance()
        Public Property CellAppearance As New Appearance()
        Public Property EditCellAppearance As New Appearance()
        Public Property GroupByRowAppearance As New Appearance()
        Public Property HeaderAppearance As New Appearance()
        Public Property RowAppearance As New Appearance()
        Public Property SelectedRowAppearance As New Appearance()
        Public Property TemplateAddRowAppearance As New Appearance()
        Public Property RowSelectorAppearance As New Appearance()
        Public Property BorderStyleCell As UIElementBorderStyle = UIElementBorderStyle.Default
        Public Property BorderStyleRow As UIElementBorderStyle = UIElementBorderStyle.Default
        Public Property CellPadding As Integer
        Public Property HeaderStyle As HeaderStyle = HeaderStyle.Default
        Public Property SelectTypeCol As SelectType = SelectType.Default
        Public Property SelectTypeCell As SelectType = SelectType.Default
        Public Property RowSpacingBefore As Integer
        Public Property RowSelectorWidth As Integer
        Public Property HotTrackHeaderAppearance As New Appearance()
        Public Property ColumnAutoSizeMode As ColumnAutoSizeMode = ColumnAutoSizeMode.Default
        Public Property AllowMultiCellOperations As AllowMultiCellOperation = AllowMultiCellOperation.Default
    End Class

    ''' <summary>Bands by index or key. Asking for a band past the end adds an empty one (the DataGridView shows one band).</summary>
    Public Class BandsCollection
        Implements IEnumerable(Of UltraGridBand)

        Private ReadOnly _list As New List(Of UltraGridBand)
        Private ReadOnly _layout As UltraGridLayout

        Friend Sub New(layout As UltraGridLayout)
            _layout = layout
        End Sub

        Friend ReadOnly Property Layout As UltraGridLayout
            Get
                Return _layout
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return _list.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As UltraGridBand
            Get
                While _list.Count <= index
                    ' Infragistics throws for a band index past the end. This stub instead fills
                    ' the gap with placeholder bands: the first gets parent index -1 and the rest
                    ' 0. Add later puts the designer's band in place of the first placeholder.
                    Dim b As New UltraGridBand("Band " & _list.Count.ToString(), If(_list.Count = 0, -1, 0))
                    b.IsPlaceholder = True
                    b.Layout = _layout
                    b.Index = _list.Count
                    _list.Add(b)
                End While
                Return _list(index)
            End Get
        End Property

        ''' <summary>Adds a band. A band that the stand-in made up before the designer's came takes its place.</summary>
        Public Sub Add(band As UltraGridBand)
            band.Layout = _layout
            Dim i = _list.FindIndex(Function(b) b.IsPlaceholder)
            If i >= 0 Then
                For Each c In _list(i).Columns.List
                    c.DgvColumn = Nothing
                Next
                _list(i) = band
            Else
                i = _list.Count
                _list.Add(band)
            End If
            band.Index = i
            For Each c In band.Columns
                c.Band = band
            Next
            _layout.Sync()
        End Sub

        Public Function GetEnumerator() As IEnumerator(Of UltraGridBand) Implements IEnumerable(Of UltraGridBand).GetEnumerator
            Return _list.GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _list.GetEnumerator()
        End Function
    End Class

    ''' <summary>A band: its columns and override.</summary>
    Public Class UltraGridBand
        Private ReadOnly _columns As ColumnsCollection
        Private _override As UltraGridOverride

        ''' <summary>
        ''' parentIndex is ignored in this stub, so no band knows a parent band. In Infragistics the
        ''' designer passes it to tie a child band to the band at that index.
        ''' </summary>
        Public Sub New(key As String, parentIndex As Integer)
            Me.Key = key
            _columns = New ColumnsCollection(Me)
        End Sub

        Public Property Key As String
        Friend Property Index As Integer
        Friend Property Layout As UltraGridLayout

        Public Overrides Function ToString() As String
            Return Key
        End Function
        Friend Property IsPlaceholder As Boolean

        Public ReadOnly Property Columns As ColumnsCollection
            Get
                Return _columns
            End Get
        End Property

        Public ReadOnly Property [Override] As UltraGridOverride
            Get
                If _override Is Nothing Then _override = New UltraGridOverride(Layout)
                Return _override
            End Get
        End Property

        Friend ReadOnly Property OverrideOrNothing As UltraGridOverride
            Get
                Return _override
            End Get
        End Property

        Public Property ColHeaderLines As Integer = 1
        Public Property Header As New HeaderBase()

        Friend ReadOnly Property Grid As UltraGridBase
            Get
                If Layout Is Nothing Then Return Nothing
                Return TryCast(Layout.Owner, UltraGridBase)
            End Get
        End Property
    End Class

    ''' <summary>Columns by key (any case) or index. For a bound grid, index i is the DataGridView's column i.</summary>
    Public Class ColumnsCollection
        Implements IEnumerable(Of UltraGridColumn)

        Private ReadOnly _list As New List(Of UltraGridColumn)
        Private ReadOnly _band As UltraGridBand

        Friend Sub New(band As UltraGridBand)
            _band = band
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return _list.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As UltraGridColumn
            Get
                Return _list(index)
            End Get
        End Property

        Default Public ReadOnly Property Item(key As String) As UltraGridColumn
            Get
                Dim c = Find(key)
                If c Is Nothing Then Throw New ArgumentException("Key not found: '" & key & "'" & vbCrLf & "Parameter name: key")
                Return c
            End Get
        End Property

        Friend Function Find(key As String) As UltraGridColumn
            If key Is Nothing Then Return Nothing
            For Each c In _list
                If String.Equals(c.Key, key, StringComparison.Ordinal) Then Return c
            Next
            For Each c In _list
                If String.Equals(c.Key, key, StringComparison.OrdinalIgnoreCase) Then Return c
            Next
            Return Nothing
        End Function

        ''' <summary>Designer columns (objects are UltraGridColumn).</summary>
        Public Sub AddRange(columns As Object())
            For Each o In columns
                Dim c = TryCast(o, UltraGridColumn)
                If c IsNot Nothing AndAlso Not _list.Contains(c) Then
                    c.Band = _band
                    _list.Add(c)
                End If
            Next
            Dim g = _band.Grid
            If g IsNot Nothing Then g.SyncColumns(True)
        End Sub

        Friend Sub AddInternal(c As UltraGridColumn)
            c.Band = _band
            _list.Add(c)
        End Sub

        Friend ReadOnly Property List As List(Of UltraGridColumn)
            Get
                Return _list
            End Get
        End Property

        Friend Function IndexOf(c As UltraGridColumn) As Integer
            Return _list.IndexOf(c)
        End Function

        Public Function GetEnumerator() As IEnumerator(Of UltraGridColumn) Implements IEnumerable(Of UltraGridColumn).GetEnumerator
            Return _list.GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _list.GetEnumerator()
        End Function
    End Class

    ''' <summary>A column header: caption and position.</summary>
    Public Class HeaderBase
        Friend Column As UltraGridColumn
        Private _caption As String
        Private _visiblePosition As Integer = -1

        Public Property Caption As String
            Get
                If _caption IsNot Nothing Then Return _caption
                If Column IsNot Nothing AndAlso Column.DgvColumn IsNot Nothing Then Return Column.DgvColumn.HeaderText
                If Column IsNot Nothing Then Return Column.Key
                Return ""
            End Get
            Set(value As String)
                _caption = value
                If Column IsNot Nothing Then Column.ApplyToDgv()
            End Set
        End Property

        Friend ReadOnly Property CaptionSet As Boolean
            Get
                Return _caption IsNot Nothing
            End Get
        End Property

        Public Property VisiblePosition As Integer
            Get
                If Column IsNot Nothing AndAlso Column.DgvColumn IsNot Nothing Then Return Column.DgvColumn.DisplayIndex
                Return _visiblePosition
            End Get
            Set(value As Integer)
                _visiblePosition = value
                If Column IsNot Nothing AndAlso Column.Band IsNot Nothing AndAlso Column.Band.Grid IsNot Nothing Then Column.Band.Grid.ApplyPositions()
            End Set
        End Property

        Friend ReadOnly Property VisiblePositionSet As Integer
            Get
                Return _visiblePosition
            End Get
        End Property

        Public Property Appearance As New Appearance()
        Public Property Editor As Object
    End Class

    ''' <summary>A column. Settings are handed on to the DataGridView column it is attached to.</summary>
    Public Class UltraGridColumn
        Private _hidden As Boolean
        Private _width As Integer = -1
        Private _cellActivation As Activation = Activation.AllowEdit
        Private _style As ColumnStyle = ColumnStyle.Default
        Private _format As String
        Private _valueList As Object
        Private ReadOnly _header As New HeaderBase()
        Friend DgvColumn As WF.DataGridViewColumn

        Public Sub New(key As String)
            Me.Key = key
            _header.Column = Me
        End Sub

        Public Sub New(key As String, index As Integer, valueList As Object, sortIndex As Integer, sortIndicator As SortIndicator, groupBy As Boolean)
            ' index, sortIndex, sortIndicator and groupBy are ignored in this stub, and only the
            ' key and value list are kept. In Infragistics the designer passes them so that the
            ' column starts with that sort and group-by state.
            Me.New(key)
            _valueList = valueList
        End Sub

        Public Property Key As String
        Public Property Band As UltraGridBand

        Public ReadOnly Property Index As Integer
            Get
                If Band IsNot Nothing Then Return Band.Columns.IndexOf(Me)
                If DgvColumn IsNot Nothing Then Return DgvColumn.Index
                Return -1
            End Get
        End Property

        Public ReadOnly Property Header As HeaderBase
            Get
                Return _header
            End Get
        End Property

        Public Property Hidden As Boolean
            Get
                Return _hidden
            End Get
            Set(value As Boolean)
                _hidden = value
                ApplyToDgv()
            End Set
        End Property

        Public Property Width As Integer
            Get
                If DgvColumn IsNot Nothing Then Return DgvColumn.Width
                Return If(_width < 0, 100, _width)
            End Get
            Set(value As Integer)
                _width = value
                ApplyToDgv()
            End Set
        End Property

        Public Property CellActivation As Activation
            Get
                Return _cellActivation
            End Get
            Set(value As Activation)
                _cellActivation = value
                ApplyToDgv()
            End Set
        End Property

        Public Property Style As ColumnStyle
            Get
                Return _style
            End Get
            Set(value As ColumnStyle)
                _style = value
                If Band IsNot Nothing AndAlso Band.Grid IsNot Nothing Then Band.Grid.SyncColumns(True)
            End Set
        End Property

        Public Property Format As String
            Get
                Return If(_format, "")
            End Get
            Set(value As String)
                _format = value
                ApplyToDgv()
            End Set
        End Property

        ''' <summary>An UltraCombo (or other list) whose rows the cell offers in a drop-down.</summary>
        Public Property ValueList As Object
            Get
                Return _valueList
            End Get
            Set(value As Object)
                _valueList = value
                If Band IsNot Nothing AndAlso Band.Grid IsNot Nothing Then Band.Grid.SyncColumns(True)
            End Set
        End Property

        ''' <summary>Overrides the band's CellClickAction for this column.</summary>
        Public Property CellClickAction As CellClickAction = CellClickAction.Default

        ''' <summary>Upper or lower case for what is typed into the column's cells.</summary>
        Public Property CharacterCasing As WF.CharacterCasing = WF.CharacterCasing.Normal

        Public Property CellAppearance As New Appearance()
        Public Property CellButtonAppearance As New Appearance()
        Public Property MaskInput As String = ""
        Public Property MaskClipMode As UltraWinMaskedEdit.MaskMode = UltraWinMaskedEdit.MaskMode.Raw
        Public Property MaskDisplayMode As UltraWinMaskedEdit.MaskMode = UltraWinMaskedEdit.MaskMode.Raw
        Public Property ButtonDisplayStyle As ButtonDisplayStyle = ButtonDisplayStyle.Default

        Public Overrides Function ToString() As String
            Return Key
        End Function

        Friend Sub Attach(dc As WF.DataGridViewColumn)
            DgvColumn = dc
            ApplyToDgv()
        End Sub

        ''' <summary>Hands the settings on to the attached DataGridView column.</summary>
        Friend Sub ApplyToDgv()
            Dim dc = DgvColumn
            If dc Is Nothing Then Return
            dc.Visible = Not _hidden
            If _width >= 0 Then dc.Width = Math.Max(_width, dc.MinimumWidth)
            If _header.CaptionSet Then dc.HeaderText = _header.Caption
            dc.ReadOnly = (_cellActivation <> Activation.AllowEdit) OrElse _style = ColumnStyle.DisplayText
            If _format IsNot Nothing Then dc.DefaultCellStyle.Format = _format
            If _cellActivation = Activation.Disabled Then dc.DefaultCellStyle.ForeColor = SystemColors.GrayText
        End Sub
    End Class

End Namespace
