' Stand-in for the Infragistics WinForms controls, written for this project.
' Appearance objects: designer-only settings that just keep their values.

Imports System.Drawing

Namespace Infragistics.Win

    ''' <summary>A bag of look settings (colours, gradient, font, image, alignment). Nothing is drawn from it.</summary>
    Public Class Appearance
        Private ReadOnly _fontData As New FontData()

        Public Property BackColor As Color = Color.Empty
        Public Property BackColor2 As Color = Color.Empty
        Public Property ForeColor As Color = Color.Empty
        Public Property BorderColor As Color = Color.Empty
        Public Property BackGradientStyle As GradientStyle = GradientStyle.Default
        Public Property BackGradientAlignment As GradientAlignment = GradientAlignment.Default
        Public Property TextTrimming As TextTrimming = TextTrimming.Default
        Public Property TextHAlignAsString As String = ""
        Public Property TextVAlignAsString As String = ""
        Public Property ImageHAlign As HAlign = HAlign.Default
        Public Property ThemedElementAlpha As Alpha = Alpha.Default
        Public Property BorderAlpha As Alpha = Alpha.Default
        Public Property Image As Object

        Public ReadOnly Property FontData As FontData
            Get
                Return _fontData
            End Get
        End Property
    End Class

    ''' <summary>Font settings of an Appearance (kept, not applied).</summary>
    Public Class FontData
        Public Property BoldAsString As String = ""
        Public Property Bold As DefaultableBoolean = DefaultableBoolean.Default
        Public Property SizeInPoints As Single
    End Class

End Namespace
