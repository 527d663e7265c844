' Declares the designer-generated half of a form that holds two masked text boxes, two radio
' buttons, a combo box, preview and exit buttons and a Crystal report viewer, and whose
' constructor only calls InitializeComponent. Each new form also creates its own MyCls, myClsTrn
' and DSJual1 instances. Dispose frees the component container first, then the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmSJPrint
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TTips As System.Windows.Forms.ToolTip
    Friend WithEvents ErrProv As System.Windows.Forms.ErrorProvider
    Friend WithEvents UltraGroupBox1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Btnexit As System.Windows.Forms.Button
    Friend WithEvents BtnPreview As System.Windows.Forms.Button
    Friend WithEvents LblMin As System.Windows.Forms.Label
    Friend WithEvents TBoxNo2 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TBoxNo1 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CRptV As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Friend WithEvents RBtn2 As System.Windows.Forms.RadioButton
    Friend WithEvents RBtn1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents CmbHRD As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' VB runs these field initializers before the constructor body, so the objects exist before
    ''' InitializeComponent.
    ''' </summary>
    Dim MyCls As New WELTEVIK
    Dim myClsTrn As New WELTEVIKTra
    ''' <summary>
    ''' Public, so any code holding the form can set or read these directly.
    ''' </summary>
    Public strpes As String
    Public strcons As String
    Public intfprint As Integer
    Public DSJual1 As New DSJual

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components may be Nothing, and disposing is False on finalizer calls, when managed
            ' objects must not be touched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Inside Finally, so the base form is released even if disposing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
