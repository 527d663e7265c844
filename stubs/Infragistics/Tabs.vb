' Stand-in for the Infragistics WinForms controls, written for this project.
' UltraTabControl: a control that holds a WinForms TabControl (property TabControl). Each UltraTab gets a
' TabPage, and the tab's UltraTabPageControl is moved into it.

Imports System.Collections.Generic
Imports System.ComponentModel
Imports WF = System.Windows.Forms

Namespace Infragistics.Win.UltraWinTabControl

    ''' <summary>Tabs by key or index; the selected TabPage is the active tab.</summary>
    Public Class UltraTabControl
        Inherits WF.Control
        Implements ISupportInitialize

        ''' <summary>
        ''' Shows tabs on a WinForms TabControl that fills this control. Tabs.AddRange hands each
        ''' tab to AddTab, which gives it a TabPage named by its key and moves its
        ''' UltraTabPageControl into that page through AttachPage. AttachPage runs again when the
        ''' page control is added here, when a tab's TabPage is set and at EndInit, and it leaves
        ''' alone a page control that already sits in another parent. ActiveTab maps the selected
        ''' TabPage back to its tab, and ActiveTabChanged is raised only when that tab differs from
        ''' the last one seen. Shared and unmatched pages are hidden.
        ''' </summary>
        Private ReadOnly _tabControl As New WF.TabControl()
        Private ReadOnly _tabs As UltraTabsCollection
        Private _previous As UltraTab

        Public Event ActiveTabChanged As EventHandler(Of ActiveTabChangedEventArgs)

        Public Sub New()
            _tabs = New UltraTabsCollection(Me)
            _tabControl.Dock = WF.DockStyle.Fill
            Controls.Add(_tabControl)
            AddHandler _tabControl.SelectedIndexChanged, AddressOf OnSelectedIndexChanged
            AddHandler _tabControl.Click, Sub(s, e) OnClick(e)
            AddHandler _tabControl.MouseClick, Sub(s, e) OnMouseClick(e)
        End Sub

        ''' <summary>The WinForms TabControl that shows the tabs.</summary>
        Public ReadOnly Property TabControl As WF.TabControl
            Get
                Return _tabControl
            End Get
        End Property

        Public ReadOnly Property Tabs As UltraTabsCollection
            Get
                Return _tabs
            End Get
        End Property

        Public Property SharedControlsPage As UltraTabSharedControlsPage
        Public Property Appearance As New Appearance()
        Public Property ActiveTabAppearance As New Appearance()
        Public Property TabOrientation As UltraWinTabs.TabOrientation = UltraWinTabs.TabOrientation.Default

        Public Property ActiveTab As UltraTab
            Get
                Dim page = _tabControl.SelectedTab
                If page Is Nothing Then Return Nothing
                Return _tabs.FirstOrDefault(Function(t) t.Page Is page)
            End Get
            Set(value As UltraTab)
                If value IsNot Nothing AndAlso value.Page IsNot Nothing Then _tabControl.SelectedTab = value.Page
            End Set
        End Property

        Public Property SelectedTab As UltraTab
            Get
                Return ActiveTab
            End Get
            Set(value As UltraTab)
                ActiveTab = value
            End Set
        End Property

        Private Sub OnSelectedIndexChanged(sender As Object, e As EventArgs)
            Dim current = ActiveTab
            If current Is _previous Then Return
            _previous = current
            RaiseEvent ActiveTabChanged(Me, New ActiveTabChangedEventArgs(current))
        End Sub

        Friend Sub AddTab(tab As UltraTab)
            tab.Owner = Me
            tab.Page = New WF.TabPage(If(tab.Text, ""))
            tab.Page.Name = tab.Key
            _tabControl.TabPages.Add(tab.Page)
            AttachPage(tab)
            If _previous Is Nothing Then _previous = ActiveTab
        End Sub

        ''' <summary>Moves the tab's page control into its TabPage.</summary>
        Friend Sub AttachPage(tab As UltraTab)
            Dim pc = tab.TabPage
            If pc Is Nothing OrElse tab.Page Is Nothing OrElse pc.Parent Is tab.Page Then Return
            If pc.Parent IsNot Nothing AndAlso pc.Parent IsNot Me Then Return
            ' At its designer size: docked while the new TabPage is still unsized, its anchored controls would drift.
            pc.Location = Drawing.Point.Empty
            tab.Page.Controls.Add(pc)
            pc.Visible = True
        End Sub

        Protected Overrides Sub OnControlAdded(e As WF.ControlEventArgs)
            MyBase.OnControlAdded(e)
            If TypeOf e.Control Is UltraTabSharedControlsPage Then
                e.Control.Visible = False
            ElseIf TypeOf e.Control Is UltraTabPageControl Then
                Dim tab = _tabs.FirstOrDefault(Function(t) t.TabPage Is e.Control)
                If tab IsNot Nothing Then AttachPage(tab) Else e.Control.Visible = False
            End If
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            For Each t In _tabs
                AttachPage(t)
            Next
        End Sub
    End Class

    ''' <summary>A tab: key, caption and its page control.</summary>
    Public Class UltraTab
        Private _text As String = ""
        Private _tabPage As UltraTabPageControl
        Friend Owner As UltraTabControl
        Friend Page As WF.TabPage

        Public Property Key As String = ""

        Public Property Text As String
            Get
                Return _text
            End Get
            Set(value As String)
                _text = If(value, "")
                If Page IsNot Nothing Then Page.Text = _text
            End Set
        End Property

        Public Property TabPage As UltraTabPageControl
            Get
                Return _tabPage
            End Get
            Set(value As UltraTabPageControl)
                _tabPage = value
                If value IsNot Nothing Then value.Tab = Me
                If Owner IsNot Nothing Then Owner.AttachPage(Me)
            End Set
        End Property

        ''' <summary>True when this is the shown tab; setting True shows it.</summary>
        Public Property Active As Boolean
            Get
                Return Owner IsNot Nothing AndAlso Owner.ActiveTab Is Me
            End Get
            Set(value As Boolean)
                If value AndAlso Owner IsNot Nothing Then Owner.ActiveTab = Me
            End Set
        End Property

        Public Overrides Function ToString() As String
            Return Text
        End Function
    End Class

    Public Class UltraTabsCollection
        Implements IEnumerable(Of UltraTab)

        Private ReadOnly _list As New List(Of UltraTab)
        Private ReadOnly _owner As UltraTabControl

        Friend Sub New(owner As UltraTabControl)
            _owner = owner
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return _list.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As UltraTab
            Get
                Return _list(index)
            End Get
        End Property

        Default Public ReadOnly Property Item(key As String) As UltraTab
            Get
                For Each t In _list
                    If String.Equals(t.Key, key, StringComparison.OrdinalIgnoreCase) Then Return t
                Next
                Throw New ArgumentException("Key not found: " & key)
            End Get
        End Property

        Public Sub AddRange(tabs As UltraTab())
            For Each t In tabs
                _list.Add(t)
                _owner.AddTab(t)
            Next
        End Sub

        Public Function GetEnumerator() As IEnumerator(Of UltraTab) Implements IEnumerable(Of UltraTab).GetEnumerator
            Return _list.GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _list.GetEnumerator()
        End Function
    End Class

    ''' <summary>The page that holds a tab's controls.</summary>
    Public Class UltraTabPageControl
        Inherits WF.Panel

        Friend Tab As UltraTab
    End Class

    ''' <summary>Controls shown on every tab (none in this program; the page is kept hidden).</summary>
    Public Class UltraTabSharedControlsPage
        Inherits WF.Panel
    End Class

    Public Class ActiveTabChangedEventArgs
        Inherits EventArgs

        Public Sub New(tab As UltraTab)
            Me.Tab = tab
        End Sub

        Public ReadOnly Property Tab As UltraTab
    End Class

End Namespace
