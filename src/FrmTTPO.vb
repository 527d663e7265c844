' Partial Windows Forms class holding the form's designer-declared controls, its data set with ten
' columns, and private working fields for a MySQL connection, a command, a scratch table, text
' values and a date. The constructor runs InitializeComponent, which the WithEvents control fields
' depend on being assigned before any further setup. Dispose releases the component container and
' then always defers to the base form.
Imports MySql.Data.MySqlClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmTTPO
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally guarantees the base form is disposed even if disposing the container throws.
        Try
            If disposing Then
                ' The check skips container disposal when no container was assigned; when
                ' disposing is False only the base call runs.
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
    ''' Declaring controls WithEvents lets other parts of this partial class handle their events
    ''' through Handles clauses.
    ''' </summary>
    Friend WithEvents TBarMgr As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents FrmPO_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _FrmMasuk_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _FrmMasuk_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _FrmMasuk_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _FrmMasuk_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents Gbox1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents TBoxNo As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TBoxCons As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DSFAK As System.Data.DataSet
    Friend WithEvents DTFak As System.Data.DataTable
    Friend WithEvents DataColumn1 As System.Data.DataColumn
    Friend WithEvents DataColumn2 As System.Data.DataColumn
    Friend WithEvents DataColumn3 As System.Data.DataColumn
    Friend WithEvents DataColumn4 As System.Data.DataColumn
    Friend WithEvents TTips As System.Windows.Forms.ToolTip
    Friend WithEvents ErrProv As System.Windows.Forms.ErrorProvider
    Friend WithEvents DtpTgl As System.Windows.Forms.DateTimePicker
    Friend WithEvents GridFak As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents DataColumn5 As System.Data.DataColumn
    Friend WithEvents DataColumn6 As System.Data.DataColumn
    Friend WithEvents DataColumn7 As System.Data.DataColumn
    Friend WithEvents CboSup As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TBoxDari As System.Windows.Forms.TextBox
    Friend WithEvents DataColumn8 As System.Data.DataColumn
    Friend WithEvents DataColumn9 As System.Data.DataColumn
    Friend WithEvents DataColumn10 As System.Data.DataColumn

    ''' <summary>
    ''' These objects are created once per form instance, as fields initialise before the
    ''' constructor body runs.
    ''' </summary>
    Dim IDPeg As WELTEVIK = New WELTEVIK
    Dim User As WELTEVIKUser = New WELTEVIKUser
    Dim Tutup As Boolean
    ''' <summary>
    ''' The connection is created without a connection string, so one must be set before it can be
    ''' opened.
    ''' </summary>
    Dim Cn As New MySqlConnection
    ''' <summary>
    ''' The $ suffix types these fields as String; each starts as Nothing until assigned.
    ''' </summary>
    Dim StrTampung$
    Dim idvw$
    Dim qu$
    Dim Cmd As MySqlCommand
    Dim DT_Temp As New DataTable
    Dim NewNo$, NewID$
    Dim OldNo$, OldID$
    ''' <summary>
    ''' Tgl holds Date's minimum value until code assigns it.
    ''' </summary>
    Dim Tgl As Date
#Region "Konstruktor"
    ''' <summary>
    ''' Further initialisation belongs after InitializeComponent, since controls are not constructed
    ''' before that call.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
#End Region
End Class
