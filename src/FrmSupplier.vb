' Declares the controls and private state of a Windows Forms window: a toolbar manager with four
' dock areas around a fill panel, a grid, a data set with one seven-column table, and a group box
' of labelled text boxes plus a date picker. The private fields hold helper objects, a MySQL
' connection and command, an SQL string, status values, and one variable per entry box. Field
' initializers run before the constructor body, so the helper objects and the connection already
' exist when InitializeComponent builds the controls.
Imports MySql.Data.MySqlClient
Imports Infragistics.Win.UltraWinToolbars
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmSupplier
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent creates every control declared below and assigns it to its WithEvents
    ''' field, which attaches any Handles clauses; code that touches these fields must run after
    ''' this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes the base form release its handle even if disposing the component
        ' container throws.
        Try
            ' When disposing is False the call comes from finalization, so managed components are
            ' left alone.
            If disposing Then
                ' The container can be Nothing if the designer placed no components that need it.
                If components IsNot Nothing Then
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
    ''' The toolbar manager lays out its toolbars through the four dock areas declared next.
    ''' </summary>
    Friend WithEvents TBarMgr As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents FrmSupplier_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _FrmSupplier_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _FrmSupplier_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _FrmSupplier_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _FrmSupplier_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    ''' <summary>
    ''' DSSup holds DTSup, whose columns are DataColumn1 to DataColumn7; the seventh is declared
    ''' separately below.
    ''' </summary>
    Friend WithEvents DSSup As System.Data.DataSet
    Friend WithEvents DTSup As System.Data.DataTable
    Friend WithEvents DataColumn1 As System.Data.DataColumn
    Friend WithEvents DataColumn2 As System.Data.DataColumn
    Friend WithEvents DataColumn3 As System.Data.DataColumn
    Friend WithEvents DataColumn4 As System.Data.DataColumn
    Friend WithEvents DataColumn5 As System.Data.DataColumn
    Friend WithEvents DataColumn6 As System.Data.DataColumn
    Friend WithEvents ErrProv As System.Windows.Forms.ErrorProvider
    Friend WithEvents GridSupplier As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents DataColumn7 As System.Data.DataColumn
    Friend WithEvents Gbox1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TBoxPerson As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TBoxEmail As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TBoxWeb As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TBoxFax As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TBoxTlp As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TBoxPos As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TBoxalamat As System.Windows.Forms.TextBox
    Friend WithEvents TBoxKota As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents BtnUNew As System.Windows.Forms.Button
    Friend WithEvents TBoxNama As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TBoxKode As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TBoxNegara As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents DtpTgl As System.Windows.Forms.DateTimePicker
    Friend WithEvents TTips As System.Windows.Forms.ToolTip

    ''' <summary>
    ''' These three helper objects are created with the form, one instance each.
    ''' </summary>
    Private Fungsi As New WELTEVIK
    Private FungsiUser As New WELTEVIKUser
    Private FungsiTra As New WELTEVIKTra
    Private StatusBaru As Boolean
    ''' <summary>
    ''' The connection is created here without a connection string, so it must be configured before
    ''' it is opened.
    ''' </summary>
    Private Conn As New MySqlConnection
    Private Statusku As String
    Private SQLku As String
    ''' <summary>
    ''' Cmd stays Nothing until it is assigned.
    ''' </summary>
    Private Cmd As MySqlCommand
    ''' <summary>
    ''' From here on there is one String per text box, and TglLhrku is a DateTime.
    ''' </summary>
    Private Kodeku As String
    Private Namaku As String
    Private Negaraku As String
    Private Kotaku As String
    Private Alamatku As String
    Private Posku As String
    Private Teleponku As String
    Private Faxku As String
    Private Webku As String
    Private Emailku As String
    Private Personku As String
    ''' <summary>
    ''' As a DateTime this field starts at DateTime.MinValue, never Nothing.
    ''' </summary>
    Private TglLhrku As DateTime
End Class
