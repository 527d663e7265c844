' Stand-in for the Infragistics WinForms controls, written for this project.
' UltraToolbarsManager: each UltraToolbar becomes a WinForms ToolStrip in the form's dock area (or docked on
' the DockWithinContainer form); each tool becomes a ToolStripItem whose click raises ToolClick with the tool.
' A popup menu tool becomes a drop-down. A tool's SharedProps (Caption, Visible, Enabled) are shared by
' every instance of its key and are handed on to the items.

Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Drawing
Imports WF = System.Windows.Forms

Namespace Infragistics.Win.UltraWinToolbars

    ''' <summary>Holds the tools and toolbars of a form and shows them as ToolStrips.</summary>
    Public Class UltraToolbarsManager
        Inherits Component
        Implements ISupportInitialize

        ''' <summary>
        ''' Shows each toolbar as a ToolStrip and each tool instance as a ToolStripItem, all built
        ''' again by Rebuild, which does nothing between BeginInit and EndInit. AddItem links an
        ''' instance to the manager's tool of the same key, puts the item in that tool's
        ''' SharedProps, copies the instance's caption, tooltip and shortcut there where those are
        ''' empty, and recurses into popup menus to at most eight levels. Place puts a strip in the
        ''' dock area of its position, else at the top of DockWithinContainer. Clicks and matching
        ''' form shortcuts raise ToolClick, after ending any grid cell edit, for visible enabled
        ''' tools only.
        ''' </summary>
        Private ReadOnly _tools As ToolsCollection
        Private ReadOnly _toolbars As ToolbarsCollection
        Private ReadOnly _dockAreas As New List(Of UltraToolbarsDockArea)
        Private ReadOnly _builtProps As New List(Of SharedProps)
        Private _container As WF.Control
        Private _keyForm As WF.Form
        Private _initializing As Boolean
        Private _visible As Boolean = True

        Public Event ToolClick As EventHandler(Of ToolClickEventArgs)

        Public Sub New()
            _tools = New ToolsCollection(Me, Nothing)
            _toolbars = New ToolbarsCollection(Me)
        End Sub

        Public Sub New(container As IContainer)
            Me.New()
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        ''' <summary>The manager's own tools (one per key); toolbars and menus hold instances of them.</summary>
        Public ReadOnly Property Tools As ToolsCollection
            Get
                Return _tools
            End Get
        End Property

        Public ReadOnly Property Toolbars As ToolbarsCollection
            Get
                Return _toolbars
            End Get
        End Property

        Public Property DockWithinContainer As WF.Control
            Get
                Return _container
            End Get
            Set(value As WF.Control)
                _container = value
                HookKeys()
                Rebuild()
            End Set
        End Property

        Public Property DockWithinContainerBaseType As Type

        ''' <summary>Shows or hides every toolbar.</summary>
        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                For Each tb In _toolbars
                    If tb.ToolStrip IsNot Nothing Then tb.ToolStrip.Visible = _visible AndAlso tb.Visible
                Next
                For Each a In _dockAreas
                    a.FitToStrips()
                Next
            End Set
        End Property

        Public Property Appearance As New Appearance()
        Public Property DesignerFlags As Integer
        Public Property LockToolbars As Boolean
        Public Property MenuAnimationStyle As MenuAnimationStyle = MenuAnimationStyle.Default
        Public Property ShowFullMenusDelay As Integer
        Public Property UseLargeImagesOnMenu As Boolean
        Public Property UseLargeImagesOnToolbar As Boolean
        Public Property ShowShortcutsInToolTips As Boolean
        Public Property ShowQuickCustomizeButton As Boolean = True
        Public Property MdiMergeable As Boolean = True
        Public Property ImageSizeLarge As Size

        ''' <summary>The ToolStrip of the first toolbar (for a test or a form to reach the items).</summary>
        Public ReadOnly Property ToolStrip As WF.ToolStrip
            Get
                If _toolbars.Count = 0 Then Return Nothing
                Return _toolbars(0).ToolStrip
            End Get
        End Property

        ''' <summary>The ToolStrips of all toolbars, in toolbar order.</summary>
        Public ReadOnly Property ToolStrips As WF.ToolStrip()
            Get
                Return _toolbars.Where(Function(t) t.ToolStrip IsNot Nothing).Select(Function(t) t.ToolStrip).ToArray()
            End Get
        End Property

        ''' <summary>The first ToolStripItem shown for the tool with this key (Nothing when the key is on no toolbar).</summary>
        Public Function ToolStripItem(key As String) As WF.ToolStripItem
            Dim t = _tools.Find(key)
            If t IsNot Nothing AndAlso t.SharedProps.Items.Count > 0 Then Return t.SharedProps.Items(0)
            For Each p In _builtProps
                For Each item In p.Items
                    Dim tool = TryCast(item.Tag, ToolBase)
                    If tool IsNot Nothing AndAlso String.Equals(tool.Key, key, StringComparison.OrdinalIgnoreCase) Then Return item
                Next
            Next
            Return Nothing
        End Function

        Friend Sub RegisterDockArea(area As UltraToolbarsDockArea)
            If Not _dockAreas.Contains(area) Then _dockAreas.Add(area)
            Rebuild()
        End Sub

        Friend Sub UnregisterDockArea(area As UltraToolbarsDockArea)
            _dockAreas.Remove(area)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            _initializing = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            _initializing = False
            Rebuild()
        End Sub

        ''' <summary>The manager's tool for a key; an instance without one stands for itself.</summary>
        Friend Function RootOf(tool As ToolBase) As ToolBase
            Dim r = _tools.Find(tool.Key)
            Return If(r, tool)
        End Function

        ''' <summary>Builds the ToolStrips and their items again from the toolbars and tools.</summary>
        Friend Sub Rebuild()
            If _initializing Then Return
            For Each p In _builtProps
                p.Items.Clear()
            Next
            _builtProps.Clear()
            For Each t In _tools
                t.Manager = Me
            Next
            For Each tb In _toolbars
                If tb.ToolStrip Is Nothing Then
                    tb.ToolStrip = New WF.ToolStrip()
                    tb.ToolStrip.GripStyle = WF.ToolStripGripStyle.Hidden
                    tb.ToolStrip.Name = tb.Key
                    tb.ToolStrip.Tag = tb
                End If
                Dim strip = tb.ToolStrip
                strip.Items.Clear()
                For Each inst In tb.Tools
                    AddItem(strip.Items, inst, True, 0)
                Next
                strip.Visible = _visible AndAlso tb.Visible
                Place(tb)
            Next
            For Each a In _dockAreas
                a.FitToStrips()
            Next
        End Sub

        Private Sub AddItem(items As WF.ToolStripItemCollection, inst As ToolBase, topLevel As Boolean, depth As Integer)
            If depth > 8 Then Return
            inst.Manager = Me
            Dim root = RootOf(inst)
            inst.Root = If(root Is inst, Nothing, root)
            If inst.Root IsNot Nothing Then root.SharedProps.TakeFrom(inst.OwnProps)
            Dim item As WF.ToolStripItem
            Dim popup = TryCast(root, PopupMenuTool)
            If popup IsNot Nothing Then
                Dim drop As WF.ToolStripDropDownItem
                If topLevel Then drop = New WF.ToolStripDropDownButton() Else drop = New WF.ToolStripMenuItem()
                For Each child In popup.Tools
                    AddItem(drop.DropDownItems, child, False, depth + 1)
                Next
                item = drop
            ElseIf topLevel Then
                item = New WF.ToolStripButton()
            Else
                item = New WF.ToolStripMenuItem()
            End If
            item.Name = inst.Key
            item.Tag = inst
            If popup Is Nothing Then AddHandler item.Click, AddressOf OnItemClick
            inst.Item = item
            Dim props = root.SharedProps
            props.Items.Add(item)
            If Not _builtProps.Contains(props) Then _builtProps.Add(props)
            props.ApplyTo(item, root.Key)
            items.Add(item)
        End Sub

        Private Sub Place(tb As UltraToolbar)
            Dim strip = tb.ToolStrip
            Dim area = _dockAreas.FirstOrDefault(Function(a) a.DockedPosition = tb.DockedPosition)
            If area IsNot Nothing Then
                strip.Dock = If(tb.DockedPosition = DockedPosition.Left OrElse tb.DockedPosition = DockedPosition.Right, WF.DockStyle.Left, WF.DockStyle.Top)
                If strip.Parent IsNot area Then area.Controls.Add(strip)
            ElseIf _container IsNot Nothing Then
                strip.Dock = WF.DockStyle.Top
                If strip.Parent IsNot _container Then _container.Controls.Add(strip)
            End If
        End Sub

        Private Sub OnItemClick(sender As Object, e As EventArgs)
            Dim item = DirectCast(sender, WF.ToolStripItem)
            Dim inst = TryCast(item.Tag, ToolBase)
            If inst Is Nothing Then Return
            Dim props = inst.SharedProps
            If Not props.Visible OrElse Not props.Enabled Then Return
            CommitGridEdits()
            RaiseEvent ToolClick(Me, New ToolClickEventArgs(inst))
        End Sub

        ''' <summary>The container form sees keys first, so a tool's Shortcut clicks the tool.</summary>
        Private Sub HookKeys()
            Dim f = TryCast(_container, WF.Form)
            If f Is _keyForm Then Return
            If _keyForm IsNot Nothing Then RemoveHandler _keyForm.KeyDown, AddressOf OnFormKeyDown
            _keyForm = f
            If f IsNot Nothing Then
                f.KeyPreview = True
                AddHandler f.KeyDown, AddressOf OnFormKeyDown
            End If
        End Sub

        Private Sub OnFormKeyDown(sender As Object, e As WF.KeyEventArgs)
            If e.Handled Then Return
            For Each t In _tools
                Dim p = t.SharedProps
                If p.Shortcut = WF.Shortcut.None OrElse CInt(p.Shortcut) <> CInt(e.KeyData) Then Continue For
                If TypeOf t Is PopupMenuTool OrElse Not p.Visible OrElse Not p.Enabled Then Continue For
                Dim inst As ToolBase = Nothing
                If p.Items.Count > 0 Then inst = TryCast(p.Items(0).Tag, ToolBase)
                CommitGridEdits()
                RaiseEvent ToolClick(Me, New ToolClickEventArgs(If(inst, t)))
                e.Handled = True
                e.SuppressKeyPress = True
                Return
            Next
        End Sub

        ''' <summary>A click on a toolbar does not take the focus, so a cell still being typed into is
        ''' committed first, as leaving the cell would.</summary>
        Private Sub CommitGridEdits()
            If _container Is Nothing Then Return
            Dim stack As New Stack(Of WF.Control)
            stack.Push(_container)
            While stack.Count > 0
                Dim c = stack.Pop()
                Dim g = TryCast(c, UltraWinGrid.UltraGridBase)
                If g IsNot Nothing AndAlso g.DataGridView.IsCurrentCellInEditMode Then
                    Try
                        g.DataGridView.EndEdit()
                    Catch ex As Exception
                    End Try
                End If
                For Each child As WF.Control In c.Controls
                    stack.Push(child)
                Next
            End While
        End Sub
    End Class

    ''' <summary>A docking strip of the form; the manager puts the toolbars of its position in it.</summary>
    Public Class UltraToolbarsDockArea
        Inherits WF.Panel

        Private _manager As UltraToolbarsManager
        Private _position As DockedPosition = DockedPosition.Top

        Public Sub New()
            Dock = WF.DockStyle.Top
            Height = 0
        End Sub

        Public Property DockedPosition As DockedPosition
            Get
                Return _position
            End Get
            Set(value As DockedPosition)
                _position = value
                Select Case value
                    Case DockedPosition.Top : Dock = WF.DockStyle.Top
                    Case DockedPosition.Bottom : Dock = WF.DockStyle.Bottom
                    Case DockedPosition.Left : Dock = WF.DockStyle.Left
                    Case DockedPosition.Right : Dock = WF.DockStyle.Right
                End Select
                FitToStrips()
            End Set
        End Property

        Public Property ToolbarsManager As UltraToolbarsManager
            Get
                Return _manager
            End Get
            Set(value As UltraToolbarsManager)
                If _manager IsNot Nothing Then _manager.UnregisterDockArea(Me)
                _manager = value
                If _manager IsNot Nothing Then _manager.RegisterDockArea(Me)
            End Set
        End Property

        ''' <summary>Sizes the area to the strips it holds (zero when it holds none).</summary>
        Friend Sub FitToStrips()
            Dim strips = Controls.OfType(Of WF.ToolStrip)().Where(Function(s) ShownByIntent(s)).ToList()
            If _position = DockedPosition.Left OrElse _position = DockedPosition.Right Then
                Width = strips.Sum(Function(s) s.Width)
            Else
                Height = strips.Sum(Function(s) s.Height)
            End If
        End Sub

        Private Shared Function ShownByIntent(s As WF.ToolStrip) As Boolean
            Dim tb = TryCast(s.Tag, UltraToolbar)
            If tb Is Nothing Then Return True
            Return tb.Visible AndAlso (tb.Manager Is Nothing OrElse tb.Manager.Visible)
        End Function

        Protected Overrides Sub OnControlAdded(e As WF.ControlEventArgs)
            MyBase.OnControlAdded(e)
            FitToStrips()
        End Sub
    End Class

    ''' <summary>A toolbar: its tool instances, shown as one ToolStrip.</summary>
    Public Class UltraToolbar
        Private ReadOnly _tools As ToolsCollection
        Private _visible As Boolean = True

        Public Sub New(key As String)
            Me.Key = key
            _tools = New ToolsCollection(Nothing, Me)
        End Sub

        Public Property Key As String
        Public Property Text As String = ""
        Public Property DockedColumn As Integer
        Public Property DockedRow As Integer
        Public Property DockedPosition As DockedPosition = DockedPosition.Top
        Public Property IsMainMenuBar As Boolean
        Friend Property Manager As UltraToolbarsManager

        Private _toolStrip As WF.ToolStrip

        ''' <summary>The ToolStrip that shows this toolbar.</summary>
        Public Property ToolStrip As WF.ToolStrip
            Get
                Return _toolStrip
            End Get
            Friend Set(value As WF.ToolStrip)
                _toolStrip = value
            End Set
        End Property

        Public ReadOnly Property Tools As ToolsCollection
            Get
                Return _tools
            End Get
        End Property

        Public ReadOnly Property NonInheritedTools As ToolsCollection
            Get
                Return _tools
            End Get
        End Property

        Friend Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                If ToolStrip IsNot Nothing Then
                    ToolStrip.Visible = value AndAlso (Manager Is Nothing OrElse Manager.Visible)
                    Dim area = TryCast(ToolStrip.Parent, UltraToolbarsDockArea)
                    If area IsNot Nothing Then area.FitToStrips()
                End If
            End Set
        End Property
    End Class

    ''' <summary>The toolbars of a manager, by index or key.</summary>
    Public Class ToolbarsCollection
        Implements IEnumerable(Of UltraToolbar)

        Private ReadOnly _list As New List(Of UltraToolbar)
        Private ReadOnly _manager As UltraToolbarsManager

        Friend Sub New(manager As UltraToolbarsManager)
            _manager = manager
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return _list.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As UltraToolbar
            Get
                Return _list(index)
            End Get
        End Property

        Public Sub AddRange(toolbars As UltraToolbar())
            For Each t In toolbars
                t.Manager = _manager
                _list.Add(t)
            Next
            _manager.Rebuild()
        End Sub

        Public Function GetEnumerator() As IEnumerator(Of UltraToolbar) Implements IEnumerable(Of UltraToolbar).GetEnumerator
            Return _list.GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _list.GetEnumerator()
        End Function
    End Class

    ''' <summary>Tools by index or key (any case). The manager's collection holds one tool per key;
    ''' a toolbar's or a popup menu's holds instances.</summary>
    Public Class ToolsCollection
        Implements IEnumerable(Of ToolBase)

        Private ReadOnly _list As New List(Of ToolBase)
        Private ReadOnly _manager As UltraToolbarsManager
        Private ReadOnly _toolbar As UltraToolbar
        Friend Popup As PopupMenuTool

        Friend Sub New(manager As UltraToolbarsManager, toolbar As UltraToolbar)
            _manager = manager
            _toolbar = toolbar
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return _list.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As ToolBase
            Get
                Return _list(index)
            End Get
        End Property

        Default Public ReadOnly Property Item(key As String) As ToolBase
            Get
                Dim t = Find(key)
                If t Is Nothing Then Throw New KeyNotFoundException("Key not found: " & key)
                Return t
            End Get
        End Property

        Friend Function Find(key As String) As ToolBase
            If key Is Nothing Then Return Nothing
            For Each t In _list
                If String.Equals(t.Key, key, StringComparison.Ordinal) Then Return t
            Next
            For Each t In _list
                If String.Equals(t.Key, key, StringComparison.OrdinalIgnoreCase) Then Return t
            Next
            Return Nothing
        End Function

        Friend Function IndexOf(tool As ToolBase) As Integer
            Return _list.IndexOf(tool)
        End Function

        Public Sub AddRange(tools As ToolBase())
            For Each t In tools
                t.ParentCollection = Me
                _list.Add(t)
            Next
            Changed()
        End Sub

        Private Sub Changed()
            Dim m = _manager
            If m Is Nothing AndAlso _toolbar IsNot Nothing Then m = _toolbar.Manager
            If m Is Nothing AndAlso Popup IsNot Nothing Then m = Popup.Manager
            If m IsNot Nothing Then m.Rebuild()
        End Sub

        Public Function GetEnumerator() As IEnumerator(Of ToolBase) Implements IEnumerable(Of ToolBase).GetEnumerator
            Return _list.GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _list.GetEnumerator()
        End Function
    End Class

    ''' <summary>A tool. Instances of one key share the manager tool's SharedProps.</summary>
    Public MustInherit Class ToolBase
        Private ReadOnly _ownProps As New SharedProps()

        Protected Sub New(key As String)
            Me.Key = key
        End Sub

        Public Property Key As String
        Friend Property Manager As UltraToolbarsManager
        Friend Property Root As ToolBase
        Friend Property ParentCollection As ToolsCollection
        Friend Property Item As WF.ToolStripItem

        ''' <summary>The position of the tool in the toolbar, menu or manager collection that holds it.</summary>
        Public ReadOnly Property Index As Integer
            Get
                If ParentCollection Is Nothing Then Return -1
                Return ParentCollection.IndexOf(Me)
            End Get
        End Property

        Friend ReadOnly Property OwnProps As SharedProps
            Get
                Return _ownProps
            End Get
        End Property

        Public ReadOnly Property SharedProps As SharedProps
            Get
                If Root IsNot Nothing Then Return Root.SharedProps
                If Manager IsNot Nothing Then
                    Dim r = Manager.RootOf(Me)
                    If r IsNot Me Then Return r.SharedProps
                End If
                Return _ownProps
            End Get
        End Property

        ''' <summary>What the designer sets on an instance; the same shared settings here.</summary>
        Public ReadOnly Property SharedPropsInternal As SharedProps
            Get
                Return SharedProps
            End Get
        End Property

        ''' <summary>The ToolStripItem shown for this tool (the first one, for a manager tool on several toolbars).</summary>
        Public ReadOnly Property ToolStripItem As WF.ToolStripItem
            Get
                If Item IsNot Nothing Then Return Item
                If SharedProps.Items.Count > 0 Then Return SharedProps.Items(0)
                Return Nothing
            End Get
        End Property

        Public Overrides Function ToString() As String
            Return Key
        End Function
    End Class

    Public Class ButtonTool
        Inherits ToolBase

        Public Sub New(key As String)
            MyBase.New(key)
        End Sub
    End Class

    ''' <summary>A menu: its tools are shown as a drop-down.</summary>
    Public Class PopupMenuTool
        Inherits ToolBase

        Private ReadOnly _tools As New ToolsCollection(Nothing, Nothing)

        Public Sub New(key As String)
            MyBase.New(key)
            _tools.Popup = Me
        End Sub

        Public ReadOnly Property Tools As ToolsCollection
            Get
                Return _tools
            End Get
        End Property

        Public Property Settings As New PopupMenuSettings()
    End Class

    Public Class PopupMenuSettings
        Public Property PopupStyle As PopupStyle = PopupStyle.Default
    End Class

    ''' <summary>Settings shared by all instances of a tool key. Caption, Visible and Enabled reach the items.</summary>
    Public Class SharedProps
        Private _caption As String = ""
        Private _visible As Boolean = True
        Private _enabled As Boolean = True
        Friend ReadOnly Items As New List(Of WF.ToolStripItem)

        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(value As String)
                _caption = If(value, "")
                For Each i In Items
                    i.Text = If(_caption <> "", _caption, i.Name)
                Next
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                For Each i In Items
                    i.Visible = value
                Next
            End Set
        End Property

        Public Property Enabled As Boolean
            Get
                Return _enabled
            End Get
            Set(value As Boolean)
                _enabled = value
                For Each i In Items
                    i.Enabled = value
                Next
            End Set
        End Property

        Public Property ToolTipText As String = ""
        Public Property Shortcut As WF.Shortcut = WF.Shortcut.None
        Public Property AppearancesSmall As New AppearanceHolder()
        Public Property AppearancesLarge As New AppearanceHolder()

        ''' <summary>Takes the settings the designer put on an instance, where the manager's tool has none.</summary>
        Friend Sub TakeFrom(other As SharedProps)
            If other Is Me Then Return
            If _caption = "" AndAlso other._caption <> "" Then _caption = other._caption
            If ToolTipText = "" AndAlso other.ToolTipText <> "" Then ToolTipText = other.ToolTipText
            If Shortcut = WF.Shortcut.None Then Shortcut = other.Shortcut
        End Sub

        Friend Sub ApplyTo(item As WF.ToolStripItem, key As String)
            item.Text = If(_caption <> "", _caption, key)
            item.Visible = _visible
            item.Enabled = _enabled
            If ToolTipText <> "" Then item.ToolTipText = ToolTipText
        End Sub
    End Class

    Public Class AppearanceHolder
        Public Property Appearance As New Appearance()
    End Class

    Public Class ToolClickEventArgs
        Inherits EventArgs

        Public Sub New(tool As ToolBase)
            Me.Tool = tool
        End Sub

        Public ReadOnly Property Tool As ToolBase
    End Class

End Namespace
