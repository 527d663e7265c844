' Stand-in for the Infragistics WinForms controls, written for this project.
' UltraStatusBar: a WinForms StatusStrip; each UltraStatusPanel is a ToolStripStatusLabel.

Imports System.Collections.Generic
Imports System.ComponentModel
Imports WF = System.Windows.Forms

Namespace Infragistics.Win.UltraWinStatusBar

    ''' <summary>
    ''' Shows status panels as labels on a WinForms StatusStrip: Panels.AddRange keeps each panel in
    ''' a list and adds its ToolStripStatusLabel to the bar's items, and lookup by key ignores case
    ''' and throws KeyNotFoundException on a miss. A panel's Text, Width and ToolTipText go straight
    ''' to its label; setting Width turns off AutoSize, and SizingMode Automatic makes the label
    ''' spring.
    ''' </summary>
    Public Class UltraStatusBar
        Inherits WF.StatusStrip
        Implements ISupportInitialize

        Private ReadOnly _panels As PanelsCollection

        Public Sub New()
            _panels = New PanelsCollection(Me)
        End Sub

        Public ReadOnly Property Panels As PanelsCollection
            Get
                Return _panels
            End Get
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>Panels by index or key.</summary>
    Public Class PanelsCollection
        Implements IEnumerable(Of UltraStatusPanel)

        Private ReadOnly _list As New List(Of UltraStatusPanel)
        Private ReadOnly _bar As UltraStatusBar

        Friend Sub New(bar As UltraStatusBar)
            _bar = bar
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return _list.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As UltraStatusPanel
            Get
                Return _list(index)
            End Get
        End Property

        Default Public ReadOnly Property Item(key As String) As UltraStatusPanel
            Get
                For Each p In _list
                    If String.Equals(p.Key, key, StringComparison.OrdinalIgnoreCase) Then Return p
                Next
                Throw New KeyNotFoundException("Key not found: " & key)
            End Get
        End Property

        Public Sub AddRange(panels As UltraStatusPanel())
            For Each p In panels
                _list.Add(p)
                _bar.Items.Add(p.Label)
            Next
        End Sub

        Public Function GetEnumerator() As IEnumerator(Of UltraStatusPanel) Implements IEnumerable(Of UltraStatusPanel).GetEnumerator
            Return _list.GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _list.GetEnumerator()
        End Function
    End Class

    ''' <summary>A panel of the status bar; Text and Width reach its label.</summary>
    Public Class UltraStatusPanel
        Friend ReadOnly Label As New WF.ToolStripStatusLabel()
        Private _sizingMode As PanelSizingMode = PanelSizingMode.Default

        Public Sub New()
            Label.TextAlign = Drawing.ContentAlignment.MiddleLeft
        End Sub

        Public Property Key As String = ""

        Public Property Text As String
            Get
                Return Label.Text
            End Get
            Set(value As String)
                Label.Text = value
            End Set
        End Property

        Public Property Width As Integer
            Get
                Return Label.Width
            End Get
            Set(value As Integer)
                Label.AutoSize = False
                Label.Width = value
            End Set
        End Property

        Public Property ToolTipText As String
            Get
                Return Label.ToolTipText
            End Get
            Set(value As String)
                Label.ToolTipText = value
            End Set
        End Property

        Public Property SizingMode As PanelSizingMode
            Get
                Return _sizingMode
            End Get
            Set(value As PanelSizingMode)
                _sizingMode = value
                Label.Spring = (value = PanelSizingMode.Automatic)
            End Set
        End Property

        Public Property Style As PanelStyle = PanelStyle.Text
        Public Property MarqueeInfo As New MarqueeInfo()
    End Class

    Public Class MarqueeInfo
        Public Property MarqueeStyle As MarqueeStyle = MarqueeStyle.Default
    End Class

End Namespace
