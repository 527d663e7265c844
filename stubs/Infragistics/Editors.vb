' Stand-in for the Infragistics WinForms controls, written for this project.
' UltraCurrencyEditor: a WinForms TextBox whose Value is a Decimal. Typing sets Value; setting Value
' shows it with the decimals of MaskInput (two when there is no mask).

Imports System.ComponentModel
Imports System.Globalization
Imports WF = System.Windows.Forms

Namespace Infragistics.Win.UltraWinEditors

    ''' <summary>
    ''' Derived from the WinForms TextBox, while the library's editor is a control of its own. The
    ''' mask never restricts typing here; only OnKeyPress drops keys other than digits, separators
    ''' and the minus sign.
    ''' </summary>
    Public Class UltraCurrencyEditor
        Inherits WF.TextBox
        Implements ISupportInitialize

        Private _value As Decimal
        Private _maskInput As String = ""
        Private _showing As Boolean

        Public Event ValueChanged As EventHandler

        Public Sub New()
            TextAlign = WF.HorizontalAlignment.Right
            ShowValue()
        End Sub

        Public Property Value As Decimal
            Get
                Return _value
            End Get
            Set(value As Decimal)
                Dim changed = (value <> _value)
                _value = value
                ShowValue()
                If changed Then RaiseEvent ValueChanged(Me, EventArgs.Empty)
            End Set
        End Property

        ''' <summary>The input mask; only its decimals after the point are used.</summary>
        Public Property MaskInput As String
            Get
                Return _maskInput
            End Get
            Set(value As String)
                _maskInput = If(value, "")
                ShowValue()
            End Set
        End Property

        Public Property Appearance As New Appearance()

        Private ReadOnly Property Decimals As Integer
            Get
                If _maskInput = "" Then Return 2
                Dim p = _maskInput.LastIndexOf("."c)
                If p < 0 Then Return 0
                Return _maskInput.Substring(p + 1).Count(Function(c) c = "n"c OrElse c = "#"c OrElse c = "0"c)
            End Get
        End Property

        Private Sub ShowValue()
            _showing = True
            Try
                MyBase.Text = _value.ToString("N" & Decimals.ToString(), CultureInfo.CurrentCulture)
            Finally
                _showing = False
            End Try
        End Sub

        Private Shared Function TryRead(text As String, ByRef result As Decimal) As Boolean
            Dim nf = CultureInfo.CurrentCulture.NumberFormat
            Dim t = If(text, "").Replace(nf.CurrencySymbol, "").Trim()
            If t = "" Then
                result = 0D
                Return True
            End If
            Return Decimal.TryParse(t, NumberStyles.Number, CultureInfo.CurrentCulture, result)
        End Function

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            If _showing Then Return
            Dim d As Decimal
            If TryRead(MyBase.Text, d) AndAlso d <> _value Then
                _value = d
                RaiseEvent ValueChanged(Me, EventArgs.Empty)
            End If
        End Sub

        Protected Overrides Sub OnKeyPress(e As WF.KeyPressEventArgs)
            Dim nf = CultureInfo.CurrentCulture.NumberFormat
            Dim ch = e.KeyChar.ToString()
            If Not Char.IsControl(e.KeyChar) AndAlso Not Char.IsDigit(e.KeyChar) AndAlso ch <> nf.NumberDecimalSeparator AndAlso ch <> nf.NumberGroupSeparator AndAlso ch <> nf.NegativeSign Then
                e.Handled = True
            End If
            MyBase.OnKeyPress(e)
        End Sub

        Protected Overrides Sub OnLeave(e As EventArgs)
            ShowValue()
            MyBase.OnLeave(e)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
