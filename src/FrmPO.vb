' Declares the form's controls, a MySQL connection, lookup tables and working values as fields,
' and releases its component container when the form is disposed. Field initializers run in
' declaration order before the constructor body calls InitializeComponent. Several table fields
' are second names for one DataTable object, so a change made through any of them shows through
' all the others.
Imports MySql.Data.MySqlClient
Imports System.ComponentModel
Imports Infragistics.Win.UltraWinGrid
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmPO
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes the base Form release its own resources even if disposing the component
        ' container throws, and the container is touched only when disposing is True, meaning an
        ' explicit Dispose rather than finalization.
        Try
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handler methods bind to these toolbar dock areas through Handles clauses;
    ''' they stay Private, while the input controls below are Public and reachable from other code.
    ''' </summary>
    Private WithEvents _FrmMasuk_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Private WithEvents _FrmMasuk_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Private WithEvents _FrmMasuk_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Private WithEvents _FrmMasuk_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Public WithEvents RBtn3 As System.Windows.Forms.RadioButton
    Public WithEvents RBtn2 As System.Windows.Forms.RadioButton
    Public WithEvents RBtn1 As System.Windows.Forms.RadioButton
    Public WithEvents TBoxNo As System.Windows.Forms.MaskedTextBox
    Public WithEvents TBoxKet As System.Windows.Forms.TextBox
    Public WithEvents TBoxCons As System.Windows.Forms.TextBox
    Public WithEvents DSPO As System.Data.DataSet
    Public WithEvents TTips As System.Windows.Forms.ToolTip
    Public WithEvents ErrProv As System.Windows.Forms.ErrorProvider
    Public WithEvents DtpTgl As System.Windows.Forms.DateTimePicker
    Public WithEvents CBoSup As Infragistics.Win.UltraWinGrid.UltraCombo
    Public WithEvents DtpDel As System.Windows.Forms.DateTimePicker
    Public WithEvents CBoAddr As Infragistics.Win.UltraWinGrid.UltraCombo
    Public WithEvents GrdPO As Infragistics.Win.UltraWinGrid.UltraGrid
    Public WithEvents NUDLama As System.Windows.Forms.NumericUpDown
    Public WithEvents CEdtBayar As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Public WithEvents CEdtPPN As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Public WithEvents CEdtGTotal As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Public WithEvents CEdtTotal As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Public WithEvents CEdtDisc As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Public WithEvents CEdtDiscA As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents DataColumn6 As System.Data.DataColumn
    Friend WithEvents DataColumn11 As System.Data.DataColumn
    Friend WithEvents DataColumn12 As System.Data.DataColumn
    Public WithEvents CBoJenis As System.Windows.Forms.ComboBox
    Public WithEvents TBoxSPK As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents BtnCLose As System.Windows.Forms.Button

    ''' <summary>
    ''' These helper objects and the connection are created once per form instance, before
    ''' InitializeComponent runs; Cmd stays Nothing until some code assigns it.
    ''' </summary>
    Dim KPGM As New WELTEVIK
    Dim KU As New WELTEVIKUser
    Dim RC As Boolean
    Dim Conn As New MySqlConnection
    Dim Cmd As MySqlCommand
    Dim PickedProd As String
    Dim PN As String

    ''' <summary>
    ''' DTSUP, DTAddr and Dset3 must stay declared above the alias fields, because each alias copies
    ''' whatever reference the source field holds at that moment; if the aliases were moved above
    ''' them, they would start as Nothing.
    ''' </summary>
    Dim DTSUP As New DataTable
    Dim DTPRO As New DataTable
    Dim DTAddr As New DataTable
    ' Load fills the supplier and address lists as Dset1/Dset2 (and units as Dset3); the other
    ' parts read the same lists under the names beside them.
    Dim Dset1 As DataTable = DTSUP, TblSup As DataTable = DTSUP, fTable As DataTable = DTSUP
    Dim Dset2 As DataTable = DTAddr, DTADDR1 As DataTable = DTAddr, TblAddr As DataTable = DTAddr, fTableAddr As DataTable = DTAddr
    ''' <summary>
    ''' Dset3 comes first on this line, and declarators are initialized left to right, so UNIT
    ''' receives its instance rather than Nothing.
    ''' </summary>
    Dim Dset3 As New DataTable, UNIT As DataTable = Dset3
    Dim DDUnit As New UltraDropDown

    Dim CToSup As String
    Dim CToEmp As String
    Dim CToKasir As String
    Dim CToBrgProgress As String
    Dim CToAddr As String
    Dim CToBrgDone As String
    Dim sBarcode As String
    Dim QJProg As String
    Dim sPoNo As String

    Dim TglPO As Date
    Dim TglDel As Date
    Dim GTot As Decimal
    Dim UPPN As Decimal
    Dim Tot As Decimal
    Dim NoUPdate As Integer
    Dim CBoSupVal As New UltraCombo

    ''' <summary>
    ''' Any further constructor must also call InitializeComponent before using the control fields,
    ''' since they are Nothing until it runs.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
