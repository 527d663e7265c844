' Stand-in for the Infragistics WinForms controls, written for this project.
' UltraToolTipManager: a component that keeps its settings (no tool tips are set on it in this program).

Imports System.ComponentModel
Imports WF = System.Windows.Forms

Namespace Infragistics.Win.UltraWinToolTip

    Public Class UltraToolTipManager
        Inherits Component

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public Property ContainingControl As WF.ContainerControl
        Public Property DisplayStyle As ToolTipDisplayStyle = ToolTipDisplayStyle.Default
    End Class

End Namespace
