' Stand-in for the Infragistics WinForms controls, written for this project.
' Infragistics.Win.Misc: group box, panel and button on their WinForms counterparts.

Imports System.ComponentModel
Imports WF = System.Windows.Forms

Namespace Infragistics.Win.Misc

    ''' <summary>A WinForms GroupBox; the header settings are kept only.</summary>
    Public Class UltraGroupBox
        Inherits WF.GroupBox
        Implements ISupportInitialize

        Public Property Appearance As New Appearance()
        Public Property HeaderAppearance As New Appearance()
        Public Property ContentAreaAppearance As New Appearance()
        Public Property HeaderBorderStyle As UIElementBorderStyle = UIElementBorderStyle.Default
        Public Property CaptionAlignment As GroupBoxCaptionAlignment = GroupBoxCaptionAlignment.Default
        Public Property HeaderPosition As GroupBoxHeaderPosition = GroupBoxHeaderPosition.Default

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>A WinForms Panel whose child controls go in ClientArea (a panel that fills it).</summary>
    Public Class UltraPanel
        Inherits WF.Panel
        Implements ISupportInitialize

        Private ReadOnly _clientArea As New WF.Panel()

        Public Sub New()
            _clientArea.Dock = WF.DockStyle.Fill
            Controls.Add(_clientArea)
        End Sub

        Public ReadOnly Property ClientArea As WF.Panel
            Get
                Return _clientArea
            End Get
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>A WinForms Button.</summary>
    Public Class UltraButton
        Inherits WF.Button
        Implements ISupportInitialize

        Public Shadows Property Appearance As New Appearance()

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
