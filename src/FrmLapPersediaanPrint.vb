' Designer half of a WinForms form that declares the report-filter controls: three radio buttons,
' the location, period, type and product combos, two date pickers, a price check box, preview and
' exit buttons, and a Crystal Reports viewer. It also holds the MySQL connection and command,
' several DataTables and a DsLapGudang dataset for whatever code fills the report. The constructor
' builds the controls, and Dispose releases the designer's component container before the base
' form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmLapPersediaanPrint
    Inherits System.Windows.Forms.Form
    Friend WithEvents TTips As System.Windows.Forms.ToolTip
    Friend WithEvents ErrProv As System.Windows.Forms.ErrorProvider
    Friend WithEvents UltraGroupBox1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents RBtn2 As System.Windows.Forms.RadioButton
    Friend WithEvents RBtn1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CBoLok As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Dtp2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Dtp1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Btnexit As System.Windows.Forms.Button
    Friend WithEvents BtnPreview As System.Windows.Forms.Button
    Friend WithEvents LblMin As System.Windows.Forms.Label
    Friend WithEvents CRptV As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents CboPeriod As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents RBtn3 As System.Windows.Forms.RadioButton
    Friend WithEvents CBoxPrice As System.Windows.Forms.CheckBox
    Friend WithEvents CboJenis As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents CboProduk As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents Label7 As System.Windows.Forms.Label

    Dim _KonFig As New WELTEVIK
    Dim _ObjTra As New WELTEVIKTra
    Dim objUser As New WELTEVIKUser
    ''' <summary>
    ''' Only the connection object is created here; nothing in this part opens it or sets its
    ''' connection string.
    ''' </summary>
    Dim MyCon As New MySql.Data.MySqlClient.MySqlConnection
    Dim MyCmd As MySql.Data.MySqlClient.MySqlCommand
    Dim objTrace As String
    ''' <summary>
    ''' Each table and the dataset are created empty once per form instance and stay alive for the
    ''' form's lifetime.
    ''' </summary>
    Dim _Table As New DataTable
    Dim dtLok As New DataTable
    Dim dtPrd As New DataTable
    Dim dtTrp As New DataTable
    Dim dsLapGud As New DsLapGudang


    ''' <summary>
    ''' InitializeComponent must run first, since the WithEvents control fields above are not set
    ''' anywhere else in this part.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The container is disposed only on an explicit Dispose call, not when disposing is
            ' False.
            If disposing Then
                ' components stays Nothing when no container-owned components exist, so the check
                ' avoids a NullReferenceException.
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
        Finally
            ' Being in Finally, the base form is disposed even if components.Dispose throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

End Class
